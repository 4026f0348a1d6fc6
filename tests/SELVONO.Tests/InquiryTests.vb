Imports System.Reflection
Imports Telerik.WinControls.UI

''' <summary>The issue enquiry with its cancel and reprint windows, the stock balance and the stock movement.</summary>
Public Class InquiryTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh database seeded with A001 in group 10, B001 in group 99, customer
    ''' C001 and a second WH01 location, BACK, which is not the default. It then logs in as admin.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
        ' Reloaded so that setDatabasePath reads the path NewDatabase saved.
        ReloadAppSettings()
        setDatabasePath()
        setSQLConnection()
        Using db As New DataEntities
            db.tbl_mas_ItemGroup.Add(New tbl_mas_ItemGroup With {.ItemGroupCode = "10", .Desciption = "เสื้อผ้า", .IsActive = True})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "A001", .ItemDescription1 = "เสื้อ", .UnitCode = "EA", .ItemGroupCode = "10", .CostUnit = 60, .PriceUnit = 100, .IsActive = True})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "B001", .ItemDescription1 = "กางเกง", .UnitCode = "EA", .ItemGroupCode = "99", .CostUnit = 30, .PriceUnit = 50, .IsActive = True})
            db.tbl_mas_Customers.Add(New tbl_mas_Customers With {.CustomerCode = "C001", .CustomerName = "สมชาย"})
            db.tbl_mas_Locations.Add(New tbl_mas_Locations With {.WhouseCode = "WH01", .LocationCode = "BACK", .LocationName = "หลังร้าน", .IsDefaultLocation = False, .IsActive = True})
            db.SaveChanges()
        End Using
        LoginAs("admin", "admin")
        Assert.NotNull(MOD_MDI_ACTIVE)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>
    ''' Writes one issue line directly. SalesValue is the unit price, total / qty, and GrandTotal
    ''' subtracts only the item discount; the document discount, repeated on each line, is left to
    ''' the readers. For example, Sale("IV1", "A001", 3, 300, 30, 20) gives 100 each and a
    ''' GrandTotal of 270. A qty of 0 throws on the Decimal division.
    ''' </summary>
    Private Shared Sub Sale(refer As String, item As String, qty As Decimal, total As Decimal, discountByItem As Decimal, discountByDoc As Decimal, Optional customer As String = Nothing, Optional active As Boolean = True)
        Using db As New DataEntities
            db.tbl_trx_Issue.Add(New tbl_trx_Issue With {.WhouseCode = "WH01", .ReferNumber = refer, .ItemCode = item, .LocationCode = "MAIN", .CustomerCode = customer,
                                 .OperationCode = g_operation_issue_toCustomer, .ActualQty = qty, .SalesValue = total / qty, .TotalPrice = total, .DiscountByItem = discountByItem,
                                 .DiscountByDoc = discountByDoc, .GrandTotal = total - discountByItem, .ActualBy = "admin", .ActualDate = Now, .IsActive = active})
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>
    ''' Adds one stock row with nothing on hold. qty is nullable so that a test can store a null
    ''' on-hand.
    ''' </summary>
    Private Shared Sub Stock(item As String, location As String, qty As Decimal?, Optional whouse As String = "WH01")
        Using db As New DataEntities
            db.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = whouse, .ItemCode = item, .LocationCode = location, .OnhandQty = qty, .HoldQty = 0})
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>Clicks the command cell as the grid's own button column does.</summary>
    Private Shared Sub ClickCommand(grid As RadGridView, column As String, row As Integer)
        ' The grid's inner DataGridView is the one that takes the click.
        Dim dgv = grid.Controls.OfType(Of DataGridView).Single
        ' With filtering on, the inner grid has a filter row ahead of the data, so data row n is
        ' grid row n + 1.
        Dim filterRow = If(grid.MasterTemplate.EnableFiltering, 1, 0)
        ' Waits, with 5 as WaitUntil's limit, until the inner grid holds every data row, so the
        ' index points at the intended line.
        Assert.True(WaitUntil(Function() dgv.RowCount = grid.RowCount + filterRow, 5))
        ' OnCellClick is protected, so it is reached by reflection and called at the named
        ' column's index.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(dgv, {New DataGridViewCellEventArgs(dgv.Columns(column).Index, row + filterRow)})
    End Sub

    ''' <summary>
    ''' Clicks the line's cancel cell and handles the cancel dialog this opens. boxes collects the
    ''' texts shown on confirming.
    ''' </summary>
    Private Shared Function Cancel(frm As frmIssueInquiry, row As Integer, reason As String) As List(Of String)
        Dim boxes As New List(Of String)
        OnDialog(Of FrmDialogCancelIssue)(Sub() ClickCommand(frm.rgvDetails, "colCancel", row),
                                          Sub(d)
                                              d.txtReason.Text = reason
                                              boxes.AddRange(Answering(Sub() d.btnConfirm.PerformClick(), "Yes"))
                                              ' A DialogResult still at None means the confirm
                                              ' left the dialog open, as when the reason is
                                              ' refused, so the dialog is closed with its exit
                                              ' button.
                                              If d.DialogResult = DialogResult.None Then d.btnExit.PerformClick()
                                          End Sub)
        Return boxes
    End Function

    <Fact>
    Public Sub CancelReturnsStockAndHistoryOnlyWhileTheLineIsActive()
        Sale("IV1", "A001", 3, 300, 0, 0)
        Stock("A001", "MAIN", 7)
        Dim frm = OpenTask(Of frmIssueInquiry)(8)
        Assert.Equal(1, frm.rgvDetails.RowCount)

        ' A reason made only of spaces is refused with a message.
        Assert.Contains(Cancel(frm, 0, "  "), Function(b) b.Contains("กรุณาระบุเหตุผล"))
        Cancel(frm, 0, "ลูกค้าคืน")
        ' The grid row shows the cancellation and its reason at once, without the enquiry being
        ' reopened.
        Assert.Equal(False, frm.rgvDetails.Rows(0).Cells("IsActive").Value)
        Assert.Equal("ลูกค้าคืน", frm.rgvDetails.Rows(0).Cells("CancelReason").Value)
        ' A second cancel of the now inactive line.
        Cancel(frm, 0, "อีกครั้ง")

        Using db As New DataEntities
            ' 7 + 3 = 10: the 3 sold came back exactly once, despite the two cancels.
            Assert.Equal(10D, db.tbl_trx_Inventory.Single.OnhandQty)
            Dim history = db.tbl_trx_TransactionHistory.Single
            ' A single return is logged as operation 600, from on-hand 7 by 3. The reason stored
            ' is the last one given, so the second cancel still updates it.
            Assert.Equal({"600", "IV1", "7", "3"}, {history.OperationCode, history.ReferNumber, history.LastOnhandQty.Value.ToString("0"), history.ActualQty.Value.ToString("0")})
            Assert.Equal("อีกครั้ง", db.tbl_trx_Issue.Single.CancelReason)
        End Using
    End Sub

    <Fact>
    Public Sub CancelOfALineAnotherUserCancelledReturnsNoStock()
        Sale("IV1", "A001", 3, 300, 0, 0)
        Stock("A001", "MAIN", 7)
        Dim frm = OpenTask(Of frmIssueInquiry)(8)
        Using db As New DataEntities
            ' The line is deactivated in the database after the enquiry has loaded it.
            db.tbl_trx_Issue.Single.IsActive = False
            db.SaveChanges()
        End Using
        Cancel(frm, 0, "ซ้ำ")

        Using db As New DataEntities
            ' Stock stays at 7 and no history is written, because the line was already inactive
            ' when the cancel ran.
            Assert.Equal(7D, db.tbl_trx_Inventory.Single.OnhandQty)
            Assert.Empty(db.tbl_trx_TransactionHistory)
        End Using
    End Sub

    <Fact>
    Public Sub ByDocumentCountsTheDocumentDiscountOnceAndReprintsInPreview()
        ' IV1 is made of A001 at 300 with item discount 30 and document discount 20, B001 at 50
        ' with the same document discount, and an inactive B001 line that must not count.
        Sale("IV1", "A001", 3, 300, 30, 20)
        Sale("IV1", "B001", 1, 50, 0, 20)
        Sale("IV1", "B001", 2, 100, 0, 20, active:=False)
        Sale("IV2", "A001", 1, 100, 0, 0, "C001")
        Dim frm = OpenTask(Of frmIssueInquiry)(8)
        Dim docs As List(Of String) = Nothing
        Dim enabled As New List(Of Boolean)
        Dim shown As New List(Of Object)
        OnDialog(Of FrmIssueInquiryByDoc)(
            Sub() frm.btnByDocument.PerformClick(),
            Sub(byDoc)
                ' Each document row is joined as reference, customer name, operation name, total,
                ' discount and grand total.
                docs = byDoc.rgvDetails.Rows.Select(Function(r) String.Join(" ", r.Cells("ReferNumber").Value, r.Cells("Customer").Value, r.Cells("OperationName").Value,
                                                                            CDec(r.Cells("TotalPrice").Value).ToString("0"), CDec(r.Cells("DiscountTotal").Value).ToString("0"),
                                                                            CDec(r.Cells("GrandTotal").Value).ToString("0"))).ToList
                ' Row 0 is IV1 and row 1 is IV2, in the order asserted for docs.
                For Each row In {0, 1}
                    OnDialog(Of FrmIsssueDocumentCash)(
                        Sub() ClickCommand(byDoc.rgvDetails, "colViewDetail", row),
                        Sub(d)
                            ' Records, for each document, whether btnPrintCustomer and RadButton1
                            ' are enabled.
                            enabled.AddRange({d.btnPrintCustomer.Enabled, d.RadButton1.Enabled})
                            d.RadCheckBox1.Checked = True
                            ' With RadCheckBox1 checked, RadButton2 and RadButton3 each open a
                            ' report window. Its report is recorded, and the window is then
                            ' closed.
                            For Each button In {d.RadButton2, d.RadButton3}
                                OnDialog(Of frmShowReport)(Sub() button.PerformClick(), Sub(v)
                                                                                            shown.Add(v.CrystalReportViewer1.ReportSource)
                                                                                            v.Close()
                                                                                        End Sub)
                            Next
                            d.btnCancel.PerformClick()
                        End Sub)
                Next
                byDoc.Close()
            End Sub)

        ' IV1 has no customer, hence the double space. Its total is 300 + 50 = 350 and its
        ' discount 30 + 20 = 50, the 20 counted once rather than per line, leaving 300; the
        ' inactive line's 100 is left out.
        Assert.Equal({"IV1  เบิก/ขายสินค้าให้ลูกค้า 350 50 300", "IV2 สมชาย เบิก/ขายสินค้าให้ลูกค้า 100 0 100"}, docs)
        ' Both buttons are off for IV1, which has no customer, and on for IV2, which has C001.
        Assert.Equal({False, False, True, True}, enabled)
        ' For each document, RadButton2 shows the invoice and RadButton3 the packing list.
        Assert.Equal({GetType(rptIssueInvoice), GetType(rptPackingList), GetType(rptIssueInvoice), GetType(rptPackingList)}, shown.Select(Function(s) s.GetType))
    End Sub

    <Fact>
    Public Sub StockBalanceSumsTheWarehouseOnhandAndValues()
        Using db As New DataEntities
            db.tbl_mas_Warehouse.Add(New tbl_mas_Warehouse With {.WhouseCode = "WH02", .WhouseName = "สาขา", .IsActive = True})
            db.tbl_mas_Locations.Add(New tbl_mas_Locations With {.WhouseCode = "WH02", .LocationCode = "MAIN", .LocationName = "หลัก", .IsActive = True})
            ' An item with no unit and no prices; its stock row below has a null on-hand.
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "C001", .ItemDescription1 = "หมวก", .ItemGroupCode = "99", .IsActive = True})
            db.SaveChanges()
        End Using
        Stock("A001", "MAIN", 6)
        Stock("A001", "BACK", 4)
        Stock("B001", "MAIN", 3)
        Stock("C001", "MAIN", Nothing)
        ' Stock in WH02, which the WH01 balance leaves out.
        Stock("B001", "MAIN", 100, "WH02")
        Dim frm = OpenTask(Of frmStockBalance)(1)
        ' One row for each item and location. Cost and sale values are on-hand times CostUnit and
        ' PriceUnit, for example A001 BACK 4 × 60 = 240 and 4 × 100 = 400. C001's null on-hand
        ' shows as 0.
        Assert.Equal({"A001 BACK 4 240 400", "A001 MAIN 6 360 600", "B001 MAIN 3 90 150", "C001 MAIN 0 0 0"},
                     frm.rgvDetails.Rows.Select(Function(r) String.Join(" ", r.Cells("ItemCode").Value, r.Cells("LocationCode").Value, CDec(r.Cells("OnhandQty").Value).ToString("0"),
                                                                      CDec(r.Cells("CostValue").Value).ToString("0"), CDec(r.Cells("SaleValue").Value).ToString("0"))))
        ' Totals: 4 + 6 + 3 = 13 on hand, 240 + 360 + 90 = 690 cost, and 400 + 600 + 150 = 1,150
        ' sale.
        Assert.Equal({"13", "690.00", "1,150.00"}, {frm.lblTotalOnhand.Text, frm.lblTotalCost.Text, frm.lblTotalSale.Text})

        frm.txtItemGroup.Text = "10"
        frm.btnSearch.PerformClick()
        ' Group 10 holds only A001, giving 4 + 6 = 10, 240 + 360 = 600 and 400 + 600 = 1,000.
        Assert.Equal({"10", "600.00", "1,000.00"}, {frm.lblTotalOnhand.Text, frm.lblTotalCost.Text, frm.lblTotalSale.Text})
    End Sub

    <Fact>
    Public Sub StockMovementListsTheDaysHistoryWithOperationNames()
        Using db As New DataEntities
            ' Three movements dated today and one dated ten days ago; the old one is not listed
            ' when the form opens.
            For Each h In {New With {.Op = "100", .Item = "A001", .Days = -10}, New With {.Op = "100", .Item = "A001", .Days = 0},
                           New With {.Op = "200", .Item = "B001", .Days = 0}, New With {.Op = "600", .Item = "A001", .Days = 0}}
                ' ReferNumber is DOC plus the operation code, so the two rows with operation 100
                ' share DOC100.
                db.tbl_trx_TransactionHistory.Add(New tbl_trx_TransactionHistory With {.WhouseCode = "WH01", .ReferNumber = "DOC" & h.Op, .ItemCode = h.Item, .LocationCode = "MAIN",
                                                  .OperationCode = h.Op, .LastOnhandQty = 5, .ActualQty = 1, .ActualBy = "admin", .ActualDate = Now.AddDays(h.Days)})
            Next
            db.SaveChanges()
        End Using
        Dim frm = OpenTask(Of frmStockMovement)(2)
        ' Operation codes 100, 200 and 600 are shown by their names, in the order the rows were
        ' added.
        Assert.Equal({"รับสินค้าเข้า A001", "เบิก/ขายสินค้าให้ลูกค้า B001", "รับคืนสินค้า A001"},
                     frm.rgvDetails.Rows.Select(Function(r) r.Cells("OperationName").Value & " " & r.Cells("ItemCode").Value))

        frm.txtItemCode.Text = "B001"
        frm.btnSearch.PerformClick()
        ' Filtering by item code leaves B001's only movement, DOC200.
        Assert.Equal("DOC200", frm.rgvDetails.Rows.Single.Cells("ReferNumber").Value)
    End Sub
End Class
