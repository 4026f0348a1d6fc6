' Stand-in for Microsoft Excel driven through its interop assembly (Microsoft.Office.Interop.Excel):
' instead of starting Excel it reads real .xls and .xlsx workbooks with the ExcelDataReader package,
' read-only, and offers the objects the import form walks: application, workbooks, sheets and ranges.
Imports System.Collections
Imports System.IO
Imports System.Text
Imports ExcelDataReader

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>The Excel application: holds the open workbooks until Quit.</summary>
    Public Class Application
        Private ReadOnly m_workbooks As Workbooks

        Public Sub New()
            m_workbooks = New Workbooks()
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return m_workbooks
            End Get
        End Property

        ''' <summary>Closes every open workbook and ends the application.</summary>
        Public Sub Quit()
            For Each wb As Workbook In m_workbooks.ToArray()
                wb.Close(False)
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks

        Private ReadOnly m_items As New List(Of Workbook)

        Shared Sub New()
            ' Old .xls files store text in Windows code pages.
            Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        End Sub

        Friend Sub New()
        End Sub

        ''' <summary>Opens a workbook file read-only and loads all its sheets.</summary>
        Public Function Open(Filename As String) As Workbook
            If Not File.Exists(Filename) Then
                Throw New FileNotFoundException("'" & Filename & "' could not be found. Check the spelling of the file name, and verify that the file location is correct.", Filename)
            End If
            Dim sheets As New List(Of Worksheet)
            Using stream As FileStream = File.Open(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                    Do
                        Dim rows As New List(Of Object())
                        While reader.Read()
                            Dim values(reader.FieldCount - 1) As Object
                            For c As Integer = 0 To reader.FieldCount - 1
                                values(c) = reader.GetValue(c)
                            Next
                            rows.Add(values)
                        End While
                        sheets.Add(New Worksheet(reader.Name, rows))
                    Loop While reader.NextResult()
                End Using
            End Using
            Dim wb As New Workbook(Me, sheets)
            m_items.Add(wb)
            Return wb
        End Function

        Friend Function ToArray() As Workbook()
            Return m_items.ToArray()
        End Function

        Friend Sub Remove(wb As Workbook)
            m_items.Remove(wb)
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly m_owner As Workbooks
        Private ReadOnly m_sheets As Sheets

        Friend Sub New(owner As Workbooks, sheets As List(Of Worksheet))
            m_owner = owner
            m_sheets = New Sheets(sheets)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return m_sheets
            End Get
        End Property

        ''' <summary>Closes the workbook. It is opened read-only, so there are never changes to save.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            m_owner.Remove(Me)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, by 1-based index or by name.</summary>
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly m_items As List(Of Worksheet)

        Friend Sub New(items As List(Of Worksheet))
            m_items = items
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If Index Is Nothing Then Throw New ArgumentNullException(NameOf(Index))
                If TypeOf Index Is String Then
                    For Each ws As Worksheet In m_items
                        If String.Equals(ws.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return ws
                    Next
                    Throw New ArgumentException("The workbook has no sheet named '" & CStr(Index) & "'.", NameOf(Index))
                End If
                Dim i As Integer = Convert.ToInt32(Index)
                If i < 1 OrElse i > m_items.Count Then Throw New ArgumentOutOfRangeException(NameOf(Index), "Sheet index out of range.")
                Return m_items(i - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_items.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        ''' <summary>Cell values by 0-based row, then 0-based column; Nothing where empty.</summary>
        Private ReadOnly m_rows As List(Of Object())

        Friend Sub New(name As String, rows As List(Of Object()))
            Me.Name = name
            m_rows = rows
        End Sub

        Public Property Name As String

        ''' <summary>Value of the cell at 1-based row and column.</summary>
        Friend Function CellValue(row As Integer, column As Integer) As Object
            If row < 1 OrElse row > m_rows.Count Then Return Nothing
            Dim values As Object() = m_rows(row - 1)
            If column < 1 OrElse column > values.Length Then Return Nothing
            Dim v As Object = values(column - 1)
            If TypeOf v Is DBNull Then Return Nothing
            Return v
        End Function

        ''' <summary>The smallest range holding every non-empty cell (A1 alone on an empty sheet).</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim top As Integer = 0, left As Integer = 0, bottom As Integer = 0, right As Integer = 0
                For r As Integer = 1 To m_rows.Count
                    For c As Integer = 1 To m_rows(r - 1).Length
                        Dim v As Object = CellValue(r, c)
                        If v IsNot Nothing AndAlso Not (TypeOf v Is String AndAlso CStr(v).Length = 0) Then
                            If top = 0 OrElse r < top Then top = r
                            If left = 0 OrElse c < left Then left = c
                            If r > bottom Then bottom = r
                            If c > right Then right = c
                        End If
                    Next
                Next
                If top = 0 Then Return New Range(Me, 1, 1, 1, 1)
                Return New Range(Me, top, left, bottom - top + 1, right - left + 1)
            End Get
        End Property
    End Class

    ''' <summary>A rectangle of cells on a sheet; Cells(row, column) is counted from its top-left cell.</summary>
    Public Class Range
        Private ReadOnly m_sheet As Worksheet
        Private ReadOnly m_row As Integer, m_column As Integer, m_rowCount As Integer, m_columnCount As Integer
        Private ReadOnly m_byRows As Boolean

        Friend Sub New(sheet As Worksheet, row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, Optional byRows As Boolean = False)
            m_sheet = sheet
            m_row = row : m_column = column : m_rowCount = rowCount : m_columnCount = columnCount
            m_byRows = byRows
        End Sub

        ''' <summary>The range seen as its rows: Count is the number of rows.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(m_sheet, m_row, m_column, m_rowCount, m_columnCount, True)
            End Get
        End Property

        ''' <summary>The range seen as its cells.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(m_sheet, m_row, m_column, m_rowCount, m_columnCount)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return If(m_byRows, m_rowCount, m_rowCount * m_columnCount)
            End Get
        End Property

        ''' <summary>The cell at 1-based RowIndex and ColumnIndex (a number or column letters such as "A")
        ''' counted from this range's top-left cell.</summary>
        Default Public ReadOnly Property Item(RowIndex As Object, ColumnIndex As Object) As Object
            Get
                Dim r As Integer = Convert.ToInt32(RowIndex)
                Dim c As Integer = ColumnNumber(ColumnIndex)
                If r < 1 OrElse c < 1 Then Throw New ArgumentOutOfRangeException(NameOf(RowIndex), "Cell index out of range.")
                Return New Range(m_sheet, m_row + r - 1, m_column + c - 1, 1, 1)
            End Get
        End Property

        ''' <summary>The cell's value (Double, String, Boolean, Date, or Nothing when empty); for a larger
        ''' range a 1-based two-dimensional array of the values.</summary>
        Public ReadOnly Property Value(Optional RangeValueDataType As Object = Nothing) As Object
            Get
                If m_rowCount = 1 AndAlso m_columnCount = 1 Then Return m_sheet.CellValue(m_row, m_column)
                Dim values As Object(,) = DirectCast(Array.CreateInstance(GetType(Object), New Integer() {m_rowCount, m_columnCount}, New Integer() {1, 1}), Object(,))
                For r As Integer = 1 To m_rowCount
                    For c As Integer = 1 To m_columnCount
                        values(r, c) = m_sheet.CellValue(m_row + r - 1, m_column + c - 1)
                    Next
                Next
                Return values
            End Get
        End Property

        Private Shared Function ColumnNumber(index As Object) As Integer
            If TypeOf index Is String Then
                Dim n As Integer = 0
                For Each ch As Char In CStr(index).Trim().ToUpperInvariant()
                    If ch < "A"c OrElse ch > "Z"c Then Throw New ArgumentException("Invalid column '" & CStr(index) & "'.", NameOf(index))
                    n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
                Next
                Return n
            End If
            Return Convert.ToInt32(index)
        End Function
    End Class

End Namespace
