''' <summary>
''' Lists the current warehouse's receipts between two dates, optionally narrowed to a document
''' number or an item (code or description containing the text).
''' </summary>
Public Class frmReceiveInquiry

    ''' <summary>
    ''' One context is kept for the form's life and reused by every search.
    ''' </summary>
    Private m_context As New DataEntities

    Private Sub frmReceiveInquiry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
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
            Dim whouse = g_current_warehouse.WhouseCode
            Dim dateFrom = dtDateFrom.Value.Date
            ' The end bound is midnight after the To date and is exclusive, so the whole To day is
            ' included. Example: with From and To both today, the search covers today from 00:00
            ' up to, but not including, tomorrow 00:00.
            Dim dateTo = dtDateTo.Value.Date.AddDays(1)
            Dim referNumber = txtReferNumber.Text.Trim
            Dim itemText = txtItemCode.Text.Trim

            Dim data = m_context.tbl_trx_Receive.Where(Function(elm) elm.WhouseCode = whouse And elm.ActualDate >= dateFrom And elm.ActualDate < dateTo)
            ' Each filter is a substring match and is added only when its box has text.
            If referNumber <> "" Then data = data.Where(Function(elm) elm.ReferNumber.Contains(referNumber))
            ' An item filter matches either the code or the item's first description.
            If itemText <> "" Then data = data.Where(Function(elm) elm.ItemCode.Contains(itemText) Or elm.tbl_mas_items.ItemDescription1.Contains(itemText))

            ' Rows are ordered by ReceiveRunning and projected to the grid's columns. ToList runs
            ' the query here.
            rgvDetails.DataSource = data.OrderBy(Function(elm) elm.ReceiveRunning).
                Select(Function(elm) New With {elm.ReferNumber, elm.ActualDate, elm.ItemCode, elm.tbl_mas_items.ItemDescription1, elm.LocationCode, elm.ActualQty, elm.CostUnit, elm.ActualBy}).ToList
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
