Imports CrystalDecisions.CrystalReports.Engine

Public Class frmShowReport
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The report to show, with its data source already set by the caller.
    ''' </summary>
    Public Property ReportInvoice As ReportDocument

    Public Sub New()
        Me.Name = "frmShowReport"
    End Sub

End Class
