' Stand-in for the PresentationControls check-box combo box library (CheckBoxComboBox, ListSelectionWrapper),
' which no package registry serves. Own code, only the members the program uses.
Imports System.ComponentModel
Imports System.Data

Namespace PresentationControls

    ''' <summary>Look of the check boxes in the drop-down.</summary>
    Public Class CheckBoxProperties
        Public Property ForeColor As Color = SystemColors.ControlText
    End Class

    ''' <summary>One object of a list together with its check state.</summary>
    Friend Interface ISelection
        Property Selected As Boolean
        Property Box As CheckBox
        ReadOnly Property Shown As Object
    End Interface

    Public Class ObjectSelectionWrapper(Of T)
        Implements ISelection
        Private _selected As Boolean
        Private Property Box As CheckBox Implements ISelection.Box
        Private ReadOnly Property Shown As Object Implements ISelection.Shown
            Get
                Return Item
            End Get
        End Property
        Public ReadOnly Property Item As T
        Public Sub New(item As T)
            Me.Item = item
        End Sub
        Public Property Selected As Boolean Implements ISelection.Selected
            Get
                Return _selected
            End Get
            Set(value As Boolean)
                _selected = value
                If Box IsNot Nothing Then Box.Checked = value
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return If(Item Is Nothing, "", Item.ToString())
        End Function
    End Class

    ''' <summary>A list whose every object carries a check state; used as a CheckBoxComboBox data source.</summary>
    Public Class ListSelectionWrapper(Of T)
        Inherits List(Of ObjectSelectionWrapper(Of T))
        Public Sub New(source As IEnumerable)
            For Each o In source
                Add(New ObjectSelectionWrapper(Of T)(CType(o, T)))
            Next
        End Sub
        Public Function FindObjectWithItem(obj As T) As ObjectSelectionWrapper(Of T)
            Return Find(Function(w) Equals(w.Item, obj))
        End Function
    End Class

    ''' <summary>The check box standing for one combo box item.</summary>
    Public Class CheckBoxComboBoxItem
        Inherits CheckBox
        Public ReadOnly Property ComboBoxItem As Object
        Public Sub New(item As Object)
            ComboBoxItem = item
            AutoSize = True
        End Sub
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            Dim w = TryCast(ComboBoxItem, ISelection)
            If w IsNot Nothing AndAlso w.Selected <> Checked Then w.Selected = Checked
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>A combo box whose drop-down is a list of check boxes, one per item.</summary>
    Public Class CheckBoxComboBox
        Inherits ComboBox
        Private ReadOnly _items As New List(Of CheckBoxComboBoxItem)
        Private ReadOnly _popup As New ToolStripDropDown With {.AutoSize = True}
        Private ReadOnly _panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False}
        Private _properties As New CheckBoxProperties

        Public Event CheckBoxCheckedChanged As EventHandler

        ''' <summary>Name of the item's property shown beside each check box.</summary>
        Public Property DisplayMemberSingleItem As String = ""

        Public Sub New()
            _popup.Items.Add(New ToolStripControlHost(_panel) With {.AutoSize = True})
        End Sub

        Public Property CheckBoxProperties As CheckBoxProperties
            Get
                Return _properties
            End Get
            Set(value As CheckBoxProperties)
                _properties = If(value, New CheckBoxProperties)
                For Each c In _items
                    c.ForeColor = _properties.ForeColor
                Next
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property CheckBoxItems As List(Of CheckBoxComboBoxItem)
            Get
                If _items.Count <> Items.Count Then Rebuild()
                Return _items
            End Get
        End Property

        Private Function TextOf(o As Object) As String
            Dim target = If(TypeOf o Is ISelection, DirectCast(o, ISelection).Shown, o)
            For Each member In {DisplayMemberSingleItem, DisplayMember}
                If String.IsNullOrEmpty(member) OrElse target Is Nothing Then Continue For
                Dim row = TryCast(target, DataRow)
                If row IsNot Nothing Then
                    If row.Table.Columns.Contains(member) Then Return row(member).ToString()
                    Continue For
                End If
                Dim prop = TypeDescriptor.GetProperties(target).Find(member, True)
                If prop IsNot Nothing Then Return Convert.ToString(prop.GetValue(target))
            Next
            Return GetItemText(o)
        End Function

        Private Sub Rebuild()
            For Each c In _items
                RemoveHandler c.CheckedChanged, AddressOf OnBoxChanged
            Next
            _items.Clear()
            _panel.Controls.Clear()
            For Each o In Items
                Dim box As New CheckBoxComboBoxItem(o) With {.Text = TextOf(o), .ForeColor = _properties.ForeColor}
                Dim w = TryCast(o, ISelection)
                If w IsNot Nothing Then
                    w.Box = box
                    box.Checked = w.Selected
                End If
                AddHandler box.CheckedChanged, AddressOf OnBoxChanged
                _items.Add(box)
                _panel.Controls.Add(box)
            Next
        End Sub

        Private Sub OnBoxChanged(sender As Object, e As EventArgs)
            RaiseEvent CheckBoxCheckedChanged(sender, e)
        End Sub

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            Rebuild()
        End Sub

        Protected Overrides Sub OnDisplayMemberChanged(e As EventArgs)
            MyBase.OnDisplayMemberChanged(e)
            For Each c In _items
                c.Text = TextOf(c.ComboBoxItem)
            Next
        End Sub

        ''' <summary>Shows the check boxes instead of the plain item list.</summary>
        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            If CheckBoxItems.Count = 0 Then Return
            BeginInvoke(New MethodInvoker(Sub()
                                              DroppedDown = False
                                              _panel.MinimumSize = New Size(Width, 0)
                                              _popup.Show(Me, New Point(0, Height))
                                          End Sub))
        End Sub
    End Class

End Namespace
