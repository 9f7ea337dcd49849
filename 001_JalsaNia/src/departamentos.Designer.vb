<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class departamentos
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
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.coddepartamento = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.descdepartamento = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.coddepartamenton = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.descdepartamenton = New System.Windows.Forms.TextBox
        Me.guardep = New System.Windows.Forms.Button
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid2
        '
        Me.DataGrid2.AllowUserToAddRows = False
        Me.DataGrid2.AllowUserToDeleteRows = False
        Me.DataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid2.Location = New System.Drawing.Point(12, 12)
        Me.DataGrid2.MultiSelect = False
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.DataGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid2.Size = New System.Drawing.Size(440, 200)
        Me.DataGrid2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 228)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codigo de Departamento"
        '
        'coddepartamento
        '
        Me.coddepartamento.Location = New System.Drawing.Point(190, 225)
        Me.coddepartamento.Name = "coddepartamento"
        Me.coddepartamento.ReadOnly = True
        Me.coddepartamento.Size = New System.Drawing.Size(80, 20)
        Me.coddepartamento.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 258)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descripcion de Departamento"
        '
        'descdepartamento
        '
        Me.descdepartamento.Location = New System.Drawing.Point(190, 255)
        Me.descdepartamento.Name = "descdepartamento"
        Me.descdepartamento.Size = New System.Drawing.Size(180, 20)
        Me.descdepartamento.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(380, 253)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Añadir"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 303)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Codigo de Departamento"
        '
        'coddepartamenton
        '
        Me.coddepartamenton.Location = New System.Drawing.Point(190, 300)
        Me.coddepartamenton.Name = "coddepartamenton"
        Me.coddepartamenton.ReadOnly = True
        Me.coddepartamenton.Size = New System.Drawing.Size(80, 20)
        Me.coddepartamenton.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 333)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Descripcion de Departamento"
        '
        'descdepartamenton
        '
        Me.descdepartamenton.Location = New System.Drawing.Point(190, 330)
        Me.descdepartamenton.Name = "descdepartamenton"
        Me.descdepartamenton.Size = New System.Drawing.Size(180, 20)
        Me.descdepartamenton.TabIndex = 5
        '
        'guardep
        '
        Me.guardep.Enabled = False
        Me.guardep.Location = New System.Drawing.Point(190, 362)
        Me.guardep.Name = "guardep"
        Me.guardep.Size = New System.Drawing.Size(180, 28)
        Me.guardep.TabIndex = 6
        Me.guardep.Text = "Modificar Departamento"
        Me.guardep.UseVisualStyleBackColor = True
        '
        'departamentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(465, 402)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGrid2, Me.Label1, Me.coddepartamento, Me.Label2, Me.descdepartamento, Me.Button1, Me.Label4, Me.coddepartamenton, Me.Label3, Me.descdepartamenton, Me.guardep})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "departamentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Department0s"
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents coddepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents descdepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents coddepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents descdepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents guardep As System.Windows.Forms.Button
End Class
