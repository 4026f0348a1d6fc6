Partial Public Class tbl_mas_Warehouse
    ''' <summary>
    ''' The stock screens filter locations, inventory and history on g_current_warehouse.WhouseCode,
    ''' so this code decides which rows every one of those lists holds.
    ''' </summary>
    Public Property WhouseCode As String
    Public Property WhouseName As String
    Public Property Address1 As String
    Public Property Address2 As String
    Public Property City As String
    Public Property Province As String
    Public Property Country As String
    Public Property Telephone As String
    Public Property Fax As String
    Public Property Email As String
    Public Property WebSite As String
    Public Property Remark As String
    Public Property EXT01 As String
    Public Property EXT02 As String
    Public Property EXT03 As Nullable(Of Decimal)
    Public Property EXT04 As Nullable(Of Decimal)
    ''' <summary>
    ''' A VB If treats Nothing as False here too.
    ''' </summary>
    Public Property DefaultWarehouse As Nullable(Of Boolean)
    ''' <summary>
    ''' IsActive is nullable too, so Nothing counts as False in a VB If.
    ''' </summary>
    Public Property IsActive As Nullable(Of Boolean)
    Public Property CreateDate As Nullable(Of Date)
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateBy As String

    ''' <summary>
    ''' As with users, these collections start empty rather than Nothing, and Overridable allows
    ''' lazy loading.
    ''' </summary>
    Public Overridable Property tbl_mas_Locations As ICollection(Of tbl_mas_Locations) = New HashSet(Of tbl_mas_Locations)
    Public Overridable Property tbl_trx_Issue As ICollection(Of tbl_trx_Issue) = New HashSet(Of tbl_trx_Issue)
    Public Overridable Property tbl_trx_Receive As ICollection(Of tbl_trx_Receive) = New HashSet(Of tbl_trx_Receive)
    ''' <summary>
    ''' frmStockMovement does not read this collection; it queries tbl_trx_TransactionHistory by
    ''' WhouseCode directly, so history shows there whether or not this set has been loaded.
    ''' </summary>
    Public Overridable Property tbl_trx_TransactionHistory As ICollection(Of tbl_trx_TransactionHistory) = New HashSet(Of tbl_trx_TransactionHistory)

End Class
