' Stand-in for the Crystal Reports runtime (CrystalDecisions.CrystalReports.Engine): report documents
' without .rpt layouts. A report shows its bound data source plainly (see Rendition.vb), and a print
' job writes that rendition as one PNG file into the folder named by the appSetting
' "CrystalStandInPrintFolder" (default: the system temp folder); no printer is needed.
Imports System.ComponentModel
Imports System.Configuration
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        ''' <summary>appSettings key of the folder print jobs are written to.</summary>
        Public Const PrintFolderSettingKey As String = "CrystalStandInPrintFolder"

        Private m_dataSource As Object
        Private ReadOnly m_printOptions As New PrintOptions()
        Private ReadOnly m_definition As New ReportDefinition()
        Private m_clientDocument As ReportAppServer.ClientDoc.ReportClientDocument

        ''' <summary>Binds the rows the report shows: a DataSet, DataTable, DataView, or any list of objects.</summary>
        Public Sub SetDataSource(dataSource As Object)
            m_dataSource = dataSource
        End Sub

        Friend ReadOnly Property DataSource As Object
            Get
                Return m_dataSource
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return m_printOptions
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return m_definition
            End Get
        End Property

        Public ReadOnly Property ReportClientDocument As ReportAppServer.ClientDoc.ReportClientDocument
            Get
                If m_clientDocument Is Nothing Then m_clientDocument = New ReportAppServer.ClientDoc.ReportClientDocument(Me)
                Return m_clientDocument
            End Get
        End Property

        ''' <summary>The report's name, used as title and print file name.</summary>
        Public Overridable ReadOnly Property Name As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        ''' <summary>Prints nCopies copies of pages startPageN..endPageN (0, 0 = all): one file per job.</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            If nCopies < 1 Then Throw New ArgumentOutOfRangeException(NameOf(nCopies), "The number of copies must be at least 1.")
            If startPageN < 0 OrElse endPageN < 0 OrElse (endPageN > 0 AndAlso startPageN > endPageN) Then
                Throw New ArgumentOutOfRangeException(NameOf(startPageN), "Invalid page range.")
            End If
            PrintJob(nCopies, Nothing)
        End Sub

        ''' <summary>Writes one print job and returns the path of the file written.</summary>
        Friend Function PrintJob(copies As Integer, jobTitle As String) As String
            Dim folder As String = ConfigurationManager.AppSettings(PrintFolderSettingKey)
            If String.IsNullOrWhiteSpace(folder) Then folder = Path.GetTempPath()
            Directory.CreateDirectory(folder)

            Dim header As New List(Of String)
            If Not String.IsNullOrEmpty(jobTitle) Then header.Add("Job: " & jobTitle)
            header.Add("Printer: " & If(String.IsNullOrEmpty(m_printOptions.PrinterName), "(default)", m_printOptions.PrinterName) &
                       "   Paper: " & m_printOptions.PaperSize.ToString() & "   Copies: " & copies.ToString())
            header.Add("Printed: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))

            Dim safeName As String = Name
            For Each c As Char In Path.GetInvalidFileNameChars()
                safeName = safeName.Replace(c, "_"c)
            Next
            Dim stamp As String = DateTime.Now.ToString("yyyyMMdd-HHmmss-fff")
            Dim target As String = Path.Combine(folder, safeName & "_" & stamp & ".png")
            Dim n As Integer = 1
            While File.Exists(target)
                n += 1
                target = Path.Combine(folder, safeName & "_" & stamp & "_" & n.ToString() & ".png")
            End While

            Using r As Rendition = Rendition.Create(Name, header, m_dataSource)
                r.Picture.Save(target, ImageFormat.Png)
            End Using
            Return target
        End Function
    End Class

    ''' <summary>Base of the strongly typed report classes generated beside each report layout.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property FullResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean

        ''' <summary>The layout's file name without ".rpt", else the class name.</summary>
        Public Overrides ReadOnly Property Name As String
            Get
                Dim res As String = ResourceName
                If String.IsNullOrEmpty(res) Then Return MyBase.Name
                If res.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) Then res = res.Substring(0, res.Length - 4)
                Return res
            End Get
        End Property
    End Class

    Public Class PrintOptions
        ''' <summary>Printer the job is addressed to; recorded in the printed file's header.</summary>
        Public Property PrinterName As String = ""
        Public Property PaperSize As CrystalDecisions.Shared.PaperSize = CrystalDecisions.Shared.PaperSize.DefaultPaperSize
        Public Property DissociatePageSizeAndPrinterPaperSize As Boolean
    End Class

    Public Class Section
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
    End Class

    ''' <summary>The five standard sections every report layout has, in layout order.</summary>
    Public Class Sections

        Private ReadOnly m_items As New List(Of Section) From {
            New Section("ReportHeaderSection1"),
            New Section("PageHeaderSection1"),
            New Section("DetailSection1"),
            New Section("ReportFooterSection1"),
            New Section("PageFooterSection1")}

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                Return m_items(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections()
    End Class

End Namespace
