' Stand-in for the Crystal Reports runtime (CrystalDecisions.Shared and CrystalDecisions.ReportSource):
' the option, cache and request types the report classes and preview forms name.
Imports System.ComponentModel

Namespace CrystalDecisions.Shared

    ''' <summary>Paper size given to a print job. The forms cast a printer's paper kind number to it,
    ''' so the numbers follow System.Drawing.Printing.PaperKind; any other number passes through.</summary>
    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperLetter = 1
        PaperA4 = 9
        PaperA5 = 11
    End Enum

    ''' <summary>Export settings of a report (named by the report classes' toolbox attribute).</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request for which a cached report is built.</summary>
    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    ''' <summary>A component that builds report documents for a report cache.</summary>
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Private Sub New()
        End Sub
        ''' <summary>How long a cached report lives when its class says nothing else.</summary>
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(20)
    End Class

End Namespace
