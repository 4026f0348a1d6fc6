Public Class tbl_trx_Receive
    ''' <summary>
    ''' Numbered by the database when the row is saved; 0 until then, so the history row that
    ''' copies it must be built after SaveChanges.
    ''' </summary>
    Public Property ReceiveRunning As Long
    Public Property WhouseCode As String
    Public Property ReferNumber As String
    Public Property SupplierCode As String
    Public Property ItemCode As String
    Public Property LocationCode As String
    Public Property OperationCode As String
    Public Property ActualQty As Nullable(Of Decimal)
    Public Property CostUnit As Nullable(Of Decimal)
    Public Property Remark As String
    Public Property CancelReason As String
    Public Property ActualBy As String
    Public Property ActualDate As Nullable(Of Date)
    Public Property IsActive As Nullable(Of Boolean)
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_mas_items As tbl_mas_items
    Public Overridable Property tbl_mas_Locations As tbl_mas_Locations
    Public Overridable Property tbl_mas_Warehouse As tbl_mas_Warehouse
    Public Overridable Property tbl_mas_Users As tbl_mas_Users
    Public Overridable Property tbl_mas_Operations As tbl_mas_Operations

End Class
