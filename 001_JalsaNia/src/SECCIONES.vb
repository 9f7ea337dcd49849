''' <summary>
''' Section window: changing depsec, adding and saving each redraw DataGrid3 through
''' Form1.showgrid3. Clicking a data row copies its department, id and name into the edit fields and
''' enables guarsec for Form1.guardardseccion.
''' </summary>
Public Class SECCIONES

    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        Form1.showgrid3()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' nuevaseccion only inserts; the grid and the next code are refreshed here.
        Form1.nuevaseccion()
        Form1.showgrid3()
        Form1.ultid3()
    End Sub

    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        ' Header clicks give RowIndex -1 and have no bound row.
        If e.RowIndex < 0 Then Exit Sub
        ' The chosen section goes to the fields guardardseccion saves.
        Dim fila As DataRowView = CType(DataGrid3.Rows(e.RowIndex).DataBoundItem, DataRowView)
        ' The stored department number is used as the list position; Val of non-numeric text is 0,
        ' the first item.
        depsecn.SelectedIndex = Val(fila("ndepartamento").ToString())
        codseccionn.Text = fila("id").ToString()
        descseccionn.Text = fila("seccion").ToString()
        guarsec.Enabled = True
    End Sub

    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click
        Form1.guardardseccion()
        Form1.showgrid3()
    End Sub
End Class
