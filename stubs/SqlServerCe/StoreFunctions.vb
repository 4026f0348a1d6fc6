' Part of the SQL Server Compact stand-in (see SqlServerCeConfiguration.vb).
Imports System.Data.SQLite
Imports System.Globalization

''' <summary>
''' SQL functions that SQL Server Compact's Entity Framework provider relied on and SQLite lacks, added to
''' every SQLite connection opened after Register.
''' </summary>
Public NotInheritable Class StoreFunctions

    Private Shared ReadOnly s_lock As New Object()
    Private Shared s_registered As Boolean

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Registers the functions once per process; later calls do nothing.
    ''' </summary>
    Public Shared Sub Register()
        SyncLock s_lock
            If s_registered Then Return
            SQLiteFunction.RegisterFunction(GetType(TruncateTimeFunction))
            s_registered = True
        End SyncLock
    End Sub

    ''' <summary>
    ''' The text form dates are stored and compared in: Entity Framework's date parameters reach SQLite
    ''' as this text, so a truncated date compares equal to a midnight parameter.
    ''' </summary>
    Public Const DateTimeFormat As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>
    ''' The date part of a stored date and time as "yyyy-MM-dd 00:00:00", or NULL for NULL. A value that is
    ''' not a date comes back unchanged.
    ''' </summary>
    Public Shared Function TruncateTime(value As Object) As Object
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
        Dim moment As Date
        If TypeOf value Is Date Then
            moment = DirectCast(value, Date)
        ElseIf Not Date.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture, DateTimeStyles.None, moment) Then
            Return value
        End If
        Return moment.Date.ToString(DateTimeFormat, CultureInfo.InvariantCulture)
    End Function

End Class

''' <summary>
''' TruncateTime(x): the SQL form of EntityFunctions.TruncateTime / DbFunctions.TruncateTime.
''' </summary>
<SQLiteFunction(Name:="TruncateTime", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class TruncateTimeFunction
    Inherits SQLiteFunction

    Public Overrides Function Invoke(args() As Object) As Object
        Return StoreFunctions.TruncateTime(args(0))
    End Function

End Class
