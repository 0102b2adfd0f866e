Namespace JalmeLia_Config
''' <summary>
''' Layout numbers and banner images of the main window's designer (n.Designer.vb). LayoutNumber1 is
''' also the month of the lists' default dates. The banner images are blank placeholders.
''' </summary>
Public Module LayoutNumbers
    Public Const LayoutNumber1 As Integer = 11
    Public Const LayoutNumber2 As Integer = 17
    Public Const LayoutNumber3 As Integer = 12
    Public Const LayoutNumber4 As Integer = 263
End Module

Public Class AppImages
    Public Shared Function Settings() As Image
        Return New Bitmap(30, 30)
    End Function

    Public Shared Function Help() As Image
        Return New Bitmap(30, 30)
    End Function

    Public Shared Function About() As Image
        Return New Bitmap(30, 30)
    End Function

    Public Shared Function Logo() As Image
        Return New Bitmap(30, 30)
    End Function
End Class
End Namespace
