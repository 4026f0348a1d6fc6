Imports System.IO
Imports System.Reflection

''' <summary>Selling through frmIssue as the main window's task list opens it, on stock booked in here.</summary>
Public Class IssueTests
    Implements IDisposable

    ''' <summary>
    ''' The en-US culture keeps the date part of document numbers in the Gregorian calendar,
    ''' whatever the machine's culture is.
    ''' </summary>
    Private ReadOnly m_today As String = Now.ToString("yyyyMMdd", New Globalization.CultureInfo("en-US"))

    ''' <summary>
    ''' Each test starts with printing off and a fresh database. A001 has 10 in MAIN and 20 in BACK,
    ''' and B001 has 5 in MAIN.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
        ' Runs before setDatabasePath, and its reloads also pick up the path NewDatabase saved.
        SetIssuePrint(g_configValue_NoPrint)
        setDatabasePath()
        setSQLConnection()
        Using db As New DataEntities
            db.tbl_mas_Locations.Add(New tbl_mas_Locations With {.WhouseCode = "WH01", .LocationCode = "BACK", .LocationName = "หลังร้าน", .IsDefaultLocation = False, .IsActive = True})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "A001", .Barcode = "8850001", .ItemDescription1 = "เสื้อ", .UnitCode = "EA", .ItemGroupCode = "99", .IsActive = True,
                                 .CostUnit = 60, .PriceUnit = 100, .PriceWholesale1 = 90, .PriceWholesale2 = 80, .PriceWholesale3 = 70})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "B001", .Barcode = "8850002", .ItemDescription1 = "กางเกง", .UnitCode = "EA", .ItemGroupCode = "99", .IsActive = True, .PriceUnit = 50})
            db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = "WH01", .ItemCode = "A001", .LocationCode = "MAIN", .OnhandQty = 10, .HoldQty = 0})
            db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = "WH01", .ItemCode = "A001", .LocationCode = "BACK", .OnhandQty = 20, .HoldQty = 0})
            db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = "WH01", .ItemCode = "B001", .LocationCode = "MAIN", .OnhandQty = 5, .HoldQty = 0})
            db.SaveChanges()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
        ' The slip test switches slip printing on, so the setting is put back to no printing.
        SetIssuePrint(g_configValue_NoPrint)
    End Sub

    ' Mono keeps appSettings as first read, so they are read again around the save.
    Private Shared Sub SetIssuePrint(value As String, Optional printer As String = "")
        ' The first reload makes ConfigurationLocal start from the current file. After the save, a
        ' second reload makes the running program see the new values.
        ReloadAppSettings()
        Dim config As New ConfigurationLocal
        config.default_issue_print = value
        config.printer_slip = printer
        config.SaveConfigAndReload()
        ReloadAppSettings()
    End Sub

    Private Function OpenIssue() As frmIssue
        ' Logs in only when no main window is open, so a second main window is not stacked.
        If Not Application.OpenForms.OfType(Of MDI_WMS).Any Then
            LoginAs("admin", "admin")
        End If
        ' Selecting task 7 opens frmIssue. Any texts shown then, such as a limit message, go into
        ' the assertion message.
        Dim boxes = Answering(Sub() Application.OpenForms.OfType(Of MDI_WMS).Single.RadListControlTask.SelectedIndex = 7)
        Dim frm = Application.OpenForms.OfType(Of frmIssue).SingleOrDefault
        Assert.True(frm IsNot Nothing, String.Join(" | ", boxes))
        ' A condition that never holds makes WaitUntil run to its limit of 1, giving the form that
        ' time to finish loading.
        WaitUntil(Function() False, 1)
        Return frm
    End Function

    ''' <summary>
    ''' Calls a protected handler such as OnKeyDown. It searches from the target's own type up
    ''' through its base types for a non-public method that takes exactly the argument's type. The
    ''' ten rounds of DoEvents with 10 ms sleeps then let messages posted by the handler run before
    ''' the test checks the form.
    ''' </summary>
    Private Shared Sub Invoke(target As Object, method As String, arg As EventArgs)
        Dim t = target.GetType
        Dim m As MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {arg.GetType}, Nothing)
            t = t.BaseType
        End While
        m.Invoke(target, {arg})
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Private Shared Sub Scan(frm As frmIssue, code As String)
        ' Types the code and sends Enter, as a barcode scanner ends its input.
        frm.txtScanBarcode.Text = code
        Invoke(frm.txtScanBarcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    Private Shared Function Grid(frm As frmIssue) As DataGridView
        Return frm.rgvDetails.Controls.OfType(Of DataGridView).Single
    End Function

    ''' <summary>
    ''' Single throws if the item is on more than one line, as happens when it is sold from two
    ''' locations.
    ''' </summary>
    Private Shared Function Line(frm As frmIssue, itemCode As String) As Telerik.WinControls.UI.GridViewRowInfo
        Return frm.rgvDetails.Rows.Single(Function(r) CStr(r.Cells("ItemCode").Value) = itemCode)
    End Function

    Private Shared Sub EnterDiscount(action As Action, value As String)
        ' Types the baht amount into the discount dialog and confirms it.
        OnDialog(Of FrmInputDiscount)(action, Sub(d)
                                                  d.txtBaht.Text = value
                                                  d.btnConfirm.PerformClick()
                                              End Sub)
    End Sub

    Private Shared Sub Pick(action As Action, choose As Func(Of Object, Boolean))
        OnDialog(Of frmSearchData)(action, Sub(d)
                                               ' Picks the first object in the search list that the
                                               ' predicate accepts. Predicates read members
                                               ' late-bound, such as o.ItemCode, o.LocationCode or
                                               ' o.PriceType.
                                               d.ObjectSelected = CType(d.ObjectDataSource, IEnumerable).Cast(Of Object).First(choose)
                                               d.DialogResult = DialogResult.OK
                                           End Sub)
    End Sub

    Private Shared Function Save(frm As frmIssue) As List(Of String)
        ' Answers Yes to the save confirmation and returns the texts shown.
        Return Answering(Sub() frm.btnSave.PerformClick(), "Yes")
    End Function

    <Fact>
    Public Sub SellTwoItemsThroughTheScreen()
        Dim frm = OpenIssue()
        Scan(frm, "8850001")
        ' The add button opens the item search, from which B001 is chosen.
        Pick(Sub() frm.btnAddItem.PerformClick(), Function(o) o.ItemCode = "B001")
        Assert.Equal(2, frm.rgvDetails.RowCount)
        Dim boxes = Save(frm)

        ' The first document of the day is IV, then the date as yyyyMMdd, then 0001.
        Assert.Contains(boxes, Function(b) b.Contains("IV" & m_today & "0001"))
        Using db As New DataEntities
            Dim rows = db.tbl_trx_Issue.ToList
            Assert.Equal({"A001", "B001"}, rows.Select(Function(r) r.ItemCode).OrderBy(Function(c) c))
            Assert.All(rows, Sub(r) Assert.Equal("IV" & m_today & "0001", r.ReferNumber))
            ' With automatic location choice, A001 was taken from BACK (20 to 19), not from MAIN.
            Assert.Equal(19D, db.tbl_trx_Inventory.Single(Function(i) i.ItemCode = "A001" And i.LocationCode = "BACK").OnhandQty)
            Assert.Equal(4D, db.tbl_trx_Inventory.Single(Function(i) i.ItemCode = "B001").OnhandQty)
        End Using
        ' After the save, the form is empty again for the next sale.
        Assert.Equal(0, frm.rgvDetails.RowCount)
        Assert.Equal("0.00", frm.lblGrandTotal.Text)
    End Sub

    <Fact>
    Public Sub TotalsAndDiscountsFollowEveryChangeAndAreSaved()
        Dim frm = OpenIssue()
        Scan(frm, "NOPE")
        Assert.Equal("ไม่พบสินค้านี้ในระบบ", frm.lblMessageStatus.Text)
        Assert.Equal(0, frm.rgvDetails.RowCount)

        Scan(frm, "A001")
        ' A second scan of A001, this time by barcode, adds to the existing line instead of adding
        ' a new one, giving quantity 2.
        Scan(frm, "8850001")
        Scan(frm, "B001")
        Assert.Equal(2D, Line(frm, "A001").Cells("ActualQty").Value)
        Dim dgv = Grid(frm)
        Dim qtyCell = dgv(dgv.Columns("ActualQty").Index, Line(frm, "B001").Index)
        ' Pushes 3 into B001's quantity cell as if it were typed there.
        Invoke(dgv, "OnCellValuePushed", New DataGridViewCellValueEventArgs(qtyCell.ColumnIndex, qtyCell.RowIndex) With {.Value = "3"})
        ' A001's discount cell opens the dialog for a 30 discount on that line, and the button
        ' below sets 20 for the document.
        EnterDiscount(Sub() Invoke(dgv, "OnCellClick", New DataGridViewCellEventArgs(dgv.Columns("AddDiscount").Index, Line(frm, "A001").Index)), "30")
        EnterDiscount(Sub() frm.btnAddDiscount.PerformClick(), "20")
        ' 2 × 100 + 3 × 50 = 350; the discounts are 30 + 20 = 50, leaving a grand total of 300;
        ' the quantity is 2 + 3 = 5.
        Assert.Equal({"350.00", "30.00", "20.00", "50.00", "300.00", "5"},
                     {frm.lblTotalPrice.Text, frm.lblDiscountByItem.Text, frm.lblDiscountByDoc.Text, frm.lblDiscountSummary.Text, frm.lblGrandTotal.Text, frm.lblSumQuantity.Text})

        Invoke(dgv, "OnCellClick", New DataGridViewCellEventArgs(dgv.Columns("RemoveItem").Index, Line(frm, "B001").Index))
        ' Without B001, the total is 200 and the discounts are still 30 + 20 = 50, leaving 150,
        ' with quantity 2.
        Assert.Equal({"200.00", "50.00", "150.00", "2"}, {frm.lblTotalPrice.Text, frm.lblDiscountSummary.Text, frm.lblGrandTotal.Text, frm.lblSumQuantity.Text})
        Save(frm)
        Using db As New DataEntities
            Dim row = db.tbl_trx_Issue.Single
            ' The saved line keeps both discounts, but its GrandTotal subtracts only the item
            ' discount: 200 − 30 = 170.
            Assert.Equal({100D, 2D, 200D, 30D, 20D, 170D}, {row.SalesValue, row.ActualQty, row.TotalPrice, row.DiscountByItem, row.DiscountByDoc, row.GrandTotal})
        End Using

        Scan(frm, "A001")
        ' Removing the only line also resets the document discount, and saving the empty sale then
        ' gives the no-items message.
        frm.btnRemoveItem.PerformClick()
        Assert.Equal("0.00", frm.lblDiscountByDoc.Text)
        Dim boxes = Save(frm)
        Assert.Contains(boxes, Function(b) b.Contains("ไม่พบรายการสินค้าที่ต้องการบันทึก"))
    End Sub

    <Fact>
    Public Sub DocumentNumbersRunOnWithinTheDay()
        ' Before any sale, the next number is 0001.
        Assert.Equal("IV" & m_today & "0001", GenerateOrderNumber.Issue())
        Dim frm = OpenIssue()
        For Each expected In {"0001", "0002", "0003"}
            Scan(frm, "A001")
            Save(frm)
            Using db As New DataEntities
                ' The latest line by IssueRunning carries each save's number in turn.
                Assert.Equal("IV" & m_today & expected, db.tbl_trx_Issue.OrderByDescending(Function(r) r.IssueRunning).First.ReferNumber)
            End Using
        Next
    End Sub
    <Fact>
    Public Sub StockAndHistoryFollowEachLinesLocation()
        Dim frm = OpenIssue()
        Assert.Equal("MAIN - ที่จัดเก็บหลัก", frm.txtDefaultLocation.Text)
        Scan(frm, "A001")
        ' Both automatic scans land on BACK, giving one line of A001 BACK 2.
        Scan(frm, "A001")
        frm.chkAutoSelectLocation.Checked = False
        ' With automatic choice off, the line goes to the default location, MAIN.
        Scan(frm, "A001")
        ' After BACK is picked from the location search, the next scan (B001) goes to BACK,
        ' although B001 has no stock there.
        Pick(Sub() frm.btnBrowseLocation.PerformClick(), Function(o) o.LocationCode = "BACK")
        Scan(frm, "B001")
        Assert.Equal({"A001 BACK 2", "A001 MAIN 1", "B001 BACK 1"},
                     frm.rgvDetails.Rows.Select(Function(r) r.Cells("ItemCode").Value & " " & r.Cells("LocationCode").Value & " " & r.Cells("ActualQty").Value))
        Save(frm)

        Using db As New DataEntities
            Dim stock = db.tbl_trx_Inventory.OrderBy(Function(i) i.ItemCode).ThenBy(Function(i) i.LocationCode).ToList
            ' A001 BACK is 20 − 2 = 18 and MAIN is 10 − 1 = 9. A row for B001 BACK now exists at 0
            ' − 1 = −1, while B001 MAIN stays at 5.
            Assert.Equal({"A001 BACK 18", "A001 MAIN 9", "B001 BACK -1", "B001 MAIN 5"}, stock.Select(Function(i) i.ItemCode & " " & i.LocationCode & " " & i.OnhandQty.Value.ToString("0")))
            Dim issues = db.tbl_trx_Issue.OrderBy(Function(r) r.IssueRunning).ToList
            Dim history = db.tbl_trx_TransactionHistory.OrderBy(Function(h) h.TransactionRunning).ToList
            ' LastOnhandQty is the item's on-hand over both locations before each line. A001
            ' starts at 10 + 20 = 30, then 30 − 2 = 28 for the MAIN line; B001 starts at 5.
            Assert.Equal({"A001 BACK 30 2", "A001 MAIN 28 1", "B001 BACK 5 1"}, history.Select(Function(h) h.ItemCode & " " & h.LocationCode & " " & h.LastOnhandQty.Value.ToString("0") & " " & h.ActualQty.Value.ToString("0")))
            Assert.All(history, Sub(h) Assert.Equal(g_operation_issue_toCustomer, h.OperationCode))
            ' Each history row pairs with its issue line through DocumentRunning = IssueRunning
            ' and the same reference.
            Assert.Equal(issues.Select(Function(r) r.IssueRunning.ToString & r.ReferNumber), history.Select(Function(h) h.DocumentRunning & h.ReferNumber))
        End Using
    End Sub

    <Fact>
    Public Sub SaleCountsItsLinesAgainstTheTrialLimit()
        Using db As New DataEntities
            db.tbl_sys_TransactionLicense.Add(New tbl_sys_TransactionLicense With {.TransactionCount = 49})
            db.SaveChanges()
        End Using
        Dim frm = OpenIssue()
        Scan(frm, "A001")
        Scan(frm, "B001")
        Save(frm)
        Using db As New DataEntities
            ' Each line counts once: 49 + 2 = 51.
            Assert.Equal(51, db.tbl_sys_TransactionLicense.Single.TransactionCount)
        End Using
        Dim mdi = Application.OpenForms.OfType(Of MDI_WMS).Single
        ' With the count at 51, the edition label reports −1 remaining.
        Assert.Contains("เหลือ -1", mdi.lblCurrentEdition.Text)

        Invoke(frm, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        ' Escape closes the sale form and disposes it.
        Assert.True(frm.IsDisposed)
        ' Reopening the sale from the task list is refused with the limit message.
        Dim boxes = Answering(Sub() mdi.RadListControlTask.SelectedIndex = 7)
        Assert.Contains(boxes, Function(b) b.Contains("คุณใช้งานครบขอบเขต"))
        ' Mono leaves a form closed in its Load listed, disposed.
        Assert.True(Application.OpenForms.OfType(Of frmIssue).All(Function(f) f.IsDisposed))
    End Sub

    <Fact>
    Public Sub DoubleClickedPriceTakesAPriceTypeOrTheFreeItem()
        ' The selling price, the three wholesale prices, then two entries of 0, the last of them
        ' the free type. An unknown item gives no prices.
        Assert.Equal({100D, 90D, 80D, 70D, 0D, 0D}, getAllPrice("A001").Select(Function(p) p.PriceValue.Value))
        Assert.Equal(g_priceType_Free, getAllPrice("A001").Last.PriceType)
        Assert.Empty(getAllPrice("NOPE"))

        Dim frm = OpenIssue()
        Scan(frm, "A001")
        Scan(frm, "A001")
        Dim dgv = Grid(frm)
        ' The price cell must be current, so the double-click opens the price list for that line.
        dgv.CurrentCell = dgv(dgv.Columns("SalesValue").Index, 0)
        ' Choosing the second wholesale type sets 80 on the line, so 2 × 80 = 160.
        Pick(Sub() Invoke(dgv, "OnDoubleClick", EventArgs.Empty), Function(p) p.PriceType = "ราคาขายส่ง 2")
        Assert.Equal(80D, Line(frm, "A001").Cells("SalesValue").Value)
        Assert.Equal("160.00", frm.lblTotalPrice.Text)
        ' The free type puts its name into Remark and brings the grand total to 0.
        Pick(Sub() Invoke(dgv, "OnDoubleClick", EventArgs.Empty), Function(p) p.PriceType = g_priceType_Free)
        Assert.Equal(g_priceType_Free, Line(frm, "A001").Cells("Remark").Value)
        Assert.Equal("0.00", frm.lblGrandTotal.Text)
    End Sub

    <Fact>
    Public Sub SlipPrintsAfterTheSaleAndPreviewShowsTheReport()
        Using db As New DataEntities
            ' With VatSelected set to 1, the slip printed is the with-VAT invoice whose file name
            ' is searched for below.
            db.tbl_sys_Configuration.Add(New tbl_sys_Configuration With {.KeyName = "VatSelected", .Value = "1"})
            db.SaveChanges()
        End Using
        ' Slip printing on, to a printer named SLIP-80.
        SetIssuePrint(g_configValue_PrintSlip, "SLIP-80")
        Dim started = Now
        Dim frm = OpenIssue()
        Scan(frm, "A001")
        Dim boxes = Save(frm)
        ' The slip is written to the temp folder as a PNG. Only files written since this test
        ' began are counted, so older files from earlier runs do not count.
        Dim slips = Directory.GetFiles(Path.GetTempPath(), "rptIssueInvoiceWithVAT_*.png").Where(Function(f) File.GetLastWriteTime(f) >= started)
        Assert.True(slips.Count = 1, String.Join(" | ", boxes))

        Dim shown As Object = Nothing
        ' Printing the saved document with these arguments opens the report window, whose report
        ' is the plain invoice.
        OnDialog(Of frmShowReport)(Sub() Call New Printing(New DataEntities).PrintIssueInvoice("IV" & m_today & "0001", True, False),
                                   Sub(f)
                                       shown = f.CrystalReportViewer1.ReportSource
                                       f.Close()
                                   End Sub)
        Assert.IsType(Of rptIssueInvoice)(shown)
    End Sub
End Class
