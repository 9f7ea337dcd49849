Public Class CrearBD

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The code typed beside "Control" becomes the connection code stored with the schema.
        Form1.CrearBaseDatos(TextBox1.Text)
    End Sub
End Class
