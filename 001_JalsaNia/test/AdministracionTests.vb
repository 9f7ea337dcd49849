' Registration and trial, access codes, login, language, database administration, about, help,
' tray and the reconnect timer, each from Form1's menus and buttons as the program joins them.
Public Class AdministracionTests

    ''' <summary>
    ''' The settings object the program itself reads, so values set here are what the next start or
    ''' click sees, and values read here are what the program saved.
    ''' </summary>
    Private Shared Function Ajustes() As JalsaNia.My.MySettings
        Return JalsaNia.My.MySettings.Default
    End Function

    ' A new start on the settings as they are now; returns what its dialogs said.
    Private Shared Function Reiniciar(Optional responder As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' Pantallas(True) is asked for the forms before Form1.Show, and Dialogos collects the form
        ' names and message texts raised meanwhile, handing each form to responder.
        Return Dialogos(Sub() Pantallas(True).Form1.Show(), responder)
    End Function

    <Fact>
    Public Sub PrimerArranqueMuestraElRegistroYVersionDePruebaEmpiezaLaPrueba()
        Arrancar()
        ' An empty e_prueba marks a start before any trial; the date 100 days back must be
        ' replaced by today, not counted against the 30 days.
        Ajustes().e_prueba = "" : Ajustes().f_prueba = Now.Date.AddDays(-100)
        Dim veces = 0
        Dim avisos As New List(Of String)
        Dim dichos = Reiniciar(Function(d)
                                     If TypeOf d IsNot registro Then Return False
                                     veces += 1
                                     ' Only on the first registro is Button3, the trial button,
                                     ' pressed, and the message of that click is kept apart in
                                     ' avisos.
                                     If veces = 1 Then avisos = Dialogos(Sub() CType(d, registro).Button3.PerformClick())
                                     d.Tag = Nothing
                                     Return veces = 1
                                 End Function)
        Assert.Equal({"registro", "registro"}, dichos)
        Assert.Equal({"Dispone de 30 dias de prueba"}, avisos)
        ' Starting the trial stores e_prueba as "1" and today's date, from which later starts
        ' count the days.
        Assert.Equal("1", Ajustes().e_prueba)
        Assert.Equal(Now.Date, Ajustes().f_prueba)
        Assert.Equal(" Conectado con la Base de Datos .NET", Pantallas().Form1.ToolStripStatusLabel2.Text)
    End Sub

    <Fact>
    Public Sub LaPruebaCuentaSusDiasYPasadosTreintaSeNiega()
        Arrancar()
        ' 12 days back: the start reports 12 of 30 days and goes on to the inicio splash.
        Ajustes().f_prueba = Now.Date.AddDays(-12)
        Assert.Equal({"Lleva 12 de prueba de los 30 totales.", "inicio"}, Reiniciar())
        ' 31 days is past the 30: the start says the trial ended and shows registro twice, each
        ' time with the trial button disabled.
        Ajustes().f_prueba = Now.Date.AddDays(-31)
        Dim pruebaActiva As New List(Of Boolean)
        Dim dichos = Reiniciar(Function(d)
                                     If TypeOf d Is registro Then pruebaActiva.Add(CType(d, registro).Button3.Enabled) : d.Tag = Nothing
                                     Return False
                                 End Function)
        Assert.Equal({"Fin de periodo de prueba.", "registro", "registro"}, dichos)
        Assert.Equal({False, False}, pruebaActiva)
    End Sub

    <Fact>
    Public Sub RegistrarAbreElRegistroSinVersionDePrueba()
        Arrancar()
        Dim pruebaActiva As Boolean = True
        ' Registering from the menu shows registro once and never offers the trial there.
        Dim dichos = Dialogos(Sub() Pantallas().Form1.RegistrarVELTEVIKRetailToolStripMenuItem.PerformClick(),
                                Function(d)
                                    pruebaActiva = CType(d, registro).Button3.Enabled
                                    Return False
                                End Function)
        Assert.Equal({"registro"}, dichos)
        Assert.False(pruebaActiva)
    End Sub

    <Fact>
    Public Sub ActivarConUnCampoVacioOUnaSerieErroneaNoRegistra()
        Arrancar()
        Dim avisos As New List(Of String)
        Dialogos(Sub() Pantallas().Form1.RegistrarVELTEVIKRetailToolStripMenuItem.PerformClick(),
                 Function(d)
                     Dim r = CType(d, registro)
                     ' An empty name with a series the code rejects: the empty-field check comes
                     ' first, so only its message is seen.
                     r.registradoa.Text = "" : r.nserie.Text = "DCPR_NET-0-0-0-0"
                     avisos.AddRange(Dialogos(Sub() r.Button1.PerformClick()))
                     ' With the name filled, the same series reaches the series check, and neither
                     ' click saves registrado or N_serie.
                     r.registradoa.Text = "Tienda"
                     avisos.AddRange(Dialogos(Sub() r.Button1.PerformClick()))
                     Return False
                 End Function)
        Assert.Equal({"Por favor, rellene todos los campos.", "Numero de serie incorrecto."}, avisos)
        Assert.Equal("", Ajustes().registrado)
        Assert.Equal("", Ajustes().N_serie)
    End Sub

    <Fact>
    Public Sub SinCodigoDeAdministradorSePidenLosCodigosYCambiarCodigosLosReabre()
        Arrancar()
        ' With both codes empty, the start opens GroupBox3 to ask for them.
        Ajustes().Cod_admin = "" : Ajustes().Cod_usu = ""
        Reiniciar()
        Dim f = Pantallas().Form1
        Assert.True(f.GroupBox3.Visible)
        f.pwa1.Text = "jefe" : f.pwa2.Text = "jefe" : f.pwu1.Text = "caja" : f.pwu2.Text = "caja"
        ' Matching pairs are saved to Cod_admin and Cod_usu, and GroupBox3 closes.
        Assert.Equal({"Memorizado"}, Dialogos(Sub() f.Button4.PerformClick()))
        Assert.Equal({"jefe", "caja"}, {Ajustes().Cod_admin, Ajustes().Cod_usu})
        Assert.False(f.GroupBox3.Visible)
        ' Logs in with the new administrator code, so the menu that reopens GroupBox3 can be used;
        ' the box then shows the saved codes again.
        f.pass_usu_Ad.Text = "jefe"
        f.Button3.PerformClick()
        f.CambiarCodigosToolStripMenuItem.PerformClick()
        Assert.True(f.GroupBox3.Visible)
        Assert.Equal({"jefe", "caja"}, {f.pwa1.Text, f.pwu1.Text})
    End Sub

    <Fact>
    Public Sub CodigosQueNoCoincidenNoSeGuardan()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        f.CambiarCodigosToolStripMenuItem.PerformClick()
        ' The administrator pair differs, so nothing is saved: the codes stay adm and usu, and
        ' GroupBox3 stays open.
        f.pwa1.Text = "jefe" : f.pwa2.Text = "jefa"
        Assert.Equal({"Los passwords no coinciden"}, Dialogos(Sub() f.Button4.PerformClick()))
        Assert.Equal({"adm", "usu"}, {Ajustes().Cod_admin, Ajustes().Cod_usu})
        Assert.True(f.GroupBox3.Visible)
    End Sub

    <Fact>
    Public Sub CadaPapelEntraConSuCodigoYCambiarDeUsuarioBloquea()
        Arrancar()
        Dim f = Pantallas().Form1
        ' Before any login, the whole menu is disabled.
        Assert.False(f.MenuStrip1.Enabled)
        ' Rb2 is the user role: the menu opens, but the database and user listing entries stay
        ' off.
        f.Rb2.Checked = True : f.pass_usu_Ad.Text = "usu"
        f.Button3.PerformClick()
        Assert.Equal({True, False, False}, {f.MenuStrip1.Enabled, f.BaseDeDatosToolStripMenuItem.Enabled, f.ListadoDeUSUARIOSToolStripMenuItem.Enabled})
        Assert.Equal("Sistema de Usuario", f.est_Sis.Text)
        ' Button5 locks the system again, disabling the menu.
        f.Button5.PerformClick()
        Assert.False(f.MenuStrip1.Enabled)
        Assert.Equal("Sistema Bloqueado", f.est_Sis.Text)
        ArranqueTests.EntrarComoAdministrador()
        Assert.Equal({True, True, True}, {f.MenuStrip1.Enabled, f.BaseDeDatosToolStripMenuItem.Enabled, f.ListadoDeUSUARIOSToolStripMenuItem.Enabled})
        Assert.Equal("Sistema de Administrador", f.est_Sis.Text)
    End Sub

    <Fact>
    Public Sub UnCodigoErroneoNoEntraEnNingunPapel()
        Arrancar()
        Dim f = Pantallas().Form1
        ' Each code is accepted only for its own role: the user code under Rb1 and the
        ' administrator code under Rb2 are both refused.
        f.Rb1.Checked = True : f.pass_usu_Ad.Text = "usu"
        Assert.Equal({"Codigo de Adminstrador erroneo"}, Dialogos(Sub() f.Button3.PerformClick()))
        f.Rb2.Checked = True : f.pass_usu_Ad.Text = "adm"
        Assert.Equal({"Codigo de Usuario erroneo"}, Dialogos(Sub() f.Button3.PerformClick()))
        Assert.False(f.MenuStrip1.Enabled)
    End Sub

    <Fact>
    Public Sub ElIdiomaCambiaLasPantallasYSeGuardaParaElProximoArranque()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        ' English relabels Form1 and also acercade, which is not open, and stores Idioma as "1".
        f.InglesToolStripMenuItem.PerformClick()
        Assert.Equal({"Files", "Close"}, {f.ArchivoToolStripMenuItem.Text, Pantallas().acercade.Button1.Text})
        Assert.Equal("1", Ajustes().Idioma)
        ' After a restart, the trial message, the check marks and checkbd come up in English from
        ' the stored setting; the trial here is on its day 0.
        Assert.Equal({"You are in the 0th day of the 30 test", "inicio"}, Reiniciar())
        f = Pantallas().Form1
        Assert.True(f.InglesToolStripMenuItem.Checked)
        Assert.False(f.EspañolToolStripMenuItem.Checked)
        Assert.Equal("Database version 1.1 - Ok", f.checkbd.Text)
        ArranqueTests.EntrarComoAdministrador()
        ' Switching back to Spanish restores the labels and stores Idioma "0".
        f.EspañolToolStripMenuItem.PerformClick()
        Assert.Equal({"Archivo", "Cerrar"}, {f.ArchivoToolStripMenuItem.Text, Pantallas().acercade.Button1.Text})
        Assert.True(f.EspañolToolStripMenuItem.Checked)
        Assert.Equal("0", Ajustes().Idioma)
    End Sub

    ' Asociar with the given connection code and server suffix, and user jalsania.
    Private Shared Function Asociar(codigo As String, Optional servidor As String = "") As List(Of String)
        Dim avisos As New List(Of String)
        Dialogos(Sub() Pantallas().Form1.AsociarABaseDeDatosNETToolStripMenuItem.PerformClick(),
                 Function(d)
                     Dim a = CType(d, asociar)
                     ' Fills the server suffix, code and user before Button1, and keeps only the
                     ' messages of that click.
                     a.servidor.Text = servidor : a.codigo.Text = codigo : a.usuario.Text = "jalsania"
                     avisos = Dialogos(Sub() a.Button1.PerformClick())
                     d.Tag = Nothing
                     Return False
                 End Function)
        Return avisos
    End Function

    <Fact>
    Public Sub AsociarConElCodigoDeLaBaseGuardaServidorCodigoYUsuario()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        ' Values unlike the expected ones, so each of the three is seen to be overwritten.
        Ajustes().pass = "" : Ajustes().server = "viejo" : Ajustes().id_usu = ""
        ' The right code with an empty suffix succeeds and saves pass, server and id_usu together.
        Assert.Equal({"Conexion Correcta, se recomienda reiniciar VELTEVIK Retail .NET"}, Asociar(Programa.Codigo))
        Assert.Equal({Programa.Codigo, "", "jalsania"}, {Ajustes().pass, Ajustes().server, Ajustes().id_usu})
    End Sub

    <Fact>
    Public Sub AsociarConOtroCodigoOAUnServidorSinTablasAvisaYNoGuardaNada()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Ajustes().pass = "antes"
        ' A wrong code is refused before anything is saved.
        Assert.Equal({"Codigo de Conexion con la Base de Datos .NET erroneo"}, Asociar("otro"))
        Assert.Equal("antes", Ajustes().pass)
        ' The right code with suffix "#2" fails on the tables and reports an error, and still
        ' nothing is saved.
        Assert.StartsWith("Error ", Assert.Single(Asociar(Programa.Codigo, "#2")))
        Assert.Equal({"antes", ""}, {Ajustes().pass, Ajustes().server})
    End Sub

    <Fact>
    Public Sub ActualizarBaseDeHuellasCargaElArchivoDeHuellas()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        Try
            ' Two tab-separated lines in the file the menu loads give a count of 2; the file is
            ' removed afterwards so other tests don't load it.
            File.WriteAllLines("c:\infoDCPR_NET\dcprhubc.fdb", {"1" & vbTab & "pulgar", "2" & vbTab & "indice"})
            f.ActualizarBaseDatosDeHuellasToolStripMenuItem.PerformClick()
            Assert.Equal("Huellas en la base de datos: 2", f.ToolStripStatusLabel1.Text)
        Finally
            File.Delete("c:\infoDCPR_NET\dcprhubc.fdb")
        End Try
    End Sub

    <Fact>
    Public Sub EliminarConUnCodigoErroneoNoBorraNada()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim dichos = Dialogos(Sub() Pantallas().Form1.ElimiarBaseDeDatosToolStripMenuItem.PerformClick(),
                                Function(d)
                                    ' Types into the first text box of the dialog and accepts it
                                    ' with OK.
                                    For Each caja In d.Controls
                                        If TypeOf caja Is TextBox Then
                                            caja.Text = "equivocado"
                                            d.DialogResult = DialogResult.OK
                                            Return True
                                        End If
                                    Next
                                    Return False
                                End Function)
        Assert.Equal("Identificacion Erronea", dichos(dichos.Count - 1))
        ' SHOW TABLES LIKE returns one row per matching table, so 1 means configuracion is still
        ' there.
        Assert.Equal(1, Sql("SHOW TABLES LIKE 'configuracion'").Rows.Count)
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraLasVersionesYCerrarLoCierra()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim vistos As New List(Of String)
        Dim dichos = Dialogos(Sub() Pantallas().Form1.AcercaDeVELTEVIKRetailToolStripMenuItem1.PerformClick(),
                                Function(d)
                                    Dim a = CType(d, acercade)
                                    ' Program version 1.04 and database version 1.1 are shown,
                                    ' with Label7 and nserie empty.
                                    vistos.AddRange({a.version.Text, a.versiondb.Text, a.Label7.Text, a.nserie.Text})
                                    a.Button1.PerformClick()
                                    Return True
                                End Function)
        Assert.Equal({"acercade"}, dichos)
        Assert.Equal({"1.04", "1.1", "", ""}, vistos)
        Assert.False(Pantallas().acercade.Visible)
    End Sub

    <Fact>
    Public Sub AyudaAbreElArchivoDeAyudaEnElVisor()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        Dim visor = Path.Combine(Path.GetTempPath(), "visor-ayuda.sh")
        Dim abierto = visor & ".txt"
        File.Delete(abierto)
        ' A script that writes its first argument to a file, so the path handed to the help viewer
        ' can be read back.
        File.WriteAllText(visor, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & abierto & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & visor).WaitForExit()
        ' The help opener runs whatever MONO_HELP_VIEWER names; the variable is cleared in Finally
        ' so later tests use the default.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", visor)
        Try
            f.AyudaToolStripMenuItem.PerformClick()
            ' Polls for up to 10 seconds, then waits 200 ms more so the script has finished
            ' writing before the file is read.
            Dim hasta = Now.AddSeconds(10)
            While Not File.Exists(abierto) AndAlso Now < hasta
                Threading.Thread.Sleep(100)
            End While
            Threading.Thread.Sleep(200)
            Assert.Equal(Path.Combine(f.AppPath, "Resources", "Ayuda VELTEVIK Retail.chm"), File.ReadAllText(abierto))
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub MinimizarOcultaYElMenuDelIconoRestauraFichaYAbreIncidencias()
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        ' Minimize hides the window; each Restaurar click then toggles it: shown, hidden, shown.
        f.MinimizarToolStripMenuItem.PerformClick()
        Assert.False(f.Visible)
        f.RestaurarVELTEVIKRetailToolStripMenuItem.PerformClick()
        Assert.True(f.Visible)
        f.RestaurarVELTEVIKRetailToolStripMenuItem.PerformClick()
        Assert.False(f.Visible)
        f.RestaurarVELTEVIKRetailToolStripMenuItem.PerformClick()
        ' A finger that no enrolled id matches: the clocking shows "----" and "Desconocido".
        NBioBSPCOMLib.Lector.PresentarDedo("nadie")
        f.MarcarFichajeToolStripMenuItem.PerformClick()
        Assert.Equal({"----", "Desconocido"}, {f.textcompro.Text, f.textcompro2.Text})
        Assert.Equal({"listinci"}, Dialogos(Sub() f.MarcarIncidenciaToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub ElTemporizadorVuelveAConectarPorSiSolo()
        Arrancar()
        Dim f = Pantallas().Form1
        Dim antes = f.DBCon
        ' Closing the connection makes Timer1 connect again with a new DBCon object.
        antes.Close()
        ' 100 ms so the tick comes quickly; the loop pumps messages for up to 10 seconds until
        ' DBCon is replaced.
        f.Timer1.Interval = 100
        Dim dichos = Dialogos(Sub()
                                    Dim hasta = Now.AddSeconds(10)
                                    While f.DBCon Is antes AndAlso Now < hasta
                                        Application.DoEvents()
                                        Threading.Thread.Sleep(20)
                                    End While
                                End Sub)
        ' Stopped so the timer does not keep running into later tests.
        f.Timer1.Enabled = False
        Assert.NotSame(antes, f.DBCon)
        ' The reconnect raises no dialog and sets the connected status text.
        Assert.Empty(dichos)
        Assert.Equal(" Conectado con la Base de Datos .NET", f.ToolStripStatusLabel2.Text)
    End Sub
End Class
