Public Class tbl_trx_Inventory
    ''' <summary>
    ''' Warehouse, item and location together identify the row: one on-hand balance for each.
    ''' </summary>
    Public Property WhouseCode As String
    Public Property ItemCode As String
    Public Property LocationCode As String
    ''' <summary>
    ''' Nothing is not zero: code reading .Value on it throws.
    ''' </summary>
    Public Property OnhandQty As Nullable(Of Decimal)
    Public Property HoldQty As Nullable(Of Decimal)
    Public Property LastUpdateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)

    Public Overridable Property tbl_mas_items As tbl_mas_items
    Public Overridable Property tbl_mas_Locations As tbl_mas_Locations

End Class
