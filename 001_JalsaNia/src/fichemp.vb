''' <summary>
''' Lets the user pick two dates and chart styles, and starts a table build and a grid export
''' through Form1. Clicking either date box shows its matching control (MC1 or MC2), whose
''' DateChanged writes the chosen start date into the box as yyyy-MM-dd, and losing focus hides that
''' control again. On load the two chart-type combos are filled in the language chosen by
''' Form1.idioma, and each selection is turned into a chartType number for Chart1 or Chart2. Button1
''' asks Form1 to create its temporary table and only then enables Button2, which hands DataGrid4 to
''' Form1.Exportar.
''' </summary>
Public Class fichemp
    Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.Click
        ' Shows MC1 on click; it stays visible until MC1_LostFocus hides it, and while shown its
        ' DateChanged sets this box's text.
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistadosemp1.KeyPress
        ' Overwrites each typed character in the first date box, so its text is meant to come only
        ' from MC1_DateChanged in the yyyy-MM-dd form.
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.TextChanged

    End Sub

    Private Sub fechalistados2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.Click
        ' Same pairing as the first box: MC2 feeds fechalistadosemp2, and MC2_LostFocus hides it
        ' again.
        MC2.Visible = True
    End Sub
 
    Private Sub fechalistados2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistadosemp2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.TextChanged

    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' Uses e.Start, the first day of the selected range; for a pick of 5 March 2021 the box
        ' reads 2021-03-05. The fixed pattern keeps the text independent of the culture's own date
        ' format.
        fechalistadosemp1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistadosemp2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        ' Hides MC1 once focus leaves it, undoing the Visible = True set by the date box's click.
        MC1.Visible = False
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub USUARIOSempa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles USUARIOSempa.KeyPress
        ' The user combo gets the same key handling as the date boxes, so its value is meant to be
        ' chosen from the list rather than typed.
        e.KeyChar = ""
    End Sub

    Private Sub USUARIOSempa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USUARIOSempa.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button2 is enabled only after this call returns, so an export can only follow a table
        ' build; if the call throws, Button2 is not enabled.
        Form1.creartablatempFICHAJESemparaejados()
        Button2.Enabled = True
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Passes the grid itself, so whatever rows DataGrid4 holds at click time are what
        ' Form1.Exportar receives.
        Form1.Exportar(DataGrid4)
    End Sub

    Private Sub fichemp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only idioma values 0 and 1 are handled; any other value leaves tipo and tipo2 empty, so
        ' neither handler runs and no chart type is set at load.
        Select Case Form1.idioma
            Case 0

                'Castellano
                '************************************************************************
                'codigo para el combo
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
                ' Setting the index raises tipo_SelectedIndexChanged, so Chart1 starts with
                ' chartType 1 ("Barras 2D"). Both languages add the twelve items in the same
                ' order, which keeps the index mapping in the handlers correct.
                tipo.SelectedIndex = 1
                'codigo del combo perdidas
                '*************************************************************************
                'codigo para el combo
                tipo2.Items.Add("Barras 3D")
                tipo2.Items.Add("Barras 2D")
                tipo2.Items.Add("Lineas 3D")
                tipo2.Items.Add("Lineas 2D")
                tipo2.Items.Add("Area 3D")
                tipo2.Items.Add("Area 2D")
                tipo2.Items.Add("Cuadros 3D")
                tipo2.Items.Add("Cuadros 2D")
                tipo2.Items.Add("Conbinacion 3D")
                tipo2.Items.Add("Combinacion 2D")
                tipo2.Items.Add("Tarta 2D")
                tipo2.Items.Add("Lineas XY 2D")
                ' Likewise raises tipo2_SelectedIndexChanged, giving Chart2 chartType 1 at load.
                tipo2.SelectedIndex = 1
                'codigo del combo perdidas
                '*************************************************************************

            Case 1

                'Ingles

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
                'codigo del combo perdidas
                '*************************************************************************
                'codigo para el combo
                tipo2.Items.Add("Bars 3D")
                tipo2.Items.Add("Bars 2D")
                tipo2.Items.Add("Lines 3D")
                tipo2.Items.Add("Lines 2D")
                tipo2.Items.Add("Area 3D")
                tipo2.Items.Add("Area 2D")
                tipo2.Items.Add("Square 3D")
                tipo2.Items.Add("Square 2D")
                tipo2.Items.Add("Combo 3D")
                tipo2.Items.Add("Combo 2D")
                tipo2.Items.Add("Pie 2D")
                tipo2.Items.Add("Lines XY 2D")
                tipo2.SelectedIndex = 1
                'codigo del combo perdidas
                '*************************************************************************


        End Select


    End Sub

    Private Sub tipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub tipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tipo.SelectedIndexChanged
        Dim tip As Integer
        ' Indexes 0 to 9 pass straight through as the chart type; an index of -1 (no selection)
        ' also passes through as -1.
        If tipo.SelectedIndex < 10 Then tip = tipo.SelectedIndex
        ' The last two items do not follow their index: "Tarta 2D"/"Pie 2D" at index 10 becomes
        ' 14, and "Lineas XY 2D"/"Lines XY 2D" at index 11 becomes 16.
        If (tipo.SelectedIndex = 10) Then tip = 14
        If (tipo.SelectedIndex = 11) Then tip = 16
        Chart1.chartType = tip
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tipo2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub tipo2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tipo2.SelectedIndexChanged
        Dim tip As Integer
        If tipo2.SelectedIndex < 10 Then tip = tipo2.SelectedIndex
        If (tipo2.SelectedIndex = 10) Then tip = 14
        If (tipo2.SelectedIndex = 11) Then tip = 16
        ' Same mapping as tipo_SelectedIndexChanged, applied to Chart2; for example index 11 gives
        ' chartType 16.
        Chart2.chartType = tip

    End Sub
 
End Class
