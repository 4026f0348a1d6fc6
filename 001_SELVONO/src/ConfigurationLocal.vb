' Keeps the application's database, printer and paper size settings in memory, mirrored from the
' executable's appSettings section. The constructor fills the properties from the loaded settings.
' Callers then change properties and call SaveConfigAndReload, which writes them to the config
' file, makes the cached section be read again and loads the values back, so the object matches
' what is on disk. The activation key is kept apart: no property holds it, and each call reads or
' writes it straight through the config.
Imports System.Configuration

Public Class ConfigurationLocal

    'List Key
    Private m_ActivateKey As String = "ActivateKey"
    ''' <summary>
    ''' Key names under appSettings. Each one must already exist in the file, because the save
    ''' methods set .Value on the entry the indexer returns, and a missing key gives Nothing.
    ''' </summary>
    Private m_DatabasePath As String = "DatabasePath"
    Private m_PrinterBarcode As String = "PrinterBarcode"
    Private m_PrinterSlip As String = "PrinterSlip"
    Private m_DefaultIssuePrint As String = "DefaultIssuePrint"
    Private m_PaperSize_50x25 As String = "PaperSize_50x25"
    Private m_PaperSize_85x60 As String = "PaperSize_85x60"
    Private m_PaperSize_32x25 As String = "PaperSize_32x25"
    'store
    Public Property database_path As String
    Public Property printer_barcode As String
    Public Property printer_slip As String
    Public Property default_issue_print As String
    Public Property paper_size_50x25 As String
    Public Property paper_size_85x60 As String
    Public Property paper_size_32x25 As String

    ''' <summary>
    ''' Save Configuration and Reload
    ''' </summary>
    Public Sub SaveConfigAndReload()
        ' OpenExeConfiguration with None opens the application-level config file, not a per-user
        ' one.
        Try
            Dim __config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            Dim __settings As KeyValueConfigurationCollection = __config.AppSettings.Settings
            'Write
            __settings(m_DatabasePath).Value = Me.database_path
            __settings(m_PrinterBarcode).Value = Me.printer_barcode
            __settings(m_PrinterSlip).Value = Me.printer_slip
            __settings(m_DefaultIssuePrint).Value = Me.default_issue_print
            __settings(m_PaperSize_50x25).Value = Me.paper_size_50x25
            __settings(m_PaperSize_85x60).Value = Me.paper_size_85x60
            __settings(m_PaperSize_32x25).Value = Me.paper_size_32x25
            ' Modified mode writes only the changed entries. RefreshSection must follow so that
            ' ConfigurationManager.AppSettings stops returning the values cached before the save;
            ' otherwise LoadConfigSetting below would read the old data.
            __config.Save(ConfigurationSaveMode.Modified)
            ConfigurationManager.RefreshSection(__config.AppSettings.SectionInformation.Name)
            ReloadAppSettings()

            'Refresh config
            LoadConfigSetting()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Load config settings
    ''' </summary>
    Public Sub LoadConfigSetting()
        Try
            Dim appSettings As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings

            ' A key missing from appSettings gives Nothing here rather than raising an error.
            Me.database_path = appSettings(Me.m_DatabasePath)
            Me.printer_barcode = appSettings(Me.m_PrinterBarcode)
            Me.printer_slip = appSettings(Me.m_PrinterSlip)
            Me.default_issue_print = appSettings(Me.m_DefaultIssuePrint)
            Me.paper_size_50x25 = appSettings(Me.m_PaperSize_50x25)
            Me.paper_size_85x60 = appSettings(Me.m_PaperSize_85x60)
            Me.paper_size_32x25 = appSettings(Me.m_PaperSize_32x25)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetCurrentActivateKey() As String
        Try
            Dim __apA As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
            ' Read from the live section on each call, not cached, so the result reflects a
            ' SaveActivateKey made earlier in the same run.
            Return __apA(Me.m_ActivateKey)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Save ActivateKey
    ''' </summary>
    Public Sub SaveActivateKey(pSerialNumber As String)
        Try
            Dim __config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            Dim __settings As KeyValueConfigurationCollection = __config.AppSettings.Settings
            'Write
            __settings(Me.m_ActivateKey).Value = pSerialNumber
            __config.Save(ConfigurationSaveMode.Modified)
            ConfigurationManager.RefreshSection(__config.AppSettings.SectionInformation.Name)
            ReloadAppSettings()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub New()
        Me.LoadConfigSetting()
    End Sub

End Class
