''' <summary>
''' Carries an operation's outcome: a success flag, messages, two reference strings and an optional
''' object.
''' </summary>
Public Class ResultReturn

    Public Property value As Boolean
    Public Property message As String
    Public Property errorMessage As String
    Public Property Refer1Return As String
    Public Property Refer2Return As String
    Public Property Object1Return As Object

End Class
