''' <summary>
''' Holds one storage location record: its warehouse and location codes, name, flags and audit
''' fields, plus navigation members to its parent warehouse and to the adjustment, inventory, issue,
''' receive and transfer detail records that point to it.
''' </summary>
Public Class tbl_mas_Locations
    Public Property WhouseCode As String
    Public Property LocationCode As String
    Public Property LocationName As String
    ''' <summary>
    ''' Both flags are three-state: Nothing means no value was set and differs from False, so
    ''' callers must check HasValue or use GetValueOrDefault.
    ''' </summary>
    Public Property IsDefaultLocation As Nullable(Of Boolean)
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_mas_Warehouse As tbl_mas_Warehouse
    ''' <summary>
    ''' Each collection starts as an empty HashSet, so it is never Nothing on a new instance and an
    ''' item already present is not added twice.
    ''' </summary>
    Public Overridable Property tbl_trx_Adjustment As ICollection(Of tbl_trx_Adjustment) = New HashSet(Of tbl_trx_Adjustment)
    Public Overridable Property tbl_trx_Inventory As ICollection(Of tbl_trx_Inventory) = New HashSet(Of tbl_trx_Inventory)
    Public Overridable Property tbl_trx_Issue As ICollection(Of tbl_trx_Issue) = New HashSet(Of tbl_trx_Issue)
    Public Overridable Property tbl_trx_Receive As ICollection(Of tbl_trx_Receive) = New HashSet(Of tbl_trx_Receive)
    Public Overridable Property tbl_trx_TransferInDetails As ICollection(Of tbl_trx_TransferInDetails) = New HashSet(Of tbl_trx_TransferInDetails)
    Public Overridable Property tbl_trx_TransferOutDetails As ICollection(Of tbl_trx_TransferOutDetails) = New HashSet(Of tbl_trx_TransferOutDetails)

End Class
