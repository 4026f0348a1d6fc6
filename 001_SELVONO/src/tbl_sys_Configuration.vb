Public Class tbl_sys_Configuration
    ''' <summary>
    ''' For example "VatValue" or "VatSelected" (read by modUtils.RefreshSystemConfig).
    ''' </summary>
    Public Property KeyName As String
    ''' <summary>
    ''' Stored as text; readers check IsNumeric before using it as a number.
    ''' </summary>
    Public Property Value As String
    Public Property LastUpdateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)

End Class
