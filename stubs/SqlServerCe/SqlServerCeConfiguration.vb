' Stand-in for Microsoft SQL Server Compact 4.0 (provider invariant name System.Data.SqlServerCe.4.0).
' SQL Server Compact runs on Windows only, so the program's database is an SQLite file here: App.config
' registers System.Data.SQLite's factory under the SQL Server Compact invariant name and maps that name to
' the SQLite Entity Framework provider. This DbConfiguration, named by App.config's
' <entityFramework codeConfigurationType="...">, closes what that leaves open:
'   1. the provider factory of an SQLite connection (its netstandard build reports none);
'   2. the connection string the program builds for SQL Server Compact (see SqlServerCeConnectionInterceptor);
'   3. SQL functions SQL Server Compact has and SQLite lacks (see StoreFunctions.vb).
Imports System.Data.Common
Imports System.Data.Entity
Imports System.Data.Entity.Infrastructure
Imports System.Data.SQLite

Public Class SqlServerCeConfiguration
    Inherits DbConfiguration

    ''' <summary>
    ''' The invariant name the program's connection string asks for.
    ''' </summary>
    Public Const ProviderInvariantName As String = "System.Data.SqlServerCe.4.0"

    Public Sub New()
        SetProviderFactoryResolver(New SqlServerCeProviderFactoryResolver())
        AddInterceptor(New SqlServerCeConnectionInterceptor())
        StoreFunctions.Register()
    End Sub

End Class

''' <summary>
''' Answers the registered factory of the SQL Server Compact invariant name for an SQLite connection, and
''' the connection's own factory for any other.
''' </summary>
Public Class SqlServerCeProviderFactoryResolver
    Implements IDbProviderFactoryResolver

    Public Function ResolveProviderFactory(connection As DbConnection) As DbProviderFactory Implements IDbProviderFactoryResolver.ResolveProviderFactory
        If connection Is Nothing Then Throw New ArgumentNullException(NameOf(connection))
        If TypeOf connection Is SQLiteConnection Then
            Return DbProviderFactories.GetFactory(SqlServerCeConfiguration.ProviderInvariantName)
        End If
        Return DbProviderFactories.GetFactory(connection)
    End Function

End Class
