''' <summary>
''' Unit of measure master row; with no navigation properties, items reach it only through matching
''' UnitCode text.
''' </summary>
Public Class tbl_mas_Units
    Public Property UnitCode As String
    Public Property Description As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

End Class
