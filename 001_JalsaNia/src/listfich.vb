' Backs a listing form: two date boxes that take their text only from pop-up month calendars, a
' button that has Form1 fill the grid and then enables export, and a chart-type list built per
' language. Typing is swallowed in the date boxes and the users list, and keys are swallowed in
' the chart-type list, so values come only from calendars or picks. Export is enabled only after
' Form1.showgrid4 returns, so loading comes before exporting.
Imports JalsaNia.Form1
Imports MSChart20Lib

Public Class listfich

    Public Function ToOADate() As Double
        ' vbEmpty is the VariantType constant 0, so this returns 0.0.
        ToOADate = vbEmpty
    End Function

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        ' The calendar stays shown until it loses focus (MC1_LostFocus), so a pick can be made and
        ' then dismissed by clicking elsewhere.
        MC1.Visible = True
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        ' Setting NullChar swallows typed characters, so the date can only be set from the calendar.
        e.KeyChar = ControlChars.NullChar

    End Sub

    Private Sub fechalistados1_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.SystemColorsChanged

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' e.Start is the first day of the selected range. The format gives a four-digit year and
        ' two-digit month and day joined by hyphens, which sorts as text in date order.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        ' Same format as the first date box, so both range ends compare alike.
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        ' Swallowed like the first box, so this text comes only from MC2.
        e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.TextChanged

    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.showgrid4()
        ' If showgrid4 throws, this line is skipped and export stays as it was.
        Button2.Enabled = True
    End Sub

    Private Sub USUARIOSlistados_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles USUARIOSlistados.KeyPress
        ' Blocks typed text so only list items can be chosen.
        e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub USUARIOSlistados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USUARIOSlistados.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hands this form's own grid to Form1's export routine.
        Form1.Exportar(DataGrid4)
    End Sub
    Private Sub lP_ActualizaGrid()

    End Sub

    Private Sub listfich_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both languages add twelve entries in the same order, so each index means the same chart
        ' kind either way. Any other idioma leaves the list empty.
        Select Case Form1.idioma
            Case 0
                tipo.Items.Add("Barras 3D")
                tipo.Items.Add("Barras 2D")
                tipo.Items.Add("Lineas 3D")
                tipo.Items.Add("Lineas 2D")
                tipo.Items.Add("Area 3D")
                tipo.Items.Add("Area 2D")
                tipo.Items.Add("Cuadros 3D")
                tipo.Items.Add("Cuadros 2D")
                tipo.Items.Add("Combinacion 3D")
                tipo.Items.Add("Combinacion 2D")
                tipo.Items.Add("Tarta 2D")
                tipo.Items.Add("Lineas XY 2D")
                ' Setting the index raises tipo_SelectedIndexChanged, so Chart1 gets type 1, the
                ' 2D bars entry, as soon as the form loads.
                tipo.SelectedIndex = 1
            Case 1
                tipo.Items.Add("Bars 3D")
                tipo.Items.Add("Bars 2D")
                tipo.Items.Add("Lines 3D")
                tipo.Items.Add("Lines 2D")
                tipo.Items.Add("Area 3D")
                tipo.Items.Add("Area 2D")
                tipo.Items.Add("Square 3D")
                tipo.Items.Add("Square 2D")
                tipo.Items.Add("Combo 3D")
                tipo.Items.Add("Combo 2D")
                tipo.Items.Add("Pie 2D")
                tipo.Items.Add("Lines XY 2D")
                tipo.SelectedIndex = 1


        End Select

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tipo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo.KeyPress
        e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipo.SelectedIndexChanged
        Dim valor As Integer
        ' Indexes 0 to 9 pass straight through as chart types. Index 10 (pie) becomes 14 and 11
        ' (XY lines) becomes 16, since those two lists skip over the chart's intermediate values.
        If tipo.SelectedIndex < 10 Then
            valor = tipo.SelectedIndex

        End If
        If tipo.SelectedIndex = 10 Then
            valor = 14
        End If
        If tipo.SelectedIndex = 11 Then
            valor = 16
        End If
        ' The mapped number goes directly to the chart with no further checking.
        Chart1.chartType = valor

    End Sub

    Private Sub Chart1_ChartSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_ChartSelectedEvent) Handles Chart1.ChartSelected

    End Sub
End Class
