' Reads settings from the running program's config file and can encrypt its appSettings section in
' place. GetConnectionString throws on a missing or blank value, while GetSetting returns whatever
' is stored, possibly Nothing.
Imports System.Configuration

Public Module ServiceConfig

    Public Function GetConnectionString() As String
        Dim value As String = ConfigurationManager.AppSettings("ConnectionString")

        If String.IsNullOrWhiteSpace(value) Then
            Throw New Exception("ConnectionString is missing in App.config.")
        End If

        Return value
    End Function

    Public Function GetSetting(key As String) As String
        Return ConfigurationManager.AppSettings(key)
    End Function

    ''' <summary>
    ''' Returns False when the section is already protected. Otherwise it encrypts the section with
    ''' the DPAPI provider, saves the file and returns True. RefreshSection makes later AppSettings
    ''' reads reload the section from disk.
    ''' </summary>
    Public Function ProtectAppSettingsIfNeeded() As Boolean
        Dim configPath As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim map As New ExeConfigurationFileMap() With {
            .ExeConfigFilename = configPath
        }

        Dim cfg As Configuration = ConfigurationManager.OpenMappedExeConfiguration(map, ConfigurationUserLevel.None)
        Dim appSettings = TryCast(cfg.GetSection("appSettings"), AppSettingsSection)

        If appSettings Is Nothing Then
            Throw New ConfigurationErrorsException("appSettings section was not found.")
        End If

        If appSettings.SectionInformation.IsProtected Then
            Return False
        End If

        appSettings.SectionInformation.ProtectSection("DataProtectionConfigurationProvider")
        ' Makes the save write this section even though no setting value changed.
        appSettings.SectionInformation.ForceSave = True
        cfg.Save(ConfigurationSaveMode.Full)
        ConfigurationManager.RefreshSection("appSettings")

        Return True
    End Function

End Module
