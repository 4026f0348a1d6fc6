Imports CrystalDecisions.CrystalReports.Engine

Public Class frmShowReport
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The report to show, with its data source already set by the caller.
    ''' </summary>
    Public Property ReportInvoice As ReportDocument

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmShowReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CrystalReportViewer1.ReportSource = ReportInvoice
            CrystalReportViewer1.Zoom(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
