''' <summary>
''' Holds one colour master row with a nullable active flag, audit stamps and the items linked to
''' it; the constructor starts that collection as an empty HashSet rather than Nothing.
''' </summary>
Public Class tbl_mas_Color
    Public Sub New()
        Me.tbl_mas_items = New HashSet(Of tbl_mas_items)
    End Sub

    Public Property ColorCode() As String

    Public Property ColorName() As String

    Public Property IsActive() As Boolean?

    Public Property Remark() As String

    Public Property CreateDate() As DateTime?

    Public Property CreateBy() As String

    Public Property LastUpdateDate() As DateTime?

    Public Property LastUpdateBy() As String

    Public Overridable Property tbl_mas_items() As ICollection(Of tbl_mas_items)
End Class
