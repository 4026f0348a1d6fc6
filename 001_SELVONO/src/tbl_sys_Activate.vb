''' <summary>
''' Holds an activation key with a hardware id and the date it was activated.
''' </summary>
Public Class tbl_sys_Activate
    Public Property ActivateKey As String
    Public Property HardwareId As String
    Public Property ActivateDate As Nullable(Of Date)

End Class
