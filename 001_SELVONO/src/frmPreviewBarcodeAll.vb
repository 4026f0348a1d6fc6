' Shows every item in ItemProducts as barcode stickers in two Crystal Reports previews, one for
' each label size, and lets the user print either one, open three-column or A4 sheet previews, or
' export the items to an Excel file. The Load handler reads configuration, fills the printer and
' paper labels, then calls Preview, which binds the same row list to both report fields. The print
' buttons later reuse those already bound reports. ItemProducts must be set before the form is
' shown, since Load and every button walk it. Both reports are disposed when the form closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Telerik.WinControls.UI

Public Class frmPreviewBarcodeAll

    ''' <summary>
    ''' Created with the form and kept until FormClosed, so the print buttons print the same report
    ''' object that Preview bound and displays.
    ''' </summary>
    Private m_report_50x25 As rptBarcodeSticker5x25 = New rptBarcodeSticker5x25()
    Private m_report_85x60 As rptBarcodeSticker85x60 = New rptBarcodeSticker85x60()

    ''' <summary>
    ''' Set by the caller before showing the form. Preview, the sheet buttons and the export read
    ''' the backing field _ItemProducts directly.
    ''' </summary>
    Public Property ItemProducts As List(Of tbl_mas_items)
    ''' <summary>
    ''' getConfiguration runs before the labels are filled because they read globalConfig. Any
    ''' failure, including one rethrown from Preview, is shown in a message box and the form still
    ''' opens.
    ''' </summary>
    Private Sub frmPreviewBarcodeAll_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            getConfiguration()
            lblPrinterBarcodeActive.Text = globalConfig.printer_barcode
            lblPaperSizeName.Text = globalConfig.paper_size_50x25

            lblPrinterBarcodeActive2.Text = globalConfig.printer_barcode
            lblPaperSizeName2.Text = globalConfig.paper_size_85x60
            Preview()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Builds one report row per item through fillData and binds that single list to both reports,
    ''' so both previews show the same items in the same order. Zoom is applied after RefreshReport:
    ''' 150 percent for the small label, 100 for the larger one. Errors are rethrown to the Load
    ''' handler.
    ''' </summary>
    Private Sub Preview()
        Try
            Dim lst As New Report_BarcodeLabel_Data
            Dim datalst As New List(Of Report_BarcodeLabel_Data)
            For Each item In _ItemProducts
                datalst.Add(lst.fillData(item))
            Next

            m_report_50x25.SetDataSource(datalst)
            cr50x25.ReportSource = m_report_50x25
            cr50x25.RefreshReport()
            cr50x25.Zoom(150)

            m_report_85x60.SetDataSource(datalst)
            cr85x60.ReportSource = m_report_85x60
            cr85x60.RefreshReport()
            cr85x60.Zoom(100)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Prints the already bound small-label report on the configured barcode printer. The
    ''' configured paper size name is resolved to a paper size id for that printer and cast to
    ''' PaperSize. The spinner value is the copy count, collation is off, and a page range of 0 to 0
    ''' prints all pages.
    ''' </summary>
    Private Sub btnPrintSticker1_Click(sender As Object, e As EventArgs) Handles btnPrintSticker1.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            m_report_50x25.PrintOptions.PrinterName = globalConfig.printer_barcode
            m_report_50x25.PrintOptions.PaperSize = CType(GetPapersizeID(globalConfig.printer_barcode, globalConfig.paper_size_50x25), PaperSize)
            m_report_50x25.PrintToPrinter(Convert.ToInt32(spQty1.Value), False, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as btnPrintSticker1_Click, but for the 85x60 report, with its own paper size
    ''' setting and the second quantity spinner.
    ''' </summary>
    Private Sub btnPrintSticker2_Click(sender As Object, e As EventArgs) Handles btnPrintSticker2.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            m_report_85x60.PrintOptions.PrinterName = globalConfig.printer_barcode
            m_report_85x60.PrintOptions.PaperSize = CType(GetPapersizeID(globalConfig.printer_barcode, globalConfig.paper_size_85x60), PaperSize)
            m_report_85x60.PrintToPrinter(Convert.ToInt32(spQty2.Value), False, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub btnPrintSticker3CClick(sender As Object, e As EventArgs) Handles btnPrintSticker3C.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Copies the items into a new list so that the padding below never changes
            ' ItemProducts.
            Dim itemP As New List(Of tbl_mas_items)
            For Each i In _ItemProducts
                itemP.Add(i)
            Next

            ' A lone item is repeated to fill the row, so one item becomes three identical
            ' entries. With zero or several items, the list is passed on unchanged.
            If itemP.Count = 1 Then
                itemP.Add(itemP.FirstOrDefault)
                itemP.Add(itemP.FirstOrDefault)

            End If

            Dim frm As New frmPreviewBarcode_3C
            frm.ItemProducts = itemP
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub PrintBarcodeA4_Click(sender As Object, e As EventArgs) Handles PrintBarcodeA4.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim itemP As New List(Of tbl_mas_items)
            For Each i In _ItemProducts
                itemP.Add(i)
            Next

            ' A single item is padded to six identical entries: the original plus five copies. Any
            ' other count passes through unchanged.
            If itemP.Count = 1 Then
                itemP.Add(itemP.FirstOrDefault)
                itemP.Add(itemP.FirstOrDefault)
                itemP.Add(itemP.FirstOrDefault)
                itemP.Add(itemP.FirstOrDefault)
                itemP.Add(itemP.FirstOrDefault)
            End If

            Dim frm As New frmPreviewReportA4
            frm.ItemProducts = itemP
            frm.ShowDialog()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim fileName2 As String = ""

            ' Returns without exporting if the user answers No or cancels the save dialog. The
            ' suggested file name ends with today's date as dd-MM-yyyy.
            If MessageBox.Show("ต้องการบันทึกข้อมูลเป็น Excel ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                Dim f As New SaveFileDialog
                f.Filter = "Excel File (*.xls)|*.xls"
                f.FileName = "ข้อมูลพิมพ์บาร์โค้ด " & Now.Date.ToString("dd-MM-yyyy")
                If f.ShowDialog() = DialogResult.OK Then
                    fileName2 = f.FileName
                Else
                    Return
                End If
            Else
                Return
            End If

            ExportDetailsExcel(fileName2)

            MessageBox.Show("Export ข้อมูลเรียบร้อย", "Successfully.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub
    ''' <summary>
    ''' Builds an unbound RadGridView in memory with fixed columns, adds one row per item, and
    ''' writes it to pFileName with ExportToExcelML. A missing PriceUnit becomes 0, and the price
    ''' column is exported in fixed numeric format. Errors are rethrown to the click handler, which
    ''' shows them.
    ''' </summary>
    Private Sub ExportDetailsExcel(ByVal pFileName As String)
        Try

            Cursor.Current = Cursors.WaitCursor



            Dim dataGrid As RadGridView = New RadGridView()
            dataGrid.AutoGenerateColumns = False
            dataGrid.Columns.Add(New GridViewTextBoxColumn() With {.Name = "ItemCode", .HeaderText = "รหัสสินค้า/บาร์โค้ด", .Width = 120})
            dataGrid.Columns.Add(New GridViewTextBoxColumn() With {.Name = "ItemDescription1", .HeaderText = "ชื่อสินค้า", .Width = 200})
            dataGrid.Columns.Add(New GridViewTextBoxColumn() With {.Name = "ItemDescription2", .HeaderText = "รายละเอียด", .Width = 180})
            dataGrid.Columns.Add(New GridViewTextBoxColumn() With {.Name = "ItemGroupName", .HeaderText = "กลุ่มสินค้า", .Width = 100})
            dataGrid.Columns.Add(New GridViewTextBoxColumn() With {.Name = "PriceUnit", .HeaderText = "ราคา", .Width = 100, .ExcelExportType = Export.DisplayFormatType.Fixed})

            For Each item In _ItemProducts
                Dim row As GridViewRowInfo = dataGrid.Rows.AddNew()

                row.Cells("ItemCode").Value = item.ItemCode
                row.Cells("ItemDescription1").Value = item.ItemDescription1
                row.Cells("ItemDescription2").Value = item.ItemDescription2
                row.Cells("ItemGroupName").Value = item.tbl_mas_ItemGroup.Desciption
                row.Cells("PriceUnit").Value = item.PriceUnit.GetValueOrDefault(0)

            Next

            Dim xTE As New Export.ExportToExcelML(dataGrid)
            ' Rows marked hidden in the grid are left out of the file.
            xTE.HiddenRowOption = Export.HiddenOption.DoNotExport
            xTE.RunExport(pFileName)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Releases the two report documents created as form fields. They cannot be printed after this
    ''' runs.
    ''' </summary>
    Private Sub frmPreviewBarcodeAll_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        m_report_50x25.Dispose()
        m_report_85x60.Dispose()
    End Sub

End Class
