<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listusu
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
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.cod = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nombre = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.apellidos = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.telefono = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.email = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.falta = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ANACIMIENTO = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CARGO = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.departamento = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.seccion = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.horario = New System.Windows.Forms.ComboBox
        Me.Activo = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.INFOEXTRA = New System.Windows.Forms.TextBox
        Me.modi = New System.Windows.Forms.Button
        Me.guar = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(12, 12)
        Me.DataGrid1.MultiSelect = False
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid1.Size = New System.Drawing.Size(700, 180)
        Me.DataGrid1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codigo"
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(130, 205)
        Me.cod.Name = "cod"
        Me.cod.ReadOnly = True
        Me.cod.Size = New System.Drawing.Size(180, 20)
        Me.cod.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 238)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Nombre"
        '
        'nombre
        '
        Me.nombre.Location = New System.Drawing.Point(130, 235)
        Me.nombre.Name = "nombre"
        Me.nombre.ReadOnly = True
        Me.nombre.Size = New System.Drawing.Size(180, 20)
        Me.nombre.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 268)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Apellido"
        '
        'apellidos
        '
        Me.apellidos.Location = New System.Drawing.Point(130, 265)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.ReadOnly = True
        Me.apellidos.Size = New System.Drawing.Size(180, 20)
        Me.apellidos.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 298)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Telefono"
        '
        'telefono
        '
        Me.telefono.Location = New System.Drawing.Point(130, 295)
        Me.telefono.Name = "telefono"
        Me.telefono.ReadOnly = True
        Me.telefono.Size = New System.Drawing.Size(180, 20)
        Me.telefono.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 328)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "E-mail"
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(130, 325)
        Me.email.Name = "email"
        Me.email.ReadOnly = True
        Me.email.Size = New System.Drawing.Size(180, 20)
        Me.email.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 358)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Fecha Alta"
        '
        'falta
        '
        Me.falta.Location = New System.Drawing.Point(130, 355)
        Me.falta.Name = "falta"
        Me.falta.ReadOnly = True
        Me.falta.Size = New System.Drawing.Size(180, 20)
        Me.falta.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(360, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Año nacimiento"
        '
        'ANACIMIENTO
        '
        Me.ANACIMIENTO.Location = New System.Drawing.Point(480, 205)
        Me.ANACIMIENTO.Name = "ANACIMIENTO"
        Me.ANACIMIENTO.ReadOnly = True
        Me.ANACIMIENTO.Size = New System.Drawing.Size(180, 20)
        Me.ANACIMIENTO.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(360, 238)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Cargo"
        '
        'CARGO
        '
        Me.CARGO.Location = New System.Drawing.Point(480, 235)
        Me.CARGO.Name = "CARGO"
        Me.CARGO.ReadOnly = True
        Me.CARGO.Size = New System.Drawing.Size(180, 20)
        Me.CARGO.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(360, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Departamento"
        '
        'departamento
        '
        Me.departamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.departamento.Enabled = False
        Me.departamento.Location = New System.Drawing.Point(480, 265)
        Me.departamento.Name = "departamento"
        Me.departamento.Size = New System.Drawing.Size(180, 21)
        Me.departamento.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(360, 298)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Seccion"
        '
        'seccion
        '
        Me.seccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.seccion.Enabled = False
        Me.seccion.Location = New System.Drawing.Point(480, 295)
        Me.seccion.Name = "seccion"
        Me.seccion.Size = New System.Drawing.Size(180, 21)
        Me.seccion.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(360, 328)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Horario"
        '
        'horario
        '
        Me.horario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.horario.Enabled = False
        Me.horario.Location = New System.Drawing.Point(480, 325)
        Me.horario.Name = "horario"
        Me.horario.Size = New System.Drawing.Size(180, 21)
        Me.horario.TabIndex = 11
        '
        'Activo
        '
        Me.Activo.AutoSize = True
        Me.Activo.Enabled = False
        Me.Activo.Location = New System.Drawing.Point(480, 355)
        Me.Activo.Name = "Activo"
        Me.Activo.TabIndex = 12
        Me.Activo.Text = "Activo"
        Me.Activo.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 393)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Informacion Extra"
        '
        'INFOEXTRA
        '
        Me.INFOEXTRA.Location = New System.Drawing.Point(130, 390)
        Me.INFOEXTRA.Multiline = True
        Me.INFOEXTRA.Name = "INFOEXTRA"
        Me.INFOEXTRA.ReadOnly = True
        Me.INFOEXTRA.Size = New System.Drawing.Size(530, 50)
        Me.INFOEXTRA.TabIndex = 13
        '
        'modi
        '
        Me.modi.Location = New System.Drawing.Point(12, 455)
        Me.modi.Name = "modi"
        Me.modi.Size = New System.Drawing.Size(150, 28)
        Me.modi.TabIndex = 14
        Me.modi.Text = "Modificar Usuario"
        Me.modi.UseVisualStyleBackColor = True
        '
        'guar
        '
        Me.guar.Enabled = False
        Me.guar.Location = New System.Drawing.Point(285, 455)
        Me.guar.Name = "guar"
        Me.guar.Size = New System.Drawing.Size(150, 28)
        Me.guar.TabIndex = 15
        Me.guar.Text = "Guardar Usuario"
        Me.guar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(562, 455)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 28)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Cancelar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'listusu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(725, 495)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGrid1, Me.Label1, Me.cod, Me.Label2, Me.nombre, Me.Label3, Me.apellidos, Me.Label4, Me.telefono, Me.Label6, Me.email, Me.Label5, Me.falta, Me.Label7, Me.ANACIMIENTO, Me.Label8, Me.CARGO, Me.Label10, Me.departamento, Me.Label11, Me.seccion, Me.Label12, Me.horario, Me.Activo, Me.Label9, Me.INFOEXTRA, Me.modi, Me.guar, Me.Button1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listusu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista de USUARIOS"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents falta As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ANACIMIENTO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CARGO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents departamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents seccion As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents horario As System.Windows.Forms.ComboBox
    Friend WithEvents Activo As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents INFOEXTRA As System.Windows.Forms.TextBox
    Friend WithEvents modi As System.Windows.Forms.Button
    Friend WithEvents guar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
