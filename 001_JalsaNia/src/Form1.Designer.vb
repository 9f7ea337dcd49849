Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinimizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.USUARIOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AltaDeUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FicharToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeUSUARIOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComprobacionDeHuellasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrarIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartamentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartametosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SECCIONESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FICHAJESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFichaesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFICHAJESEmparejadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CrearBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsociarABaseDeDatosNETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElimiarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.INCIDENCIASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeINCIDENCIASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HORARIOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoHorarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeHORARIOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrarVELTEVIKRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IdiomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EspañolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InglesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.server = New System.Windows.Forms.TextBox
        Me.password = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ok = New System.Windows.Forms.Button
        Me.textcompro2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.textcompro = New System.Windows.Forms.TextBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.ver = New System.Windows.Forms.Label
        Me.checkbd = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RestaurarVELTEVIKRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarcarFichajeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarcarIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ID_USU = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Rb1 = New System.Windows.Forms.RadioButton
        Me.Rb2 = New System.Windows.Forms.RadioButton
        Me.pass_usu_Ad = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.est_Sis = New System.Windows.Forms.ToolStripStatusLabel
        Me.pass_Ad = New System.Windows.Forms.TextBox
        Me.pass_usu = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pwa1 = New System.Windows.Forms.TextBox
        Me.pwa2 = New System.Windows.Forms.TextBox
        Me.pwu2 = New System.Windows.Forms.TextBox
        Me.pwu1 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CambiarCodigosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.id = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.USUARIOSToolStripMenuItem, Me.DepartamentosToolStripMenuItem, Me.FICHAJESToolStripMenuItem, Me.BaseDeDatosToolStripMenuItem, Me.INCIDENCIASToolStripMenuItem, Me.HORARIOSToolStripMenuItem, Me.AcercaDeVELTEVIKRetailToolStripMenuItem, Me.IdiomaToolStripMenuItem, Me.CambiarCodigosToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(980, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        'ArchivoToolStripMenuItem
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimizarToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        'MinimizarToolStripMenuItem
        Me.MinimizarToolStripMenuItem.Name = "MinimizarToolStripMenuItem"
        Me.MinimizarToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.MinimizarToolStripMenuItem.Text = "Minimizar a Icono"
        'USUARIOSToolStripMenuItem
        Me.USUARIOSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AltaDeUsuarioToolStripMenuItem, Me.FicharToolStripMenuItem, Me.ListadoDeUSUARIOSToolStripMenuItem, Me.ComprobacionDeHuellasToolStripMenuItem, Me.RegistrarIncidenciaToolStripMenuItem})
        Me.USUARIOSToolStripMenuItem.Name = "USUARIOSToolStripMenuItem"
        Me.USUARIOSToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.USUARIOSToolStripMenuItem.Text = "USUARIOS"
        'AltaDeUsuarioToolStripMenuItem
        Me.AltaDeUsuarioToolStripMenuItem.Name = "AltaDeUsuarioToolStripMenuItem"
        Me.AltaDeUsuarioToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AltaDeUsuarioToolStripMenuItem.Text = "Alta de Usuario"
        'FicharToolStripMenuItem
        Me.FicharToolStripMenuItem.Name = "FicharToolStripMenuItem"
        Me.FicharToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FicharToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.FicharToolStripMenuItem.Text = "Fichar Usuario"
        'ListadoDeUSUARIOSToolStripMenuItem
        Me.ListadoDeUSUARIOSToolStripMenuItem.Name = "ListadoDeUSUARIOSToolStripMenuItem"
        Me.ListadoDeUSUARIOSToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ListadoDeUSUARIOSToolStripMenuItem.Text = "Listado de USUARIOS"
        'ComprobacionDeHuellasToolStripMenuItem
        Me.ComprobacionDeHuellasToolStripMenuItem.Name = "ComprobacionDeHuellasToolStripMenuItem"
        Me.ComprobacionDeHuellasToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ComprobacionDeHuellasToolStripMenuItem.Text = "Comprobacion de Huellas"
        'RegistrarIncidenciaToolStripMenuItem
        Me.RegistrarIncidenciaToolStripMenuItem.Name = "RegistrarIncidenciaToolStripMenuItem"
        Me.RegistrarIncidenciaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.RegistrarIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RegistrarIncidenciaToolStripMenuItem.Text = "Registrar Incidencia"
        'DepartamentosToolStripMenuItem
        Me.DepartamentosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartametosToolStripMenuItem, Me.SECCIONESToolStripMenuItem})
        Me.DepartamentosToolStripMenuItem.Name = "DepartamentosToolStripMenuItem"
        Me.DepartamentosToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.DepartamentosToolStripMenuItem.Text = "Departamentos"
        'DepartametosToolStripMenuItem
        Me.DepartametosToolStripMenuItem.Name = "DepartametosToolStripMenuItem"
        Me.DepartametosToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.DepartametosToolStripMenuItem.Text = "Departametos"
        'SECCIONESToolStripMenuItem
        Me.SECCIONESToolStripMenuItem.Name = "SECCIONESToolStripMenuItem"
        Me.SECCIONESToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SECCIONESToolStripMenuItem.Text = "SECCIONES"
        'FICHAJESToolStripMenuItem
        Me.FICHAJESToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoDeFichaesToolStripMenuItem, Me.ListadoDeFICHAJESEmparejadosToolStripMenuItem, Me.EmpleadosTrabajandoActualmenteToolStripMenuItem})
        Me.FICHAJESToolStripMenuItem.Name = "FICHAJESToolStripMenuItem"
        Me.FICHAJESToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.FICHAJESToolStripMenuItem.Text = "Fichajes"
        'ListadoDeFichaesToolStripMenuItem
        Me.ListadoDeFichaesToolStripMenuItem.Name = "ListadoDeFichaesToolStripMenuItem"
        Me.ListadoDeFichaesToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFichaesToolStripMenuItem.Text = "Listado de Fichajes"
        'ListadoDeFICHAJESEmparejadosToolStripMenuItem
        Me.ListadoDeFICHAJESEmparejadosToolStripMenuItem.Name = "ListadoDeFICHAJESEmparejadosToolStripMenuItem"
        Me.ListadoDeFICHAJESEmparejadosToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFICHAJESEmparejadosToolStripMenuItem.Text = "Listado de Fichajes Emparejados"
        'EmpleadosTrabajandoActualmenteToolStripMenuItem
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Name = "EmpleadosTrabajandoActualmenteToolStripMenuItem"
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Text = "Empleados Trabajando Actualmente"
        'BaseDeDatosToolStripMenuItem
        Me.BaseDeDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrearBaseDeDatosToolStripMenuItem, Me.AsociarABaseDeDatosNETToolStripMenuItem, Me.ActualizarBaseDatosDeHuellasToolStripMenuItem, Me.ElimiarBaseDeDatosToolStripMenuItem})
        Me.BaseDeDatosToolStripMenuItem.Name = "BaseDeDatosToolStripMenuItem"
        Me.BaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.BaseDeDatosToolStripMenuItem.Text = "Base de Datos"
        'CrearBaseDeDatosToolStripMenuItem
        Me.CrearBaseDeDatosToolStripMenuItem.Name = "CrearBaseDeDatosToolStripMenuItem"
        Me.CrearBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.CrearBaseDeDatosToolStripMenuItem.Text = "Crear Base de Datos"
        'AsociarABaseDeDatosNETToolStripMenuItem
        Me.AsociarABaseDeDatosNETToolStripMenuItem.Name = "AsociarABaseDeDatosNETToolStripMenuItem"
        Me.AsociarABaseDeDatosNETToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.AsociarABaseDeDatosNETToolStripMenuItem.Text = "Asociar a Base de Datos .NET"
        'ActualizarBaseDatosDeHuellasToolStripMenuItem
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem.Name = "ActualizarBaseDatosDeHuellasToolStripMenuItem"
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem.Text = "Actualizar Base Datos de Huellas"
        'ElimiarBaseDeDatosToolStripMenuItem
        Me.ElimiarBaseDeDatosToolStripMenuItem.Name = "ElimiarBaseDeDatosToolStripMenuItem"
        Me.ElimiarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ElimiarBaseDeDatosToolStripMenuItem.Text = "Eliminar Base de Datos"
        'INCIDENCIASToolStripMenuItem
        Me.INCIDENCIASToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeIncidenciaToolStripMenuItem, Me.ListadoDeINCIDENCIASToolStripMenuItem, Me.EmpleadosEnIncidenciaAcToolStripMenuItem})
        Me.INCIDENCIASToolStripMenuItem.Name = "INCIDENCIASToolStripMenuItem"
        Me.INCIDENCIASToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.INCIDENCIASToolStripMenuItem.Text = "Incidencias"
        'TiposDeIncidenciaToolStripMenuItem
        Me.TiposDeIncidenciaToolStripMenuItem.Name = "TiposDeIncidenciaToolStripMenuItem"
        Me.TiposDeIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.TiposDeIncidenciaToolStripMenuItem.Text = "Tipos de Incidencia"
        'ListadoDeINCIDENCIASToolStripMenuItem
        Me.ListadoDeINCIDENCIASToolStripMenuItem.Name = "ListadoDeINCIDENCIASToolStripMenuItem"
        Me.ListadoDeINCIDENCIASToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ListadoDeINCIDENCIASToolStripMenuItem.Text = "Listado de Incidencias"
        'EmpleadosEnIncidenciaAcToolStripMenuItem
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Name = "EmpleadosEnIncidenciaAcToolStripMenuItem"
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Text = "Empleados en Incidencia Actualmente"
        'HORARIOSToolStripMenuItem
        Me.HORARIOSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoHorarioToolStripMenuItem, Me.ListadoDeHORARIOSToolStripMenuItem})
        Me.HORARIOSToolStripMenuItem.Name = "HORARIOSToolStripMenuItem"
        Me.HORARIOSToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.HORARIOSToolStripMenuItem.Text = "Horarios"
        'NuevoHorarioToolStripMenuItem
        Me.NuevoHorarioToolStripMenuItem.Name = "NuevoHorarioToolStripMenuItem"
        Me.NuevoHorarioToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.NuevoHorarioToolStripMenuItem.Text = "Nuevo Horario"
        'ListadoDeHORARIOSToolStripMenuItem
        Me.ListadoDeHORARIOSToolStripMenuItem.Name = "ListadoDeHORARIOSToolStripMenuItem"
        Me.ListadoDeHORARIOSToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ListadoDeHORARIOSToolStripMenuItem.Text = "Listado de Horarios"
        'AcercaDeVELTEVIKRetailToolStripMenuItem
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaDeVELTEVIKRetailToolStripMenuItem1, Me.AyudaToolStripMenuItem, Me.RegistrarVELTEVIKRetailToolStripMenuItem})
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.Name = "AcercaDeVELTEVIKRetailToolStripMenuItem"
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.Text = "?"
        'AcercaDeVELTEVIKRetailToolStripMenuItem1
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1.Name = "AcercaDeVELTEVIKRetailToolStripMenuItem1"
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1.Text = "Acerca de VELTEVIK Retail"
        'AyudaToolStripMenuItem
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        'RegistrarVELTEVIKRetailToolStripMenuItem
        Me.RegistrarVELTEVIKRetailToolStripMenuItem.Name = "RegistrarVELTEVIKRetailToolStripMenuItem"
        Me.RegistrarVELTEVIKRetailToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.RegistrarVELTEVIKRetailToolStripMenuItem.Text = "Registrar VELTEVIK Retail"
        'IdiomaToolStripMenuItem
        Me.IdiomaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EspañolToolStripMenuItem, Me.InglesToolStripMenuItem})
        Me.IdiomaToolStripMenuItem.Name = "IdiomaToolStripMenuItem"
        Me.IdiomaToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.IdiomaToolStripMenuItem.Text = "Idioma"
        'EspañolToolStripMenuItem
        Me.EspañolToolStripMenuItem.Checked = True
        Me.EspañolToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EspañolToolStripMenuItem.Name = "EspañolToolStripMenuItem"
        Me.EspañolToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EspañolToolStripMenuItem.Text = "Español"
        'InglesToolStripMenuItem
        Me.InglesToolStripMenuItem.Name = "InglesToolStripMenuItem"
        Me.InglesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.InglesToolStripMenuItem.Text = "Ingles"
        'server
        Me.server.Location = New System.Drawing.Point(829, 37)
        Me.server.Name = "server"
        Me.server.Size = New System.Drawing.Size(120, 20)
        Me.server.TabIndex = 7
        Me.server.Visible = False
        'password
        Me.password.Location = New System.Drawing.Point(677, 37)
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(120, 20)
        Me.password.TabIndex = 8
        Me.password.Visible = False
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ok)
        Me.GroupBox1.Controls.Add(Me.textcompro2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.textcompro)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(245, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(271, 163)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comprobacion de Huellas"
        Me.GroupBox1.Visible = False
        'ok
        Me.ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ok.Location = New System.Drawing.Point(188, 99)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(54, 25)
        Me.ok.TabIndex = 17
        Me.ok.Text = "Ok"
        Me.ok.UseVisualStyleBackColor = True
        'textcompro2
        Me.textcompro2.Location = New System.Drawing.Point(131, 69)
        Me.textcompro2.Name = "textcompro2"
        Me.textcompro2.Size = New System.Drawing.Size(112, 20)
        Me.textcompro2.TabIndex = 16
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Nombre Usuario"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(26, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Codigo Usuario"
        'textcompro
        Me.textcompro.Location = New System.Drawing.Point(132, 39)
        Me.textcompro.Name = "textcompro"
        Me.textcompro.Size = New System.Drawing.Size(112, 20)
        Me.textcompro.TabIndex = 13
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.est_Sis})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 661)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(980, 22)
        Me.StatusStrip1.TabIndex = 14
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel1.Text = "Sin datos."
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.ActiveLinkColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(23, 17)
        Me.ToolStripStatusLabel2.Text = "---"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(826, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Version"
        'ver
        Me.ver.AutoSize = True
        Me.ver.BackColor = System.Drawing.Color.Transparent
        Me.ver.ForeColor = System.Drawing.Color.White
        Me.ver.Location = New System.Drawing.Point(874, 110)
        Me.ver.Name = "ver"
        Me.ver.Size = New System.Drawing.Size(42, 13)
        Me.ver.TabIndex = 16
        Me.ver.Text = "Version"
        'checkbd
        Me.checkbd.AutoSize = True
        Me.checkbd.BackColor = System.Drawing.Color.Transparent
        Me.checkbd.ForeColor = System.Drawing.Color.White
        Me.checkbd.Location = New System.Drawing.Point(798, 126)
        Me.checkbd.Name = "checkbd"
        Me.checkbd.Size = New System.Drawing.Size(133, 13)
        Me.checkbd.TabIndex = 17
        Me.checkbd.Text = "Es preciso actualizar la BD"
        'NotifyIcon1
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Haga doble click en el icono para restaurar VELTEVIK Retail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.NotifyIcon1.BalloonTipTitle = "VELTEVIK Retail se minimizo"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "VELTEVIK Retail"
        Me.NotifyIcon1.Visible = True
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestaurarVELTEVIKRetailToolStripMenuItem, Me.MarcarFichajeToolStripMenuItem, Me.MarcarIncidenciaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(232, 70)
        'RestaurarVELTEVIKRetailToolStripMenuItem
        Me.RestaurarVELTEVIKRetailToolStripMenuItem.Name = "RestaurarVELTEVIKRetailToolStripMenuItem"
        Me.RestaurarVELTEVIKRetailToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.RestaurarVELTEVIKRetailToolStripMenuItem.Text = "Restaurar / Ocultar VELTEVIK Retail"
        'MarcarFichajeToolStripMenuItem
        Me.MarcarFichajeToolStripMenuItem.Name = "MarcarFichajeToolStripMenuItem"
        Me.MarcarFichajeToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MarcarFichajeToolStripMenuItem.Text = "Marcar Fichaje"
        'MarcarIncidenciaToolStripMenuItem
        Me.MarcarIncidenciaToolStripMenuItem.Name = "MarcarIncidenciaToolStripMenuItem"
        Me.MarcarIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MarcarIncidenciaToolStripMenuItem.Text = "Marcar Incidencia"
        'HelpProvider1
        Me.HelpProvider1.HelpNamespace = "C:\Documents and Settings\Operador\Mis documentos\Ayuda VELTEVIK Retail.chm"
        'Button1
        Me.Button1.Location = New System.Drawing.Point(812, 431)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 47)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Fichaje Rapido"
        Me.Button1.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.Location = New System.Drawing.Point(812, 484)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 47)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "Ïncidencia Rapida"
        Me.Button2.UseVisualStyleBackColor = True
        'Timer1
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 66666
        'ID_USU
        Me.ID_USU.Location = New System.Drawing.Point(522, 37)
        Me.ID_USU.Name = "ID_USU"
        Me.ID_USU.Size = New System.Drawing.Size(120, 20)
        Me.ID_USU.TabIndex = 20
        Me.ID_USU.Visible = False
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.pass_usu_Ad)
        Me.GroupBox2.Controls.Add(Me.Rb2)
        Me.GroupBox2.Controls.Add(Me.Rb1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(12, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(207, 154)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Identificacion"
        'Rb1
        Me.Rb1.AutoSize = True
        Me.Rb1.Checked = True
        Me.Rb1.Location = New System.Drawing.Point(29, 20)
        Me.Rb1.Name = "Rb1"
        Me.Rb1.Size = New System.Drawing.Size(114, 19)
        Me.Rb1.TabIndex = 0
        Me.Rb1.TabStop = True
        Me.Rb1.Text = "Administrador"
        Me.Rb1.UseVisualStyleBackColor = True
        'Rb2
        Me.Rb2.AutoSize = True
        Me.Rb2.Location = New System.Drawing.Point(29, 45)
        Me.Rb2.Name = "Rb2"
        Me.Rb2.Size = New System.Drawing.Size(75, 19)
        Me.Rb2.TabIndex = 1
        Me.Rb2.Text = "Usuario"
        Me.Rb2.UseVisualStyleBackColor = True
        'pass_usu_Ad
        Me.pass_usu_Ad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pass_usu_Ad.ForeColor = System.Drawing.Color.Black
        Me.pass_usu_Ad.Location = New System.Drawing.Point(29, 73)
        Me.pass_usu_Ad.Name = "pass_usu_Ad"
        Me.pass_usu_Ad.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pass_usu_Ad.Size = New System.Drawing.Size(152, 21)
        Me.pass_usu_Ad.TabIndex = 2
        Me.pass_usu_Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Button3
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(29, 111)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(152, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Identificar"
        Me.Button3.UseVisualStyleBackColor = True
        'est_Sis
        Me.est_Sis.Name = "est_Sis"
        Me.est_Sis.Size = New System.Drawing.Size(97, 17)
        Me.est_Sis.Text = "Sistema Bloqueado"
        'pass_Ad
        Me.pass_Ad.Location = New System.Drawing.Point(331, 119)
        Me.pass_Ad.Name = "pass_Ad"
        Me.pass_Ad.Size = New System.Drawing.Size(120, 20)
        Me.pass_Ad.TabIndex = 23
        Me.pass_Ad.Visible = False
        'pass_usu
        Me.pass_usu.Location = New System.Drawing.Point(486, 119)
        Me.pass_usu.Name = "pass_usu"
        Me.pass_usu.Size = New System.Drawing.Size(120, 20)
        Me.pass_usu.TabIndex = 22
        Me.pass_usu.Visible = False
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.pwu1)
        Me.GroupBox3.Controls.Add(Me.pwu2)
        Me.GroupBox3.Controls.Add(Me.pwa2)
        Me.GroupBox3.Controls.Add(Me.pwa1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(274, 231)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(402, 169)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Codigo de Administrador y Usuario"
        Me.GroupBox3.Visible = False
        'pwa1
        Me.pwa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwa1.ForeColor = System.Drawing.Color.Black
        Me.pwa1.Location = New System.Drawing.Point(15, 45)
        Me.pwa1.Name = "pwa1"
        Me.pwa1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pwa1.Size = New System.Drawing.Size(152, 20)
        Me.pwa1.TabIndex = 3
        Me.pwa1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'pwa2
        Me.pwa2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwa2.ForeColor = System.Drawing.Color.Black
        Me.pwa2.Location = New System.Drawing.Point(15, 91)
        Me.pwa2.Name = "pwa2"
        Me.pwa2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pwa2.Size = New System.Drawing.Size(152, 20)
        Me.pwa2.TabIndex = 4
        Me.pwa2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'pwu2
        Me.pwu2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwu2.ForeColor = System.Drawing.Color.Black
        Me.pwu2.Location = New System.Drawing.Point(216, 91)
        Me.pwu2.Name = "pwu2"
        Me.pwu2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pwu2.Size = New System.Drawing.Size(152, 20)
        Me.pwu2.TabIndex = 5
        Me.pwu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'pwu1
        Me.pwu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwu1.ForeColor = System.Drawing.Color.Black
        Me.pwu1.Location = New System.Drawing.Point(216, 45)
        Me.pwu1.Name = "pwu1"
        Me.pwu1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pwu1.Size = New System.Drawing.Size(152, 20)
        Me.pwu1.TabIndex = 6
        Me.pwu1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Button4
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(293, 134)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "Guardar"
        Me.Button4.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(15, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Codigo de Administrador"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(224, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Codigo de Usuario"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(15, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Repetir"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(224, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Repetir"
        'CambiarCodigosToolStripMenuItem
        Me.CambiarCodigosToolStripMenuItem.Enabled = False
        Me.CambiarCodigosToolStripMenuItem.Name = "CambiarCodigosToolStripMenuItem"
        Me.CambiarCodigosToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.CambiarCodigosToolStripMenuItem.Text = "Cambiar Codigos"
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.id)
        Me.GroupBox4.Controls.Add(Me.Button5)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(12, 37)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(207, 154)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Identificacion"
        Me.GroupBox4.Visible = False
        'Button5
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(29, 111)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(152, 23)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "Cambiar de Usuario"
        Me.Button5.UseVisualStyleBackColor = True
        'id
        Me.id.Location = New System.Drawing.Point(26, 42)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(155, 22)
        Me.id.TabIndex = 4
        Me.id.Text = "ID"
        Me.id.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Kabel Ult BT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(91, 609)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(204, 16)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Software - Biometria - Seguridad"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Kabel Ult BT", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(119, 575)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 35)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "VelneNix"
        'PictureBox1
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 542)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(103, 83)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 87
        Me.PictureBox1.TabStop = False
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Kabel Ult BT", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(872, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 39)
        Me.Label10.TabIndex = 86
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Kabel Ult BT", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(762, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(186, 14)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "Velnenix Control de Presencia .NET"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Kabel Ult BT", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(747, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(219, 35)
        Me.Label12.TabIndex = 84
        Me.Label12.Text = "VELTEVIK Retail .NET"
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(980, 683)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.pass_Ad)
        Me.Controls.Add(Me.pass_usu)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ID_USU)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.checkbd)
        Me.Controls.Add(Me.ver)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.server)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VELTEVIK Retail . NET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
