''' <summary>
''' Lists the current warehouse's issue documents dated within a picked range and opens one in a
''' detail dialog. On load, init reads the matching active issue lines through m_context and groups
''' them by reference number into one grid row each, with totals. The form keeps one context for its
''' whole life. Each row also carries its document's first line entity, and clicking the view-detail
''' command passes that entity to FrmIsssueDocumentCash.
''' </summary>
Public Class FrmIssueInquiryByDoc
    ''' <summary>
    ''' init runs its queries here, and the operation and customer names are read from the entities
    ''' it returns.
    ''' </summary>
    Private m_context As New DataEntities
    Private Sub FrmIssueInquiryByDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            Call init()
        Catch ex As Exception
            ' Load failures end here as a message box.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' Restored in Finally, so the wait cursor clears even when init throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' One row per document of the current warehouse between dtDateFrom and dtDateTo, from its
    ''' active lines. The document discount sits on every line, so it is taken once, from the first.
    ''' </summary>
    Private Sub init()
        Try
            Dim dateFrom = dtDateFrom.Value.Date
            ' The upper bound is the next midnight, used with a strict <, so it covers the whole
            ' last day. For example, a dtDateTo of the 5th at 14:30 gives the 6th at 00:00, which
            ' keeps a line stamped 23:59 on the 5th.
            Dim dateTo = dtDateTo.Value.Date.AddDays(1)
            ' ToList runs the grouping in memory. Each group keeps this IssueRunning order, so
            ' First is the lowest-running line.
            Dim lines = (From elm In m_context.tbl_trx_Issue
                         Where elm.WhouseCode = g_current_warehouse.WhouseCode And elm.IsActive = True And elm.ActualDate >= dateFrom And elm.ActualDate < dateTo
                         Order By elm.IssueRunning Select elm).ToList
            ' Null amounts count as 0. For example, item discounts of 5 and 3 with a document
            ' discount of 10 give a DiscountTotal of 18. Grand totals of 100 and 50 then give 140.
            rgvDetails.DataSource = (From elm In lines Group elm By elm.ReferNumber Into grp = Group
                                     Let first = grp.First
                                     Let discountByDoc = first.DiscountByDoc.GetValueOrDefault(0)
                                     Select New With {ReferNumber, first.OperationCode, first.tbl_mas_Operations.OperationName,
                                                      .Customer = If(first.tbl_mas_Customers Is Nothing, "", first.tbl_mas_Customers.CustomerName),
                                                      .TotalPrice = grp.Sum(Function(x) x.TotalPrice.GetValueOrDefault(0)),
                                                      .DiscountTotal = grp.Sum(Function(x) x.DiscountByItem.GetValueOrDefault(0)) + discountByDoc,
                                                      .GrandTotal = grp.Sum(Function(x) x.GrandTotal.GetValueOrDefault(0)) - discountByDoc,
                                                      first.ActualDate, first.ActualBy, .IssueObject = first}).ToList
        Catch ex As Exception
            ' The exception goes up to the Load handler, which shows it.
            Throw ex
        End Try
    End Sub
    Private Sub rgvDetails_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgvDetails.CommandCellClick
        Try
            ' Clicks on any other command column are ignored.
            If e.Column.Name <> "colViewDetail" Then Exit Sub
            Dim frm As New FrmIsssueDocumentCash
            ' The dialog gets a single line entity, the document's first, not the whole group.
            frm.IssueObject = e.Row.Cells("IssueObject").Value
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
