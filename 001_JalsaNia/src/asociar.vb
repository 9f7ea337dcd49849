Public Class asociar

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Server suffix of the tables, connection code (CONFIGURACION row 5) and database user.
        Form1.Conexion_Asociada(servidor.Text, codigo.Text, usuario.Text)
    End Sub
End Class
