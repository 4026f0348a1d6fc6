''' <summary>
''' Lists the current warehouse's issue lines between two dates, optionally narrowed to a document
''' number or an item (code or description containing the text). A line's cancel goes through
''' FrmDialogCancelIssue; the summary by document opens FrmIssueInquiryByDoc.
''' </summary>
Public Class frmIssueInquiry

    Private m_context As New DataEntities

    Private Sub frmIssueInquiry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The form opens on today's issues.
            dtDateFrom.Value = Today
            dtDateTo.Value = Today
            loadData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            loadData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub loadData()
        Try
            ' A new context each time, so the lines handed to the cancel dialog hold what is stored
            ' now (a cancelled line comes back inactive) and not what this form read before.
            m_context = New DataEntities
            Dim whouse = g_current_warehouse.WhouseCode
            Dim dateFrom = dtDateFrom.Value.Date
            ' One day is added and compared with <, so the whole of the To date is included.
            Dim dateTo = dtDateTo.Value.Date.AddDays(1)
            Dim referNumber = txtReferNumber.Text.Trim
            Dim itemText = txtItemCode.Text.Trim

            Dim data = m_context.tbl_trx_Issue.Where(Function(elm) elm.WhouseCode = whouse And elm.ActualDate >= dateFrom And elm.ActualDate < dateTo)
            If referNumber <> "" Then data = data.Where(Function(elm) elm.ReferNumber.Contains(referNumber))
            ' Item text matches either the code or the first description, anywhere in the value.
            If itemText <> "" Then data = data.Where(Function(elm) elm.ItemCode.Contains(itemText) Or elm.tbl_mas_items.ItemDescription1.Contains(itemText))

            ' IssueObject carries the issue entity itself, so the cancel handler can take it from
            ' the row's IssueObject cell.
            rgvDetails.DataSource = data.OrderBy(Function(elm) elm.IssueRunning).
                Select(Function(elm) New With {.IssueObject = elm, elm.ReferNumber, elm.ActualDate, elm.ItemCode, elm.tbl_mas_items.ItemDescription1, elm.LocationCode, elm.ActualQty,
                                               elm.SalesValue, elm.TotalPrice, elm.DiscountByItem, elm.DiscountByDoc, elm.GrandTotal, elm.ActualBy, elm.IsActive, elm.CancelReason}).ToList
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub rgvDetails_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgvDetails.CommandCellClick
        Try
            ' Clicks on any other command column are ignored.
            If e.Column.Name <> "colCancel" Then Exit Sub
            Dim frm As New FrmDialogCancelIssue
            ' The dialog gets the entity read by the latest loadData, which came from a fresh
            ' context.
            frm.CancelObject = e.Row.Cells("IssueObject").Value
            frm.StartPosition = FormStartPosition.CenterScreen
            ' The list is reloaded only when the dialog reports OK, so a cancelled line then shows
            ' as inactive with its reason.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                loadData()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnByDocument_Click(sender As Object, e As EventArgs) Handles btnByDocument.Click
        Try
            Dim frm As New FrmIssueInquiryByDoc
            ' Only the date range is passed on; the document and item filters are not.
            frm.dtDateFrom.Value = dtDateFrom.Value
            frm.dtDateTo.Value = dtDateTo.Value
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
