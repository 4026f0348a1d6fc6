''' <summary>
''' Holds one customer's contact, address, tax and grouping details, plus audit fields, and keeps
''' the tbl_trx_Issue rows linked to that customer.
''' </summary>
Public Class tbl_mas_Customers
    Public Property CustomerCode As String
    Public Property CustomerName As String
    Public Property Address1 As String
    Public Property Address2 As String
    Public Property DeliveryCode As String
    Public Property Mobile1 As String
    Public Property Mobile2 As String
    Public Property Facebook As String
    Public Property LineID As String
    Public Property SkypeID As String
    Public Property CustomerGroup As String
    ''' <summary>
    ''' Nullable, so Nothing (unset) stays distinct from False.
    ''' </summary>
    Public Property IsActive As Nullable(Of Boolean)
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String
    Public Property PostalCode As String
    Public Property Remark As String
    Public Property TaxID As String
    Public Property BranchName As String

    ''' <summary>
    ''' Starts as an empty HashSet, so a new instance can add issues without a null check.
    ''' </summary>
    Public Overridable Property tbl_trx_Issue As ICollection(Of tbl_trx_Issue) = New HashSet(Of tbl_trx_Issue)

End Class
