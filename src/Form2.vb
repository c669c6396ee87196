''' <summary>
''' Frequency book editor. Form1 opens it with ShowDialog(Me) and reads its dt again when it
''' closes, so the grid edits and deletes the owner's rows in place (rows come from Book > Append).
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = CType(Owner, Form1).dt
    End Sub

    ' A cell still being edited is written to its row before Form1 reads the table; then the grid
    ' lets go of the table, so no closed editor's grid still follows its rows.
    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        DataGridView1.EndEdit()
        BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DataGridView1.DataSource = Nothing
    End Sub
End Class
