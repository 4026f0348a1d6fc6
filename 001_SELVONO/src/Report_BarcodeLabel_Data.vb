''' <summary>
''' One record per printed barcode sticker. fillData builds a new record from an item and leaves
''' the instance it is called on unchanged, so one instance can fill a whole list.
''' </summary>
Public Class Report_BarcodeLabel_Data
    Public ItemCode As String
    Public Barcode As String
    Public ItemDescription As String
    Public PriceUnit As Decimal
    ''' <summary>
    ''' Code 128 image bytes of Barcode from RenderBarcode.generate1D.
    ''' </summary>
    Public BarcodeImage As Byte()

    ''' <summary>
    ''' A missing price prints as 0.
    ''' </summary>
    Public Function fillData(ByVal pItem As tbl_mas_items) As Report_BarcodeLabel_Data
        Try
            Dim data As New Report_BarcodeLabel_Data
            With data
                .ItemCode = pItem.ItemCode
                .Barcode = pItem.Barcode
                .ItemDescription = pItem.ItemDescription1
                .PriceUnit = pItem.PriceUnit.GetValueOrDefault(0)

                Dim objRender As New RenderBarcode
                .BarcodeImage = objRender.generate1D(.Barcode)
            End With
            Return data
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
