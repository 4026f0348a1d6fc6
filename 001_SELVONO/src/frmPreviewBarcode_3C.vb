''' <summary>
''' Previews barcode stickers for the items in ItemProducts and prints them. On load, the printer
''' and paper-size labels are filled from globalConfig. Preview then builds one data row per item,
''' binds the rows to a new rptBarcodeSticker_3C and shows it in the viewer at 200% zoom. The print
''' button sends that same report to the configured barcode printer, and closing the form disposes
''' it.
''' </summary>
Public Class frmPreviewBarcode_3C
    Dim m_report1 As rptBarcodeSticker_3C = Nothing
    Public Property ItemProducts As List(Of tbl_mas_items)

    Private Sub frmPreviewBarcode_3C_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            Me.lblPrinterBarcodeActive.Text = globalConfig.printer_barcode
            Me.lblPaperSizeName2.Text = globalConfig.paper_size_32x25

            Preview()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub
    Private Sub Preview()

        Try

            Dim _Report_BarcodeLabel_Data = New Report_BarcodeLabel_Data()
            Dim listData = New List(Of Report_BarcodeLabel_Data)

            ' ItemProducts must be assigned before the form loads; each item becomes one report
            ' row through fillData on a single shared Report_BarcodeLabel_Data instance.
            For Each pt As tbl_mas_items In _ItemProducts

                listData.Add(_Report_BarcodeLabel_Data.fillData(pt))

            Next

            ' put values in fields.
            m_report1 = New rptBarcodeSticker_3C
            m_report1.SetDataSource(listData)
            CrystalReportViewer1.ReportSource = m_report1
            CrystalReportViewer1.RefreshReport()
            CrystalReportViewer1.Zoom(200)

        Catch ex As Exception
            ' Rethrown so the Load handler's catch shows the error in a message box.
            Throw ex
        End Try


    End Sub

    Private Sub btnPrintSticker_Click(sender As Object, e As EventArgs) Handles btnPrintSticker.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            m_report1.PrintOptions.PrinterName = globalConfig.printer_barcode
            m_report1.PrintOptions.PaperSize = GetPapersizeID(globalConfig.printer_barcode, globalConfig.paper_size_32x25)
            ' The copy count comes from spQty, False turns off collation, and page bounds 0, 0
            ' print every page.
            m_report1.PrintToPrinter(CInt(Me.spQty.Value), False, 0, 0)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmPreviewBarcode_3C_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' m_report1 stays Nothing if Preview failed before creating it.
        If m_report1 IsNot Nothing Then m_report1.Dispose()
    End Sub
End Class
