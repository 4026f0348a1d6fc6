' Turns a string into encoded image bytes for either a Code 128 barcode or a QR code, using ZXing.
' Both methods follow the same steps: a ZXing BarcodeWriter draws a bitmap, ImageConverter turns
' it into a byte array, and the bitmap is then disposed. Callers get bytes they can load back into
' an image, then store or print.
Imports ZXing
Imports ZXing.Common
Imports ZXing.OneD
Imports ZXing.QrCode

Public Class RenderBarcode

    ''' <summary>
    ''' Generator set of pixel 1 dimension. Data to set render return byte() then cast to bitmap [c]
    ''' </summary>
    ''' <param name="pValue">Value to create barcode</param>
    ''' <returns>Byte()</returns>
    Public Function generate1D(pValue As String) As Byte()
        Try
            Dim code128Writer = New Code128Writer()
            Dim hint = New Dictionary(Of EncodeHintType, Object)()
            hint.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            Dim code128Matrix As BitMatrix = code128Writer.encode(pValue, BarcodeFormat.CODE_128, 500, 500, hint)
            Dim barcodeWriter As New BarcodeWriter()
            barcodeWriter.Format = BarcodeFormat.CODE_128
            ' PureBarcode leaves out the human-readable text under the bars. The UTF-8 hint sets
            ' the character set used to encode the value.
            barcodeWriter.Options.PureBarcode = True
            barcodeWriter.Options.Hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            Dim bm As Bitmap = barcodeWriter.Write(pValue)
            Dim converter As ImageConverter = New ImageConverter
            Dim ImgData As Object = converter.ConvertTo(bm, GetType(Byte()))
            ' The byte array is a separate object from the bitmap, so the bitmap is released here
            ' to free its GDI resources.
            bm.Dispose()
            Return DirectCast(ImgData, Byte())
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Generateing QR CodeData
    ''' </summary>
    ''' <returns>[Byte()] result QR CodeImageData</returns>
    Public Function generateQRCode(pValue As String) As Byte()
        Try
            Dim myQRWriter = New QRCodeWriter()
            Dim hint = New Dictionary(Of EncodeHintType, Object)()
            hint.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            Dim qrMatrix As BitMatrix = myQRWriter.encode(pValue, BarcodeFormat.QR_CODE, 500, 500, hint)

            ' Same steps as generate1D, but with the QR format, so the image is a square matrix.
            Dim qr_write As New BarcodeWriter()
            qr_write.Format = BarcodeFormat.QR_CODE
            qr_write.Options.PureBarcode = True
            qr_write.Options.Hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            Dim bm As Bitmap = qr_write.Write(pValue)
            Dim converter As ImageConverter = New ImageConverter
            Dim ImgData As Object = converter.ConvertTo(bm, GetType(Byte()))
            bm.Dispose()
            Return DirectCast(ImgData, Byte())
        Catch ex As Exception
            Throw ex
        End Try
    End Function


End Class
