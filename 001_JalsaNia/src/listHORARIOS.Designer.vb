<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listHORARIOS
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.snhorario = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.hentr1_0 = New System.Windows.Forms.TextBox
        Me.hentr1_1 = New System.Windows.Forms.TextBox
        Me.hentr1_2 = New System.Windows.Forms.TextBox
        Me.hentr1_3 = New System.Windows.Forms.TextBox
        Me.hentr1_4 = New System.Windows.Forms.TextBox
        Me.hentr1_5 = New System.Windows.Forms.TextBox
        Me.hentr1_6 = New System.Windows.Forms.TextBox
        Me.hsal1_0 = New System.Windows.Forms.TextBox
        Me.hsal1_1 = New System.Windows.Forms.TextBox
        Me.hsal1_2 = New System.Windows.Forms.TextBox
        Me.hsal1_3 = New System.Windows.Forms.TextBox
        Me.hsal1_4 = New System.Windows.Forms.TextBox
        Me.hsal1_5 = New System.Windows.Forms.TextBox
        Me.hsal1_6 = New System.Windows.Forms.TextBox
        Me.hentr2_0 = New System.Windows.Forms.TextBox
        Me.hentr2_1 = New System.Windows.Forms.TextBox
        Me.hentr2_2 = New System.Windows.Forms.TextBox
        Me.hentr2_3 = New System.Windows.Forms.TextBox
        Me.hentr2_4 = New System.Windows.Forms.TextBox
        Me.hentr2_5 = New System.Windows.Forms.TextBox
        Me.hentr2_6 = New System.Windows.Forms.TextBox
        Me.hsal2_0 = New System.Windows.Forms.TextBox
        Me.hsal2_1 = New System.Windows.Forms.TextBox
        Me.hsal2_2 = New System.Windows.Forms.TextBox
        Me.hsal2_3 = New System.Windows.Forms.TextBox
        Me.hsal2_4 = New System.Windows.Forms.TextBox
        Me.hsal2_5 = New System.Windows.Forms.TextBox
        Me.hsal2_6 = New System.Windows.Forms.TextBox
        Me.labo_0 = New System.Windows.Forms.CheckBox
        Me.labo_1 = New System.Windows.Forms.CheckBox
        Me.labo_2 = New System.Windows.Forms.CheckBox
        Me.labo_3 = New System.Windows.Forms.CheckBox
        Me.labo_4 = New System.Windows.Forms.CheckBox
        Me.labo_5 = New System.Windows.Forms.CheckBox
        Me.labo_6 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label15, Me.snhorario, Me.Button5})
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(610, 300)
        Me.GroupBox1.Text = "Seleccione"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Seleccione Horario"
        '
        'snhorario
        '
        Me.snhorario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.snhorario.Location = New System.Drawing.Point(140, 30)
        Me.snhorario.Name = "snhorario"
        Me.snhorario.Size = New System.Drawing.Size(150, 21)
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(310, 28)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 25)
        Me.Button5.Text = "Siguiente"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label13, Me.Label9, Me.Label10, Me.Label12, Me.Label11, Me.Label14, Me.Button2, Me.Button4, Me.Button3})
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(610, 300)
        Me.GroupBox2.Text = "Informacion del Horario"
        Me.GroupBox2.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Horario Nº"
        '
        'Cabeceras y filas: una fila por dia (Lunes a Domingo) con cuatro horas y el dia laborable
        '
        Dim cabeceras() As System.Windows.Forms.Label = {Me.Label9, Me.Label10, Me.Label12, Me.Label11, Me.Label14}
        Dim textos() As String = {"Primera Entrada", "Primera Salida", "Segunda Entrada", "Segunda Salida", "Dia Laborable"}
        Dim nombresc() As String = {"Label9", "Label10", "Label12", "Label11", "Label14"}
        For j As Integer = 0 To 4
            cabeceras(j).AutoSize = True
            cabeceras(j).Location = New System.Drawing.Point(100 + j * 100, 45)
            cabeceras(j).Name = nombresc(j)
            cabeceras(j).Text = textos(j)
        Next
        Dim dias() As System.Windows.Forms.Label = {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8}
        Dim nombres() As String = {"Lunes", "Martes", "Miercoles", "Jueves", "Viernes", "Sabado", "Domingo"}
        Dim horas(,) As System.Windows.Forms.TextBox = { _
            {Me.hentr1_0, Me.hsal1_0, Me.hentr2_0, Me.hsal2_0}, {Me.hentr1_1, Me.hsal1_1, Me.hentr2_1, Me.hsal2_1}, _
            {Me.hentr1_2, Me.hsal1_2, Me.hentr2_2, Me.hsal2_2}, {Me.hentr1_3, Me.hsal1_3, Me.hentr2_3, Me.hsal2_3}, _
            {Me.hentr1_4, Me.hsal1_4, Me.hentr2_4, Me.hsal2_4}, {Me.hentr1_5, Me.hsal1_5, Me.hentr2_5, Me.hsal2_5}, _
            {Me.hentr1_6, Me.hsal1_6, Me.hentr2_6, Me.hsal2_6}}
        Dim prefijos() As String = {"hentr1_", "hsal1_", "hentr2_", "hsal2_"}
        Dim labo() As System.Windows.Forms.CheckBox = {Me.labo_0, Me.labo_1, Me.labo_2, Me.labo_3, Me.labo_4, Me.labo_5, Me.labo_6}
        For i As Integer = 0 To 6
            Dim y As Integer = 67 + i * 26
            dias(i).AutoSize = True
            dias(i).Location = New System.Drawing.Point(12, y + 3)
            dias(i).Name = "Label" & (2 + i)
            dias(i).Text = nombres(i)
            For j As Integer = 0 To 3
                horas(i, j).Location = New System.Drawing.Point(100 + j * 100, y)
                horas(i, j).Name = prefijos(j) & i
                horas(i, j).Size = New System.Drawing.Size(80, 20)
                Me.GroupBox2.Controls.Add(horas(i, j))
            Next
            labo(i).AutoSize = True
            labo(i).Location = New System.Drawing.Point(530, y + 2)
            labo(i).Name = "labo_" & i
            Me.GroupBox2.Controls.Add(dias(i))
            Me.GroupBox2.Controls.Add(labo(i))
        Next
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(290, 262)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 25)
        Me.Button4.Text = "Atras"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(390, 262)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 25)
        Me.Button2.Text = "Guardar Cambios"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(510, 262)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 25)
        Me.Button3.Text = "Cancelar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'listHORARIOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(634, 324)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.GroupBox2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listHORARIOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de HORARIOS"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents snhorario As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2, Label3, Label4, Label5, Label6, Label7, Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9, Label10, Label11, Label12, Label14 As System.Windows.Forms.Label
    Friend WithEvents hentr1_0, hentr1_1, hentr1_2, hentr1_3, hentr1_4, hentr1_5, hentr1_6 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_0, hsal1_1, hsal1_2, hsal1_3, hsal1_4, hsal1_5, hsal1_6 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_0, hentr2_1, hentr2_2, hentr2_3, hentr2_4, hentr2_5, hentr2_6 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_0, hsal2_1, hsal2_2, hsal2_3, hsal2_4, hsal2_5, hsal2_6 As System.Windows.Forms.TextBox
    Friend WithEvents labo_0, labo_1, labo_2, labo_3, labo_4, labo_5, labo_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
