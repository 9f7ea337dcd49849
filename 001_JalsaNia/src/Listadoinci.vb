''' <summary>
''' Incident listing window: clicking either date field opens its calendar, MC1 or MC2. A picked
''' date is written into that field, and the calendar hides when it loses focus. Button1 has
''' Form1.creartablatinc build the listing, after which Button2 can pass DataGrid4 to
''' Form1.Exportar.
''' </summary>
Public Class Listadoinci

    ''' <summary>
    ''' Clicking the field only shows the calendar; the text changes later, in MC1_DateChanged.
    ''' </summary>
    Private Sub fechalistadosemp1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistadosemp2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.Click
        MC2.Visible = True
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' Written as year-month-day, as creartablatinc compares it with fecha.
        fechalistadosemp1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' Same format as MC1, for the second date field.
    ''' </summary>
    Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistadosemp2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' Leaving the calendar hides it; the date already written stays.
    ''' </summary>
    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.creartablatinc()
        ' Export stays disabled until a search has run once.
        Button2.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.Exportar(DataGrid4)
    End Sub
End Class
