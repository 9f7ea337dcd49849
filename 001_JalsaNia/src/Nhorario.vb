''' <summary>
''' Button1 has Form1.insertnhorario run and closes the window; Button2 closes it without that call.
''' </summary>
Public Class Nhorario

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.insertnhorario()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
