''' <summary>
''' One record per printed company card. Unset fields keep defaults: Nothing for text and images.
''' </summary>
Public Class rptCompanyData
    Public CompanyCode As String
    Public CompanyName As String
    Public Address1 As String
    Public Address2 As String
    Public PostalCode As String
    Public Mobile As String
    Public Contact As String
    ''' <summary>
    ''' QR code image bytes from RenderBarcode.generateQRCode.
    ''' </summary>
    Public QRCodeWebSite As Byte()

End Class
