Namespace JalmeLia_Config
''' <summary>Banner images of the main window's designer (OknoGłówne.Designer.vb): blank placeholders.</summary>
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
