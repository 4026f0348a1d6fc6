Imports Telerik.WinControls
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI

''' <summary>
''' Controls, default check states and Cancel's DialogResult are set in the designer part.
''' IssueObject, a line of the document to print, must be set before the form is shown.
''' </summary>
Public Class FrmIsssueDocumentCash
    ''' <summary>
    ''' Only its WhouseCode and ReferNumber are read. If it is Nothing, the Load query throws, the
    ''' error is shown, and both customer buttons keep the Enabled state the designer gave them.
    ''' </summary>
    Public Property IssueObject As tbl_trx_Issue
    ''' <summary>
    ''' This list starts empty and is filled once in Load. Both customer handlers share it, so a
    ''' failed Load leaves them with an empty list.
    ''' </summary>
    Private m_customers As New List(Of tbl_mas_Customers)

    Private Sub FrmIsssueDocumentCash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The customers named on the document's lines; the address prints need one.
            Dim db As New DataEntities
            ' Only lines in the same warehouse and with the same reference are matched. Distinct
            ' collapses repeats, so three lines naming two customers yield two entries.
            m_customers = (From elm In db.tbl_trx_Issue
                           Where elm.WhouseCode = IssueObject.WhouseCode And elm.ReferNumber = IssueObject.ReferNumber And elm.CustomerCode IsNot Nothing
                           Select elm.tbl_mas_Customers).Distinct.ToList
            ' A document whose lines carry no customer code disables both customer prints.
            btnPrintCustomer.Enabled = m_customers.Count > 0
            RadButton1.Enabled = m_customers.Count > 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub showResult(ByVal pResult As String)
        ' Each print method returns a message string, and an empty one means there is nothing to
        ' report.
        If pResult <> "" Then
            MessageBox.Show(pResult, "พิมพ์เอกสาร", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' This call runs before g_config_VatSelected is read, and that value is passed on
            ' together with RadCheckBox1's state.
            getConfiguration()
            showResult(New Printing(New DataEntities).PrintIssueInvoice(IssueObject.ReferNumber, RadCheckBox1.Checked, g_config_VatSelected))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' The cursor is reset in Finally, so it returns to normal even when printing throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The tax invoice takes only the reference number, with no checkbox or VAT setting.
            showResult(New Printing(New DataEntities).PrintTaxInvoice(IssueObject.ReferNumber))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrintCustomer_Click(sender As Object, e As EventArgs) Handles btnPrintCustomer.Click
        Try
            Dim frmPreview As New frmPreviewPrintCustomer
            ' The preview gets the list filled at Load rather than a fresh query.
            frmPreview.objCustomers = m_customers
            frmPreview.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' All customers in the list are sent to the A5 print in one call.
            showResult(New Printing(New DataEntities).PrintCustomerA5(m_customers))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RadLabel5_Click(sender As Object, e As EventArgs) Handles RadLabel5.Click

    End Sub
End Class
