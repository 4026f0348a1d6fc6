Public Class tbl_mas_PermissionFunction
    ''' <summary>
    ''' Numbered by the database when the row is saved; tbl_mas_PermissionUser.FunctionKey refers
    ''' to it.
    ''' </summary>
    Public Property ROWID As Long
    ''' <summary>
    ''' The Name of the form whose rights this row holds; the forms look their rights up by
    ''' comparing it with Me.Name, ignoring case and outer spaces.
    ''' </summary>
    Public Property FuntionID As String
    Public Property FunctionGroup As String
    Public Property Description As String
    Public Property FunctionSeq As Nullable(Of Integer)
    Public Property IsActive As Nullable(Of Boolean)
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_mas_PermissionUser As ICollection(Of tbl_mas_PermissionUser) = New HashSet(Of tbl_mas_PermissionUser)

End Class
