' Shows a history grid of send records read from the SendLog table and styles it once the data is
' bound. The Load handler fills a DataTable and assigns it as the grid's DataSource, which raises
' DataBindingComplete, where columns are aligned and the status and delay cells are coloured row
' by row. The dialog closes on the close button or the Escape key.
Imports System.Windows.Forms

Namespace JalmeLia_Config
Public Class OknoHistoria

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgHistoria_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgHistoria.CellContentClick

    End Sub

    Private Sub dgHistoria_DataBindingComplete(sender As Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgHistoria.DataBindingComplete
        ' Any failing statement, such as an empty cell or a delay that is not an integer, is
        ' skipped, so the remaining rows are still coloured.
        On Error Resume Next

        ' Indexes follow the designer column order: 1 Typ, 2 Status, 3 Opóźnienie, 4 and 5 values,
        ' 6 Stanowisko.
        Me.dgHistoria.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.dgHistoria.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.dgHistoria.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.dgHistoria.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.dgHistoria.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.dgHistoria.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For i As Integer = 0 To dgHistoria.Rows.Count - 1
            ' kolorowanie statusow
            If ((dgHistoria.Rows(i).Cells(2).Value.ToString.ToLower = "wysłana") Or (dgHistoria.Rows(i).Cells(2).Value.ToString.ToLower = "zaakceptowana")) Then
                dgHistoria.Rows(i).Cells(2).Style.BackColor = Color.FromArgb(223, 242, 191)
                dgHistoria.Rows(i).Cells(2).Style.ForeColor = Color.FromArgb(79, 138, 16)
            Else
                dgHistoria.Rows(i).Cells(2).Style.BackColor = Color.FromArgb(255, 186, 186)
                dgHistoria.Rows(i).Cells(2).Style.ForeColor = Color.FromArgb(216, 0, 12)
            End If
            ' kolorowanie opoznienia
            If Integer.Parse(dgHistoria.Rows(i).Cells(3).Value) > 0 Then
                dgHistoria.Rows(i).Cells(3).Style.ForeColor = Color.Red
            ElseIf Integer.Parse(dgHistoria.Rows(i).Cells(3).Value) < 0 Then
                dgHistoria.Rows(i).Cells(3).Style.ForeColor = Color.Green
            End If
        Next
    End Sub

    ''' <summary>Shows the sends the console runner recorded (its SendLog table) in the database of the settings.</summary>
    Private Sub OknoHistoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The query's aliases become the grid's column headers in this order, which the
            ' binding handler's column indexes depend on. Rows are newest first. A status equal to
            ' the value of @ok is replaced by the @sent label, so those rows match the "wysłana"
            ' check and turn green.
            Using adapter As New SqlClient.SqlDataAdapter("SELECT SentAt AS [Data], Route AS Typ, CASE WHEN Status = @ok THEN @sent ELSE Status END AS Status, Delay AS [Opóźnienie], Amount AS [Wartość], Amount2 AS [Wartość wyj.], Host AS Stanowisko FROM SendLog ORDER BY SentAt DESC", JalmeLia.Connections.EntityConnection())
                adapter.SelectCommand.Parameters.AddWithValue("@ok", a.o.덙())
                adapter.SelectCommand.Parameters.AddWithValue("@sent", "Wysłana")
                Dim table As New DataTable
                ' Fill opens and closes the connection itself when it is not already open.
                adapter.Fill(table)
                ' Assigning the DataSource raises DataBindingComplete, where alignment and
                ' colouring are applied.
                dgHistoria.DataSource = table
            End Using
        Catch ex As Exception
            ' On any failure the message is logged, the grid stays empty, and the form still
            ' opens.
            Tools.Log(ex.Message)
        End Try
    End Sub

    Private Sub OknoHistoria_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the dialog in the same way as the close button.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
