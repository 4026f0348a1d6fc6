''' <summary>
''' Holds one record's values in public fields, with no logic of its own: company details with a
''' logo as bytes, an employee name, issue and reference numbers with a date, one item with image
''' bytes and decimal amounts, and a customer address. Nothing here computes the totals or
''' discounts, so they keep whatever a caller assigns.
''' </summary>
Public Class rptIssueInvoiceData
    Public ComputerID As String
    Public CurrentWarehouse As String
    Public CompanyLogo As Byte()
    Public CompanyName As String
    Public CompanyNameEng As String
    Public CompanyBranchName As String
    Public CompanyAddress1 As String
    Public CompanyAddress2 As String
    Public CompanyAddressThai As String
    Public CompanyAddressEng As String
    Public CompanyPostalCode As String
    Public CompanyTelephone As String
    Public CompanyFax As String
    Public CompanyWebSite As String
    Public CompanyFacebook As String
    Public CompanyContact As String
    Public CompanyTaxId As String
    Public EmployeeName As String

    ''' <summary>
    ''' Date is a value type, so this holds the type's default when never set, not Nothing.
    ''' </summary>
    Public ActualDate As Date
    Public IssueRunning As String
    Public ReferNumber As String
    Public ImageProduct As Byte()
    Public ItemCode As String
    Public ItemDescription As String
    ''' <summary>
    ''' Decimal fields that are never assigned read as zero.
    ''' </summary>
    Public Quantity As Decimal
    Public UnitPrice As Decimal
    Public TotalPrice As Decimal
    Public DiscountByItem As Decimal
    Public DiscountByDoc As Decimal
    Public GrandTotal As Decimal

    Public CustomerName As String
    Public CustomerAddress1 As String
    Public CustomerAddress2 As String
    Public CustomerPostalCode As String

End Class
