Namespace JalmeLia_Config
''' <summary>
''' The settings store behind Tools.Settings: New loads the settings file (Tools.Paths.SettingsFile), Save writes it
''' back. The saved database settings give JalmeLia.Connections (linked from the console part) its
''' connection string.
''' </summary>
Public Class SettingsStore

    Public Sub New()
        For Each key As String In {a.o.덻더(), a.o.덻덥(), a.o.돉뎘(), a.o.덻덿(), "Table_SessoesLayout", "Table_SessoesColumns", a.o.덻뎔(), a.o.덻뎫(), a.o.덻덽(), a.o.덻돏(), a.o.덻뎞(), a.o.덻돌(), a.o.덻뎭(), a.o.덻뎹(), a.o.덻덜()}
            Tools.Settings(key) = a.o.뎋()
        Next
        For Each key As String In {a.o.덻덝(), a.o.덻뎻(), a.o.독()}
            Tools.Settings(key) = False.ToString
        Next
        For Each key As String In {a.o.덻뎴(), a.o.덻뎌(), a.o.덻덳(), a.o.덻뎑(), a.o.덻뎐()}
            Tools.Settings(key) = 0.ToString
        Next
        For Each key As String In {"zobraz_sloupec_mail", a.o.돋()}
            Tools.Settings(key) = True.ToString
        Next
        If Not IO.File.Exists(Tools.Paths.SettingsFile) Then Return
        For Each item As XElement In XElement.Load(Tools.Paths.SettingsFile).Elements()
            Tools.Settings(item.@k) = item.Value
        Next
    End Sub

    Public Function Save(restart As Boolean) As Boolean
        Dim file As New XElement("settings")
        For Each item In Tools.Settings
            file.Add(New XElement("s", New XAttribute("k", item.Key), item.Value))
        Next
        file.Save(Tools.Paths.SettingsFile)
        Return True
    End Function
End Class
End Namespace

Namespace JalmeLia
''' <summary>What the linked Connections.vb reads in this program: the settings of Tools.Settings under their keys.</summary>
Module UserChoose
    Public ReadOnly Property ConnectionData As Dictionary(Of String, String) = Tools.Settings
End Module

''' <summary>The connection-string parts and setting keys Connections.vb uses.</summary>
Module Syntax
    Public ReadOnly Property ServerKey As String = a.o.덻더()
    Public ReadOnly Property IntegratedSecurityKey As String = a.o.덻덝()
    Public ReadOnly Property UserKey As String = a.o.덻덥()
    Public ReadOnly Property PasswordKey As String = a.o.돉뎘()
    Public ReadOnly Property DatabaseKey As String = a.o.덻덿()
    Public Const DataSourcePart As String = "Data Source="
    Public Const CatalogPart As String = ";Initial Catalog="
    Public Const IntegratedSecurityPart As String = ";Integrated Security=True"
    Public Const UserIdPart As String = ";User ID="
    Public Const PasswordPart As String = ";Password="
    Public Const ConnectionEndPart As String = ";"
End Module
End Namespace
