Namespace JalmeLia_Config
''' <summary>
''' Paths of the program's data: DataFolder is the data folder under ProgramData (the folder the installer
''' opens to users), IniFile the INI file of PlikIni, SettingsFile the settings file of SettingsStore, LicenceFile the
''' licence file of 뎸 (the two files a support request attaches) and ExternalConfigFile the third-party config that
''' Tools.ReadExternalConfig reads.
''' </summary>
Public Class DataPaths
    Public DataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Nexo\"

    Public Sub New()
        IO.Directory.CreateDirectory(DataFolder)
    End Sub

    Public ReadOnly Property IniFile As String
        Get
            Return DataFolder & "Nexo.ini"
        End Get
    End Property

    Public ReadOnly Property SettingsFile As String
        Get
            Return DataFolder & "Nexo.xml"
        End Get
    End Property

    Public ReadOnly Property LicenceFile As String
        Get
            Return DataFolder & a.o.뎍뎔()
        End Get
    End Property

    Public ReadOnly Property ExternalConfigFile As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & a.o.덨덲()
        End Get
    End Property
End Class
End Namespace
