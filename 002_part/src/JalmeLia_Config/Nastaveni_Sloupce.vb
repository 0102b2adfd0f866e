' Column chooser dialog that edits the main form's grid live. On load it binds the checkbox combo
' to MainForm.ColumnsList and reads the mail-column and auto-size flags from Globals.Settings.
' Each checkbox change is applied straight to dgvMain column visibility. The auto-size checkbox
' writes its setting and switches the grid's sizing mode. The Save button only closes the form,
' because every change has already been applied.
Namespace JalmeLia_Config
Public Class Nastaveni_Sloupce


    ''' <summary>
    ''' Wired to KeyUp, so the form closes when Escape is released.
    ''' </summary>
    Private Sub Nastaveni_Sloupce_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Nastaveni_Sloupce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbColumns.DataSource = My.Forms.MainForm.ColumnsList
        cmbColumns.DisplayMemberSingleItem = "Všechny"
        cmbColumns.DisplayMember = "nazev"
        cmbColumns.ValueMember = "id"
        cmbColumns.DataBindings.DefaultDataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
        ' Item 7 is the mail column; when the setting is off, it is unchecked and locked so it
        ' cannot be shown.
        If CBool(Globals.Settings("zobraz_sloupec_mail")) = False Then
            cmbColumns.CheckBoxItems.Item(7).Checked = False
            cmbColumns.CheckBoxItems.Item(7).Enabled = False
        Else
            cmbColumns.CheckBoxItems.Item(7).Enabled = True
        End If
        ' Setting Checked raises CheckedChanged when the value differs, which runs
        ' cbColumnsAutoSize_CheckedChanged and applies the grid mode.
        cbColumnsAutoSize.Checked = CBool(Globals.Settings("zobraz_sloupec_mail_size"))
    End Sub

    Private Sub cmbColumns_CheckBoxListChanged(sender As Object, e As EventArgs) Handles cmbColumns.CheckBoxCheckedChanged
        For Each itm As CheckBox In cmbColumns.CheckBoxItems
            ' Checkbox position is used as an index into Globals.ColumnItems, so both lists must
            ' be in the same order.
            Dim id = Globals.ColumnItems(cmbColumns.CheckBoxItems.IndexOf(itm)).Id
            ' Only columns whose visibility differs from their checkbox are touched.
            If itm.Checked <> My.Forms.MainForm.dgvMain.Columns(id).Visible Then
                If itm.Checked Then
                    My.Forms.MainForm.dgvMain.Columns(id).Visible = True
                Else
                    My.Forms.MainForm.dgvMain.Columns(id).Visible = False
                End If
            End If
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Me.Close()
    End Sub

    Private Sub cbColumnsAutoSize_CheckedChanged(sender As Object, e As EventArgs) Handles cbColumnsAutoSize.CheckedChanged
        Globals.Settings("zobraz_sloupec_mail_size") = cbColumnsAutoSize.Checked
        If CBool(Globals.Settings("zobraz_sloupec_mail_size")) Then
            My.Forms.MainForm.dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Else
            My.Forms.MainForm.dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ' When Fill is turned off, the current widths are saved under the layout key held in
            ' Settings.
            Globals.Save_ColumnsLayout(My.Forms.MainForm.dgvMain, Globals.Settings("Table_SessoesLayout"))
        End If
    End Sub

    Private Sub cmbColumns_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbColumns.SelectedIndexChanged
    End Sub
End Class
End Namespace
