' Holds one user account row: code, name, password, group and notification identifiers, with
' navigation properties to the group, permission rows, issues and receipts. The collections start
' as empty HashSets, so related rows can be added to a new user without a null check.
Partial Public Class tbl_mas_Users
    Public Property UserCode As String
    Public Property FirstName As String
    Public Property LastName As String
    Public Property Password As String
    Public Property IsActive As Nullable(Of Boolean)
    Public Property UserGroup As String
    Public Property APIKey As Nullable(Of Guid)
    Public Property LineNotifyToken As String
    Public Property LineBotUserId As String

    Public Overridable Property tbl_mas_PermissionUser As ICollection(Of tbl_mas_PermissionUser) = New HashSet(Of tbl_mas_PermissionUser)
    Public Overridable Property tbl_mas_UserGroups As tbl_mas_UserGroups
    Public Overridable Property tbl_trx_Issue As ICollection(Of tbl_trx_Issue) = New HashSet(Of tbl_trx_Issue)
    Public Overridable Property tbl_trx_Receive As ICollection(Of tbl_trx_Receive) = New HashSet(Of tbl_trx_Receive)

End Class
