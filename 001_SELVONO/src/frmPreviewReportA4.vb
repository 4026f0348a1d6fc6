Imports CrystalDecisions.Shared

''' <summary>
''' The labels of ItemProducts on an A4 sheet, printed on A4 paper to the default printer.
''' </summary>
Public Class frmPreviewReportA4
    ''' <summary>
    ''' Built by Preview and reused by btnPrint_Click, so printing sends the same report that was
    ''' previewed. It is Nothing until Preview has run.
    ''' </summary>
    Dim m_report1 As rptBarcodeStickerA4 = Nothing
    ''' <summary>
    ''' The default printer's name, read once when the form is created. It is shown on the form and
    ''' also used for printing.
    ''' </summary>
    Dim m_printerName As String = New System.Drawing.Printing.PrinterSettings().PrinterName
    Public Property ItemProducts As List(Of tbl_mas_items)

    Private Sub frmPreviewReportA4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            Me.lblPrinterActive.Text = m_printerName
            Me.lblPaperSizeName.Text = "A4"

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
            ' _ItemProducts is the backing field of ItemProducts, which must be set before the
            ' form loads. Each item becomes one data row through fillData on a single helper
            ' instance.
            For Each pt As tbl_mas_items In _ItemProducts
                listData.Add(_Report_BarcodeLabel_Data.fillData(pt))
            Next

            m_report1 = New rptBarcodeStickerA4
            m_report1.SetDataSource(listData)
            CrystalReportViewer1.ReportSource = m_report1
            CrystalReportViewer1.RefreshReport()
            CrystalReportViewer1.Zoom(100)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            m_report1.PrintOptions.PrinterName = m_printerName
            m_report1.PrintOptions.PaperSize = PaperSize.PaperA4
            ' Prints spQty copies, uncollated. A start and end page of 0 print every page.
            m_report1.PrintToPrinter(CInt(Me.spQty.Value), False, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
