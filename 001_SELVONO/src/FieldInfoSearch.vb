''' <summary>
''' Holds an arbitrary column object together with a field name; the constructor sets only the
''' column, so FieldName stays Nothing until it is assigned through its property.
''' </summary>
Public Class FieldInfoSearch
    Private _FieldName As String, _ObjColumn As Object
    Public Property ObjColumn() As Object
        Get
            Return _ObjColumn
        End Get
        Set(ByVal value As Object)
            _ObjColumn = value
        End Set
    End Property
    Public Property FieldName() As String
        Get
            Return _FieldName
        End Get
        Set(ByVal value As String)
            _FieldName = value
        End Set
    End Property
    Public Sub New(ByVal dObjColumn As Object)
        _ObjColumn = dObjColumn
    End Sub
End Class
