Imports System.Configuration
Imports System.IO
Imports System.Reflection

''' <summary>The option screens: settings, backup, data reset and LINE notify, as admin in WH01.</summary>
Public Class OptionsTests
    Implements IDisposable

    ''' <summary>
    ''' Started by StartLineServer and killed in Dispose if still running.
    ''' </summary>
    Private m_lineServer As Process
    ''' <summary>
    ''' Filled from the server's output events, which arrive off the test thread, so both the writer
    ''' and LineLog take a lock on it.
    ''' </summary>
    Private ReadOnly m_lineLog As New List(Of String)
    ' Dialogs shown modally and then left to the finalizer, whose Dispose crashes Mono once their owner is gone.
    Private ReadOnly m_dialogs As New HashSet(Of Form)

    ''' <summary>
    ''' Each test starts on a new database with the trial active and admin in WH01 as the current
    ''' user and warehouse.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
        SignIn("admin")
    End Sub

    ''' <summary>
    ''' The kept dialogs are disposed before CloseAllForms closes their owners.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In m_dialogs
            f.Dispose()
        Next
        CloseAllForms()
        If m_lineServer IsNot Nothing AndAlso Not m_lineServer.HasExited Then m_lineServer.Kill()
    End Sub

    ''' <summary>
    ''' Sets the globals the forms read for the current user and warehouse without the login screen;
    ''' First throws if the user or WH01 is missing.
    ''' </summary>
    Private Shared Sub SignIn(userCode As String)
        Using db As New DataEntities
            SELRETORCurrentUser = db.tbl_mas_Users.First(Function(u) u.UserCode = userCode)
            g_current_warehouse = db.tbl_mas_Warehouse.First(Function(w) w.WhouseCode = "WH01")
        End Using
    End Sub

    ''' <summary>
    ''' DoEvents lets Load and pending messages run before the test reads or changes controls.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)(frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub SettingsAreSavedToTheConfigFileAndTheDatabase()
        ' Snapshot of the local config, written back with the global settings reloaded in Finally,
        ' so the printer and paper values set here do not outlive the test even when an assert
        ' fails.
        Dim before As New ConfigurationLocal
        Try
            Dim frm = Opened(New FrmConfig)
            ' Defaults on a new database: VAT 7, paper 50x25 and the third issue-print choice.
            Assert.Equal("7", frm.txtVatValue.Text)
            Assert.Equal("50x25", frm.txtPaperSize50x25.Text)
            Assert.Equal(2, frm.cboDefaultIssuePrint.SelectedIndex)

            frm.txtVatValue.Text = "7.5"
            ' 7.5 is refused with a message naming VAT, and no configuration row is written.
            Assert.Contains(Answering(Sub() frm.btnSave.PerformClick(), "Yes"), Function(b) b.Contains("VAT"))
            Assert.Equal(0, Count(Function(db) db.tbl_sys_Configuration))

            frm.cboPrinterBarcode.Text = "Label Printer"
            frm.cboPrinterSlip.Text = "Slip Printer"
            frm.txtPaperSize32x25.Text = "Label 32x25"
            frm.cboDefaultIssuePrint.SelectedIndex = 1
            frm.txtVatValue.Text = "10"
            frm.chkVatSelected.Checked = True
            Assert.Contains(Answering(Sub() frm.btnSave.PerformClick(), "Yes"), Function(b) b.Contains("บันทึกข้อมูลเรียบร้อย"))

            Dim saved As New ConfigurationLocal
            ' Issue-print choice 1 is stored as g_configValue_PrintAddress; the printers and paper
            ' go to the local config file.
            Assert.Equal({"Label Printer", "Slip Printer", "Label 32x25", g_configValue_PrintAddress},
                         {saved.printer_barcode, saved.printer_slip, saved.paper_size_32x25, saved.default_issue_print})
            ' The VAT value and flag reach the globals at once, and the flag is stored in
            ' tbl_sys_Configuration as "1".
            Assert.Equal(10, g_config_VatValue)
            Assert.True(g_config_VatSelected)
            Using db As New DataEntities
                Assert.Equal("1", db.tbl_sys_Configuration.First(Function(c) c.KeyName = "VatSelected").Value)
            End Using
        Finally
            before.SaveConfigAndReload()
            globalConfig.LoadConfigSetting()
        End Try
    End Sub

    ''' <summary>
    ''' With no rows the reading gives 7 and False; the texts "10" and "1" give 10 and True.
    ''' </summary>
    <Fact>
    Public Sub VatReadingFallsBackToDefaultsForMissingOrNonNumericValues()
        RefreshSystemConfig()
        Assert.Equal((7, False), (g_config_VatValue, g_config_VatSelected))

        SetConfiguration("VatValue", "10")
        SetConfiguration("VatSelected", "1")
        RefreshSystemConfig()
        Assert.Equal((10, True), (g_config_VatValue, g_config_VatSelected))

        ' Not numbers: the defaults come back rather than the values read before.
        SetConfiguration("VatValue", "seven")
        ' "True" is not a number either, so the flag reads False again although the text says
        ' True.
        SetConfiguration("VatSelected", "True")
        RefreshSystemConfig()
        Assert.Equal((7, False), (g_config_VatValue, g_config_VatSelected))
    End Sub

    ''' <summary>
    ''' Updates the row with that key or adds one when there is none, leaving other keys as they
    ''' are.
    ''' </summary>
    Private Shared Sub SetConfiguration(key As String, value As String)
        Using db As New DataEntities
            Dim row = db.tbl_sys_Configuration.FirstOrDefault(Function(c) c.KeyName = key)
            If row Is Nothing Then
                row = New tbl_sys_Configuration With {.KeyName = key}
                db.tbl_sys_Configuration.Add(row)
            End If
            row.Value = value
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>
    ''' The folder dialog is modal inside the button's click, so a 100 ms timer on the UI thread
    ''' finds the visible DialogForm and presses OK, which keeps the preset SelectedPath; each
    ''' dialog it answers is kept for Dispose.
    ''' </summary>
    <Fact>
    Public Sub BackupCopiesTheDatabaseIntoTheChosenFolder()
        Dim folder = Path.Combine(Path.GetTempPath(), "selvono-tests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim frm = Opened(New FrmBackupData)
        frm.FolderBrowserDialog1.SelectedPath = folder
        Dim picker As New Timer With {.Interval = 100}
        AddHandler picker.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType.Name = "DialogForm").ToList
                                        m_dialogs.Add(f)
                                        Descendants(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                    Next
                                End Sub
        picker.Start()
        Dim boxes = Answering(Sub() frm.btnBackUp.PerformClick())
        picker.Stop()

        ' Single asserts the backup wrote exactly one DATABASE-*.sdf file; the box must name its
        ' full path and its bytes must match the live database file.
        Dim copy = Directory.GetFiles(folder, "DATABASE-*.sdf").Single
        Assert.Contains(boxes, Function(b) b.Contains("สำรองข้อมูลเรียบร้อย") AndAlso b.Contains(copy))
        Assert.Equal(File.ReadAllBytes(g_database_path), File.ReadAllBytes(copy))
    End Sub

    ''' <summary>
    ''' The confirmation form takes a typed text: the first entry draws a box saying it does not
    ''' match, the second passes and leads to a Yes/No box, answered No.
    ''' </summary>
    <Fact>
    Public Sub DataResetAsksForTheTextAndThenForYes()
        SeedData()
        Dim frm = Opened(New FrmDataManagement)
        Dim typed As New Queue(Of String)({"ลบ", "ล้างข้อมูล"})
        Dim typist As New Timer With {.Interval = 100}
        AddHandler typist.Tick, Sub()
                                    Dim confirm = Application.OpenForms.OfType(Of FrmConfirmResetData).FirstOrDefault(Function(f) f.Visible)
                                    ' The timer waits while a message box is open and types at
                                    ' most one entry per tick, so the second text goes in only
                                    ' after Answering has closed the first box.
                                    If confirm Is Nothing OrElse typed.Count = 0 OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = "MessageBoxForm") Then Return
                                    m_dialogs.Add(confirm)
                                    confirm.txtTextConfirm.Text = typed.Dequeue()
                                    confirm.btnSelect.PerformClick()
                                End Sub
        typist.Start()
        Dim boxes = Answering(Sub() frm.btnResetAllData.PerformClick(), "No")
        typist.Stop()

        ' The counts below expect one receive, one item and four units, the seeded KG plus three
        ' the new database already holds.
        Assert.Equal(2, boxes.Count)
        Assert.Contains("พิมพ์ข้อความยืนยันไม่ถูกต้อง", boxes(0))
        Assert.StartsWith("ยืนยัน", boxes(1))
        ' No: nothing is deleted.
        Assert.Equal({1, 1, 4}, {Count(Function(db) db.tbl_trx_Receive), Count(Function(db) db.tbl_mas_items), Count(Function(db) db.tbl_mas_Units)})
    End Sub

    ''' <summary>
    ''' A clerk of group 02 is refused by the access check when the form is shown, and the form ends
    ''' up hidden.
    ''' </summary>
    <Fact>
    Public Sub DataResetIsForAdministratorsOnly()
        Using db As New DataEntities
            db.tbl_mas_Users.Add(New tbl_mas_Users With {.UserCode = "clerk", .Password = "x", .IsActive = True, .UserGroup = "02"})
            db.SaveChanges()
        End Using
        SignIn("clerk")
        Dim frm As New FrmDataManagement
        Dim boxes = Answering(Sub() frm.Show())

        Assert.Contains(boxes, Function(b) b.StartsWith("ตรวจสอบสิทธิ์การเข้าถึง"))
        Assert.False(frm.Visible)
    End Sub

    ''' <summary>
    ''' The buttons end in Application.Restart, which would restart the test runner, so the levels run
    ''' the form's own steps in the order each button runs them.
    ''' </summary>
    <Fact>
    Public Sub ResetLevelsDeleteTheirOwnDataAndOnlyTheFullOneResetsTheCounter()
        SeedData()
        ' The counter starts at 12 so the test can see which level clears it.
        UpdateTrialCount_Transaction(12)
        Dim frm As New FrmDataManagement

        ' The transaction level clears receive, issue, adjustment and history rows but keeps stock
        ' balances and items.
        RunStep(frm, "reset_transaction")
        Assert.Equal({0, 0, 0, 0}, {Count(Function(db) db.tbl_trx_Receive), Count(Function(db) db.tbl_trx_Issue),
                                    Count(Function(db) db.tbl_trx_Adjustment), Count(Function(db) db.tbl_trx_TransactionHistory)})
        Assert.Equal({1, 1}, {Count(Function(db) db.tbl_trx_Inventory), Count(Function(db) db.tbl_mas_items)})

        ' The inventory level clears balances and leaves items and the counter alone.
        RunStep(frm, "reset_inventory")
        Assert.Equal({0, 1}, {Count(Function(db) db.tbl_trx_Inventory), Count(Function(db) db.tbl_mas_items)})
        Assert.Equal(12, TrialCount())

        ' The master level removes items, customers and suppliers and the seeded KG, 01 and SHELF
        ' rows, keeping the units BOX, EA and SET, group 99, location MAIN and warehouse WH01.
        RunStep(frm, "reset_master")
        Assert.Equal({0, 0, 0}, {Count(Function(db) db.tbl_mas_items), Count(Function(db) db.tbl_mas_Customers), Count(Function(db) db.tbl_mas_Supplier)})
        Using db As New DataEntities
            ' ToList brings the rows into memory before code and description are joined.
            Assert.Equal({"BOX กล่อง", "EA ชิ้น", "SET ชุด"}, db.tbl_mas_Units.OrderBy(Function(u) u.UnitCode).ToList.Select(Function(u) u.UnitCode & " " & u.Description))
            Assert.Equal({"99 สินค้าทั่วไป"}, db.tbl_mas_ItemGroup.ToList.Select(Function(g) g.ItemGroupCode & " " & g.Desciption))
            Assert.Equal({"WH01 MAIN"}, db.tbl_mas_Locations.ToList.Select(Function(l) l.WhouseCode & " " & l.LocationCode))
            Assert.Equal("WH01", db.tbl_mas_Warehouse.Single.WhouseCode)
        End Using
        Assert.Equal(12, TrialCount())

        ' The license step takes the counter from 12 to 0; the inventory and master levels had
        ' left it at 12.
        RunStep(frm, "Reset_Transaction_License")
        Assert.Equal(0, TrialCount())
    End Sub

    ''' <summary>
    ''' Invokes a private parameterless method by name on a form that is never shown, so the step
    ''' runs without the button's boxes or restart.
    ''' </summary>
    Private Shared Sub RunStep(frm As FrmDataManagement, name As String)
        GetType(FrmDataManagement).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing)
    End Sub

    ''' <summary>
    ''' The caller picks the table with a lambda, from which T is inferred; each count uses its own
    ''' context and so sees committed rows.
    ''' </summary>
    Private Shared Function Count(Of T As Class)(table As Func(Of DataEntities, System.Data.Entity.DbSet(Of T))) As Integer
        Using db As New DataEntities
            Return table(db).Count()
        End Using
    End Function

    ''' <summary>
    ''' Reads the first license row; Value throws when TransactionCount is null.
    ''' </summary>
    Private Shared Function TrialCount() As Integer
        Using db As New DataEntities
            Return db.tbl_sys_TransactionLicense.First.TransactionCount.Value
        End Using
    End Function

    ' One row in every table a reset clears, and one extra unit, item group and location.
    Private Shared Sub SeedData()
        Using db As New DataEntities
            db.tbl_mas_Units.Add(New tbl_mas_Units With {.UnitCode = "KG", .Description = "กิโลกรัม", .IsActive = True})
            db.tbl_mas_ItemGroup.Add(New tbl_mas_ItemGroup With {.ItemGroupCode = "01", .Desciption = "เครื่องดื่ม", .IsActive = True})
            db.tbl_mas_Locations.Add(New tbl_mas_Locations With {.WhouseCode = "WH01", .LocationCode = "SHELF", .IsActive = True})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "I01", .UnitCode = "KG", .ItemGroupCode = "01", .IsActive = True})
            db.tbl_mas_Customers.Add(New tbl_mas_Customers With {.CustomerCode = "C01", .CustomerName = "ลูกค้า"})
            db.tbl_mas_Supplier.Add(New tbl_mas_Supplier With {.SupplierCode = "S01", .SupplierName = "ผู้จำหน่าย"})
            db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = "WH01", .LocationCode = "SHELF", .ItemCode = "I01", .OnhandQty = 5})
            db.tbl_trx_Receive.Add(New tbl_trx_Receive With {.WhouseCode = "WH01", .ItemCode = "I01", .LocationCode = "SHELF", .OperationCode = g_operation_receive_fromConsignor, .ActualQty = 8})
            db.tbl_trx_Issue.Add(New tbl_trx_Issue With {.WhouseCode = "WH01", .ItemCode = "I01", .LocationCode = "SHELF", .OperationCode = g_operation_issue_toCustomer, .ActualQty = 2})
            db.tbl_trx_Adjustment.Add(New tbl_trx_Adjustment With {.WhouseCode = "WH01", .ItemCode = "I01", .LocationCode = "SHELF", .OperationCode = g_operation_adjustment})
            db.tbl_trx_TransactionHistory.Add(New tbl_trx_TransactionHistory With {.WhouseCode = "WH01", .ItemCode = "I01", .OperationCode = g_operation_receive_fromConsignor})
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>
    ''' An empty token is refused; a saved token is stored on the first company row and shown by its
    ''' last three characters, here "...345".
    ''' </summary>
    <Fact>
    Public Sub LineTokenIsSavedAndItsTestMessageReachesTheServer()
        StartLineServer("tok-12345")
        Dim frm = Opened(New frmLineNotifySetting)
        frm.txtLINEToken.Text = ""
        Assert.Contains(Answering(Sub() frm.btnSaveUser.PerformClick(), "Yes"), Function(b) b.Contains("ไม่พบข้อมูล Line Token"))

        frm.txtLINEToken.Text = "tok-12345"
        Answering(Sub() frm.btnSaveUser.PerformClick(), "Yes")
        Assert.Equal("...345", frm.lblLineTokenEndDigit.Text)
        Using db As New DataEntities
            Assert.Equal("tok-12345", db.tbl_mas_Company.First.LineToken)
        End Using

        ' The test push gives one success box, and the server logs a 200 line carrying the
        ' program's test message; the log arrives asynchronously, so WaitUntil polls for it and a
        ' failure prints the log.
        Dim boxes = Answering(Sub() frm.btnTestPushMessage.PerformClick())
        Assert.Equal({"สำเร็จ: ส่งข้อความเรียบร้อย"}, boxes)
        Assert.True(WaitUntil(Function() LineLog().Any(Function(l) l.Contains(" 200 ") AndAlso l.Contains("ข้อความทดสอบจากโปรแกรม")), 5), String.Join(" | ", LineLog()))
    End Sub

    <Fact>
    Public Sub PushIsRefusedForAnUnknownToken()
        StartLineServer("tok-12345")
        ' The server was started with tok-12345, so pushing with tok-99999 throws a WebException
        ' whose response is 401, and the message text never reaches the log.
        Dim ex = Assert.Throws(Of Net.WebException)(Sub() PushLINENofity.pushNotify("tok-99999", "สวัสดี"))

        Assert.Equal(Net.HttpStatusCode.Unauthorized, CType(ex.Response, Net.HttpWebResponse).StatusCode)
        Assert.True(WaitUntil(Function() LineLog().Any(Function(l) l.Contains(" 401 ")), 5))
        Assert.DoesNotContain(LineLog(), Function(l) l.Contains("สวัสดี"))
    End Sub

    ' The stand-in on a free loopback port, and the LineNotifyURL setting pointed at it.
    Private Sub StartLineServer(token As String)
        Dim port = FreePort()
        Dim exe = StandInExe("LineNotifyServer", "SELVONO.LineNotifyServer.exe")
        ' The server takes the port and the token as arguments; UTF-8 output keeps the Thai text
        ' in its log lines intact for matching.
        m_lineServer = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " " & token) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        AddHandler m_lineServer.OutputDataReceived, Sub(s, e)
                                                        SyncLock m_lineLog
                                                            ' Null Data marks the end of the output stream and
                                                            ' is skipped.
                                                            If e.Data IsNot Nothing Then m_lineLog.Add(e.Data)
                                                        End SyncLock
                                                    End Sub
        m_lineServer.BeginOutputReadLine()
        ' The startup line shows the server is listening; it has a timeout of 20 to appear.
        Assert.True(WaitUntil(Function() LineLog().Any(Function(l) l.StartsWith("LINE Notify stand-in at")), 20), "the LINE stand-in did not start")

        ' The URL is written to the running program's config file and the app settings reloaded,
        ' so the LINE calls that follow go to this port.
        Dim config = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings("LineNotifyURL").Value = "http://127.0.0.1:" & port & "/api/notify"
        config.Save(ConfigurationSaveMode.Modified)
        ReloadAppSettings()
    End Sub

    ''' <summary>
    ''' Returns a copy taken under the lock, so callers can enumerate it while output keeps
    ''' arriving.
    ''' </summary>
    Private Function LineLog() As List(Of String)
        SyncLock m_lineLog
            Return m_lineLog.ToList
        End SyncLock
    End Function
End Class
