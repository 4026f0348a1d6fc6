' Stand-in for the Crystal Reports runtime (CrystalDecisions.ReportAppServer.*): the client document,
' its print output controller and the print option objects that Printing.vb sends a slip through.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.ReportAppServer.ReportDefModel

    ''' <summary>Page options of a report document, applied with ModifyPrintOptions.</summary>
    Public Class PrintOptions
        Public Property PrinterName As String
        Public Property DissociatePageSizeAndPrinterPaperSize As Boolean
    End Class

End Namespace

Namespace CrystalDecisions.ReportAppServer.Controllers

    ''' <summary>Options of one print request.</summary>
    Public Class PrintReportOptions
        Public Property PrinterName As String
        Public Property JobTitle As String
    End Class

    Public Interface ISCRPrintOutputController
        Sub PrintReport(options As PrintReportOptions)
    End Interface

    ''' <summary>Prints the document it belongs to.</summary>
    Public Class PrintOutputController
        Implements ISCRPrintOutputController

        Private ReadOnly m_report As ReportDocument

        Friend Sub New(report As ReportDocument)
            m_report = report
        End Sub

        ''' <summary>Takes the page options over into the document's own print options.</summary>
        Public Sub ModifyPrintOptions(options As ReportDefModel.PrintOptions)
            If options Is Nothing Then Throw New ArgumentNullException(NameOf(options))
            If Not String.IsNullOrEmpty(options.PrinterName) Then m_report.PrintOptions.PrinterName = options.PrinterName
            m_report.PrintOptions.DissociatePageSizeAndPrinterPaperSize = options.DissociatePageSizeAndPrinterPaperSize
        End Sub

        Public Sub PrintReport(options As PrintReportOptions) Implements ISCRPrintOutputController.PrintReport
            If options Is Nothing Then options = New PrintReportOptions()
            If Not String.IsNullOrEmpty(options.PrinterName) Then m_report.PrintOptions.PrinterName = options.PrinterName
            m_report.PrintJob(1, options.JobTitle)
        End Sub
    End Class

End Namespace

Namespace CrystalDecisions.ReportAppServer.ClientDoc

    Public Interface ISCDReportClientDocument
        ReadOnly Property PrintOutputController As Controllers.PrintOutputController
    End Interface

    ''' <summary>The client-side view of one report document.</summary>
    Public Class ReportClientDocument
        Implements ISCDReportClientDocument

        Private ReadOnly m_controller As Controllers.PrintOutputController

        Friend Sub New(report As ReportDocument)
            m_controller = New Controllers.PrintOutputController(report)
        End Sub

        Public ReadOnly Property PrintOutputController As Controllers.PrintOutputController Implements ISCDReportClientDocument.PrintOutputController
            Get
                Return m_controller
            End Get
        End Property
    End Class

End Namespace
