Public Class inicio

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Form1 enables the timer before each ShowDialog; one tick ends the splash.
        Timer1.Enabled = False
        Me.Close()
    End Sub
End Class
