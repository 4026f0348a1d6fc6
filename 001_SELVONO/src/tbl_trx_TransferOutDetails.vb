''' <summary>
''' One line of a transfer-out document: which item leaves which warehouse location, its ordered and
''' actual quantities (either may be empty, as both are nullable), a remark, and who created or last
''' changed it and when. HeaderRowId ties the line to its header, which the navigation property also
''' reaches.
''' </summary>
Public Class tbl_trx_TransferOutDetails
    Public Property RowId As Long
    ''' <summary>
    ''' The RowId of the tbl_trx_TransferOutHeader row this line belongs to.
    ''' </summary>
    Public Property HeaderRowId As Long
    Public Property WhouseCode As String
    Public Property OrderNumber As String
    Public Property ItemCode As String
    Public Property LocationCode As String
    Public Property OrderQty As Nullable(Of Decimal)
    Public Property ActualQty As Nullable(Of Decimal)
    Public Property Remark As String
    Public Property CreatedDate As Nullable(Of Date)
    Public Property CreatedBy As String
    Public Property LastUpdatedDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_mas_items As tbl_mas_items
    Public Overridable Property tbl_mas_Locations As tbl_mas_Locations
    Public Overridable Property tbl_trx_TransferOutHeader As tbl_trx_TransferOutHeader

End Class
