' Returns True when text contains at least one of the values; with no values it returns False.
Namespace JalmeLia
Module StringHelpers

    Public Function ContainsAny(text As String, ParamArray values As String()) As Boolean

        Return values.Any(Function(value) text.Contains(value))

    End Function

End Module
End Namespace
