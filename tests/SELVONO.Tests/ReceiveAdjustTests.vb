Imports System.Reflection

''' <summary>Receive and adjustment screens and their enquiries, opened from the main window's task list.</summary>
Public Class ReceiveAdjustTests
    Implements IDisposable

    ''' <summary>
    ''' The fixed en-US culture keeps the year on the Gregorian calendar whatever the machine's
    ''' culture is. Tests join this value into expected document numbers such as "RC" &amp; m_today
    ''' &amp; "0001".
    ''' </summary>
    Private ReadOnly m_today As String = Now.ToString("yyyyMMdd", New Globalization.CultureInfo("en-US"))

    ''' <summary>
    ''' Each test gets a fresh database, the trial key and items A001 to A003, each with cost 10 and
    ''' barcode "885" plus its code. It also gets a non-default location B, and the test then logs
    ''' in as admin. The settings must be reloaded before the path and connection are set, and those
    ''' must be set before DataEntities opens.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
        ' Mono keeps appSettings as first read; read them again so the new path and key are seen.
        ReloadAppSettings()
        setDatabasePath()
        setSQLConnection()
        Using db As New DataEntities
            For Each code In {"A001", "A002", "A003"}
                db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = code, .Barcode = "885" & code, .ItemDescription1 = "สินค้า " & code, .CostUnit = 10, .IsActive = True})
            Next
            db.tbl_mas_Locations.Add(New tbl_mas_Locations With {.WhouseCode = "WH01", .LocationCode = "B", .LocationName = "ชั้น B", .IsDefaultLocation = False, .IsActive = True})
            db.SaveChanges()
        End Using
        ' Login runs only after seeding. OpenTask depends on MOD_MDI_ACTIVE, which the next line
        ' checks was set by the login.
        LoginAs("admin", "admin")
        Assert.NotNull(MOD_MDI_ACTIVE)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing every form matters because a screen left open would be reused by OpenTask in
        ' the next test.
        CloseAllForms()
    End Sub

    ''' <summary>Types the code into the scan box and presses Enter, as a barcode reader does.</summary>
    Private Function Scan(frm As Form, code As String) As List(Of String)
        ' Find searches nested controls too. Indexing (0) throws if the form has no such box.
        Dim box = CType(frm.Controls.Find("txtScanBarcode", True)(0), TextBox)
        box.Text = code
        ' The handler is non-public, so it is fetched by reflection and invoked with an Enter key,
        ' as a reader would send. Answering returns the texts of any boxes shown, such as the
        ' unknown-item message.
        Dim handler = frm.GetType.GetMethod("txtScanBarcode_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return Answering(Sub() handler.Invoke(frm, {box, New KeyEventArgs(Keys.Enter)}))
    End Function

    Private Sub UseLocation(frm As Form, code As String)
        ' Only Tag is set, not Text. The tests rely on the form taking the location for later
        ' scans from Tag, as when A003 lands in B.
        Dim box = frm.Controls.Find("txtDefaultLocation", True)(0)
        Using db As New DataEntities
            box.Tag = db.tbl_mas_Locations.Single(Function(l) l.LocationCode = code)
        End Using
    End Sub

    Private Function Onhand(item As String, location As String) As Decimal
        Using db As New DataEntities
            ' A missing inventory row gives Nothing from FirstOrDefault, and GetValueOrDefault
            ' turns that into 0. This is why items never received read as 0.
            Return db.tbl_trx_Inventory.Where(Function(i) i.ItemCode = item And i.LocationCode = location).Select(Function(i) i.OnhandQty).FirstOrDefault.GetValueOrDefault
        End Using
    End Function

    ''' <summary>
    ''' One whole receipt: task 5, one item at one location, quantity on the only row, save
    ''' confirmed with Yes. Closing matters because an open screen is reused by the next OpenTask.
    ''' </summary>
    Private Sub ReceiveOf(item As String, location As String, qty As Decimal)
        Dim frm = OpenTask(Of frmReceive)(5)
        UseLocation(frm, location)
        Scan(frm, item)
        frm.rgvDetails.Rows.First.Cells("ActualQty").Value = qty
        Answering(Sub() frm.btnSave.PerformClick(), "Yes")
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReceiveBooksThreeItemsIntoTwoLocationsUnderOneDocument()
        Dim frm = OpenTask(Of frmReceive)(5)
        Assert.StartsWith("MAIN", frm.txtDefaultLocation.Text)
        ' A barcode and a lower-case code both resolve to A001 and add to the same row. A001 thus
        ' ends with quantity 2, and the grid has three rows.
        Scan(frm, "885A001")
        Scan(frm, "a001")
        Scan(frm, "A002")
        UseLocation(frm, "B")
        Scan(frm, "A003")
        Assert.Equal(3, frm.rgvDetails.RowCount)
        ' The cost is typed as text "12.5" and is expected stored as 12.5 on the third record,
        ' A003.
        frm.rgvDetails.Rows.Last.Cells("CostUnit").Value = "12.5"

        Dim boxes = Answering(Sub() frm.btnSave.PerformClick(), "Yes")

        ' First document of the day: prefix RC, the date, then sequence 0001.
        Dim doc = "RC" & m_today & "0001"
        Assert.Contains(boxes, Function(b) b.Contains(doc))
        Assert.Equal(0, frm.rgvDetails.RowCount)
        Assert.Equal(2D, Onhand("A001", "MAIN"))
        Assert.Equal(1D, Onhand("A002", "MAIN"))
        Assert.Equal(1D, Onhand("A003", "B"))
        Using db As New DataEntities
            Dim recs = db.tbl_trx_Receive.OrderBy(Function(r) r.ReceiveRunning).ToList
            Assert.Equal(3, recs.Count)
            Assert.All(recs, Sub(r) Assert.Equal(doc, r.ReferNumber))
            Assert.Equal(12.5D, recs(2).CostUnit)
            Dim his = db.tbl_trx_TransactionHistory.OrderBy(Function(h) h.TransactionRunning).ToList
            ' Each history row's DocumentRunning is the matching receive's running number as text,
            ' in the same order.
            Assert.Equal(recs.Select(Function(r) r.ReceiveRunning.ToString), his.Select(Function(h) h.DocumentRunning))
            Assert.All(his, Sub(h) Assert.Equal(g_operation_receive_fromConsignor, h.OperationCode))
            ' The licence count is 3, one per detail line, not one per document.
            Assert.Equal(3, db.tbl_sys_TransactionLicense.First.TransactionCount)
        End Using
    End Sub

    <Fact>
    Public Sub ReceiveAddsToTheLocationAndHistoryKeepsTheWarehouseOnhandBefore()
        ReceiveOf("A001", "B", 3)
        ReceiveOf("A001", "MAIN", 2)
        ReceiveOf("A001", "MAIN", 5)

        Assert.Equal(3D, Onhand("A001", "B"))
        Assert.Equal(7D, Onhand("A001", "MAIN"))
        Using db As New DataEntities
            Dim his = db.tbl_trx_TransactionHistory.OrderBy(Function(h) h.TransactionRunning).ToList
            ' LastOnhandQty is the warehouse total before each receipt, not the location's: 0,
            ' then 3 (B only, MAIN still 0), then 3 + 2 = 5.
            Assert.Equal({0D, 3D, 5D}, his.Select(Function(h) h.LastOnhandQty.Value))
            ' Each ReceiveOf saves its own document, so numbers run 0001 to 0003.
            Assert.Equal({"RC" & m_today & "0001", "RC" & m_today & "0002", "RC" & m_today & "0003"}, his.Select(Function(h) h.ReferNumber))
        End Using
    End Sub

    <Fact>
    Public Sub AdjustmentSetsTheCountAndWritesTheDifference()
        ReceiveOf("A001", "MAIN", 10)
        ReceiveOf("A001", "B", 4)
        ' The adjustment uses the default location MAIN, so B keeps its 4.
        Dim frm = OpenTask(Of frmAdjustment)(9)
        Scan(frm, "A001")
        ' Scanning A001 twice still gives one row, so only two rows exist.
        Scan(frm, "A001")
        Scan(frm, "A002")
        Assert.Equal(2, frm.rgvDetails.RowCount)
        Dim first = frm.rgvDetails.Rows.First
        ' The onhand shown is MAIN's 10, not the warehouse total of 14.
        Assert.Equal(10D, first.Cells("OnhandQty").Value)
        first.Cells("ActualQty").Value = "7"
        frm.rgvDetails.Rows.Last.Cells("ActualQty").Value = 5D

        Dim boxes = Answering(Sub() frm.btnSave.PerformClick(), "Yes")

        Assert.Contains(boxes, Function(b) b.Contains("AD" & m_today & "0001"))
        Assert.Equal(7D, Onhand("A001", "MAIN"))
        Assert.Equal(4D, Onhand("A001", "B"))
        Assert.Equal(5D, Onhand("A002", "MAIN"))
        Using db As New DataEntities
            Dim adj = db.tbl_trx_Adjustment.OrderBy(Function(a) a.AdjustmentRunning).ToList
            ' Adjustment rows keep the location's count before: 10 for A001, and 0 for A002, which
            ' has no inventory row.
            Assert.Equal({10D, 0D}, adj.Select(Function(a) a.LastOnhandQty.Value))
            Assert.Equal({7D, 5D}, adj.Select(Function(a) a.ActualQty.Value))
            Dim his = db.tbl_trx_TransactionHistory.Where(Function(h) h.OperationCode = g_operation_adjustment).OrderBy(Function(h) h.TransactionRunning).ToList
            ' History stores the difference, not the count: 7 - 10 = -3 and 5 - 0 = 5. Its
            ' LastOnhandQty is the warehouse total 10 + 4 = 14.
            Assert.Equal({-3D, 5D}, his.Select(Function(h) h.ActualQty.Value))
            Assert.Equal({14D, 0D}, his.Select(Function(h) h.LastOnhandQty.Value))
            Assert.Equal(adj(0).AdjustmentRunning.ToString, his(0).DocumentRunning)
        End Using
    End Sub

    <Fact>
    Public Sub AScreenLeftOpenBooksOnTheStockAsStoredNow()
        Dim receive = OpenTask(Of frmReceive)(5)
        Scan(receive, "A001")
        Answering(Sub() receive.btnSave.PerformClick(), "Yes")
        Dim adjust = OpenTask(Of frmAdjustment)(9)
        Scan(adjust, "A001")
        adjust.rgvDetails.Rows.First.Cells("ActualQty").Value = 5D
        Answering(Sub() adjust.btnSave.PerformClick(), "Yes")

        ' The task list hands back the screen already open rather than a new one.
        Assert.Same(receive, OpenTask(Of frmReceive)(5))
        Scan(receive, "A001")
        Answering(Sub() receive.btnSave.PerformClick(), "Yes")

        Assert.Equal(6D, Onhand("A001", "MAIN"))
    End Sub

    <Fact>
    Public Sub EnquiriesListTheDaysDocumentsAndFilter()
        ReceiveOf("A001", "MAIN", 2)
        ReceiveOf("A002", "B", 3)
        Dim adjust = OpenTask(Of frmAdjustment)(9)
        UseLocation(adjust, "B")
        Scan(adjust, "A002")
        adjust.rgvDetails.Rows.First.Cells("ActualQty").Value = 1D
        Answering(Sub() adjust.btnSave.PerformClick(), "Yes")

        Dim rec = OpenTask(Of frmReceiveInquiry)(6)
        Assert.Equal(2, rec.rgvDetails.RowCount)
        Dim row = rec.rgvDetails.Rows.First
        ' Cells are compared as strings, so the check follows the text shown.
        Assert.Equal({"RC" & m_today & "0001", "A001", "สินค้า A001", "MAIN", "admin"},
                     {"ReferNumber", "ItemCode", "ItemDescription1", "LocationCode", "ActualBy"}.Select(Function(c) CStr(row.Cells(c).Value)))
        ' Part of a document number is enough to filter down to RC…0002.
        rec.txtReferNumber.Text = "0002"
        rec.btnSearch.PerformClick()
        Assert.Equal("A002", rec.rgvDetails.Rows.Single.Cells("ItemCode").Value)
        rec.txtReferNumber.Text = ""
        ' The item filter also matches description text.
        rec.txtItemCode.Text = "สินค้า A001"
        rec.btnSearch.PerformClick()
        Assert.Equal("A001", rec.rgvDetails.Rows.Single.Cells("ItemCode").Value)
        ' A range of tomorrow only leaves the list empty.
        rec.dtDateFrom.Value = Today.AddDays(1)
        rec.dtDateTo.Value = Today.AddDays(1)
        rec.btnSearch.PerformClick()
        Assert.Equal(0, rec.rgvDetails.RowCount)

        Dim adj = OpenTask(Of frmAdjustmentInquiry)(10)
        Dim line = adj.rgvDetails.Rows.Single
        Assert.Equal({"AD" & m_today & "0001", "B"}, {line.Cells("ReferNumber").Value, line.Cells("LocationCode").Value})
        ' DiffQty is the count minus the onhand before: 1 - 3 = -2.
        Assert.Equal({3D, 1D, -2D}, {line.Cells("LastOnhandQty").Value, line.Cells("ActualQty").Value, line.Cells("DiffQty").Value})
    End Sub

    <Fact>
    Public Sub RefusalsWriteNothing()
        Dim frm = OpenTask(Of frmReceive)(5)
        ' Saving an empty grid only shows a box.
        Assert.Contains(Answering(Sub() frm.btnSave.PerformClick(), "Yes"), Function(b) b.Contains("ไม่พบรายการสินค้า"))
        Assert.Contains(Scan(frm, "NOPE"), Function(b) b.Contains("ไม่พบข้อมูลสินค้า NOPE"))
        Scan(frm, "A001")
        frm.rgvDetails.Rows.First.Cells("ActualQty").Value = 0D
        ' A zero quantity is refused, and the box names row 1.
        Assert.Contains(Answering(Sub() frm.btnSave.PerformClick(), "Yes"), Function(b) b.Contains("จำนวนรับเข้าต้องมากกว่า 0 ในแถวที่ 1"))
        frm.rgvDetails.Rows.First.Cells("ActualQty").Value = 1D
        ' Answering No to the confirmation leaves the row in the grid and saves nothing.
        Answering(Sub() frm.btnSave.PerformClick(), "No")
        Assert.Equal(1, frm.rgvDetails.RowCount)

        Dim adjust = OpenTask(Of frmAdjustment)(9)
        Assert.Contains(Answering(Sub() adjust.btnSave.PerformClick(), "Yes"), Function(b) b.Contains("ไม่พบรายการสินค้า"))
        Scan(adjust, "A001")
        adjust.rgvDetails.Rows.First.Cells("ActualQty").Value = -1D
        Assert.Contains(Answering(Sub() adjust.btnSave.PerformClick(), "Yes"), Function(b) b.Contains("จำนวนที่นับได้ต้องไม่ติดลบ"))

        ' Each refusal above writes no receive, adjustment, inventory or history row.
        Using db As New DataEntities
            Assert.Empty(db.tbl_trx_Receive)
            Assert.Empty(db.tbl_trx_Adjustment)
            Assert.Empty(db.tbl_trx_Inventory)
            Assert.Empty(db.tbl_trx_TransactionHistory)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningChecksTheRightsAndTheTrialLimit()
        ' The logged-in user's cached right is changed before the screen opens. Single throws
        ' unless exactly one entry matches.
        SELRETORCurrentUserPerssmion.Single(Function(p) p.tbl_mas_PermissionFunction.FuntionID = "frmAdjustment").IsModify = False
        Dim adjust = OpenTask(Of frmAdjustment)(9)
        Dim receive = OpenTask(Of frmReceive)(5)
        Assert.False(adjust.btnSave.Visible)
        Assert.True(receive.btnSave.Visible)
        adjust.Close()
        receive.Close()

        ' With the count past the trial limit, choosing task 5 shows a box. Only visible receive
        ' forms are checked, so no screen must be shown.
        UpdateTrialCount_Transaction(g_limit_transaction_trial + 1)
        Dim boxes = Answering(Sub() MOD_MDI_ACTIVE.RadListControlTask.SelectedIndex = 5)
        Assert.Contains(boxes, Function(b) b.Contains("รุ่นทดลองใช้"))
        Assert.False(Application.OpenForms.OfType(Of frmReceive).Any(Function(f) f.Visible))
    End Sub
End Class
