''' <summary>Login through frmLogin's own code against the seeded database.</summary>
Public Class LoginTests
    Implements IDisposable

    Public Sub New()
        NewDatabase()
        ActivateTrial()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    Private Function OpenLogin() As frmLogin
        Dim frm As New frmLogin
        frm.Show()
        Assert.True(WaitUntil(Function() frm.btnLogon.Enabled), "the login never connected")
        Return frm
    End Function

    <Fact>
    Public Sub AdminLogsInAndMainWindowOpens()
        Dim frm = OpenLogin()
        Assert.Equal("WH01", CType(frm.rdWarhouse.SelectedValue, tbl_mas_Warehouse).WhouseCode)
        frm.txtuser.Text = "admin"
        frm.txtpassword.Text = "admin"
        Dim boxes = Answering(Sub() frm.btnLogon.PerformClick())

        Assert.Equal("admin", SELRETORCurrentUser.UserCode)
        Assert.Equal("WH01", g_current_warehouse.WhouseCode)
        Assert.NotEmpty(SELRETORCurrentUserPerssmion)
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
End Class
