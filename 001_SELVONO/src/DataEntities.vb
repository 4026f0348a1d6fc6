' Entity Framework database-first context for the application's SQL database. DataEntities exposes
' one DbSet per mapped table, grouped as masters, transactions and system tables.
' EntitiesConnection opens a second context on the same connection string but declares no sets.
' Both constructors read the global g_sqlconnectionstring when the context is created, so that
' global must be assigned before either class is instantiated.
Imports System.Data.Entity
Imports System.Data.Entity.Infrastructure

Public Class DataEntities
    Inherits DbContext

    Public Sub New()
        ' The global is read at each construction, so changing it affects only contexts created
        ' afterwards.
        MyBase.New(g_sqlconnectionstring)
    End Sub

    Protected Overrides Sub OnModelCreating(ByVal modelBuilder As DbModelBuilder)
        ' Reaching Code First model building throws instead of inferring a model from the classes,
        ' so the connection string must carry the model mapping or the first use of the context
        ' fails.
        Throw New UnintentionalCodeFirstException()
    End Sub

    ' MASTERS '
    Public Overridable Property tbl_mas_Color() As DbSet(Of tbl_mas_Color)
    ''' <summary>
    ''' Entity Framework assigns each DbSet property when the context is constructed, so none is
    ''' Nothing on a new instance.
    ''' </summary>
    Public Overridable Property tbl_mas_Company() As DbSet(Of tbl_mas_Company)
    Public Overridable Property tbl_mas_Customers() As DbSet(Of tbl_mas_Customers)
    Public Overridable Property tbl_mas_ItemGroup() As DbSet(Of tbl_mas_ItemGroup)
    Public Overridable Property tbl_mas_items() As DbSet(Of tbl_mas_items)
    Public Overridable Property tbl_mas_itemsImageFullSize() As DbSet(Of tbl_mas_itemsImageFullSize)
    Public Overridable Property tbl_mas_Locations() As DbSet(Of tbl_mas_Locations)
    Public Overridable Property tbl_mas_Operations() As DbSet(Of tbl_mas_Operations)
    Public Overridable Property tbl_mas_OrderStatus() As DbSet(Of tbl_mas_OrderStatus)
    Public Overridable Property tbl_mas_PermissionFunction() As DbSet(Of tbl_mas_PermissionFunction)
    Public Overridable Property tbl_mas_PermissionUser() As DbSet(Of tbl_mas_PermissionUser)
    Public Overridable Property tbl_mas_Supplier() As DbSet(Of tbl_mas_Supplier)
    Public Overridable Property tbl_mas_Units() As DbSet(Of tbl_mas_Units)
    Public Overridable Property tbl_mas_UserGroups() As DbSet(Of tbl_mas_UserGroups)
    Public Overridable Property tbl_mas_Users() As DbSet(Of tbl_mas_Users)
    Public Overridable Property tbl_mas_Warehouse() As DbSet(Of tbl_mas_Warehouse)
    ' TRANSACTIONS '
    Public Overridable Property tbl_trx_Adjustment() As DbSet(Of tbl_trx_Adjustment)
    Public Overridable Property tbl_trx_Inventory() As DbSet(Of tbl_trx_Inventory)
    Public Overridable Property tbl_trx_Issue() As DbSet(Of tbl_trx_Issue)
    Public Overridable Property tbl_trx_Receive() As DbSet(Of tbl_trx_Receive)
    Public Overridable Property tbl_trx_TransactionHistory() As DbSet(Of tbl_trx_TransactionHistory)
    Public Overridable Property tbl_trx_TransferInDetails() As DbSet(Of tbl_trx_TransferInDetails)
    Public Overridable Property tbl_trx_transferInHeader() As DbSet(Of tbl_trx_transferInHeader)
    Public Overridable Property tbl_trx_TransferOutDetails() As DbSet(Of tbl_trx_TransferOutDetails)
    Public Overridable Property tbl_trx_TransferOutHeader() As DbSet(Of tbl_trx_TransferOutHeader)
    ' SYSTEM '
    Public Overridable Property tbl_sys_Activate() As DbSet(Of tbl_sys_Activate)
    Public Overridable Property tbl_sys_Configuration() As DbSet(Of tbl_sys_Configuration)
    Public Overridable Property tbl_sys_TransactionLicense() As DbSet(Of tbl_sys_TransactionLicense)

End Class

Public Class EntitiesConnection
    Inherits DbContext

    ''' <summary>
    ''' It declares no DbSet properties, so it is usable only through the DbContext base members
    ''' such as Database.
    ''' </summary>
    Public Sub New()
        MyBase.New(g_sqlconnectionstring)
    End Sub
End Class
