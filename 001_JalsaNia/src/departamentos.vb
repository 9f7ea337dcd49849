''' <summary>
''' Department window: Button1 runs Form1.nuevodepartamento. Clicking a data row of DataGrid2 loads
''' its id and descripcion into the edit fields and enables guardep, which saves them through
''' Form1.guardardepartamento.
''' </summary>
Public Class departamentos

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.nuevodepartamento()
    End Sub

    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        ' Header clicks give RowIndex -1 and no row.
        If e.RowIndex < 0 Then Exit Sub
        ' The chosen department goes to the fields guardardepartamento saves.
        Dim fila As DataRowView = CType(DataGrid2.Rows(e.RowIndex).DataBoundItem, DataRowView)
        coddepartamenton.Text = fila("id").ToString()
        descdepartamenton.Text = fila("descripcion").ToString()
        guardep.Enabled = True
    End Sub

    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        Form1.guardardepartamento()
    End Sub
End Class
