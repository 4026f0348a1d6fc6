''' <summary>
''' Holds one item group's code, description, active flag and audit fields, plus the tbl_mas_items
''' rows in that group.
''' </summary>
Public Class tbl_mas_ItemGroup

    Public Property ItemGroupCode As String
    Public Property Desciption As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    ''' <summary>
    ''' Begins empty rather than Nothing.
    ''' </summary>
    Public Overridable Property tbl_mas_items As ICollection(Of tbl_mas_items) = New HashSet(Of tbl_mas_items)

End Class
