''' <summary>FrmDashboard as MDI_WMS opens it after login, over stock and sales put in through DataEntities.</summary>
Public Class DashboardTests
    Implements IDisposable

    ''' <summary>
    ''' Path of the database file that NewDatabase made for this instance. UseTheNewDatabase points
    ''' the global connection at it here, and again after each login form is built.
    ''' </summary>
    Private ReadOnly m_file As String

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from its own database seeded
    ''' below and ends through Dispose.
    ''' </summary>
    Public Sub New()
        m_file = NewDatabase()
        ActivateTrial()
        UseTheNewDatabase()
        Using db As New DataEntities
            ' A second warehouse holds stock and a sale that every dashboard figure must leave
            ' out, since the sums asserted are for WH01 only.
            db.tbl_mas_Warehouse.Add(New tbl_mas_Warehouse With {.WhouseCode = "WH02", .WhouseName = "สาขา", .IsActive = True})
            db.tbl_mas_Locations.Add(New tbl_mas_Locations With {.WhouseCode = "WH02", .LocationCode = "MAIN", .IsActive = True})
            ' Code, cost, price, min, max, on hand in WH01; I02 sits exactly at its minimum, I04 at its maximum.
            AddItem(db, "I01", 10, 15, 5, 50, 3)
            AddItem(db, "I02", 4, 6, 4, 50, 4)
            AddItem(db, "I03", 20, 30, 2, 20, 25)
            AddItem(db, "I04", 2, 5, 2, 20, 20)
            ' I05 is both below its minimum (2 < 5) and above its maximum (2 > 1). With IsAlert
            ' off, it shows that the flag alone keeps an item out of both alert grids.
            AddItem(db, "I05", 5, 8, 5, 1, 2).IsAlert = False
            ' 100 of I01 in WH02. If this were counted, the on-hand sum would rise from 54 to 154.
            db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = "WH02", .LocationCode = "MAIN", .ItemCode = "I01", .OnhandQty = 100})
            ' One document of two lines carries its document discount 10 on each line.
            AddIssue(db, "WH01", "IV01", "I01", 2, 5, 10, Now, True)
            AddIssue(db, "WH01", "IV01", "I03", 1, 0, 10, Now, True)
            ' IV02 is inactive, IV03 is dated yesterday and IV04 is in WH02, so each one misses
            ' today's sales for a different reason. IV03 still falls inside the 30-day chart.
            AddIssue(db, "WH01", "IV02", "I03", 4, 7, 3, Now, False)
            AddIssue(db, "WH01", "IV03", "I04", 5, 0, 0, Now.AddDays(-1), True)
            AddIssue(db, "WH02", "IV04", "I01", 9, 1, 1, Now, True)
            ' One SaveChanges commits the whole seed before any form opens and reads it.
            db.SaveChanges()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ' Mono keeps appSettings as read at start (RefreshSection does not reload them), so the path
    ' NewDatabase saved is set directly, also after frmLogin's constructor has read the stale one.
    Private Sub UseTheNewDatabase()
        g_database_path = m_file
        setSQLConnection()
    End Sub

    ''' <summary>
    ''' Adds an active, alerting item in group 99 together with its WH01 MAIN stock row. It returns
    ''' the item so a caller can change it before the save, as I05 does with IsAlert.
    ''' </summary>
    Private Shared Function AddItem(db As DataEntities, code As String, cost As Decimal, price As Decimal, min As Decimal, max As Decimal, onhand As Decimal) As tbl_mas_items
        Dim item As New tbl_mas_items With {.ItemCode = code, .Barcode = code, .ItemDescription1 = "สินค้า " & code, .UnitCode = "EA", .ItemGroupCode = "99",
            .CostUnit = cost, .PriceUnit = price, .MinStock = min, .MaxStock = max, .IsAlert = True, .IsActive = True}
        db.tbl_mas_items.Add(item)
        db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = "WH01", .LocationCode = "MAIN", .ItemCode = code, .OnhandQty = onhand})
        Return item
    End Function

    ''' <summary>
    ''' Every line is an issue to a customer at location MAIN. Lines that share doc form one
    ''' document, and each of them repeats the document discount, so readers must count that
    ''' discount once per document.
    ''' </summary>
    Private Shared Sub AddIssue(db As DataEntities, whouse As String, doc As String, code As String, qty As Decimal, discItem As Decimal, discDoc As Decimal, day As Date, active As Boolean)
        db.tbl_trx_Issue.Add(New tbl_trx_Issue With {.WhouseCode = whouse, .ReferNumber = doc, .ItemCode = code, .LocationCode = "MAIN", .OperationCode = g_operation_issue_toCustomer,
            .ActualQty = qty, .DiscountByItem = discItem, .DiscountByDoc = discDoc, .ActualDate = day, .IsActive = active})
    End Sub

    ' Logs in as admin; MDI_WMS opens the dashboard, whose worker is then awaited.
    Private Function LoginToDashboard(Optional boxes As List(Of String) = Nothing) As FrmDashboard
        Dim login As New frmLogin
        UseTheNewDatabase()
        login.Show()
        ' WaitUntil's result is asserted, and the failure text says the logon button never became
        ' enabled.
        Assert.True(WaitUntil(Function() login.btnLogon.Enabled), "the login never connected")
        login.txtuser.Text = "admin"
        login.txtpassword.Text = "admin"
        ' Answering runs the click and returns the texts shown meanwhile. The wait inside ends
        ' once a dashboard is open and its RadWaitingBar1 is hidden again, after its load has run.
        Dim seen = Answering(Sub()
                                 login.btnLogon.PerformClick()
                                 WaitUntil(Function() Application.OpenForms.OfType(Of FrmDashboard).Any AndAlso
                                               Not Application.OpenForms.OfType(Of FrmDashboard).First.RadWaitingBar1.Visible)
                             End Sub)
        If boxes IsNot Nothing Then boxes.AddRange(seen)
        Dim frm = Application.OpenForms.OfType(Of FrmDashboard).FirstOrDefault
        ' On failure, the collected texts become the assertion message, so an error box from the
        ' login shows in the test output.
        Assert.True(frm IsNot Nothing, String.Join(" | ", seen))
        Return frm
    End Function

    Private Shared Function Codes(grid As Telerik.WinControls.UI.RadGridView) As String()
        ' Sorted by code, so the comparison does not depend on the grid's row order.
        Return grid.Rows.Select(Function(r) CStr(r.Cells("ItemCode").Value)).OrderBy(Function(c) c).ToArray
    End Function

    <Fact>
    Public Sub DashboardShowsTheWarehouseSumsAndAlerts()
        Dim frm = LoginToDashboard()

        ' WH01 only: 3+4+25+20+2 on hand; price and cost times quantity.
        Assert.Equal("54", frm.lblInventSumQuantity.Text)
        Assert.Equal("935.00", frm.lblInventSumSaleValue.Text)
        Assert.Equal("596.00", frm.lblInventSumCostUnit.Text)
        ' Today's active lines: 2x15 + 1x30 = 60, less item discount 5 and the document's 10 once.
        Assert.Equal("฿ 45.00", frm.lblInventSumSaleToday.Text)
        ' The discount label adds both kinds: IV01's item discount 5 plus its document discount 10
        ' counted once gives 15.
        Assert.Equal("฿ 15.00", frm.lblDiscount.Text)
        ' Items exactly at their limit and the item without alert stay out.
        Assert.Equal({"I01"}, Codes(frm.rgvMinimum))
        Assert.Equal({"I03"}, Codes(frm.rgvMaximun))
        ' Active issues of the last 30 days in the one item group: 2 + 1 + 5.
        Dim pie = CType(frm.RadChartView_BestSellersGroup.Series.Single.DataSource, List(Of KeyValuePair(Of Double, Object)))
        ' Every item is in group 99, so there is a single slice. Counting IV02 (inactive, 4) would
        ' make the key 12, and counting IV04 (WH02, 9) would make it 17.
        Assert.Equal(8.0, pie.Single.Key)
    End Sub

    <Fact>
    Public Sub RefreshFromTheContextMenuReadsNewStock()
        Dim frm = LoginToDashboard()
        Using db As New DataEntities
            ' Lowering I02 from 4 to 3 puts it one below its minimum and takes the WH01 sum one
            ' below 54.
            db.tbl_trx_Inventory.Single(Function(x) x.WhouseCode = "WH01" AndAlso x.ItemCode = "I02").OnhandQty = 3
            db.SaveChanges()
        End Using

        ' The context menu's refresh reruns the load, and the wait ends when RadWaitingBar1 is
        ' hidden again.
        frm.cmnRefresh.PerformClick()
        Assert.True(WaitUntil(Function() Not frm.RadWaitingBar1.Visible))

        Assert.Equal("53", frm.lblInventSumQuantity.Text)
        Assert.Equal({"I01", "I02"}, Codes(frm.rgvMinimum))
        ' The chart still has exactly one series, so a refresh replaces the series instead of
        ' adding another.
        Assert.Single(frm.RadChartView_BestSellersGroup.Series)
    End Sub

    <Fact>
    Public Sub ItemCommandOfTheMaximumGridOpensTheItem()
        Dim frm = LoginToDashboard()
        Dim opened As String = Nothing
        ' The timer ticks on the message loop while the click runs. It can therefore catch the
        ' item window, record which item it shows and close it, even if the click waits for that
        ' window to close.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim item = Application.OpenForms.OfType(Of frmMasterItem).FirstOrDefault
                                   If item Is Nothing OrElse Not item.Visible Then Return
                                   opened = item.param_Item.ItemCode
                                   item.Close()
                               End Sub
        timer.Start()
        ' The grid's first control is an inner DataGridView. The protected OnCellClick is reached
        ' by reflection, as a real click on that grid would call it.
        Dim inner = CType(frm.rgvMaximun.Controls(0), DataGridView)
        ' Row 0 of the maximum grid is I03, the only item above its maximum.
        inner.CurrentCell = inner(0, 0)
        Answering(Sub() GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                      Invoke(inner, {New DataGridViewCellEventArgs(0, 0)}))
        timer.Stop()

        Assert.Equal("I03", opened)
    End Sub

    <Fact>
    Public Sub AFailedLoadIsReportedAndTheWaitingStops()
        Using db As New DataEntities
            ' A null on-hand quantity for I05 makes the dashboard's load fail, as the message and
            ' the zero sum below show.
            db.tbl_trx_Inventory.Single(Function(x) x.WhouseCode = "WH01" AndAlso x.ItemCode = "I05").OnhandQty = Nothing
            db.SaveChanges()
        End Using
        Dim boxes As New List(Of String)
        Dim frm = LoginToDashboard(boxes)

        Assert.Contains(boxes, Function(b) b.Contains("โหลดข้อมูลหน้าหลักไม่สำเร็จ"))
        ' After the failure, the fourth waiting bar is hidden again and the quantity label keeps
        ' 0.
        Assert.False(frm.RadWaitingBar4.Visible)
        Assert.Equal("0", frm.lblInventSumQuantity.Text)
    End Sub
End Class
