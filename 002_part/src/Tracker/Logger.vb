Namespace Tracker
''' <summary>The log Comunicator writes to: the program's log (Tools.Log).</summary>
Module ComunicatorLog
    Sub Logger(message As String)
        JalmeLia_Config.Tools.Log(message)
    End Sub
End Module
End Namespace
