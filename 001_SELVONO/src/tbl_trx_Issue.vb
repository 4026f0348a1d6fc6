Public Class tbl_trx_Issue
    ''' <summary>
    ''' Numbered by the database when the row is saved; 0 until then. One row is one document line,
    ''' and the lines of one document share ReferNumber.
    ''' </summary>
    Public Property IssueRunning As Long
    Public Property WhouseCode As String
    Public Property ReferNumber As String
    Public Property CustomerCode As String
    Public Property ItemCode As String
    Public Property LocationCode As String
    Public Property OperationCode As String
    Public Property SalesValue As Nullable(Of Decimal)
    Public Property CostUnit As Nullable(Of Decimal)
    Public Property ActualQty As Nullable(Of Decimal)
    Public Property TotalPrice As Nullable(Of Decimal)
    Public Property DiscountByItem As Nullable(Of Decimal)
    ''' <summary>
    ''' The document discount, repeated on every line of the document rather than split over them.
    ''' </summary>
    Public Property DiscountByDoc As Nullable(Of Decimal)
    Public Property GrandTotal As Nullable(Of Decimal)
    Public Property Commission As Nullable(Of Decimal)
    Public Property PaymentType As String
    Public Property Remark As String
    Public Property CancelReason As String
    ''' <summary>
    ''' The user code of whoever made the issue.
    ''' </summary>
    Public Property ActualBy As String
    Public Property ActualDate As Nullable(Of Date)
    ''' <summary>
    ''' False once the issue is cancelled (FrmDialogCancelIssue); cancelled rows are left out of
    ''' printing and the dashboard.
    ''' </summary>
    Public Property IsActive As Nullable(Of Boolean)
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    ''' <summary>
    ''' Overridable lets Entity Framework proxies load the related rows on first access while the
    ''' context that loaded the issue is still open.
    ''' </summary>
    Public Overridable Property tbl_mas_items As tbl_mas_items
    Public Overridable Property tbl_mas_Locations As tbl_mas_Locations
    Public Overridable Property tbl_mas_Warehouse As tbl_mas_Warehouse
    Public Overridable Property tbl_mas_Customers As tbl_mas_Customers
    Public Overridable Property tbl_mas_Users As tbl_mas_Users
    Public Overridable Property tbl_mas_Operations As tbl_mas_Operations

End Class
