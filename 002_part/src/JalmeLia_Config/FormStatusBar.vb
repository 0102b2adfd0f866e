Namespace JalmeLia_Config
''' <summary>The status bar at the foot of a window, under the two names the forms give it.</summary>
Public Class FormStatusBar
    Inherits Label
End Class

Public Class StatusFooter
    Inherits FormStatusBar
End Class
End Namespace
