Namespace 덒
''' <summary>The status bar at the foot of a window, under the three names the forms give it.</summary>
Public Class 덟
    Inherits Label
End Class

Public Class StatusFooter
    Inherits 덟
End Class

Public Class FormStatusBar
    Inherits 덟
End Class
End Namespace
