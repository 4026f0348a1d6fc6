''' <summary>
''' One row per order status, identified by OrderStatusCode; transfer-in headers link to it. Their
''' collection starts as an empty HashSet rather than Nothing, and Overridable lets Entity Framework
''' load it on first access.
''' </summary>
Public Class tbl_mas_OrderStatus
    ''' <summary>
    ''' OPEN, PARTIAL, CLOSED or CANCEL (the g_orderstatus_ constants of modUtils).
    ''' </summary>
    Public Property OrderStatusCode As String
    Public Property Description As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_trx_transferInHeader As ICollection(Of tbl_trx_transferInHeader) = New HashSet(Of tbl_trx_transferInHeader)

End Class
