''' <summary>
''' Shows one company's details in a Crystal Reports preview and prints them as a sticker. On load
''' it reads configuration, shows the barcode printer and paper size, then binds a one-row list
''' built from objCompany to the report. The print button sends that same report to the configured
''' printer. objCompany must be set before the form loads, or the load shows an error message.
''' </summary>
Public Class frmPreviewPrintCompany
    ''' <summary>
    ''' One report instance is shared by preview and printing, so the print options set on click
    ''' apply to the report already bound here.
    ''' </summary>
    Dim m_report As New rptCompany

    Private _objCompany As tbl_mas_Company
    Public Property objCompany() As tbl_mas_Company
        Get
            Return _objCompany
        End Get
        Set(ByVal value As tbl_mas_Company)
            _objCompany = value
        End Set
    End Property


    Private Sub frmPreviewPrintCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Runs before globalConfig's printer and paper values are read here and at print time.
            modUtils.getConfiguration()

            lblPrinterBarcodeActive.Text = globalConfig.printer_barcode
            lblPaperSizeName.Text = globalConfig.paper_size_85x60
            Call Preview()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub Preview()
        Try
            Dim creportlist As New List(Of rptCompanyData)

            Dim c As New rptCompanyData

            With c
                .CompanyCode = _objCompany.CompanyCode
                .CompanyName = _objCompany.CompanyName
                .Address1 = _objCompany.CompanyAddress1
                .Address2 = _objCompany.CompanyAddress2
                .PostalCode = _objCompany.PostalCode
                .Mobile = _objCompany.Telephone
                .Contact = _objCompany.CompanyContact

                ' The QR image is generated from the contact value.
                .QRCodeWebSite = New RenderBarcode().generateQRCode(_objCompany.CompanyContact)

            End With

            ' The report always receives exactly one row.
            creportlist.Add(c)


            m_report.SetDataSource(creportlist)

            CrystalReportViewer1.ReportSource = m_report
            'force refresh to avoid end user need to click refresh button on report to see output.
            CrystalReportViewer1.RefreshReport()

            CrystalReportViewer1.Zoom(100)

        Catch ex As Exception
            ' Rethrown to the Load handler, which shows the message.
            Throw ex
        End Try
    End Sub

    Private Sub btnPrintSticker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSticker.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            m_report.PrintOptions.PrinterName = globalConfig.printer_barcode

            ' The paper size ID is looked up from both the printer name and the paper size name.
            m_report.PrintOptions.PaperSize = GetPapersizeID(globalConfig.printer_barcode, globalConfig.paper_size_85x60)

            ' Prints spQty.Value copies, uncollated; start and end page 0 print all pages.
            m_report.PrintToPrinter(spQty.Value, False, 0, 0)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
