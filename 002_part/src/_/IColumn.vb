Namespace WindowsApplication1
''' <summary>A column of the main grid as the column chooser lists it (덛.뎮덥).</summary>
Public Interface IColumn
    ReadOnly Property Id As Integer
    ReadOnly Property nazev As String
End Interface
End Namespace
