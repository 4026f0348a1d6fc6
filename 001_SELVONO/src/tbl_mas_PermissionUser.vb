Public Class tbl_mas_PermissionUser
    Public Property UserCode As String
    ''' <summary>
    ''' The ROWID of the tbl_mas_PermissionFunction row; with UserCode it identifies the row.
    ''' </summary>
    Public Property FunctionKey As Long
    ''' <summary>
    ''' The forms test IsAccess = False; with Nothing that test is not True, so Nothing does not
    ''' block access.
    ''' </summary>
    Public Property IsAccess As Nullable(Of Boolean)
    Public Property IsModify As Nullable(Of Boolean)

    Public Overridable Property tbl_mas_Users As tbl_mas_Users
    Public Overridable Property tbl_mas_PermissionFunction As tbl_mas_PermissionFunction

End Class
