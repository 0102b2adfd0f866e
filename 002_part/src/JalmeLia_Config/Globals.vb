Namespace JalmeLia_Config
''' <summary>
''' Names other files use for module Tools (Globals, AppGlobals, VariableGlobal, Api) and for JalmeLia.Connections (SQLConn):
''' each member forwards to its counterpart there.
''' </summary>
Public Class Globals
    Public Shared Function GetVersion() As String
        Return Tools.GetVersion()
    End Function

    Public Shared Property Settings(key As String) As String
        Get
            Return Tools.Settings(key)
        End Get
        Set(value As String)
            Tools.Settings(key) = value
        End Set
    End Property

    Public Shared ReadOnly Property ColumnItems As List(Of WindowsApplication1.IColumn)
        Get
            Return Tools.ColumnItems
        End Get
    End Property

    Public Shared Sub Save_ColumnsLayout(dg As DataGridView, ByRef layout As String)
        layout = Tools.ColumnWidths(dg)
    End Sub
End Class
End Namespace

Namespace JalmeLia_Config
Public Class AppGlobals
    Inherits JalmeLia_Config.Globals

    Public Shared ReadOnly Property License As 뎸
        Get
            Return Tools.뎮더
        End Get
    End Property
End Class

Public Class Api
    Inherits JalmeLia_Config.Globals

    Public Shared Sub Log(message As String)
        Tools.Log(message)
    End Sub
End Class

Public Class VariableGlobal
    Inherits Api

    Public Shared ReadOnly Property Values(key As String) As String
        Get
            Return Tools.Settings(key)
        End Get
    End Property

    Public Shared ReadOnly Property DatabaseEnabled As Boolean
        Get
            Return Tools.DatabaseEnabled
        End Get
    End Property

    Public Shared ReadOnly Property ExePath As String
        Get
            Return Tools.ExePath
        End Get
    End Property

    Public Shared Sub ConsoleCommand(message As String)
        Tools.Log(message)
    End Sub

    ''' <summary>The branch the reports are for: the branch setting the reports check first.</summary>
    Public Shared ReadOnly Property Branch As (Id As String, Name As String)
        Get
            Return (Tools.Settings(Strings.PLACOWKA), Tools.Settings(Strings.NAZWAPLACOWKI))
        End Get
    End Property
End Class

Public Class SQLConn
    Public Shared Function strConnString() As String
        Return JalmeLia.Connections.EntityConnection()
    End Function
End Class

''' <summary>뎸 under the English names the licence form calls.</summary>
Partial Public Class 뎸
    Public Property LicenseKey As String
        Get
            Return 뎻
        End Get
        Set(value As String)
            뎻 = value
        End Set
    End Property

    Public ReadOnly Property Holder As String
        Get
            Return 뎾
        End Get
    End Property

    Public ReadOnly Property NIP As String
        Get
            Return 뎐
        End Get
    End Property

    Public Function Activate() As Boolean
        Return 덨()
    End Function

    Public Function Deactivate() As Boolean
        Return 덦()
    End Function

    Public Sub Save()
        덡()
    End Sub

    Public Sub Reload()
        덻()
    End Sub

    Public Function IsActive() As Boolean
        Return 돉()
    End Function

    Public Function ValidUntil() As String
        Return 뎍()
    End Function
End Class
End Namespace
