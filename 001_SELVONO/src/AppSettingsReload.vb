Imports System.Configuration
Imports System.Reflection

' Mono's ConfigurationManager.RefreshSection does nothing: its configuration system keeps the exe config
' file as it was first read, so settings saved later (ConfigurationLocal.SaveConfigAndReload) are not seen
' by ConfigurationManager.AppSettings until the program restarts.
Module AppSettingsReload

    ''' <summary>
    ''' Drops the configuration Mono keeps, so the next read loads the file again. Where those fields are
    ''' absent (.NET Framework, whose RefreshSection works) nothing is done.
    ''' </summary>
    Public Sub ReloadAppSettings()
        Try
            Dim __system As Object = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing)
            Dim __cached As FieldInfo = __system?.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance)
            If __cached IsNot Nothing Then __cached.SetValue(__system, Nothing)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Module
