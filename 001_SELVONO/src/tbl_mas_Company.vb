Public Class tbl_mas_Company
    ''' <summary>
    ''' The program keeps one company profile; frmMasterCompany creates it with code "001".
    ''' </summary>
    Public Property CompanyCode As String
    Public Property CompanyName As String
    Public Property CompanyNameEng As String
    Public Property BranchName As String
    Public Property TaxID As String
    Public Property CompanyAddress1 As String
    Public Property CompanyAddress2 As String
    Public Property AddressThai As String
    Public Property AddressENG As String
    Public Property PostalCode As String
    Public Property Telephone As String
    Public Property Fax As String
    Public Property WebSite As String
    Public Property Facebook As String
    Public Property CompanyContact As String
    ''' <summary>
    ''' Access token for LINE notifications, set in frmLineNotifySetting; Nothing means none.
    ''' </summary>
    Public Property LineToken As String
    ''' <summary>
    ''' PNG bytes of the logo printed on invoices and address sheets; Nothing prints no logo.
    ''' </summary>
    Public Property Logo As Byte()
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

End Class
