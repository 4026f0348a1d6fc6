''' <summary>
''' The lookups the stock screens (issue, receive, adjustment, barcode labels) share: the current
''' warehouse's active locations and the active items, by code or through frmSearchData.
''' </summary>
Module modStockLookup

    ''' <summary>
    ''' The warehouse's default location, else its first active one.
    ''' </summary>
    Public Function getDefaultLocation(pContext As DataEntities) As tbl_mas_Locations
        Return pContext.tbl_mas_Locations.Where(Function(elm) elm.WhouseCode = g_current_warehouse.WhouseCode And elm.IsActive = True).
            OrderByDescending(Function(elm) elm.IsDefaultLocation).FirstOrDefault
    End Function

    ''' <summary>
    ''' The active item whose barcode or item code is pCode; Nothing when there is none.
    ''' </summary>
    Public Function findActiveItem(pContext As DataEntities, pCode As String) As tbl_mas_items
        Return pContext.tbl_mas_items.Where(Function(elm) (elm.Barcode = pCode Or elm.ItemCode = pCode) And elm.IsActive = True).FirstOrDefault
    End Function

    ''' <summary>
    ''' The location picked in the search dialog; Nothing when none was picked.
    ''' </summary>
    Public Function searchLocation(pContext As DataEntities) As tbl_mas_Locations
        Dim fields As New List(Of FieldInfoSearch)
        fields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "LocationCode", .FieldName = "LocationCode", .HeaderText = "รหัสที่จัดเก็บ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
        fields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "LocationName", .FieldName = "LocationName", .HeaderText = "ชื่อที่จัดเก็บ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
        Return showSearch(fields, pContext.tbl_mas_Locations.Where(Function(elm) elm.WhouseCode = g_current_warehouse.WhouseCode And elm.IsActive = True).ToList, "ค้นหาที่จัดเก็บ")
    End Function

    ''' <summary>
    ''' The active item picked in the search dialog, which shows the unit price when pShowPrice is
    ''' True; Nothing when none was picked.
    ''' </summary>
    Public Function searchItem(pContext As DataEntities, Optional pShowPrice As Boolean = False) As tbl_mas_items
        Dim fields As New List(Of FieldInfoSearch)
        fields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "ItemCode", .FieldName = "ItemCode", .HeaderText = "รหัสสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
        fields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "Barcode", .FieldName = "Barcode", .HeaderText = "บาร์โค้ด", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
        fields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "ItemDescription1", .FieldName = "ItemDescription1", .HeaderText = "รายละเอียดสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 250, .IsVisible = True}))
        fields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "PriceUnit", .FieldName = "PriceUnit", .HeaderText = "ราคาสินค้า", .TextAlignment = ContentAlignment.MiddleRight, .Width = 100, .IsVisible = pShowPrice}))
        Return showSearch(fields, pContext.tbl_mas_items.Where(Function(elm) elm.IsActive = True).ToList, "ค้นหาสินค้า")
    End Function

    Private Function showSearch(pFields As List(Of FieldInfoSearch), pSource As Object, pCaption As String) As Object
        Dim frm As New frmSearchData
        frm.SelectColumn = pFields
        frm.ObjectDataSource = pSource
        frm.FormCaption = pCaption
        frm.StartPosition = FormStartPosition.CenterScreen
        If frm.ShowDialog = DialogResult.OK Then Return frm.ObjectSelected
        Return Nothing
    End Function
End Module
