' Holds one transfer-in order header, meaning its warehouse and order keys, the source warehouse
' and order, references, dates, status and audit fields, with links to its operation, status
' record and detail lines.
Partial Public Class tbl_trx_transferInHeader
    Public Property RowId As Long
    Public Property WhouseCode As String
    Public Property OrderNumber As String
    Public Property WhouseCodeSource As String
    Public Property OrderNumberSoruce As String
    Public Property OrderDescription As String
    Public Property Refer1Number As String
    Public Property Refer2Number As String
    Public Property OrderDate As Nullable(Of Date)
    Public Property OperationCode As String
    Public Property OrderStatus As String
    Public Property Remark As String
    Public Property CreatedDate As Nullable(Of Date)
    Public Property CreatedBy As String
    Public Property LastUpdatedDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Sub New()
        ' Starting with an empty set lets callers add detail lines to a new header without a null
        ' check.
        Me.tbl_trx_TransferInDetails = New HashSet(Of tbl_trx_TransferInDetails)
    End Sub

    Public Overridable Property tbl_mas_Operations As tbl_mas_Operations
    Public Overridable Property tbl_mas_OrderStatus As tbl_mas_OrderStatus
    Public Overridable Property tbl_trx_TransferInDetails As ICollection(Of tbl_trx_TransferInDetails)

End Class
