''' <summary>
''' Holds one transfer-out order header, with source and destination warehouse codes, order
''' references, status, audit fields, a linked operation record and its detail rows.
''' </summary>
Public Class tbl_trx_TransferOutHeader
    Public Property RowId As Long
    Public Property WhouseCode As String
    Public Property OrderNumber As String
    Public Property WhouseCodeDest As String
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

    Public Overridable Property tbl_mas_Operations As tbl_mas_Operations
    Public Overridable Property tbl_trx_TransferOutDetails As ICollection(Of tbl_trx_TransferOutDetails)

    Public Sub New()
        ' Starting with an empty HashSet lets callers add detail rows without a null check, and a
        ' row equal to one already held is not added twice.
        tbl_trx_TransferOutDetails = New HashSet(Of tbl_trx_TransferOutDetails)
    End Sub

End Class
