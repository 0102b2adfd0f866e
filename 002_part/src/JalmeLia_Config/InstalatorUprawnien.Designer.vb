Namespace JalmeLia_Config
<System.ComponentModel.RunInstaller(True)> Public Class InstalatorUprawnien
    Inherits System.Configuration.Install.Installer

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand)> _
    Public Overrides Sub Install(ByVal savedState As System.Collections.IDictionary)
        On Error Resume Next
        MyBase.Install(savedState)

        Dim dirName As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Nexo\"
        Dim dirInfo As New System.IO.DirectoryInfo(dirName)
        Dim dirSec As New System.Security.AccessControl.DirectorySecurity
        dirSec = dirInfo.GetAccessControl()

        dirSec.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Użytkownicy", _
            System.Security.AccessControl.FileSystemRights.ReadData Or _
            System.Security.AccessControl.FileSystemRights.WriteData Or _
            System.Security.AccessControl.FileSystemRights.AppendData Or _
            System.Security.AccessControl.FileSystemRights.ReadExtendedAttributes Or _
            System.Security.AccessControl.FileSystemRights.WriteExtendedAttributes Or _
            System.Security.AccessControl.FileSystemRights.ExecuteFile Or _
            System.Security.AccessControl.FileSystemRights.ReadAttributes Or _
            System.Security.AccessControl.FileSystemRights.WriteAttributes Or _
            System.Security.AccessControl.FileSystemRights.Delete Or _
            System.Security.AccessControl.FileSystemRights.ReadPermissions Or _
            System.Security.AccessControl.FileSystemRights.Synchronize, _
            System.Security.AccessControl.InheritanceFlags.ContainerInherit Or _
            System.Security.AccessControl.InheritanceFlags.ObjectInherit, _
            System.Security.AccessControl.PropagationFlags.NoPropagateInherit, _
            System.Security.AccessControl.AccessControlType.Allow))
        dirInfo.SetAccessControl(dirSec)

        dirSec = dirInfo.GetAccessControl()

        dirSec.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Users", _
            System.Security.AccessControl.FileSystemRights.ReadData Or _
            System.Security.AccessControl.FileSystemRights.WriteData Or _
            System.Security.AccessControl.FileSystemRights.AppendData Or _
            System.Security.AccessControl.FileSystemRights.ReadExtendedAttributes Or _
            System.Security.AccessControl.FileSystemRights.WriteExtendedAttributes Or _
            System.Security.AccessControl.FileSystemRights.ExecuteFile Or _
            System.Security.AccessControl.FileSystemRights.ReadAttributes Or _
            System.Security.AccessControl.FileSystemRights.WriteAttributes Or _
            System.Security.AccessControl.FileSystemRights.Delete Or _
            System.Security.AccessControl.FileSystemRights.ReadPermissions Or _
            System.Security.AccessControl.FileSystemRights.Synchronize, _
            System.Security.AccessControl.InheritanceFlags.ContainerInherit Or _
            System.Security.AccessControl.InheritanceFlags.ObjectInherit, _
            System.Security.AccessControl.PropagationFlags.NoPropagateInherit, _
            System.Security.AccessControl.AccessControlType.Allow))

        dirInfo.SetAccessControl(dirSec)

    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand)> _
    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)
    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand)> _
    Public Overrides Sub Rollback(ByVal savedState As System.Collections.IDictionary)
        MyBase.Rollback(savedState)
    End Sub

    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand)> _
    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.Uninstall(savedState)
    End Sub

End Class
End Namespace
