' Stand-in for the Crystal Reports runtime (CrystalDecisions.Windows.Forms): the report viewer control.
' It shows the plain rendition of its report's bound data (see Rendition.vb) with a toolbar, a side
' panel listing the records, and a status bar.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
        GroupTree = 1
        ParameterPanel = 2
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly m_toolbar As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly m_status As New StatusStrip With {.Dock = DockStyle.Bottom, .SizingGrip = False}
        Private ReadOnly m_statusText As New ToolStripStatusLabel()
        Private ReadOnly m_page As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.ControlDark}
        Private ReadOnly m_picture As New PictureBox With {.SizeMode = PictureBoxSizeMode.StretchImage, .Location = New Point(4, 4)}
        Private ReadOnly m_records As New ListBox With {.Dock = DockStyle.Left, .Width = 160, .IntegralHeight = False}
        Private ReadOnly m_parameters As New Label With {.Dock = DockStyle.Left, .Width = 160, .Text = "This report has no parameters.", .Padding = New Padding(6)}
        Private ReadOnly m_btnPrint As New ToolStripButton("Print")
        Private ReadOnly m_btnCopy As New ToolStripButton("Copy")
        Private ReadOnly m_btnRefresh As New ToolStripButton("Refresh")
        Private ReadOnly m_btnGroupTree As New ToolStripButton("Records")
        Private ReadOnly m_btnParameters As New ToolStripButton("Parameters")
        Private ReadOnly m_btnFirst As New ToolStripButton("|<")
        Private ReadOnly m_btnPrev As New ToolStripButton("<")
        Private ReadOnly m_btnNext As New ToolStripButton(">")
        Private ReadOnly m_btnLast As New ToolStripButton(">|")
        Private ReadOnly m_gotoBox As New ToolStripTextBox With {.Width = 40, .ToolTipText = "Go to record"}
        Private ReadOnly m_searchBox As New ToolStripTextBox With {.Width = 100, .ToolTipText = "Find text"}
        Private ReadOnly m_btnSearch As New ToolStripButton("Find")
        Private ReadOnly m_btnClose As New ToolStripButton("Close")
        Private ReadOnly m_logo As New ToolStripLabel("Report viewer") With {.Alignment = ToolStripItemAlignment.Right}

        Private m_reportSource As Object
        Private m_rendition As Rendition
        Private m_zoom As Integer = 100
        Private m_displayStatusBar As Boolean = True
        Private m_current As Integer = -1
        Private m_toolPanelView As ToolPanelViewType = ToolPanelViewType.GroupTree

        Public Sub New()
            m_status.Items.Add(m_statusText)
            m_toolbar.Items.AddRange(New ToolStripItem() {m_btnPrint, m_btnCopy, m_btnRefresh, m_btnGroupTree, m_btnParameters,
                                                          m_btnFirst, m_btnPrev, m_gotoBox, m_btnNext, m_btnLast, m_searchBox, m_btnSearch, m_btnClose, m_logo})
            m_page.Controls.Add(m_picture)
            Controls.Add(m_page)
            Controls.Add(m_records)
            Controls.Add(m_parameters)
            Controls.Add(m_status)
            Controls.Add(m_toolbar)
            AddHandler m_btnPrint.Click, Sub() PrintReport()
            AddHandler m_btnCopy.Click, Sub() If m_rendition IsNot Nothing Then Clipboard.SetImage(m_rendition.Picture)
            AddHandler m_btnRefresh.Click, Sub() RefreshReport()
            AddHandler m_btnGroupTree.Click, Sub() ToolPanelView = If(m_toolPanelView = ToolPanelViewType.GroupTree, ToolPanelViewType.None, ToolPanelViewType.GroupTree)
            AddHandler m_btnParameters.Click, Sub() ToolPanelView = If(m_toolPanelView = ToolPanelViewType.ParameterPanel, ToolPanelViewType.None, ToolPanelViewType.ParameterPanel)
            AddHandler m_btnFirst.Click, Sub() ShowRecord(0)
            AddHandler m_btnPrev.Click, Sub() ShowRecord(m_current - 1)
            AddHandler m_btnNext.Click, Sub() ShowRecord(m_current + 1)
            AddHandler m_btnLast.Click, Sub() ShowRecord(Integer.MaxValue)
            AddHandler m_gotoBox.KeyDown, Sub(s, e)
                                              Dim n As Integer
                                              If e.KeyCode = Keys.Enter AndAlso Integer.TryParse(m_gotoBox.Text, n) Then ShowRecord(n - 1)
                                          End Sub
            AddHandler m_btnSearch.Click, Sub() FindText(m_searchBox.Text)
            ' In this stub, Close clears the whole report source and leaves the viewer empty. In
            ' Crystal Reports' viewer, Close shuts only the current view tab.
            AddHandler m_btnClose.Click, Sub() ReportSource = Nothing
            AddHandler m_records.SelectedIndexChanged, Sub() If m_records.SelectedIndex >= 0 Then ShowRecord(m_records.SelectedIndex)
            ApplyToolPanel()
        End Sub

        ''' <summary>The report shown: a ReportDocument with its data source bound.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource As Object
            Get
                Return m_reportSource
            End Get
            Set(value As Object)
                m_reportSource = value
                RefreshReport()
            End Set
        End Property

        ''' <summary>Renders the report source's data again.</summary>
        Public Sub RefreshReport()
            If m_rendition IsNot Nothing Then m_rendition.Dispose()
            m_rendition = Nothing
            m_picture.Image = Nothing
            m_records.Items.Clear()
            m_current = -1
            ' Only a ReportDocument source is rendered here, so a report file path or any other
            ' object leaves the viewer empty. Crystal Reports' viewer also accepts the path of a
            ' report file as its source.
            Dim report As ReportDocument = TryCast(m_reportSource, ReportDocument)
            If report IsNot Nothing Then
                m_rendition = Rendition.Create(report.Name, Nothing, report.DataSource)
                m_picture.Image = m_rendition.Picture
                For i As Integer = 0 To m_rendition.RecordTexts.Count - 1
                    m_records.Items.Add("Record " & (i + 1).ToString())
                Next
            End If
            ApplyZoom()
        End Sub

        ''' <summary>Zooms to a percentage; 1 fits the page width, 2 the whole page.</summary>
        Public Sub Zoom(zoomLevel As Integer)
            If zoomLevel < 1 Then Throw New ArgumentOutOfRangeException(NameOf(zoomLevel))
            m_zoom = zoomLevel
            ApplyZoom()
        End Sub

        Private Sub ApplyZoom()
            If m_rendition Is Nothing Then
                m_picture.Size = Size.Empty
            Else
                Dim img As Image = m_rendition.Picture
                Dim f As Double
                Dim room As Size = m_page.ClientSize - New Size(8 + SystemInformation.VerticalScrollBarWidth, 8)
                Select Case m_zoom
                    Case 1 : f = Math.Max(0.05, room.Width / img.Width)
                    Case 2 : f = Math.Max(0.05, Math.Min(room.Width / img.Width, room.Height / img.Height))
                    Case Else : f = m_zoom / 100.0
                End Select
                m_picture.Size = New Size(Math.Max(1, CInt(img.Width * f)), Math.Max(1, CInt(img.Height * f)))
            End If
            UpdateStatus()
        End Sub

        ''' <summary>
        ''' In this stub, the navigation buttons and the go-to box move between the records of the
        ''' rendition, clamped to the first and last record. In Crystal Reports' viewer, they move
        ''' between report pages.
        ''' </summary>
        Private Sub ShowRecord(index As Integer)
            If m_rendition Is Nothing OrElse m_rendition.RecordTops.Count = 0 Then Return
            m_current = Math.Max(0, Math.Min(index, m_rendition.RecordTops.Count - 1))
            Dim f As Double = m_picture.Height / m_rendition.Picture.Height
            m_page.AutoScrollPosition = New Point(0, CInt(m_rendition.RecordTops(m_current) * f))
            m_gotoBox.Text = (m_current + 1).ToString()
            UpdateStatus()
        End Sub

        Private Sub FindText(text As String)
            If m_rendition Is Nothing OrElse String.IsNullOrEmpty(text) Then Return
            Dim n As Integer = m_rendition.RecordTexts.Count
            For k As Integer = 1 To n
                Dim i As Integer = (m_current + k + n) Mod n
                If m_rendition.RecordTexts(i).IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                    ShowRecord(i)
                    Return
                End If
            Next
            m_statusText.Text = "'" & text & "' not found"
        End Sub

        ''' <summary>
        ''' In this stub, the print button sends one copy of all pages straight to PrintToPrinter,
        ''' with no dialog. Crystal Reports' viewer opens a print dialog first.
        ''' </summary>
        Private Sub PrintReport()
            Dim report As ReportDocument = TryCast(m_reportSource, ReportDocument)
            If report IsNot Nothing Then report.PrintToPrinter(1, False, 0, 0)
        End Sub

        Private Sub UpdateStatus()
            If m_rendition Is Nothing Then
                m_statusText.Text = "No report"
            Else
                m_statusText.Text = String.Format("{0} record(s)   Record {1}   Zoom {2}", m_rendition.RecordCount, Math.Max(m_current, 0) + 1,
                                                  If(m_zoom = 1, "page width", If(m_zoom = 2, "whole page", m_zoom.ToString() & "%")))
            End If
        End Sub

        Private Sub ApplyToolPanel()
            m_records.Visible = (m_toolPanelView = ToolPanelViewType.GroupTree)
            m_parameters.Visible = (m_toolPanelView = ToolPanelViewType.ParameterPanel)
        End Sub

        Public Property ToolPanelView As ToolPanelViewType
            Get
                Return m_toolPanelView
            End Get
            Set(value As ToolPanelViewType)
                m_toolPanelView = value
                ApplyToolPanel()
            End Set
        End Property

        ''' <summary>Index of the view tab shown; the viewer has the main view only (-1 or 0).</summary>
        Public Property ActiveViewIndex As Integer = -1

        Public Property DisplayStatusBar As Boolean
            Get
                Return m_displayStatusBar
            End Get
            Set(value As Boolean)
                m_displayStatusBar = value
                m_status.Visible = value
            End Set
        End Property

        Public Property ShowPrintButton As Boolean
            Get
                Return m_btnPrint.Available
            End Get
            Set(value As Boolean)
                m_btnPrint.Available = value
            End Set
        End Property

        Public Property ShowCopyButton As Boolean
            Get
                Return m_btnCopy.Available
            End Get
            Set(value As Boolean)
                m_btnCopy.Available = value
            End Set
        End Property

        Public Property ShowRefreshButton As Boolean
            Get
                Return m_btnRefresh.Available
            End Get
            Set(value As Boolean)
                m_btnRefresh.Available = value
            End Set
        End Property

        Public Property ShowGroupTreeButton As Boolean
            Get
                Return m_btnGroupTree.Available
            End Get
            Set(value As Boolean)
                m_btnGroupTree.Available = value
            End Set
        End Property

        Public Property ShowParameterPanelButton As Boolean
            Get
                Return m_btnParameters.Available
            End Get
            Set(value As Boolean)
                m_btnParameters.Available = value
            End Set
        End Property

        Public Property ShowPageNavigateButtons As Boolean
            Get
                Return m_btnFirst.Available
            End Get
            Set(value As Boolean)
                For Each b As ToolStripItem In {m_btnFirst, m_btnPrev, m_btnNext, m_btnLast}
                    b.Available = value
                Next
            End Set
        End Property

        Public Property ShowGotoPageButton As Boolean
            Get
                Return m_gotoBox.Available
            End Get
            Set(value As Boolean)
                m_gotoBox.Available = value
            End Set
        End Property

        Public Property ShowTextSearchButton As Boolean
            Get
                Return m_searchBox.Available
            End Get
            Set(value As Boolean)
                m_searchBox.Available = value
                m_btnSearch.Available = value
            End Set
        End Property

        Public Property ShowCloseButton As Boolean
            Get
                Return m_btnClose.Available
            End Get
            Set(value As Boolean)
                m_btnClose.Available = value
            End Set
        End Property

        Public Property ShowLogo As Boolean
            Get
                Return m_logo.Available
            End Get
            Set(value As Boolean)
                m_logo.Available = value
            End Set
        End Property

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If m_zoom = 1 OrElse m_zoom = 2 Then ApplyZoom()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso m_rendition IsNot Nothing Then m_rendition.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
