Namespace 덒
''' <summary>
''' Paths of the program's data: 뎮독 is the data folder under ProgramData (the folder the installer
''' opens to users), 뎮뎄 the INI file of PlikIni, 뎮돍 the settings file of 덣, 뎮뎱 the licence file of 뎸
''' (the two files a support request attaches) and 뎮덟 the third-party config that 덛.덷 reads.
''' </summary>
Public Class 뎀
    Public 뎮독 As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Nexo\"

    Public Sub New()
        IO.Directory.CreateDirectory(뎮독)
    End Sub

    Public ReadOnly Property 뎮뎄 As String
        Get
            Return 뎮독 & "Nexo.ini"
        End Get
    End Property

    Public ReadOnly Property 뎮돍 As String
        Get
            Return 뎮독 & "Nexo.xml"
        End Get
    End Property

    Public ReadOnly Property 뎮뎱 As String
        Get
            Return 뎮독 & a.o.뎍뎔()
        End Get
    End Property

    Public ReadOnly Property 뎮덟 As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & a.o.덨덲()
        End Get
    End Property
End Class
End Namespace
