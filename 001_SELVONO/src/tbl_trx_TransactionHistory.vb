Public Class tbl_trx_TransactionHistory
    ''' <summary>
    ''' Numbered by the database when the row is saved.
    ''' </summary>
    Public Property TransactionRunning As Long
    Public Property WhouseCode As String
    ''' <summary>
    ''' The running number of the receipt, issue or adjustment row, as text.
    ''' </summary>
    Public Property DocumentRunning As String
    Public Property ReferNumber As String
    Public Property ItemCode As String
    Public Property LocationCode As String
    Public Property OperationCode As String
    Public Property Refer1 As String
    Public Property Refer2 As String
    Public Property Refer3 As String
    ''' <summary>
    ''' The warehouse's on-hand quantity of the item before this movement.
    ''' </summary>
    Public Property LastOnhandQty As Nullable(Of Decimal)
    Public Property ActualQty As Nullable(Of Decimal)
    Public Property ActualBy As String
    Public Property ActualDate As Nullable(Of Date)

    Public Overridable Property tbl_mas_items As tbl_mas_items
    Public Overridable Property tbl_mas_Warehouse As tbl_mas_Warehouse
    Public Overridable Property tbl_mas_Operations As tbl_mas_Operations

End Class
