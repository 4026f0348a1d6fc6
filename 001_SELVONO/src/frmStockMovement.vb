''' <summary>
''' The current warehouse's stock history between two dates, oldest first, optionally narrowed to an
''' item (code or description containing the text).
''' </summary>
Public Class frmStockMovement

    ''' <summary>
    ''' One context lives as long as the form; each search queries the database again through it.
    ''' </summary>
    Private m_context As New DataEntities

    Private Sub frmStockMovement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Both dates start at today, so the first list holds only today's movements.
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
            ' The end is moved one day on and compared with <, so the whole To day counts whatever
            ' the time of day: From 1 May and To 3 May select ActualDate from 1 May 00:00 up to,
            ' but not including, 4 May 00:00.
            Dim dateTo = dtDateTo.Value.Date.AddDays(1)
            Dim itemText = txtItemCode.Text.Trim

            Dim data = m_context.tbl_trx_TransactionHistory.Where(Function(elm) elm.WhouseCode = whouse And elm.ActualDate >= dateFrom And elm.ActualDate < dateTo)
            ' Empty text after Trim adds no item filter; otherwise the item code or description
            ' must contain it.
            If itemText <> "" Then data = data.Where(Function(elm) elm.ItemCode.Contains(itemText) Or elm.tbl_mas_items.ItemDescription1.Contains(itemText))

            ' Rows are ordered by TransactionRunning, not ActualDate, and each shows LastOnhandQty
            ' beside ActualQty for that movement.
            rgvDetails.DataSource = data.OrderBy(Function(elm) elm.TransactionRunning).
                Select(Function(elm) New With {elm.ActualDate, elm.tbl_mas_Operations.OperationName, elm.ReferNumber, elm.ItemCode, elm.tbl_mas_items.ItemDescription1,
                                               elm.LocationCode, elm.LastOnhandQty, elm.ActualQty, elm.ActualBy}).ToList
        Catch ex As Exception
            ' Errors are passed up to the Load or Search handler, which shows them.
            Throw ex
        End Try
    End Sub
End Class
