' The program's start, its schema, and each screen opened from its menu.
Public Class ArranqueTests

    ''' <summary>
    ''' Logs in on Form1 as the administrator: it picks the Rb1 option and types "adm", the value
    ''' that Arrancar stores as Cod_admin, before the login click. FichajesTests.Preparar also uses
    ''' it after each start.
    ''' </summary>
    Public Shared Sub EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        f.Rb1.Checked = True
        f.pass_usu_Ad.Text = "adm"
        f.Button3.PerformClick()
    End Sub

    <Fact>
    Public Sub ArrancaEnPruebaConectadoYConLaVersionDeLaBase()
        ' Arrancar returns only the dialogs of its last start, the one after Crear BD. On that
        ' start the trial message and the "inicio" screen come up, in that order.
        Dim dialogos = Arrancar()
        Dim f = Pantallas().Form1
        Assert.Equal({"Lleva 0 de prueba de los 30 totales.", "inicio"}, dialogos)
        Assert.Equal("Base Datos version 1.1 - Ok", f.checkbd.Text)
        Assert.Equal(" Conectado con la Base de Datos .NET", f.ToolStripStatusLabel2.Text)
    End Sub

    <Fact>
    Public Sub CrearBDCreaCadaTablaConSuVersionYSuCodigo()
        Arrancar()
        ' The schema that Arrancar made is dropped, so the screen's button has to build every
        ' table from nothing.
        Sql("DROP DATABASE velnenix_VELTEVIK_Retail_NET", "Server=127.0.0.1;Port=3306;User ID=jalsania;Password=YOUR_DB_PASSWORD")
        Dim pantalla = Pantallas().CrearBD
        pantalla.Show()
        pantalla.TextBox1.Text = "otro"
        ' The click must raise exactly one dialog, the success message.
        Assert.Equal({"Base de datos creada."}, Dialogos(Sub() pantalla.Button1.PerformClick()))
        Dim tablas As New List(Of String)
        For Each fila As DataRow In Sql("SHOW TABLES").Rows
            tablas.Add(CStr(fila(0)))
        Next
        ' Sorting makes the check independent of the order in which SHOW TABLES returns the names.
        tablas.Sort()
        Assert.Equal({"configuracion", "departamentos", "fichajes", "horarios", "incidencias", "secciones", "tipos_incidencia", "usuarios"}, tablas)
        ' CONFIGURACION row 4 holds the schema version that Form1 shows as 1.1. Row 5 holds the
        ' code typed in TextBox1.
        Assert.Equal("1.1", Sql("SELECT valor FROM CONFIGURACION WHERE id = 4").Rows(0)(0))
        Assert.Equal("otro", Sql("SELECT valor FROM CONFIGURACION WHERE id = 5").Rows(0)(0))
        ' MySqlConnector returns COUNT(*) as a Long, so the expected value must be 9L.
        Assert.Equal(9L, Sql("SELECT COUNT(*) FROM TIPOS_INCIDENCIA").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CadaPantallaSeAbreDesdeSuMenu()
        Arrancar()
        EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        Dim menus As New Dictionary(Of ToolStripMenuItem, String) From {
            {f.AltaDeUsuarioToolStripMenuItem, "altausuario"}, {f.ListadoDeUSUARIOSToolStripMenuItem, "listusu"},
            {f.RegistrarIncidenciaToolStripMenuItem, "listinci"}, {f.DepartametosToolStripMenuItem, "departamentos"},
            {f.SECCIONESToolStripMenuItem, "SECCIONES"}, {f.ListadoDeFichaesToolStripMenuItem, "listfich"},
            {f.ListadoDeFICHAJESEmparejadosToolStripMenuItem, "fichemp"}, {f.EmpleadosTrabajandoActualmenteToolStripMenuItem, "empleact"},
            {f.CrearBaseDeDatosToolStripMenuItem, "CrearBD"}, {f.AsociarABaseDeDatosNETToolStripMenuItem, "asociar"},
            {f.TiposDeIncidenciaToolStripMenuItem, "tipoinici"}, {f.ListadoDeINCIDENCIASToolStripMenuItem, "Listadoinci"},
            {f.EmpleadosEnIncidenciaAcToolStripMenuItem, "empleinci"}, {f.NuevoHorarioToolStripMenuItem, "Nhorario"},
            {f.ListadoDeHORARIOSToolStripMenuItem, "listHORARIOS"}, {f.AcercaDeVELTEVIKRetailToolStripMenuItem1, "acercade"}}
        Dim vistos As New List(Of String)
        For Each m In menus
            ' Each click opens one modal screen. Dialogos closes it and records its Name, so
            ' vistos must match the dictionary values in insertion order.
            vistos.AddRange(Dialogos(Sub() m.Key.PerformClick()))
        Next
        Assert.Equal(menus.Values, vistos)
    End Sub
End Class
