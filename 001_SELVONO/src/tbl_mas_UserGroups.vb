Public Class tbl_mas_UserGroups
    ''' <summary>
    ''' Group "01" is the administrators (g_usergroup_admin), who pass most permission checks.
    ''' </summary>
    Public Property UserGroupCode As String
    Public Property UserGroupName As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property Remark As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_mas_Users As ICollection(Of tbl_mas_Users) = New HashSet(Of tbl_mas_Users)

End Class
