' Reports whether f contains at least one of the given substrings.
Namespace JalmeLia_Config
Module Pomocnicze
    Public Function ZawieraJedenZ(f As String, ParamArray values As String()) As Boolean
        Return values.Any(Function(s) f.Contains(s))
    End Function
End Module
End Namespace
