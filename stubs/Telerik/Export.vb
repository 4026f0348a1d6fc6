' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' ExportToExcelML writes the rows of a RadGridView as an Excel 2003 XML (SpreadsheetML) workbook:
' one worksheet, a bold header row, then one row per grid row with typed cells.
Imports System.Xml

Namespace Global.Telerik.WinControls.UI.Export

    Public Enum HiddenOption
        ExportAlways
        DoNotExport
        ExportAsHidden
    End Enum

    Public Enum SummariesOption
        ExportAll
        ExportOnlyTop
        ExportOnlyBottom
        DoNotExport
    End Enum

    ' Number formats for exported cells. The value names the Excel named format written for it.
    Public Enum DisplayFormatType
        None = 0
        Text = 1
        GeneralNumber = 2
        Fixed = 3
        Standard = 4
        Percent = 5
        Scientific = 6
        Currency = 7
        GeneralDate = 8
        ShortDate = 9
        LongDate = 10
        ShortTime = 11
        LongTime = 12
        Custom = 13
    End Enum

    Public Class ExcelCellFormattingEventArgs
        Inherits EventArgs
        Public Sub New(row As GridViewRowInfo, column As GridViewColumn, value As Object)
            Me.Row = row
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property Row As GridViewRowInfo
        Public ReadOnly Property Column As GridViewColumn
        Public Property Value As Object
    End Class

    Public Class ExportToExcelML
        Private ReadOnly _grid As RadGridView
        Public Event ExcelCellFormatting As EventHandler(Of ExcelCellFormattingEventArgs)
        Public Sub New(grid As RadGridView)
            _grid = grid
        End Sub
        Public Property HiddenRowOption As HiddenOption = HiddenOption.DoNotExport
        Public Property HiddenColumnOption As HiddenOption = HiddenOption.DoNotExport
        Public Property SummariesExportOption As SummariesOption = SummariesOption.ExportAll
        Public Property SheetName As String = "Sheet1"
        Public Property ExportVisualSettings As Boolean
        Public Property ExportHierarchy As Boolean
        Public Property SheetMaxRows As Integer = 1048576

        Private Shared Function NamedFormat(t As DisplayFormatType) As String
            Select Case t
                Case DisplayFormatType.GeneralNumber
                    Return "General Number"
                Case DisplayFormatType.Fixed
                    Return "Fixed"
                Case DisplayFormatType.Standard
                    Return "Standard"
                Case DisplayFormatType.Percent
                    Return "Percent"
                Case DisplayFormatType.Scientific
                    Return "Scientific"
                Case DisplayFormatType.Currency
                    Return "Currency"
                Case DisplayFormatType.GeneralDate
                    Return "General Date"
                Case DisplayFormatType.ShortDate
                    Return "Short Date"
                Case DisplayFormatType.LongDate
                    Return "Long Date"
                Case DisplayFormatType.ShortTime
                    Return "Short Time"
                Case DisplayFormatType.LongTime
                    Return "Long Time"
                Case DisplayFormatType.Text
                    Return "@"
            End Select
            Return Nothing
        End Function

        Public Sub RunExport(fileName As String)
            Dim t = _grid.MasterTemplate
            Dim cols = t.Columns.Where(Function(c) Not c.IsCommand AndAlso Not TypeOf c Is GridViewImageColumn AndAlso
                                           (c.IsVisible OrElse HiddenColumnOption <> HiddenOption.DoNotExport)).ToList()
            Dim rows As IEnumerable(Of GridViewRowInfo) = If(HiddenRowOption = HiddenOption.DoNotExport, CType(t.View(), IEnumerable(Of GridViewRowInfo)), t.Rows.ToList())
            Dim shownSet = New HashSet(Of GridViewRowInfo)(t.View())

            ' One style per column format.
            Dim styleOf As New Dictionary(Of GridViewDataColumn, String)
            Dim styles As New List(Of KeyValuePair(Of String, String))
            For Each c In cols
                Dim fmt = If(c.ExcelExportType = DisplayFormatType.Custom, c.ExcelExportFormatString, NamedFormat(c.ExcelExportType))
                If String.IsNullOrEmpty(fmt) AndAlso TypeOf c Is GridViewDecimalColumn Then fmt = "#,##0." & New String("0"c, Math.Max(0, CType(c, GridViewDecimalColumn).DecimalPlaces))
                If String.IsNullOrEmpty(fmt) AndAlso TypeOf c Is GridViewDateTimeColumn Then fmt = "Short Date"
                If Not String.IsNullOrEmpty(fmt) Then
                    Dim id = "s" & (styles.Count + 10).ToString()
                    styles.Add(New KeyValuePair(Of String, String)(id, fmt))
                    styleOf(c) = id
                End If
            Next

            Dim settings As New XmlWriterSettings() With {.Indent = True, .Encoding = New Text.UTF8Encoding(False)}
            Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(fileName))
            If Not IO.Directory.Exists(dir) Then IO.Directory.CreateDirectory(dir)
            Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
            Using w = XmlWriter.Create(fileName, settings)
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ss)
                w.WriteAttributeString("xmlns", "o", Nothing, "urn:schemas-microsoft-com:office:office")
                w.WriteAttributeString("xmlns", "x", Nothing, "urn:schemas-microsoft-com:office:excel")
                w.WriteAttributeString("xmlns", "ss", Nothing, ss)
                w.WriteStartElement("Styles", ss)
                w.WriteStartElement("Style", ss)
                w.WriteAttributeString("ID", ss, "Default")
                w.WriteAttributeString("Name", ss, "Normal")
                w.WriteEndElement()
                w.WriteStartElement("Style", ss)
                w.WriteAttributeString("ID", ss, "header")
                w.WriteStartElement("Font", ss)
                w.WriteAttributeString("Bold", ss, "1")
                w.WriteEndElement()
                w.WriteStartElement("Interior", ss)
                w.WriteAttributeString("Color", ss, "#DDDDDD")
                w.WriteAttributeString("Pattern", ss, "Solid")
                w.WriteEndElement()
                w.WriteEndElement()
                For Each s In styles
                    w.WriteStartElement("Style", ss)
                    w.WriteAttributeString("ID", ss, s.Key)
                    w.WriteStartElement("NumberFormat", ss)
                    w.WriteAttributeString("Format", ss, s.Value)
                    w.WriteEndElement()
                    w.WriteEndElement()
                Next
                w.WriteEndElement()

                w.WriteStartElement("Worksheet", ss)
                w.WriteAttributeString("Name", ss, If(String.IsNullOrEmpty(SheetName), "Sheet1", SheetName))
                w.WriteStartElement("Table", ss)
                For Each c In cols
                    w.WriteStartElement("Column", ss)
                    w.WriteAttributeString("Width", ss, (c.Width * 0.75).ToString(Globalization.CultureInfo.InvariantCulture))
                    If Not c.IsVisible AndAlso HiddenColumnOption = HiddenOption.ExportAsHidden Then w.WriteAttributeString("Hidden", ss, "1")
                    w.WriteEndElement()
                Next
                w.WriteStartElement("Row", ss)
                For Each c In cols
                    w.WriteStartElement("Cell", ss)
                    w.WriteAttributeString("StyleID", ss, "header")
                    WriteData(w, ss, If(String.IsNullOrEmpty(c.HeaderText), c.Name, c.HeaderText))
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                Dim n = 0
                For Each r In rows
                    If n >= SheetMaxRows - 1 Then Exit For
                    n += 1
                    w.WriteStartElement("Row", ss)
                    If Not shownSet.Contains(r) AndAlso HiddenRowOption = HiddenOption.ExportAsHidden Then w.WriteAttributeString("Hidden", ss, "1")
                    For Each c In cols
                        Dim v = r.Cells(c).Value
                        Dim a As New ExcelCellFormattingEventArgs(r, c, v)
                        RaiseEvent ExcelCellFormatting(Me, a)
                        v = a.Value
                        w.WriteStartElement("Cell", ss)
                        Dim sid As String = Nothing
                        If styleOf.TryGetValue(c, sid) Then w.WriteAttributeString("StyleID", ss, sid)
                        If c.ExcelExportType = DisplayFormatType.Text Then v = c.FormatValue(v)
                        If v IsNot Nothing Then WriteData(w, ss, v)
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndDocument()
            End Using
        End Sub

        Private Shared Sub WriteData(w As XmlWriter, ss As String, v As Object)
            Dim type As String, text As String
            Dim inv = Globalization.CultureInfo.InvariantCulture
            If TypeOf v Is Boolean Then
                type = "Boolean"
                text = If(CBool(v), "1", "0")
            ElseIf TypeOf v Is Date Then
                type = "DateTime"
                text = CDate(v).ToString("yyyy-MM-ddTHH:mm:ss", inv)
            ElseIf TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                   TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is UShort OrElse
                   TypeOf v Is UInteger OrElse TypeOf v Is ULong OrElse TypeOf v Is SByte Then
                type = "Number"
                text = Convert.ToString(v, inv)
            Else
                type = "String"
                text = v.ToString()
            End If
            w.WriteStartElement("Data", ss)
            w.WriteAttributeString("Type", ss, type)
            w.WriteString(text)
            w.WriteEndElement()
        End Sub
    End Class

End Namespace
