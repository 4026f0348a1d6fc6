''' <summary>
''' Bundles a licence check result with the warehouse records returned alongside it.
''' </summary>
Public Class ModelLoginResult


    Public Property LicenseResult As SELVONO.LicenseResult
    Public Property ListWarehouse As List(Of tbl_mas_Warehouse)
End Class
