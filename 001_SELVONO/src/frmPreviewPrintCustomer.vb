' Builds a Crystal Reports preview of address labels for the customer list held in objCustomers,
' with company details from the database added to each row. On load, Preview binds one data row
' per customer to the shared m_report and shows it in the viewer. The sticker button prints that
' same report object to the configured barcode printer, so it relies on Preview having run first.
' The A5 button instead hands the customer list to Printing and does not use m_report.
Imports System.Data.SqlClient
Imports zxing
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports Telerik.WinControls

Public Class frmPreviewPrintCustomer
    ''' <summary>
    ''' Shared by Preview, which binds the data, and btnPrintSticker_Click, which prints that bound
    ''' report.
    ''' </summary>
    Private m_report As New rptCustomerAddress()

    ''' <summary>
    ''' Must be set before the form loads. If it is Nothing, the For Each in Preview throws and Load
    ''' shows the error; an empty list gives a report with no rows.
    ''' </summary>
    Public Property objCustomers As List(Of tbl_mas_Customers)

    Private Sub frmPreviewPrintCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Runs before globalConfig's printer and paper names are shown in the labels.
            getConfiguration()

            lblPrinterBarcodeActive.Text = globalConfig.printer_barcode
            lblPaperSizeName.Text = globalConfig.paper_size_85x60

            Preview()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub Preview()
        Try
            Dim db As New DataEntities
            ' Only the first company row is used, and its fields are copied into every customer
            ' row.
            Dim objCompany = (From element In db.tbl_mas_Company Select element).FirstOrDefault

            If objCompany Is Nothing Then
                MessageBox.Show("พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ", "ลองอีกครั้ง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If


            Dim lstCustomerAddress As New List(Of rptCustomerAddressData)

            For Each _customer In _objCustomers
                Dim item = New rptCustomerAddressData

                With item
                    .CustomerCode = _customer.CustomerCode
                    .CustomerName = _customer.CustomerName

                    .Address1 = _customer.Address1
                    .Address2 = _customer.Address2
                    .PostalCode = _customer.PostalCode
                    .Mobile = _customer.Mobile1
                    .LineID = _customer.LineID
                    .Facebook = _customer.Facebook

                    ' "0812345678" becomes "(โทร: 0812345678)". An empty or Nothing mobile
                    ' compares equal to "" in VB, so it is left unwrapped.
                    If .Mobile <> "" Then .Mobile = "(โทร: " & .Mobile & ")"

                    Dim objGen As New RenderBarcode()
                    ' The QR image encodes the customer code.
                    .CustomerBarcode = objGen.generateQRCode(.CustomerCode)

                    .CompanyCode = objCompany.CompanyCode
                    .CompanyName = objCompany.CompanyName
                    .CompanyAddress1 = objCompany.CompanyAddress1
                    .CompanyAddress2 = objCompany.CompanyAddress2
                    .CompanyPostalCode = objCompany.PostalCode
                    .CompanyMobile = objCompany.Telephone
                    .CompanyContact = objCompany.CompanyContact

                    .CompanyQRCodeWebSite = objGen.generateQRCode(objCompany.CompanyContact)
                End With

                lstCustomerAddress.Add(item)
            Next

            m_report.SetDataSource(lstCustomerAddress)


            CrystalReportViewer1.ReportSource = m_report
            CrystalReportViewer1.RefreshReport()
            CrystalReportViewer1.Zoom(100)
        Catch ex As Exception
            ' Rethrown to the Load handler, which shows the message box.
            Throw ex

        End Try
    End Sub

    Private Sub btnPrintSticker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSticker.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The printer and paper size are applied at print time rather than at load.
            m_report.PrintOptions.PrinterName = globalConfig.printer_barcode
            m_report.PrintOptions.PaperSize = GetPapersizeID(globalConfig.printer_barcode, globalConfig.paper_size_85x60)

            ' The spinner value sets the copy count, collation is off, and a page range of 0 to 0
            ' prints all pages.
            m_report.PrintToPrinter(Convert.ToInt32(spQty.Value), False, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrintCustomerAddressA5_Click(sender As Object, e As EventArgs) Handles btnPrintCustomerAddressA5.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim db As New DataEntities
            Dim myPrinting As New Printing(db)
            ' Uses a fresh DataEntities and the same customer list, independent of the previewed
            ' report.
            myPrinting.PrintCustomerA5(_objCustomers)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
