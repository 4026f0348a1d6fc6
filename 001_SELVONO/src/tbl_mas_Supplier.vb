''' <summary>
''' Supplier master row identified by SupplierCode; receive rows record a SupplierCode, but this
''' class has no collection of them, so they are reached only by querying on that code. Its nullable
''' IsActive keeps Nothing as a third state beside True and False.
''' </summary>
Public Class tbl_mas_Supplier
    Public Property SupplierCode As String
    Public Property SupplierName As String
    Public Property Address1 As String
    Public Property Address2 As String
    Public Property PostalCode As String
    Public Property Telephone As String
    Public Property Mobile As String
    Public Property Email As String
    Public Property ContactName As String
    Public Property TaxID As String
    Public Property BranchName As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

End Class
