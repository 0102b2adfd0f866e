Namespace Tracker
''' <summary>The log Comunicator writes to: the program's log (Tools.Log).</summary>
Module ComunicatorLog
    Sub Logger(message As String)
        덒.Tools.Log(message)
    End Sub
End Module
End Namespace
