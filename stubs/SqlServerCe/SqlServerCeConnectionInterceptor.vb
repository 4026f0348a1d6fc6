' Part of the SQL Server Compact stand-in (see SqlServerCeConfiguration.vb).
Imports System.Data
Imports System.Data.Common
Imports System.Data.Entity.Infrastructure.Interception
Imports System.Data.SQLite
Imports System.IO

''' <summary>
''' Turns the connection string the program builds for SQL Server Compact into one SQLite takes, just
''' before an SQLite connection opens:
''' <list type="bullet">
''' <item>the Password keyword goes: the SQLite build here has no encryption, and with a password Open
''' fails;</item>
''' <item>FailIfMissing=True is added: SQL Server Compact never creates a database file on open, and
''' SQLite would create an empty one;</item>
''' <item>on Linux, the backslashes of a Windows-style path (Application.StartupPath + "\Database\...")
''' become slashes, as the native library opens the path as given.</item>
''' </list>
''' Other connections and every other event are left alone.
''' </summary>
Public Class SqlServerCeConnectionInterceptor
    Implements IDbConnectionInterceptor

    Public Sub Opening(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext) Implements IDbConnectionInterceptor.Opening
        Dim sqlite = TryCast(connection, SQLiteConnection)
        If sqlite Is Nothing OrElse sqlite.State <> ConnectionState.Closed Then Return

        Dim changed = ToSQLiteConnectionString(sqlite.ConnectionString)
        If changed <> sqlite.ConnectionString Then
            sqlite.ConnectionString = changed
        End If
    End Sub

    ''' <summary>
    ''' The rewritten connection string; a string already rewritten comes back unchanged.
    ''' </summary>
    Public Shared Function ToSQLiteConnectionString(connectionString As String) As String
        Dim builder As New SQLiteConnectionStringBuilder(connectionString)
        ' Dropping the keyword means any password the program supplies is accepted and the file
        ' opens unprotected, whereas SQL Server Compact refuses a wrong password on a
        ' password-protected database.
        If builder.ContainsKey("Password") Then builder.Remove("Password")
        builder.FailIfMissing = True
        Dim dataSource = builder.DataSource
        If dataSource IsNot Nothing AndAlso Path.DirectorySeparatorChar <> "\"c AndAlso dataSource.Contains("\") Then
            builder.DataSource = dataSource.Replace("\"c, Path.DirectorySeparatorChar)
        End If
        Return builder.ConnectionString
    End Function

    Public Sub Opened(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext) Implements IDbConnectionInterceptor.Opened
    End Sub

    Public Sub BeginningTransaction(connection As DbConnection, interceptionContext As BeginTransactionInterceptionContext) Implements IDbConnectionInterceptor.BeginningTransaction
    End Sub

    Public Sub BeganTransaction(connection As DbConnection, interceptionContext As BeginTransactionInterceptionContext) Implements IDbConnectionInterceptor.BeganTransaction
    End Sub

    Public Sub Closing(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext) Implements IDbConnectionInterceptor.Closing
    End Sub

    Public Sub Closed(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext) Implements IDbConnectionInterceptor.Closed
    End Sub

    Public Sub ConnectionStringGetting(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.ConnectionStringGetting
    End Sub

    Public Sub ConnectionStringGot(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.ConnectionStringGot
    End Sub

    Public Sub ConnectionStringSetting(connection As DbConnection, interceptionContext As DbConnectionPropertyInterceptionContext(Of String)) Implements IDbConnectionInterceptor.ConnectionStringSetting
    End Sub

    Public Sub ConnectionStringSet(connection As DbConnection, interceptionContext As DbConnectionPropertyInterceptionContext(Of String)) Implements IDbConnectionInterceptor.ConnectionStringSet
    End Sub

    Public Sub ConnectionTimeoutGetting(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of Integer)) Implements IDbConnectionInterceptor.ConnectionTimeoutGetting
    End Sub

    Public Sub ConnectionTimeoutGot(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of Integer)) Implements IDbConnectionInterceptor.ConnectionTimeoutGot
    End Sub

    Public Sub DatabaseGetting(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.DatabaseGetting
    End Sub

    Public Sub DatabaseGot(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.DatabaseGot
    End Sub

    Public Sub DataSourceGetting(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.DataSourceGetting
    End Sub

    Public Sub DataSourceGot(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.DataSourceGot
    End Sub

    Public Sub Disposing(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext) Implements IDbConnectionInterceptor.Disposing
    End Sub

    Public Sub Disposed(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext) Implements IDbConnectionInterceptor.Disposed
    End Sub

    Public Sub EnlistingTransaction(connection As DbConnection, interceptionContext As EnlistTransactionInterceptionContext) Implements IDbConnectionInterceptor.EnlistingTransaction
    End Sub

    Public Sub EnlistedTransaction(connection As DbConnection, interceptionContext As EnlistTransactionInterceptionContext) Implements IDbConnectionInterceptor.EnlistedTransaction
    End Sub

    Public Sub ServerVersionGetting(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.ServerVersionGetting
    End Sub

    Public Sub ServerVersionGot(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of String)) Implements IDbConnectionInterceptor.ServerVersionGot
    End Sub

    Public Sub StateGetting(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of ConnectionState)) Implements IDbConnectionInterceptor.StateGetting
    End Sub

    Public Sub StateGot(connection As DbConnection, interceptionContext As DbConnectionInterceptionContext(Of ConnectionState)) Implements IDbConnectionInterceptor.StateGot
    End Sub

End Class
