Namespace Tracker
''' <summary>The log Comunicator writes to: the program's log (덛.뎮).</summary>
Module ComunicatorLog
    Sub Logger(message As String)
        덒.덛.뎮(message)
    End Sub
End Module
End Namespace
