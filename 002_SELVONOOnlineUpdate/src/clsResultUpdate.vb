''' <summary>
''' Carries a Boolean outcome together with a text message.
''' </summary>
Public Class clsResultUpdate
    Public Property value As Boolean
    Public Property message As String
End Class
