''' <summary>
''' One row per stock operation type, identified by OperationCode, which adjustment, issue, receive,
''' history and transfer-header rows carry; the stock movement screen shows OperationName through
''' the history row's link back here. Each collection of related rows starts as an empty HashSet, so
''' a newly constructed operation never has a Nothing collection and Add works before saving, and
''' being Overridable lets Entity Framework load them on first access. IsActive is nullable, so
''' Nothing is a third state beside True and False.
''' </summary>
Public Class tbl_mas_Operations
    ''' <summary>
    ''' The codes modUtils defines: 100 receive, 200 issue to a customer, 300 transfer out, 400
    ''' transfer in, 500 adjustment, 600 return.
    ''' </summary>
    Public Property OperationCode As String
    Public Property OperationName As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_trx_Adjustment As ICollection(Of tbl_trx_Adjustment) = New HashSet(Of tbl_trx_Adjustment)
    Public Overridable Property tbl_trx_Issue As ICollection(Of tbl_trx_Issue) = New HashSet(Of tbl_trx_Issue)
    Public Overridable Property tbl_trx_Receive As ICollection(Of tbl_trx_Receive) = New HashSet(Of tbl_trx_Receive)
    Public Overridable Property tbl_trx_TransactionHistory As ICollection(Of tbl_trx_TransactionHistory) = New HashSet(Of tbl_trx_TransactionHistory)
    Public Overridable Property tbl_trx_TransferOutHeader As ICollection(Of tbl_trx_TransferOutHeader) = New HashSet(Of tbl_trx_TransferOutHeader)
    Public Overridable Property tbl_trx_transferInHeader As ICollection(Of tbl_trx_transferInHeader) = New HashSet(Of tbl_trx_transferInHeader)

End Class
