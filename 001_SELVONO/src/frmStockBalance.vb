''' <summary>
''' The current warehouse's on-hand per item and location, optionally narrowed to an item (code or
''' description containing the text) or a group (code or description containing the text), with the
''' totals of what is listed.
''' </summary>
Public Class frmStockBalance

    ''' <summary>
    ''' One context lives as long as the form and every search queries through it, so each press of
    ''' Search reads the database again rather than reusing the last list.
    ''' </summary>
    Private m_context As New DataEntities

    ''' <summary>
    ''' Load and Search both run loadData under a wait cursor; whatever loadData rethrows ends in a
    ''' message box here, and Finally restores the cursor in either case.
    ''' </summary>
    Private Sub frmStockBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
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
            ' The warehouse is read at each search, so the list follows g_current_warehouse as it
            ' stands at that moment.
            Dim whouse = g_current_warehouse.WhouseCode
            Dim itemText = txtItemCode.Text.Trim
            Dim groupText = txtItemGroup.Text.Trim

            Dim data = m_context.tbl_trx_Inventory.Where(Function(elm) elm.WhouseCode = whouse)
            ' Empty text after Trim adds no filter; when both boxes are filled the two Where calls
            ' chain, so a row must match the item text and the group text.
            If itemText <> "" Then data = data.Where(Function(elm) elm.ItemCode.Contains(itemText) Or elm.tbl_mas_items.ItemDescription1.Contains(itemText))
            If groupText <> "" Then data = data.Where(Function(elm) elm.tbl_mas_items.ItemGroupCode.Contains(groupText) Or elm.tbl_mas_items.tbl_mas_ItemGroup.Desciption.Contains(groupText))

            ' A missing on-hand, cost or price counts as 0.
            Dim rows = data.OrderBy(Function(elm) elm.ItemCode).ThenBy(Function(elm) elm.LocationCode).
                Select(Function(elm) New With {elm.ItemCode, elm.tbl_mas_items.ItemDescription1, .ItemGroup = elm.tbl_mas_items.tbl_mas_ItemGroup.Desciption, elm.tbl_mas_items.UnitCode, elm.LocationCode,
                                               .OnhandQty = If(elm.OnhandQty, 0D), .CostValue = If(elm.OnhandQty, 0D) * If(elm.tbl_mas_items.CostUnit, 0D), .SaleValue = If(elm.OnhandQty, 0D) * If(elm.tbl_mas_items.PriceUnit, 0D)}).ToList
            rgvDetails.DataSource = rows
            ' The totals are summed from the same list the grid shows, so they always agree with
            ' it; "#,##0.##" drops trailing zeros, so 3 plus 2.5 prints "5.5" and 1234 prints
            ' "1,234".
            lblTotalOnhand.Text = rows.Sum(Function(elm) elm.OnhandQty).ToString("#,##0.##")
            ' Money totals always keep two decimals: 1234.5 prints "1,234.50".
            lblTotalCost.Text = rows.Sum(Function(elm) elm.CostValue).ToString("#,##0.00")
            lblTotalSale.Text = rows.Sum(Function(elm) elm.SaleValue).ToString("#,##0.00")
        Catch ex As Exception
            ' Errors are passed up to the Load or Search handler, which shows them.
            Throw ex
        End Try
    End Sub
End Class
