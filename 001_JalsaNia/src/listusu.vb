''' <summary>
''' User listing: a click on a grid row fills the detail fields, and modi unlocks the editable ones
''' through editar. guar saves them with Form1.guardarlistUSUARIOS and locks them again, and closing
''' the form locks them too, so the next opening starts read-only.
''' </summary>
Public Class listusu

    Private Sub DataGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        ' Header clicks give RowIndex -1 and no bound row.
        If e.RowIndex < 0 Then Exit Sub
        ' The grid holds whole USUARIOS rows (showgrid); the fields show the chosen one as
        ' SHOWDATA does. ToString turns an empty column into "".
        Dim fila As DataRowView = CType(DataGrid1.Rows(e.RowIndex).DataBoundItem, DataRowView)
        cod.Text = fila("id").ToString()
        nombre.Text = fila("nombre").ToString()
        apellidos.Text = fila("APELLIDOS").ToString()
        telefono.Text = fila("telefono").ToString()
        email.Text = fila("email").ToString()
        falta.Text = fila("fechaalta").ToString()
        CARGO.Text = fila("CARGO").ToString()
        ANACIMIENTO.Text = fila("ANACIMIENTO").ToString()
        INFOEXTRA.Text = fila("INFOEXTRA").ToString()
        ' HORARIO, DEPARTAMENTO and seccion numbers are used as list positions; Val of an empty
        ' column is 0, the first item.
        horario.SelectedIndex = Val(fila("HORARIO").ToString())
        departamento.SelectedIndex = Val(fila("DEPARTAMENTO").ToString())
        seccion.SelectedIndex = Val(fila("seccion").ToString())
        ' Only the value 1 checks the box; 0, empty or any other number leaves it clear.
        Activo.Checked = (Val(fila("activo").ToString()) = 1)
    End Sub

    ' Only the fields guardarlistUSUARIOS saves can be changed, and only after "Modificar".
    Private Sub editar(ByVal si As Boolean)
        ' Each control gets the inverse of si for ReadOnly or si itself for Enabled, so
        ' editar(False) undoes editar(True) exactly.
        nombre.ReadOnly = Not si
        apellidos.ReadOnly = Not si
        telefono.ReadOnly = Not si
        CARGO.ReadOnly = Not si
        INFOEXTRA.ReadOnly = Not si
        departamento.Enabled = si
        seccion.Enabled = si
        horario.Enabled = si
        Activo.Enabled = si
        guar.Enabled = si
    End Sub

    Private Sub modi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modi.Click
        editar(True)
    End Sub

    Private Sub guar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guar.Click
        Form1.guardarlistUSUARIOS()
        editar(False)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub listusu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        editar(False)
    End Sub
End Class
