Imports System.Drawing
Imports System.IO

''' <summary>Activation, the main window and the database setup, from the login window as a user meets them.</summary>
Public Class LoginLicenceTests
    Implements IDisposable

    ''' <summary>
    ''' Every test here first runs NewDatabase and ActivateTrial. The tests add rows and change the
    ''' stored key and the licence, so they depend on this setup running before each one.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
    End Sub

    ''' <summary>
    ''' Closes the forms a test leaves open. Several tests end with the login or main window still
    ''' showing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>
    ''' Logs in with the admin account and returns the main window. Single fails the test unless
    ''' exactly one MDI_WMS is open.
    ''' </summary>
    Private Function LogIn() As MDI_WMS
        LoginAs("admin", "admin")
        Return Application.OpenForms.OfType(Of MDI_WMS).Single
    End Function

    ''' <summary>
    ''' Reads the back colour of the second child of the status bar element, which is the fill the
    ''' edition and waiting-state checks compare.
    ''' </summary>
    Private Function FillColor(mdi As MDI_WMS) As Color
        Return CType(mdi.RadStatusStrip1.StatusBarElement.Children(1), Telerik.WinControls.Primitives.FillPrimitive).BackColor
    End Function

    <Fact>
    Public Sub UnregisteredStartActivatesTheTrialKeyInFrmActivate()
        ' With an empty stored key the login treats the start as unregistered and shows
        ' frmActivate.
        Call New ConfigurationLocal().SaveActivateKey("")
        Dim frm As New frmLogin
        Dim shownId As String = Nothing
        ' frmActivate appears while frm.Show runs inside Answering, so the test cannot reach it
        ' directly. This Tick handler polls every 100 ms and drives the window from the UI thread.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim act = Application.OpenForms.OfType(Of frmActivate).FirstOrDefault(Function(f) f.Visible)
                ' Ticks before a visible frmActivate exists do nothing. The first visible one
                ' stops the timer, so the steps below run only once.
                If act Is Nothing Then Return
                timer.Stop()
                shownId = act.txtHardwareId.Text
                ' Of the four expected boxes, the first comes from the login's check of the empty
                ' stored key. The rest come from these clicks in order: an empty key asks for a
                ' key, 123456 is refused, and the padded lower-case trial key is accepted.
                act.btnActivate.PerformClick()
                act.txtActivateKey.Text = "123456"
                act.btnActivate.PerformClick()
                act.txtActivateKey.Text = " " & g_serialnumber_trial.ToLower & " "
                act.btnActivate.PerformClick()
            End Sub
        timer.Start()
        Dim boxes = Answering(Sub()
                                  frm.Show()
                                  ' By the time btnLogon is enabled, the login has finished
                                  ' starting up and the activation has completed.
                                  WaitUntil(Function() frm.btnLogon.Enabled)
                              End Sub)
        timer.Dispose()

        Assert.Equal({"ติดต่อผู้พัฒนาระบบ: หมายเลข Serial Number ที่ลงทะเบียนไม่ถูกต้อง", "ป้อนข้อมูล: กรุณาป้อน Activate key",
                      "ตรวจสอบ: หมายเลข Serial Number ที่ลงทะเบียนไม่ถูกต้อง", "Activate เรียบร้อย: ลงทะเบียนเรียบร้อย"}, boxes)
        ' The stored key is the plain trial key, not the padded lower-case text typed. The login
        ' label and g_current_license both show the trial edition.
        Assert.Equal(New SELVONOLicense().Get_HWID(), shownId)
        Assert.Equal(g_serialnumber_trial, New ConfigurationLocal().GetCurrentActivateKey())
        Assert.Equal("Trial (ทดลองใช้งาน)", frm.lblCurrentEdition.Text)
        Assert.Equal(LICENSE.TRIAL, g_current_license)
    End Sub

    <Fact>
    Public Sub CheckEditionPassesOnlyTheTrialKeyAsGiven()
        Dim licence As New SELVONOLicense
        ' checkEdition is called here with no trimming or case change, unlike the activation
        ' window.
        Dim trial = licence.checkEdition(g_serialnumber_trial)
        Assert.True(trial.VerifyPass AndAlso trial.TrialVersion AndAlso Not trial.ProVersion)
        ' The hardware id is sixteen upper-case hex digits. The loop shows the same id comes back
        ' for refused keys.
        Assert.Matches("^[0-9A-F]{16}$", trial.HardwareId)

        ' Only the callers trim and upper-case the key.
        For Each key In {g_serialnumber_trial.ToLower, " " & g_serialnumber_trial, "000000", ""}
            Dim refused = licence.checkEdition(key)
            ' Passing the key as the message names the failing key in the assertion output.
            Assert.False(refused.VerifyPass, key)
            Assert.Equal("หมายเลข Serial Number ที่ลงทะเบียนไม่ถูกต้อง", refused.warningMessage)
            Assert.Equal(trial.HardwareId, refused.HardwareId)
        Next
    End Sub

    <Fact>
    Public Sub ReconnectRetriesAndPreselectsTheLastWarehouse()
        ' A second active warehouse is saved as the last login. After the reconnect, the login
        ' must select WH02 rather than the first warehouse.
        Using db As New DataEntities
            db.tbl_mas_Warehouse.Add(New tbl_mas_Warehouse With {.WhouseCode = "WH02", .WhouseName = "Second", .IsActive = True})
            db.SaveChanges()
        End Using
        Global.SELVONO.My.MySettings.Default.LastWarehouseLogin = "WH02"
        Dim moved = g_database_path & ".away"
        ' Moving the database file away makes the first connection fail. The login then shows
        ' btnReconnect and keeps btnLogon disabled.
        File.Move(g_database_path, moved)
        Dim frm As New frmLogin
        Dim boxes = Answering(Sub()
                                  frm.Show()
                                  WaitUntil(Function() frm.btnReconnect.Visible)
                              End Sub)
        ' The match uses EndsWith because each collected box starts with its caption.
        Assert.Contains(boxes, Function(b) b.EndsWith("เชื่อมต่อเซิร์ฟเวอร์ไม่ได้!"))
        Assert.False(frm.btnLogon.Enabled)

        ' The file is moved back before the click so the retry can connect. WaitUntil returns
        ' whether the condition became true, and the test asserts that.
        File.Move(moved, g_database_path)
        frm.btnReconnect.PerformClick()
        Assert.True(WaitUntil(Function() frm.btnLogon.Enabled AndAlso Not frm.btnReconnect.Visible))
        Assert.Equal("WH02", CType(frm.rdWarhouse.SelectedValue, tbl_mas_Warehouse).WhouseCode)
    End Sub

    <Fact>
    Public Sub MainWindowShowsTheSessionAndOpensEachScreenOnce()
        ' Against the seeded data, admin logs into WH01. The user label ends with a space.
        Dim mdi = LogIn()
        Assert.Equal("(WH01) คลังสินค้าหลัก", mdi.lblCurrentWarhouse.Text)
        Assert.Equal("UserName ผู้ดูแลระบบ ", mdi.Rle_Name.Text)
        Assert.Equal(g_database_path, mdi.lblCurrentDatbasePath.Text)
        Assert.EndsWith("(" & g_current_verstion & ")", mdi.Text)
        Assert.Equal("Trial (ทดลองใช้งาน)", mdi.lblCurrentEdition.Text)
        Assert.Equal(Color.FromArgb(252, 199, 0), FillColor(mdi))

        ' After login the dashboard is the only child. Option index 7 opens the database setup as
        ' a second docked child.
        Dim dashboard = mdi.RadDockMain.MdiChildren.OfType(Of FrmDashboard).Single
        mdi.RadListControlOption.SelectedIndex = 7
        Dim setup = mdi.RadDockMain.MdiChildren.OfType(Of FrmDatabaseSetup).Single
        Assert.Same(setup.Parent, mdi.RadDockMain.ActiveWindow)
        ' Going to task 0 and back to option 7 brings the existing setup window forward. The child
        ' count stays at two.
        mdi.RadListControlTask.SelectedIndex = 0
        mdi.RadListControlOption.SelectedIndex = 7
        Assert.Equal(2, mdi.RadDockMain.MdiChildren.Length)
        Assert.Same(setup.Parent, mdi.RadDockMain.ActiveWindow)
        mdi.RadListControlTask.SelectedIndex = 0
        Assert.Same(dashboard.Parent, mdi.RadDockMain.ActiveWindow)

        ' The waiting state paints the strip orange-red. Stopping it sets SteelBlue, not the trial
        ' yellow shown before.
        StartWaitingState()
        Assert.Equal(Color.FromArgb(238, 83, 21), FillColor(mdi))
        StopWaitingState()
        Assert.Equal(Color.SteelBlue, FillColor(mdi))

        ' Logout disposes the main window and shows the login window held in MOD_LOGIN_ACTIVE
        ' again.
        mdi.btnLogout.PerformClick()
        Assert.True(mdi.IsDisposed)
        Assert.True(MOD_LOGIN_ACTIVE.Visible)
    End Sub

    <Fact>
    Public Sub StatusStripShowsEachEditionWithItsColour()
        Dim mdi = LogIn()
        Using db As New DataEntities
            ' A transaction row with a count of 12 is added. After that, DisplayEdtion must report
            ' 38 trial transactions remaining.
            db.tbl_sys_TransactionLicense.Add(New tbl_sys_TransactionLicense With {.TransactionCount = 12})
            db.SaveChanges()
        End Using
        DisplayEdtion()
        Assert.Equal("Trial ทดลองใช้งาน (เหลือ 38 รายการ)", mdi.lblCurrentEdition.Text)

        ' Setting g_current_license directly and calling DisplayEdtion redraws the label and fill
        ' for each edition without activating.
        g_current_license = LICENSE.PRO
        DisplayEdtion()
        Assert.Equal("PRO (ลงทะเบียนแล้ว)", mdi.lblCurrentEdition.Text)
        Assert.Equal(Color.FromArgb(45, 178, 69), FillColor(mdi))

        g_current_license = LICENSE.NONE
        DisplayEdtion()
        Assert.Equal("No Activate - ยังไม่ลงทะเบียน", mdi.lblCurrentEdition.Text)
        Assert.Equal(Color.FromArgb(207, 70, 60), FillColor(mdi))
    End Sub

    <Fact>
    Public Sub DatabaseSetupRefusesBadPathsAndOffersTheDefault()
        Dim login As New frmLogin
        login.Show()
        ' The setup screen is opened from the login window, before any user has logged in.
        login.btnSetDatabase.PerformClick()
        Dim setup = Application.OpenForms.OfType(Of FrmDatabaseSetup).Single
        Assert.Equal(g_database_path, setup.lblCurrentPath.Text)
        Assert.Equal(GetIPAddress(), setup.lblCurrentIpAddress.Text)

        ' A file that exists but is a text file reaches the second refusal. A missing .sdf path
        ' gives the first refusal.
        Dim text = Path.Combine(Path.GetDirectoryName(g_database_path), "notes.txt")
        File.WriteAllText(text, "")
        setup.txtNewPath.Text = g_database_path & ".missing.sdf"
        Dim boxes = Answering(Sub() setup.btnSave.PerformClick())
        setup.txtNewPath.Text = text
        boxes.AddRange(Answering(Sub() setup.btnSave.PerformClick()))
        Assert.Equal({"ตรวจสอบ: ไม่พบข้อมูลไฟล์ฐานข้อมูล", "ตรวจสอบ: ไม่พบข้อมูลไฟล์ฐานข้อมูล :  ในตำแหน่งที่เลือก"}, boxes)

        ' Answering Yes only fills the default path into the text box. Nothing is stored until
        ' btnSave is clicked.
        Answering(Sub() setup.btnSetDefault.PerformClick(), "Yes")
        Assert.Equal(g_database_path_default, setup.txtNewPath.Text)
        ' Answering No keeps the stored path; Yes would restart the program.
        Answering(Sub() setup.btnSave.PerformClick(), "No")
        Assert.Equal(g_database_path, New ConfigurationLocal().database_path)
    End Sub

    <Fact>
    Public Sub SavedSettingsReloadAndABlankPathFallsBackToTheDefault()
        ' The current settings are captured here. Finally saves them back and restores the path
        ' and the trial key, even when an assertion fails.
        Dim before As New ConfigurationLocal
        Try
            ' A whitespace-only path is stored. setDatabasePath must treat it as blank and use the
            ' default.
            Dim config As New ConfigurationLocal With {.printer_slip = "Slip-1", .database_path = "  "}
            config.SaveConfigAndReload()
            Assert.Equal("Slip-1", New ConfigurationLocal().printer_slip)
            setDatabasePath()
            Assert.Equal(g_database_path_default, g_database_path)

            ' This overwrites the trial key, which is why Finally calls ActivateTrial again.
            config.SaveActivateKey("ABC123")
            Assert.Equal("ABC123", config.GetCurrentActivateKey())
        Finally
            before.SaveConfigAndReload()
            setDatabasePath()
            ActivateTrial()
        End Try
    End Sub
End Class
