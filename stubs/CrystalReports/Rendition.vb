' Stand-in for the Crystal Reports runtime: the plain rendition that replaces a report layout. Each
' record of the bound data source is listed field by field as text (fields found by reflection over
' the objects, or the columns of DataTable rows); byte arrays and images that hold a picture are drawn.
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Imports System.Reflection

Namespace CrystalDecisions.CrystalReports.Engine

    Friend NotInheritable Class Rendition
        Implements IDisposable

        Private Const PageWidth As Integer = 820
        Private Const Margin As Integer = 20
        Private Const MaxHeight As Integer = 30000
        Private Const MaxPicture As Integer = 160

        ''' <summary>The first installed font family that has Thai letters as well as Latin, else the
        ''' generic sans-serif one.</summary>
        Private Shared ReadOnly TextFamily As FontFamily = PickFamily()

        Private Shared Function PickFamily() As FontFamily
            Using installed As New InstalledFontCollection()
                For Each name As String In {"Tahoma", "Microsoft Sans Serif", "Leelawadee UI", "Loma", "Garuda", "Sarabun", "Waree", "Norasi"}
                    For Each family As FontFamily In installed.Families
                        If String.Equals(family.Name, name, StringComparison.OrdinalIgnoreCase) Then Return New FontFamily(family.Name)
                    Next
                Next
            End Using
            Return FontFamily.GenericSansSerif
        End Function

        Public Property Picture As Bitmap
        ''' <summary>Top of each record drawn, in pixels.</summary>
        Public ReadOnly RecordTops As New List(Of Integer)
        ''' <summary>Each record's fields as one line of text.</summary>
        Public ReadOnly RecordTexts As New List(Of String)
        Public Property RecordCount As Integer

        Public Shared Function Create(title As String, header As IEnumerable(Of String), dataSource As Object) As Rendition
            Dim records As List(Of List(Of KeyValuePair(Of String, Object))) = ReadRecords(dataSource)
            Dim r As New Rendition With {.RecordCount = records.Count}
            Dim height As Integer
            Using probe As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(probe)
                height = r.Layout(g, False, title, header, records)
            End Using
            r.Picture = New Bitmap(PageWidth, Math.Max(height, 1))
            Using g As Graphics = Graphics.FromImage(r.Picture)
                g.Clear(Color.White)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                r.RecordTops.Clear()
                r.RecordTexts.Clear()
                r.Layout(g, True, title, header, records)
            End Using
            Return r
        End Function

        ''' <summary>Measures (draw = False) or draws the page; returns its height.</summary>
        Private Function Layout(g As Graphics, draw As Boolean, title As String, header As IEnumerable(Of String),
                                records As List(Of List(Of KeyValuePair(Of String, Object)))) As Integer
            Dim width As Integer = PageWidth - 2 * Margin
            Dim y As Integer = Margin
            Using titleFont As New Font(TextFamily, 14, FontStyle.Bold),
                  labelFont As New Font(TextFamily, 9, FontStyle.Bold),
                  textFont As New Font(TextFamily, 9)
                y = DrawText(g, draw, title, titleFont, Brushes.Black, Margin, y, width)
                If header IsNot Nothing Then
                    For Each line As String In header
                        y = DrawText(g, draw, line, textFont, Brushes.DimGray, Margin, y, width)
                    Next
                End If
                y += 8
                For i As Integer = 0 To records.Count - 1
                    If y > MaxHeight Then
                        y = DrawText(g, draw, String.Format("... {0} more record(s) not shown", records.Count - i), labelFont, Brushes.Black, Margin, y, width)
                        Exit For
                    End If
                    If draw Then
                        g.DrawLine(Pens.Gray, Margin, y, PageWidth - Margin, y)
                        RecordTops.Add(y)
                    End If
                    y += 4
                    y = DrawText(g, draw, "Record " & (i + 1).ToString(), labelFont, Brushes.Navy, Margin, y, width)
                    Dim texts As New List(Of String)
                    For Each field As KeyValuePair(Of String, Object) In records(i)
                        Dim pic As Image = ToImage(field.Value)
                        If pic IsNot Nothing Then
                            Using pic
                                y = DrawText(g, draw, field.Key & ":", labelFont, Brushes.Black, Margin, y, width)
                                Dim scale As Double = Math.Min(1.0, MaxPicture / Math.Max(pic.Width, pic.Height))
                                Dim w As Integer = Math.Max(1, CInt(pic.Width * scale)), h As Integer = Math.Max(1, CInt(pic.Height * scale))
                                If draw Then g.DrawImage(pic, Margin + 16, y, w, h)
                                y += h + 4
                            End Using
                        Else
                            Dim text As String = FormatValue(field.Value)
                            texts.Add(field.Key & ": " & text)
                            y = DrawText(g, draw, field.Key & ": " & text, textFont, Brushes.Black, Margin + 16, y, width - 16)
                        End If
                    Next
                    If draw Then RecordTexts.Add(String.Join("  ", texts))
                    y += 6
                Next
                y = DrawText(g, draw, records.Count.ToString() & " record(s)", labelFont, Brushes.DimGray, Margin, y + 4, width)
            End Using
            Return y + Margin
        End Function

        Private Shared Function DrawText(g As Graphics, draw As Boolean, text As String, font As Font, brush As Brush, x As Integer, y As Integer, width As Integer) As Integer
            Dim size As SizeF = g.MeasureString(text, font, width)
            If draw Then g.DrawString(text, font, brush, New RectangleF(x, y, width, size.Height + 1))
            Return y + CInt(Math.Ceiling(size.Height)) + 2
        End Function

        Private Shared Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Byte() Then Return String.Format("({0} bytes)", DirectCast(value, Byte()).Length)
            If TypeOf value Is DateTime Then
                Dim d As DateTime = DirectCast(value, DateTime)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("yyyy-MM-dd"), d.ToString("yyyy-MM-dd HH:mm:ss"))
            End If
            If TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single Then
                Return Convert.ToDecimal(value).ToString("#,##0.00##")
            End If
            Return Convert.ToString(value)
        End Function

        ''' <summary>A copy of the picture a field holds, or Nothing when it holds none.</summary>
        Private Shared Function ToImage(value As Object) As Image
            If TypeOf value Is Image Then Return New Bitmap(DirectCast(value, Image))
            Dim bytes As Byte() = TryCast(value, Byte())
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Try
                Using ms As New MemoryStream(bytes), decoded As Image = Image.FromStream(ms)
                    Return New Bitmap(decoded)
                End Using
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        ''' <summary>The records of a data source, each as its (field name, value) pairs in declaration order.</summary>
        Friend Shared Function ReadRecords(source As Object) As List(Of List(Of KeyValuePair(Of String, Object)))
            Dim result As New List(Of List(Of KeyValuePair(Of String, Object)))
            If source Is Nothing Then Return result
            If TypeOf source Is DataSet Then
                For Each t As DataTable In DirectCast(source, DataSet).Tables
                    result.AddRange(ReadRecords(t))
                Next
                Return result
            End If
            If TypeOf source Is DataTable Then
                For Each row As DataRow In DirectCast(source, DataTable).Rows
                    If row.RowState <> DataRowState.Deleted Then result.Add(ReadRecord(row))
                Next
                Return result
            End If
            If TypeOf source Is IDataReader Then
                Dim reader As IDataReader = DirectCast(source, IDataReader)
                While reader.Read()
                    Dim rec As New List(Of KeyValuePair(Of String, Object))
                    For i As Integer = 0 To reader.FieldCount - 1
                        rec.Add(New KeyValuePair(Of String, Object)(reader.GetName(i), reader.GetValue(i)))
                    Next
                    result.Add(rec)
                End While
                Return result
            End If
            If TypeOf source Is IEnumerable AndAlso Not TypeOf source Is String AndAlso Not TypeOf source Is Byte() Then
                For Each item As Object In DirectCast(source, IEnumerable)
                    result.Add(ReadRecord(item))
                Next
                Return result
            End If
            result.Add(ReadRecord(source))
            Return result
        End Function

        Private Shared Function ReadRecord(item As Object) As List(Of KeyValuePair(Of String, Object))
            Dim rec As New List(Of KeyValuePair(Of String, Object))
            If TypeOf item Is DataRowView Then item = DirectCast(item, DataRowView).Row
            If TypeOf item Is DataRow Then
                Dim row As DataRow = DirectCast(item, DataRow)
                For Each col As DataColumn In row.Table.Columns
                    rec.Add(New KeyValuePair(Of String, Object)(col.ColumnName, row(col)))
                Next
                Return rec
            End If
            If item Is Nothing OrElse TypeOf item Is String OrElse item.GetType().IsPrimitive OrElse TypeOf item Is Decimal OrElse TypeOf item Is DateTime OrElse TypeOf item Is Byte() Then
                rec.Add(New KeyValuePair(Of String, Object)("Value", item))
                Return rec
            End If
            Dim members As New List(Of MemberInfo)
            members.AddRange(item.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance))
            For Each p As PropertyInfo In item.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If p.CanRead AndAlso p.GetIndexParameters().Length = 0 Then members.Add(p)
            Next
            members.Sort(Function(a, b) a.MetadataToken.CompareTo(b.MetadataToken))
            For Each m As MemberInfo In members
                Dim value As Object
                Try
                    value = If(TypeOf m Is FieldInfo, DirectCast(m, FieldInfo).GetValue(item), DirectCast(m, PropertyInfo).GetValue(item, Nothing))
                Catch ex As TargetInvocationException
                    value = "#" & ex.InnerException.Message
                End Try
                ' Navigation objects and collections of an entity are not fields of the record.
                If value Is Nothing OrElse TypeOf value Is String OrElse TypeOf value Is Byte() OrElse TypeOf value Is Image OrElse
                   value.GetType().IsPrimitive OrElse value.GetType().IsEnum OrElse TypeOf value Is Decimal OrElse
                   TypeOf value Is DateTime OrElse TypeOf value Is TimeSpan OrElse TypeOf value Is Guid Then
                    rec.Add(New KeyValuePair(Of String, Object)(m.Name, value))
                End If
            Next
            Return rec
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Picture IsNot Nothing Then Picture.Dispose()
            Picture = Nothing
        End Sub
    End Class

End Namespace
