Imports System.Data.Entity

''' <summary>
''' Looks at the database before the login screen opens its context. Optimize opens the file named by
''' g_database_path and compacts it; it never creates the file, so a missing or unreadable database is
''' left for the login's own connection error to report.
''' </summary>
Public Class DatabaseChecking

    ''' <summary>
    ''' True when the database opened and was compacted. Any failure, including a missing file, gives
    ''' False and is not thrown.
    ''' </summary>
    Public Function Optimize() As Boolean
        Try
            If String.IsNullOrEmpty(g_database_path) OrElse String.IsNullOrEmpty(g_sqlconnectionstring) Then Return False

            ' VACUUM rebuilds the file without its free pages. It cannot run inside a transaction,
            ' so none is started for it.
            Using connection As New EntitiesConnection
                connection.Database.ExecuteSqlCommand(TransactionalBehavior.DoNotEnsureTransaction, "VACUUM")
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
