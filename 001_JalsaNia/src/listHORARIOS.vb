''' <summary>
''' Two-step window: GroupBox1 picks an id in snhorario, and Button5 loads it through
''' Form1.showdataHORARIOS before swapping to GroupBox2. Button2 saves with Form1.updatehorario
''' under the id read again from snhorario and closes, and Button4 swaps back without saving.
''' </summary>
Public Class listHORARIOS

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' snhorario holds the prompt at index 0 and then the schedule ids.
        Form1.showdataHORARIOS(Val(snhorario.Text))
        GroupBox2.Visible = True
        GroupBox1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.updatehorario(Val(snhorario.Text))
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox1.Visible = True
        GroupBox2.Visible = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
