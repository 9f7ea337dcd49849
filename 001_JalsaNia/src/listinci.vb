Public Class listinci

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each type is listed as "id - descripcion" after the prompt; the id is the type kept in inci.
        Form1.inci = Val(linci.Text)
        Form1.regincidencia()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
