Namespace WindowsApplication1
''' <summary>A column of the main grid as the column chooser lists it (Tools.ColumnItems).</summary>
Public Interface IColumn
    ReadOnly Property Id As Integer
    ReadOnly Property nazev As String
End Interface
End Namespace
