''' <summary>Login through frmLogin's own code against the seeded database.</summary>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new database with the trial activated. Dispose closes whatever windows
    ''' remain open.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>
    ''' Shows the login and waits until it has connected and enabled logon. If the wait times out,
    ''' the test fails here with this message, not later on a disabled button.
    ''' </summary>
    Private Function OpenLogin() As frmLogin
        Dim frm As New frmLogin
        frm.Show()
        Assert.True(WaitUntil(Function() frm.btnLogon.Enabled), "the login never connected")
        Return frm
    End Function

    <Fact>
    Public Sub AdminLogsInAndMainWindowOpens()
        Dim frm = OpenLogin()
        ' The seeded warehouse WH01 is selected before anything is typed.
        Assert.Equal("WH01", CType(frm.rdWarhouse.SelectedValue, tbl_mas_Warehouse).WhouseCode)
        frm.txtuser.Text = "admin"
        frm.txtpassword.Text = "admin"
        Dim boxes = Answering(Sub() frm.btnLogon.PerformClick())

        ' A successful login sets the current user, the current warehouse and the permission list.
        Assert.Equal("admin", SELRETORCurrentUser.UserCode)
        Assert.Equal("WH01", g_current_warehouse.WhouseCode)
        Assert.NotEmpty(SELRETORCurrentUserPerssmion)
        ' The collected boxes are joined into the failure message, so a refused login shows its
        ' reason.
        Assert.True(Application.OpenForms.OfType(Of MDI_WMS).Any, String.Join(" | ", boxes))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim frm = OpenLogin()
        frm.txtuser.Text = "admin"
        frm.txtpassword.Text = "wrong"
        Dim boxes = Answering(Sub() frm.btnLogon.PerformClick())

        Assert.Contains(boxes, Function(b) b.Contains("รหัสผ่านไม่ถูกต้อง"))
        Assert.False(Application.OpenForms.OfType(Of MDI_WMS).Any)
    End Sub

    <Fact>
    Public Sub OtherLoginRefusals()
        Using db As New DataEntities
            ' An inactive user is added to reach the expiry refusal.
            db.tbl_mas_Users.Add(New tbl_mas_Users With {.UserCode = "old", .Password = "old", .IsActive = False, .UserGroup = "01"})
            db.SaveChanges()
        End Using
        Dim frm = OpenLogin()
        Dim boxes As New List(Of String)
        ' Four refusals in order: empty user name, empty password, unknown user, then inactive
        ' user. Each shows one box, and none opens the main window.
        For Each entry In {({"", "admin"}), ({"admin", ""}), ({"nobody", "admin"}), ({"old", "old"})}
            frm.txtuser.Text = entry(0)
            frm.txtpassword.Text = entry(1)
            boxes.AddRange(Answering(Sub() frm.btnLogon.PerformClick()))
        Next

        Assert.Equal({"ตรวจสอบ: กรุณาป้อนข้อมูลชื่อผู้ใช้งาน!", "ตรวจสอบ: กรุณาป้อนข้อมูลรหัสผ่าน!",
                      "ชื่อไม่ถูกต้อง: ชื่อผู้ใช้งานไม่ถูกต้อง กรุณาตรวจสอบ", "หมดอายุ: ชื่อผู้ใช้งานนี้หมดอายุ ไม่สามารถใช้งานได้ กรุณาตรวจสอบ"}, boxes)
        Assert.False(Application.OpenForms.OfType(Of MDI_WMS).Any)
    End Sub

    <Fact>
    Public Sub UserDeactivatedAfterALoginIsRefusedAtTheNextLogin()
        Using db As New DataEntities
            ' clerk is active at the first login and is deactivated while logged in. Logout
            ' returns to the same frm, and the next login there must see the change and refuse
            ' with the expiry message.
            db.tbl_mas_Users.Add(New tbl_mas_Users With {.UserCode = "clerk", .Password = "pw", .IsActive = True, .UserGroup = "02"})
            db.SaveChanges()
        End Using
        Dim frm = OpenLogin()
        frm.txtuser.Text = "clerk"
        frm.txtpassword.Text = "pw"
        Answering(Sub() frm.btnLogon.PerformClick())
        Dim main = Application.OpenForms.OfType(Of MDI_WMS).Single
        Using db As New DataEntities
            db.tbl_mas_Users.Single(Function(u) u.UserCode = "clerk").IsActive = False
            db.SaveChanges()
        End Using
        main.btnLogout.PerformClick()

        frm.txtuser.Text = "clerk"
        frm.txtpassword.Text = "pw"
        Dim boxes = Answering(Sub() frm.btnLogon.PerformClick())
        Assert.Contains(boxes, Function(b) b.Contains("หมดอายุ"))
        Assert.False(Application.OpenForms.OfType(Of MDI_WMS).Any)
    End Sub
End Class
