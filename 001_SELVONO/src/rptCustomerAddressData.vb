''' <summary>
''' One record per customer address label, so the company details repeat on every label. Unset
''' fields keep defaults: Nothing for text and images.
''' </summary>
Public Class rptCustomerAddressData
    Public CustomerCode As String
    Public CustomerName As String
    Public Address1 As String
    Public Address2 As String
    Public PostalCode As String
    Public Mobile As String
    Public LineID As String
    Public Facebook As String
    ''' <summary>
    ''' QR code image bytes of CustomerCode.
    ''' </summary>
    Public CustomerBarcode As Byte()

    Public CompanyLogo As Byte()
    Public CompanyCode As String
    Public CompanyName As String
    Public CompanyAddress1 As String
    Public CompanyAddress2 As String
    Public CompanyPostalCode As String
    Public CompanyMobile As String
    Public CompanyContact As String
    ''' <summary>
    ''' QR code image bytes of the company contact text.
    ''' </summary>
    Public CompanyQRCodeWebSite As Byte()

End Class
