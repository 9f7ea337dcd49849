<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fichemp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fichemp))
        Me.Button1 = New System.Windows.Forms.Button
        Me.DataGrid4 = New System.Windows.Forms.DataGridView
        Me.MC2 = New System.Windows.Forms.MonthCalendar
        Me.fechalistadosemp2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.fechalistadosemp1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.MC1 = New System.Windows.Forms.MonthCalendar
        Me.USUARIOSempa = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.thoras = New System.Windows.Forms.ToolStripStatusLabel
        Me.tretraso = New System.Windows.Forms.ToolStripStatusLabel
        Me.tanticipo = New System.Windows.Forms.ToolStripStatusLabel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Chart1 = New AxMSChart20Lib.AxMSChart
        Me.tipo = New System.Windows.Forms.ComboBox
        Me.Chart2 = New AxMSChart20Lib.AxMSChart
        Me.tipo2 = New System.Windows.Forms.ComboBox
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(727, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 24)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Buscar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGrid4
        '
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.AllowUserToDeleteRows = False
        Me.DataGrid4.AllowUserToOrderColumns = True
        Me.DataGrid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid4.Location = New System.Drawing.Point(4, 397)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.Size = New System.Drawing.Size(735, 286)
        Me.DataGrid4.TabIndex = 18
        '
        'MC2
        '
        Me.MC2.Location = New System.Drawing.Point(563, 53)
        Me.MC2.Name = "MC2"
        Me.MC2.TabIndex = 17
        Me.MC2.Visible = False
        '
        'fechalistadosemp2
        '
        Me.fechalistadosemp2.Location = New System.Drawing.Point(597, 28)
        Me.fechalistadosemp2.Name = "fechalistadosemp2"
        Me.fechalistadosemp2.Size = New System.Drawing.Size(93, 20)
        Me.fechalistadosemp2.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(536, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Hasta dia"
        '
        'fechalistadosemp1
        '
        Me.fechalistadosemp1.Location = New System.Drawing.Point(376, 28)
        Me.fechalistadosemp1.Name = "fechalistadosemp1"
        Me.fechalistadosemp1.Size = New System.Drawing.Size(93, 20)
        Me.fechalistadosemp1.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(315, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Desde dia"
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(339, 53)
        Me.MC1.Name = "MC1"
        Me.MC1.TabIndex = 12
        Me.MC1.Visible = False
        '
        'USUARIOSempa
        '
        Me.USUARIOSempa.FormattingEnabled = True
        Me.USUARIOSempa.Location = New System.Drawing.Point(130, 27)
        Me.USUARIOSempa.Name = "USUARIOSempa"
        Me.USUARIOSempa.Size = New System.Drawing.Size(159, 21)
        Me.USUARIOSempa.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Mostrar FICHAJES de"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.thoras, Me.tretraso, Me.tanticipo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 686)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1019, 22)
        Me.StatusStrip1.TabIndex = 20
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'thoras
        '
        Me.thoras.Name = "thoras"
        Me.thoras.Size = New System.Drawing.Size(334, 17)
        Me.thoras.Spring = True
        Me.thoras.Text = "Total Horas Trabajadas:"
        '
        'tretraso
        '
        Me.tretraso.Name = "tretraso"
        Me.tretraso.Size = New System.Drawing.Size(334, 17)
        Me.tretraso.Spring = True
        Me.tretraso.Text = "Total Horas Perdidas del Horario:"
        '
        'tanticipo
        '
        Me.tanticipo.Name = "tanticipo"
        Me.tanticipo.Size = New System.Drawing.Size(334, 17)
        Me.tanticipo.Spring = True
        Me.tanticipo.Text = "Total Horas Añadidas al Horario:"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(16, 366)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 25)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "Exportar a Excel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.DataSource = Nothing
        Me.Chart1.Location = New System.Drawing.Point(8, 80)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.OcxState = CType(resources.GetObject("Chart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart1.Size = New System.Drawing.Size(1011, 280)
        Me.Chart1.TabIndex = 22
        Me.Chart1.Visible = False
        '
        'tipo
        '
        Me.tipo.FormattingEnabled = True
        Me.tipo.Location = New System.Drawing.Point(880, 62)
        Me.tipo.Name = "tipo"
        Me.tipo.Size = New System.Drawing.Size(132, 21)
        Me.tipo.TabIndex = 23
        Me.tipo.Visible = False
        '
        'Chart2
        '
        Me.Chart2.DataSource = Nothing
        Me.Chart2.Location = New System.Drawing.Point(750, 407)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.OcxState = CType(resources.GetObject("Chart2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Chart2.Size = New System.Drawing.Size(270, 276)
        Me.Chart2.TabIndex = 24
        Me.Chart2.Visible = False
        '
        'tipo2
        '
        Me.tipo2.FormattingEnabled = True
        Me.tipo2.Location = New System.Drawing.Point(880, 397)
        Me.tipo2.Name = "tipo2"
        Me.tipo2.Size = New System.Drawing.Size(132, 21)
        Me.tipo2.TabIndex = 25
        Me.tipo2.Visible = False
        '
        'fichemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1019, 708)
        Me.Controls.Add(Me.tipo2)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.tipo)
        Me.Controls.Add(Me.MC2)
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGrid4)
        Me.Controls.Add(Me.fechalistadosemp2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fechalistadosemp1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.USUARIOSempa)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fichemp"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     FICHAJES Emparejados"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents fechalistadosemp2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fechalistadosemp1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents USUARIOSempa As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents thoras As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tretraso As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tanticipo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Chart1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents tipo As System.Windows.Forms.ComboBox
    Friend WithEvents Chart2 As AxMSChart20Lib.AxMSChart
    Friend WithEvents tipo2 As System.Windows.Forms.ComboBox
End Class
