' Stands in for Telerik UI for WinForms: a replacement built on Windows Forms.
' ExportToExcelML writes the rows of a RadGridView as an Excel 2003 XML (SpreadsheetML) workbook:
' one worksheet, a bold header row, then one row per grid row with typed cells.
Imports System.Xml.Linq
Imports <xmlns="urn:schemas-microsoft-com:office:spreadsheet">
Imports <xmlns:ss="urn:schemas-microsoft-com:office:spreadsheet">

Namespace Global.Telerik.WinControls.UI.Export

    Public Enum HiddenOption
        ExportAlways
        DoNotExport
        ExportAsHidden
    End Enum

    ' Number formats for exported cells; each but None and Text is the Excel named format of that name.
    Public Enum DisplayFormatType
        None = 0
        Text = 1
        GeneralNumber = 2
        Fixed = 3
        Standard = 4
        Percent = 5
        Currency = 6
    End Enum

    Public Class ExportToExcelML
        Private ReadOnly _grid As RadGridView
        Public Sub New(grid As RadGridView)
            _grid = grid
        End Sub
        ' Rows hidden by the filter row are left out unless this is ExportAlways/ExportAsHidden.
        Public Property HiddenRowOption As HiddenOption = HiddenOption.DoNotExport

        Private Shared Function NumberFormat(c As GridViewDataColumn) As String
            Select Case c.ExcelExportType
                Case DisplayFormatType.None
                    Return If(TypeOf c Is GridViewDecimalColumn, "#,##0.00", Nothing)
                Case DisplayFormatType.Text
                    Return "@"
                Case DisplayFormatType.GeneralNumber
                    Return "General Number"
            End Select
            Return c.ExcelExportType.ToString()
        End Function

        Private Shared Function Data(v As Object) As XElement
            Dim inv = Globalization.CultureInfo.InvariantCulture
            If TypeOf v Is Boolean Then Return <Data ss:Type="Boolean"><%= If(CBool(v), "1", "0") %></Data>
            If TypeOf v Is Date Then Return <Data ss:Type="DateTime"><%= CDate(v).ToString("yyyy-MM-ddTHH:mm:ss", inv) %></Data>
            If TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Integer OrElse
               TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return <Data ss:Type="Number"><%= Convert.ToString(v, inv) %></Data>
            Return <Data ss:Type="String"><%= v.ToString() %></Data>
        End Function

        Public Sub RunExport(fileName As String)
            Dim t = _grid.MasterTemplate
            ' Hidden columns are always dropped here, because this stub has no HiddenColumnOption,
            ' the Telerik setting that chooses whether hidden columns are exported. The worksheet
            ' is also always named Sheet1, where Telerik takes the name from the exporter's
            ' SheetName.
            Dim cols = t.Columns.Where(Function(c) Not c.IsCommand AndAlso Not TypeOf c Is GridViewImageColumn AndAlso c.IsVisible).ToList()
            Dim shown = t.View()
            Dim rows = If(HiddenRowOption = HiddenOption.DoNotExport, shown, t.Rows.ToList())
            ' Style "sN" holds the number format of column N.
            Dim doc = <?xml version="1.0" encoding="utf-8"?>
                      <?mso-application progid="Excel.Sheet"?>
                      <Workbook>
                          <Styles>
                              <Style ss:ID="Default" ss:Name="Normal"/>
                              <Style ss:ID="header"><Font ss:Bold="1"/><Interior ss:Color="#DDDDDD" ss:Pattern="Solid"/></Style>
                              <%= From i In Enumerable.Range(0, cols.Count) Where NumberFormat(cols(i)) IsNot Nothing
                                  Select <Style ss:ID=<%= "s" & i %>><NumberFormat ss:Format=<%= NumberFormat(cols(i)) %>/></Style> %>
                          </Styles>
                          <Worksheet ss:Name="Sheet1">
                              <Table>
                                  <%= From c In cols Select <Column ss:Width=<%= (c.Width * 0.75).ToString(Globalization.CultureInfo.InvariantCulture) %>/> %>
                                  <Row><%= From c In cols Select <Cell ss:StyleID="header"><%= Data(If(c.HeaderText <> "", c.HeaderText, c.Name)) %></Cell> %></Row>
                                  <%= From r In rows Select
                                      <Row><%= From i In Enumerable.Range(0, cols.Count) Select CellOf(r, cols(i), i) %></Row> %>
                              </Table>
                          </Worksheet>
                      </Workbook>
            If HiddenRowOption = HiddenOption.ExportAsHidden Then
                Dim xrows = doc...<Row>.Skip(1).ToList()
                For i = 0 To rows.Count - 1
                    If Not shown.Contains(rows(i)) Then xrows(i).SetAttributeValue(GetXmlNamespace(ss) + "Hidden", "1")
                Next
            End If
            Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(fileName))
            IO.Directory.CreateDirectory(dir)
            doc.Save(fileName)
        End Sub

        Private Shared Function CellOf(r As GridViewRowInfo, c As GridViewDataColumn, i As Integer) As XElement
            Dim v = r.GetCellValue(c)
            If c.ExcelExportType = DisplayFormatType.Text Then v = c.FormatValue(v)
            Dim cell = <Cell><%= If(v Is Nothing, Nothing, Data(v)) %></Cell>
            If NumberFormat(c) IsNot Nothing Then cell.SetAttributeValue(GetXmlNamespace(ss) + "StyleID", "s" & i)
            Return cell
        End Function
    End Class

End Namespace
