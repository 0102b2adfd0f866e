Namespace JalmeLia_Config
''' <summary>The status bar at the foot of a window.</summary>
Public Class FormStatusBar
    Inherits Label
End Class
End Namespace
