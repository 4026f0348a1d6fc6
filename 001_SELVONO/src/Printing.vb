' Builds flat row lists for Crystal Reports and either shows them in a modal preview window or
' sends them straight to the slip printer. Each public method creates a new DataEntities context,
' takes the first company record, and copies company, user, item and customer fields into report
' rows. For issue documents, active issue lines of the current warehouse with the given reference
' number are loaded, and lines sharing item code and unit price are merged into one row. Every
' method returns an empty string on success and a message otherwise, turning any exception into
' its message text. Shared globals supply the warehouse, hardware id, current user and slip
' printer name.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Telerik.WinControls

''' <summary>
''' Each print method assigns a new DataEntities to m_context before querying, so its queries run on
''' that context rather than the one handed to New.
''' </summary>
Public Class Printing

    Dim m_context As DataEntities

    ''' <summary>
    ''' Keeps the given context in m_context.
    ''' </summary>
    Public Sub New(ByVal pContext As DataEntities)
        m_context = pContext
    End Sub

    ''' <summary>
    ''' pIncludeVat picks which of two report classes is filled, and pPreview picks between a modal
    ''' preview and direct printing to the configured slip printer. The caller must check the
    ''' returned string: an empty string means success, anything else is a message to show.
    ''' </summary>
    Public Function PrintIssueInvoice(ByVal pReferNumber As String, ByVal pPreview As Boolean, ByVal pIncludeVat As Boolean) As String

        Try
            m_context = New DataEntities
            ' Filters on warehouse, IsActive and reference number, and ToList loads the rows once
            ' so the grouping loop below works on memory, not on repeated queries.
            Dim lisIssue As List(Of tbl_trx_Issue) = (From objIssue In m_context.tbl_trx_Issue _
                                    Where objIssue.WhouseCode = g_current_warehouse.WhouseCode And _
                                     objIssue.IsActive = True And _
                                     objIssue.ReferNumber = pReferNumber).ToList
            ' With no lines the method returns a message naming the reference number and shows no
            ' dialog, unlike the missing company case below, which does both.
            If lisIssue.Count = 0 Then
                Return "พิมพ์เอกสาร: ไม่พบข้อมูลรายการเบิกสินค้า " & pReferNumber
            End If

            ' The query has no ordering, so whichever company row comes back first is used for
            ' every report row.
            Dim objCompany As tbl_mas_Company = (From objComp In m_context.tbl_mas_Company).FirstOrDefault
            If objCompany Is Nothing = True Then
                MessageBox.Show("พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ", "ลองอีกครั้ง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return "พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ"
            End If

            Dim lisSummaryIssue As New List(Of rptIssueInvoiceData)

            'Summarize Item ที่ราคาขายเท่ากัน
            Dim nTotalDiscountByDoc As Decimal = lisIssue(0).DiscountByDoc

            For Each objItem In lisIssue
                ' Groups by item code plus unit price. Example: lines A at 100 qty 2, A at 100 qty
                ' 3 and A at 90 qty 1 give two rows, A at 100 qty 5 and A at 90 qty 1.
                Dim objSummary As rptIssueInvoiceData = (From element In lisSummaryIssue Where element.ItemCode = objItem.ItemCode And element.UnitPrice = objItem.SalesValue).FirstOrDefault

                If objSummary Is Nothing = False Then
                    ' GetValueOrDefault(0) makes a null quantity or amount on a merged line add
                    ' zero instead of turning the running total into Nothing.
                    objSummary.Quantity += objItem.ActualQty.GetValueOrDefault(0)
                    objSummary.DiscountByItem += objItem.DiscountByItem.GetValueOrDefault(0)
                    objSummary.TotalPrice += objItem.TotalPrice.GetValueOrDefault(0)
                    objSummary.GrandTotal += objItem.GrandTotal.GetValueOrDefault(0)
                Else
                    ' Company, warehouse and user fields are repeated on every row because the
                    ' report reads one flat list rather than a header plus details.
                    Dim objData As New rptIssueInvoiceData
                    With objData
                        .ComputerID = g_hardwareid

                        ' The logo binary is turned into a byte array for the report; a null logo
                        ' stays Nothing.
                        If objCompany.Logo Is Nothing = False Then .CompanyLogo = objCompany.Logo.ToArray Else .CompanyLogo = Nothing

                        ' Gives a label such as "(code) name" for the current warehouse.
                        .CurrentWarehouse = "(" & g_current_warehouse.WhouseCode & ") " & g_current_warehouse.WhouseName
                        ' Running number, date and reference come from the first line of each
                        ' group; later merged lines change only the sums.
                        .IssueRunning = objItem.IssueRunning
                        .CompanyName = objCompany.CompanyName
                        .CompanyNameEng = objCompany.CompanyNameEng
                        .CompanyBranchName = objCompany.BranchName
                        .CompanyAddress1 = objCompany.CompanyAddress1
                        .CompanyAddress2 = objCompany.CompanyAddress2
                        .CompanyAddressEng = objCompany.AddressENG
                        .CompanyAddressThai = objCompany.AddressThai
                        .CompanyPostalCode = objCompany.PostalCode
                        .CompanyTelephone = objCompany.Telephone
                        .CompanyFax = objCompany.Fax
                        .CompanyFacebook = objCompany.Facebook
                        .CompanyContact = objCompany.CompanyContact
                        .CompanyTaxId = objCompany.TaxID

                        ' Builds "(usercode)firstname" with no space between the two parts.
                        .EmployeeName = "(" & SELRETORCurrentUser.UserCode & ")" & SELRETORCurrentUser.FirstName

                        .ActualDate = objItem.ActualDate
                        .ReferNumber = objItem.ReferNumber

                        If objItem.tbl_mas_items.ThumbnailImage Is Nothing = False Then .ImageProduct = objItem.tbl_mas_items.ThumbnailImage.ToArray Else .ImageProduct = Nothing

                        .ItemCode = objItem.ItemCode
                        .ItemDescription = objItem.tbl_mas_items.ItemDescription1
                        ' The first line's values go in as they are, so a null here stays null
                        ' even though later merges treat nulls as zero.
                        .Quantity = objItem.ActualQty
                        .UnitPrice = objItem.SalesValue
                        .TotalPrice = objItem.TotalPrice
                        .DiscountByItem = objItem.DiscountByItem
                        .DiscountByDoc = nTotalDiscountByDoc
                        .GrandTotal = objItem.GrandTotal
                    End With
                    lisSummaryIssue.Add(objData)
                End If
            Next
            '---------------------------------------------------------------------------------------------------------
            '2018-05-19 Issue#1069 ใส่จำนวน VAT Amount พิมพ์ขึ้นในใบแจ้งค่าบริการ ไม่แจกแจงในตาราง
            Dim objReportDocument As Object
            ' Both classes are later used only through late-bound calls on an Object variable.
            If pIncludeVat = True Then
                objReportDocument = New rptIssueInvoiceWithVAT
            Else
                objReportDocument = New rptIssueInvoice
            End If

            ' ShowDialog blocks until the user closes the preview, after which the form is
            ' disposed.
            If pPreview = True Then
                Dim objView As New frmShowReport
                objReportDocument.SetDataSource(lisSummaryIssue)
                With objView
                    .ReportInvoice = objReportDocument
                    .WindowState = FormWindowState.Normal
                    .ShowDialog()
                End With
                objView.Dispose()
            Else
                objReportDocument.SetDataSource(lisSummaryIssue)
                ' objReportDocument is declared As Object, so SetDataSource and
                ' ReportClientDocument are bound at run time, and both report classes must expose
                ' them.
                Dim rptDoc As CrystalDecisions.ReportAppServer.ClientDoc.ISCDReportClientDocument = objReportDocument.ReportClientDocument
                Dim TObjPrintOptions As CrystalDecisions.ReportAppServer.Controllers.PrintReportOptions = New CrystalDecisions.ReportAppServer.Controllers.PrintReportOptions()
                Dim PrintObjOptions As CrystalDecisions.ReportAppServer.ReportDefModel.PrintOptions = New CrystalDecisions.ReportAppServer.ReportDefModel.PrintOptions

                ' The printer name is set on both option objects so the report definition and the
                ' print job use the same printer.
                PrintObjOptions.PrinterName = globalConfig.printer_slip
                TObjPrintOptions.PrinterName = globalConfig.printer_slip

                TObjPrintOptions.JobTitle = "Print Slip"
                ' Lets the report keep its own page size whatever paper the printer has;
                ' ModifyPrintOptions must run before PrintReport for this to take effect.
                PrintObjOptions.DissociatePageSizeAndPrinterPaperSize = True
                rptDoc.PrintOutputController.ModifyPrintOptions(PrintObjOptions)
                CType(rptDoc.PrintOutputController, CrystalDecisions.ReportAppServer.Controllers.ISCRPrintOutputController).PrintReport(TObjPrintOptions)

            End If
            ' Reached by both the preview and print paths; an exception before it skips disposal
            ' and goes to the catch.
            objReportDocument.Dispose()

            Return ""

        Catch ex As Exception
            ' Any failure, including database or printer errors, comes back as the exception
            ' message instead of being thrown.
            Return ex.Message
        End Try

    End Function


    ''' <summary>
    ''' Loads, groups and fills rows the same way as PrintIssueInvoice, adds customer fields, and
    ''' always opens the packing list report in a preview; there is no direct printing path and no
    ''' VAT choice.
    ''' </summary>
    Public Function PrintTaxInvoice(ByVal pReferNumber As String) As String

        Try
            m_context = New DataEntities
            Dim lisIssue As List(Of tbl_trx_Issue) = (From objIssue In m_context.tbl_trx_Issue _
                                    Where objIssue.WhouseCode = g_current_warehouse.WhouseCode And _
                                     objIssue.IsActive = True And _
                                     objIssue.ReferNumber = pReferNumber).ToList
            If lisIssue.Count = 0 Then
                Return "พิมพ์เอกสาร: ไม่พบข้อมูลรายการเบิกสินค้า " & pReferNumber
            End If

            Dim objCompany As tbl_mas_Company = (From objComp In m_context.tbl_mas_Company).FirstOrDefault
            If objCompany Is Nothing = True Then
                MessageBox.Show("พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ", "ลองอีกครั้ง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return "พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ"
            End If

            Dim lisSummaryIssue As New List(Of rptIssueInvoiceData)

            'Summarize Item ที่ราคาขายเท่ากัน
            Dim nTotalDiscountByDoc As Decimal = lisIssue(0).DiscountByDoc

            For Each objItem In lisIssue
                Dim objSummary As rptIssueInvoiceData = (From element In lisSummaryIssue Where element.ItemCode = objItem.ItemCode And element.UnitPrice = objItem.SalesValue).FirstOrDefault

                If objSummary Is Nothing = False Then
                    objSummary.Quantity += objItem.ActualQty.GetValueOrDefault(0)
                    objSummary.DiscountByItem += objItem.DiscountByItem.GetValueOrDefault(0)
                    objSummary.TotalPrice += objItem.TotalPrice.GetValueOrDefault(0)
                    objSummary.GrandTotal += objItem.GrandTotal.GetValueOrDefault(0)
                Else
                    Dim objData As New rptIssueInvoiceData
                    With objData
                        .ComputerID = g_hardwareid
                        If objCompany.Logo Is Nothing = False Then .CompanyLogo = objCompany.Logo.ToArray Else .CompanyLogo = Nothing
                        .CurrentWarehouse = "(" & g_current_warehouse.WhouseCode & ") " & g_current_warehouse.WhouseName
                        .IssueRunning = objItem.IssueRunning
                        .CompanyName = objCompany.CompanyName
                        .CompanyNameEng = objCompany.CompanyNameEng
                        .CompanyBranchName = objCompany.BranchName
                        .CompanyAddress1 = objCompany.CompanyAddress1
                        .CompanyAddress2 = objCompany.CompanyAddress2
                        .CompanyAddressEng = objCompany.AddressENG
                        .CompanyAddressThai = objCompany.AddressThai
                        .CompanyPostalCode = objCompany.PostalCode
                        .CompanyTelephone = objCompany.Telephone
                        .CompanyFax = objCompany.Fax
                        .CompanyFacebook = objCompany.Facebook
                        .CompanyContact = objCompany.CompanyContact
                        .CompanyTaxId = objCompany.TaxID

                        .EmployeeName = "(" & SELRETORCurrentUser.UserCode & ")" & SELRETORCurrentUser.FirstName

                        .ActualDate = objItem.ActualDate
                        .ReferNumber = objItem.ReferNumber

                        If objItem.tbl_mas_items.ThumbnailImage Is Nothing = False Then .ImageProduct = objItem.tbl_mas_items.ThumbnailImage.ToArray Else .ImageProduct = Nothing

                        .ItemCode = objItem.ItemCode
                        .ItemDescription = objItem.tbl_mas_items.ItemDescription1
                        .Quantity = objItem.ActualQty
                        .UnitPrice = objItem.SalesValue
                        .TotalPrice = objItem.TotalPrice
                        .DiscountByItem = objItem.DiscountByItem
                        .DiscountByDoc = nTotalDiscountByDoc
                        .GrandTotal = objItem.GrandTotal

                        ' Customer data comes from the first line of each group; with no linked
                        ' customer, a placeholder name and dashes fill the address fields so the
                        ' report still has values to show.
                        If objItem.tbl_mas_Customers Is Nothing = True Then
                            .CustomerName = "--ไม่พบข้อมูลลูกค้า--"
                            .CustomerAddress1 = "-"
                            .CustomerAddress2 = "-"
                            .CustomerPostalCode = "-"
                        Else
                            .CustomerName = objItem.tbl_mas_Customers.CustomerName
                            .CustomerAddress1 = objItem.tbl_mas_Customers.Address1
                            .CustomerAddress2 = objItem.tbl_mas_Customers.Address2
                            .CustomerPostalCode = objItem.tbl_mas_Customers.PostalCode
                        End If

                    End With
                    lisSummaryIssue.Add(objData)
                End If
            Next
            '---------------------------------------------------------------------------------------------------------
            Dim objView As New frmShowReport
            Dim objPackingList As New rptPackingList
            ' The data source is set before the report is given to the viewer form.
            objPackingList.SetDataSource(lisSummaryIssue)

            With objView
                .ReportInvoice = objPackingList
                .WindowState = FormWindowState.Normal
                .ShowDialog()
            End With
            objView.Dispose()
            ' The report is disposed only after the preview dialog has closed.
            objPackingList.Dispose()

            Return ""

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Makes one row per customer in the given list, with no grouping and no issue query; the
    ''' context is used only to read the company record.
    ''' </summary>
    Public Function PrintCustomerA5(ByVal pCustomerList As List(Of tbl_mas_Customers))

        Try
            m_context = New DataEntities
            ' An empty list returns a message before any database access; a Nothing list throws on
            ' Count, which the catch turns into the returned message.
            If pCustomerList.Count = 0 Then
                Return "พิมพ์เอกสาร: ไม่พบข้อมูลลูกค้า"
            End If

            Dim objCompany As tbl_mas_Company = (From objComp In m_context.tbl_mas_Company).FirstOrDefault
            If objCompany Is Nothing = True Then
                MessageBox.Show("พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ", "ลองอีกครั้ง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return "พิมพ์เอกสาร: ไม่พบข้อมูลบริษัทในระบบ กรุณาตรวจสอบ"
            End If

            Dim lisAddress As New List(Of rptCustomerAddressData)
            For Each objCustomer In pCustomerList
                Dim objData As New rptCustomerAddressData
                With objData
                    .CustomerCode = objCustomer.CustomerCode
                    .CustomerName = objCustomer.CustomerName
                    .Address1 = objCustomer.Address1
                    .Address2 = objCustomer.Address2
                    .PostalCode = objCustomer.PostalCode
                    .Mobile = objCustomer.Mobile1
                    .LineID = objCustomer.LineID
                    .Facebook = objCustomer.Facebook

                    ' In Visual Basic a Nothing string equals "", so both null and empty mobile
                    ' numbers are left unwrapped.
                    If .Mobile <> "" Then
                        .Mobile = "(โทร: " & .Mobile & ")"
                    End If

                    ' A new renderer is made for each customer, and its QR image of the customer
                    ' code is stored in the row.
                    Dim objRender As New RenderBarcode
                    .CustomerBarcode = objRender.generateQRCode(.CustomerCode)

                    If objCompany.Logo Is Nothing = False Then .CompanyLogo = objCompany.Logo.ToArray Else .CompanyLogo = Nothing
                    .CompanyCode = objCompany.CompanyCode
                    .CompanyName = objCompany.CompanyName
                    .CompanyAddress1 = objCompany.CompanyAddress1
                    .CompanyAddress2 = objCompany.CompanyAddress2
                    .CompanyPostalCode = objCompany.PostalCode
                    .CompanyMobile = objCompany.Telephone
                    .CompanyContact = objCompany.CompanyContact
                    ' The company QR code is generated from the CompanyContact field and repeated
                    ' on every customer row.
                    .CompanyQRCodeWebSite = objRender.generateQRCode(objCompany.CompanyContact)
                End With
                lisAddress.Add(objData)
            Next
            '---------------------------------------------------------------------------------------------------------

            Dim objView As New frmShowReport
            Dim objAddressReport As New rptCustomerAddressA5
            ' Preview only, shown modally like the other methods; the report and form are disposed
            ' after the dialog closes.
            objAddressReport.SetDataSource(lisAddress)

            With objView
                .ReportInvoice = objAddressReport
                .WindowState = FormWindowState.Normal
                .ShowDialog()
            End With
            objView.Dispose()
            objAddressReport.Dispose()

            Return ""

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

End Class
