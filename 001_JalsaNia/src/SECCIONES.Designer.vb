<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SECCIONES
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.depsec = New System.Windows.Forms.ComboBox
        Me.DataGrid3 = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.codseccion = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.descseccion = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.depsecn = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.codseccionn = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.descseccionn = New System.Windows.Forms.TextBox
        Me.guarsec = New System.Windows.Forms.Button
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Departamento"
        '
        'depsec
        '
        Me.depsec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.depsec.Location = New System.Drawing.Point(160, 12)
        Me.depsec.Name = "depsec"
        Me.depsec.Size = New System.Drawing.Size(200, 21)
        Me.depsec.TabIndex = 0
        '
        'DataGrid3
        '
        Me.DataGrid3.AllowUserToAddRows = False
        Me.DataGrid3.AllowUserToDeleteRows = False
        Me.DataGrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid3.Location = New System.Drawing.Point(12, 45)
        Me.DataGrid3.MultiSelect = False
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.DataGrid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid3.Size = New System.Drawing.Size(440, 180)
        Me.DataGrid3.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 243)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Codigo de Seccion"
        '
        'codseccion
        '
        Me.codseccion.Location = New System.Drawing.Point(160, 240)
        Me.codseccion.Name = "codseccion"
        Me.codseccion.ReadOnly = True
        Me.codseccion.Size = New System.Drawing.Size(80, 20)
        Me.codseccion.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 273)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Decripcion de Seccion"
        '
        'descseccion
        '
        Me.descseccion.Location = New System.Drawing.Point(160, 270)
        Me.descseccion.Name = "descseccion"
        Me.descseccion.Size = New System.Drawing.Size(200, 20)
        Me.descseccion.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(380, 268)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Añadir"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 318)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Departamento"
        '
        'depsecn
        '
        Me.depsecn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.depsecn.Location = New System.Drawing.Point(160, 315)
        Me.depsecn.Name = "depsecn"
        Me.depsecn.Size = New System.Drawing.Size(200, 21)
        Me.depsecn.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 348)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Codigo de Seccion"
        '
        'codseccionn
        '
        Me.codseccionn.Location = New System.Drawing.Point(160, 345)
        Me.codseccionn.Name = "codseccionn"
        Me.codseccionn.ReadOnly = True
        Me.codseccionn.Size = New System.Drawing.Size(80, 20)
        Me.codseccionn.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 378)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Descripcion de Seccion"
        '
        'descseccionn
        '
        Me.descseccionn.Location = New System.Drawing.Point(160, 375)
        Me.descseccionn.Name = "descseccionn"
        Me.descseccionn.Size = New System.Drawing.Size(200, 20)
        Me.descseccionn.TabIndex = 7
        '
        'guarsec
        '
        Me.guarsec.Enabled = False
        Me.guarsec.Location = New System.Drawing.Point(160, 407)
        Me.guarsec.Name = "guarsec"
        Me.guarsec.Size = New System.Drawing.Size(200, 28)
        Me.guarsec.TabIndex = 8
        Me.guarsec.Text = "Modificar Seccion"
        Me.guarsec.UseVisualStyleBackColor = True
        '
        'SECCIONES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(465, 447)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.depsec, Me.DataGrid3, Me.Label2, Me.codseccion, Me.Label3, Me.descseccion, Me.Button1, Me.Label6, Me.depsecn, Me.Label5, Me.codseccionn, Me.Label4, Me.descseccionn, Me.guarsec})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SECCIONES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SECCIONES"
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents depsec As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents codseccion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents descseccion As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents depsecn As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents codseccionn As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents descseccionn As System.Windows.Forms.TextBox
    Friend WithEvents guarsec As System.Windows.Forms.Button
End Class
