' Clocking in and out, incidents and the reports, on users enrolled and given today's schedule
' through the program's own screens (Nuevo Horario, Nuevo Usuario). Schedules are set minutes
' around now, so a run in the few minutes around midnight gives other results.
Public Class FichajesTests

    ''' <summary>
    ''' Deleted at the start of each Preparar, so no test finds this file left over from an earlier
    ''' one.
    ''' </summary>
    Private Shared ReadOnly Huellas As String = Path.Combine(Path.GetTempPath(), "c:\infoDCPR_NET\dcprhubc.fdb")

    ' The time of day minutes from now, as typed in Nuevo Horario.
    Private Shared Function Hora(minutos As Integer) As String
        ' HH gives a 24-hour time. Minutes added across midnight wrap to early morning, which is
        ' why runs near midnight give other results.
        Return Now.AddMinutes(minutos).ToString("HH:mm:ss")
    End Function

    Private Shared Function Turnos() As String()
        ' Example at 10:00:00: entry 09:58:00, exit 10:03:00, second entry 10:04:00, second exit
        ' 10:05:00. Now falls inside the first shift, so a clock-in now is two minutes late and a
        ' clock-out now is three minutes early.
        Return {Hora(-2), Hora(3), Hora(4), Hora(5)}
    End Function

    ' Started and logged in as admin; for each set of today's shifts (first entry, first exit,
    ' second entry, second exit) a schedule and a user on it, "Usuario<n>" with the finger
    ' "dedo<n>"; Nothing gives a user with no schedule.
    Private Shared Function Preparar(ParamArray horarios As String()()) As Form1
        File.Delete(Huellas)
        Arrancar()
        ArranqueTests.EntrarComoAdministrador()
        Dim f = Pantallas().Form1
        ' Weekday counting from Monday gives 1 for Monday through 7 for Sunday. Subtracting 1
        ' yields the 0 to 6 suffix of Nhorario's day fields, e.g. Wednesday gives 2 and the field
        ' hentr1_2.
        Dim dia = Weekday(Now, FirstDayOfWeek.Monday) - 1
        ' creados counts the schedules made so far, so it is the horarioALTA index of the schedule
        ' just made for this user. Nothing entries are skipped: Preparar(Turnos(), Nothing) gives
        ' user 1 index 1 and user 2 index 0.
        Dim creados = 0
        For n = 1 To horarios.Length
            Dim t = horarios(n - 1)
            If t IsNot Nothing Then
                creados += 1
                Abrir(Of Nhorario)(Sub() f.NuevoHorarioToolStripMenuItem.PerformClick(),
                                   Sub(h)
                                       Dim campos = {"hentr1_", "hsal1_", "hentr2_", "hsal2_"}
                                       For i = 0 To 3
                                           ' Only today's four fields are filled. Controls.Find
                                           ' searches nested containers and the first match is
                                           ' taken.
                                           h.Controls.Find(campos(i) & dia, True)(0).Text = t(i)
                                       Next
                                       h.Button1.PerformClick()
                                   End Sub)
            End If
            ' A user with no schedule gets index 0 of horarioALTA.
            Dim usuario = n, horario = If(t Is Nothing, 0, creados)
            Abrir(Of altausuario)(Sub() f.AltaDeUsuarioToolStripMenuItem.PerformClick(),
                                  Sub(a)
                                      a.nombrealta.Text = "Usuario" & usuario
                                      a.horarioALTA.SelectedIndex = horario
                                      ' The finger goes on the reader before the clicks, so the
                                      ' enrolment read takes "dedo<n>". Fichar later presents the
                                      ' same name to find this user.
                                      NBioBSPCOMLib.Lector.PresentarDedo("dedo" & usuario)
                                      a.Button1.PerformClick()
                                      a.Button2.PerformClick()
                                  End Sub)
        Next
        Return f
    End Function

    ' Opens a screen of the program with abrirla (its menu item or button) and runs hacer on it
    ' while it is open; returns what the dialogs raised meanwhile said.
    Private Shared Function Abrir(Of T As Form)(abrirla As Action, hacer As Action(Of T)) As List(Of String)
        Dim dichos As New List(Of String)
        Dim fallo As Exception = Nothing
        Dim pantalla As Form = Nothing
        ' Dialogos runs abrirla, and its timer hands each modal form to this function. Forms of
        ' any other type return False and are closed unread.
        Dialogos(abrirla, Function(d)
                              If Not TypeOf d Is T Then Return False
                              pantalla = d
                              Try
                                  ' hacer runs inside the timer tick while the screen is still
                                  ' open. The nested Dialogos closes the dialogs its clicks raise,
                                  ' and their messages are what Abrir returns.
                                  dichos.AddRange(Dialogos(Sub() hacer(DirectCast(d, T))))
                              Catch ex As Exception
                                  ' An exception from hacer, such as a failed assertion, is held
                                  ' instead of leaving the tick handler. It is rethrown once the
                                  ' screen is closed and the timer stopped, so it fails the test.
                                  fallo = ex
                              End Try
                              ' Returning False makes Dialogos close the screen once hacer has
                              ' finished.
                              Return False
                          End Function)
        Assert.True(pantalla IsNot Nothing, GetType(T).Name & " no se abrió")
        ' Default instances are reused, so the same form could open again in a later Abrir.
        ' Dialogos skips forms tagged "visto", so clearing the tag lets that later call see the
        ' form.
        pantalla.Tag = Nothing
        If fallo IsNot Nothing Then Throw fallo
        Return dichos
    End Function

    ' The finger presented to the reader, then the click that reads it.
    Private Shared Sub Fichar(dedo As String, boton As Action)
        NBioBSPCOMLib.Lector.PresentarDedo(dedo)
        ' Dialogos closes any dialog the clocking raises, and their messages are discarded here.
        Dialogos(boton)
    End Sub

    ' An incident of the type at that place of Registrar Incidencia, with the finger dedo.
    Private Shared Sub Incidencia(abrirla As Action, tipo As Integer, dedo As String)
        Abrir(Of listinci)(abrirla, Sub(l)
                                        ' The index matches the type number: item 3 reads "3 -
                                        ' ...", and the list has 10 items for the 9 types.
                                        l.linci.SelectedIndex = tipo
                                        NBioBSPCOMLib.Lector.PresentarDedo(dedo)
                                        l.Button1.PerformClick()
                                    End Sub)
    End Sub

    ' The rows of a report grid, each as the export writes it.
    Private Shared Function Filas(g As DataGridView) As List(Of String)
        Dim lista As New List(Of String)
        For Each r As DataGridViewRow In g.Rows
            Dim v As New List(Of String)
            For Each c As DataGridViewCell In r.Cells
                v.Add(CStr(c.Value))
            Next
            ' Cells are joined with ";" as the export does, so a row compares directly with a line
            ' of the exported file. String.Join writes a Nothing cell as an empty field.
            lista.Add(String.Join(";", v))
        Next
        Return lista
    End Function

    Private Shared Function Columna(consulta As String) As List(Of String)
        Dim lista As New List(Of String)
        For Each r As DataRow In Sql(consulta).Rows
            ' Convert.ToString turns DBNull into an empty string, and numbers and dates into text
            ' of the current culture.
            lista.Add(Convert.ToString(r(0)))
        Next
        Return lista
    End Function

    Private Shared Function Elementos(l As ListBox) As List(Of String)
        Dim lista As New List(Of String)
        For Each o In l.Items
            lista.Add(CStr(o))
        Next
        Return lista
    End Function

    ' valor (H:mm:ss) is the time from desde to hasta, to the second.
    Private Shared Sub Diferencia(desde As Object, hasta As Object, valor As Object)
        ' Example: desde 09:58:00 and hasta 10:00:07 give 127 seconds, so a valor of 0:02:07
        ' passes. The one-second margin covers the fractions that the HH:mm:ss strings drop.
        Dim esperado = (TimeSpan.Parse(CStr(hasta)) - TimeSpan.Parse(CStr(desde))).TotalSeconds
        Assert.InRange(TimeSpan.Parse(CStr(valor)).TotalSeconds, esperado - 1, esperado + 1)
    End Sub

    <Fact>
    Public Sub FicharAnotaEntradaYSalidaDesdeMenuBotonYBandeja()
        Dim f = Preparar(Turnos())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        ' DF becomes "d" after an entry and "f" after an exit. The three routes (menu, Form1
        ' button, tray menu) alternate Entrada and Salida alike.
        Assert.StartsWith("Ultimo registro Entrada Usuario1 a las ", f.ToolStripStatusLabel1.Text)
        Assert.Equal({"d"}, Columna("SELECT DF FROM USUARIOS"))
        Fichar("dedo1", Sub() f.Button1.PerformClick())
        Assert.StartsWith("Ultimo registro Salida Usuario1 a las ", f.ToolStripStatusLabel1.Text)
        Assert.Equal({"f"}, Columna("SELECT DF FROM USUARIOS"))
        Fichar("dedo1", Sub() f.MarcarFichajeToolStripMenuItem.PerformClick())
        Assert.Equal({"Entrada", "Salida", "Entrada"}, Columna("SELECT ES FROM FICHAJES ORDER BY id"))
        Dim hoy = Today.ToString("yyyy-MM-dd")
        ' DISTINCT over code, name and date leaves one row, so all three clockings are user 1's on
        ' today's date.
        Assert.Equal({"1 Usuario1 " & hoy}, Columna("SELECT DISTINCT CONCAT_WS(' ', codusuario, usuario, fecha) FROM FICHAJES"))
    End Sub

    <Fact>
    Public Sub EntradaTardeEsRetrasoTempranaEsAnticipoYSalidaAntesDeLaPrimeraEsRetraso()
        ' The tarde first entry was 2 minutes ago, so clocking now is late. The temprano first
        ' entry is 2 minutes ahead, so clocking now is early.
        Dim tarde = Turnos(), temprano = {Hora(2), Hora(3), Hora(4), Hora(5)}
        Dim f = Preparar(tarde, temprano)
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo2", Sub() f.FicharToolStripMenuItem.PerformClick())
        Dim r = Sql("SELECT hora, retraso, anticipo FROM FICHAJES ORDER BY id").Rows
        ' Row 0 is user 1's late entry: retraso is about two minutes, from the scheduled entry to
        ' the clock time.
        Diferencia(tarde(0), r(0)("hora"), r(0)("retraso"))
        Assert.Equal("0:00:00", r(0)("anticipo"))
        ' Row 1 is an exit three minutes before the scheduled first exit. Leaving early counts as
        ' retraso, not anticipo.
        Diferencia(r(1)("hora"), tarde(1), r(1)("retraso"))
        Assert.Equal("0:00:00", r(1)("anticipo"))
        Assert.Equal("0:00:00", r(2)("retraso"))
        ' Row 2 is user 2's entry two minutes before schedule, so the gap is recorded as anticipo.
        Diferencia(r(2)("hora"), temprano(0), r(2)("anticipo"))
    End Sub

    <Fact>
    Public Sub UnaEntradaTrasElSegundoTurnoNoArrastraElRetrasoDelFichajeAnterior()
        ' All four of user 2's times are past, so the entry falls after the second shift has
        ' ended.
        Dim f = Preparar(Turnos(), {Hora(-10), Hora(-8), Hora(-6), Hora(-4)})
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo2", Sub() f.FicharToolStripMenuItem.PerformClick())
        ' Row 2 shows zeros even though row 1, user 1's entry, was late, so nothing carries over
        ' between clockings.
        Assert.Equal({"0:00:00 0:00:00"}, Columna("SELECT CONCAT(retraso, ' ', anticipo) FROM FICHAJES WHERE id = 2"))
    End Sub

    ' A month-first culture whose week starts on Sunday still reads today's schedule.
    <Fact>
    Public Sub FicharConOtraConfiguracionRegionalTomaElHorarioDeHoy()
        Dim f = Preparar(Turnos())
        Dim antes = Threading.Thread.CurrentThread.CurrentCulture
        ' en-US reads dates month-first and starts the week on Sunday. The Finally restores the
        ' culture, so later tests run on the original one.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = antes
        End Try
        Assert.Equal({"Entrada"}, Columna("SELECT ES FROM FICHAJES"))
    End Sub

    <Fact>
    Public Sub EnElSegundoTurnoCuentanSuEntradaYSuSalida()
        ' Both first-shift times are past, the second entry was 2 minutes ago and the second exit
        ' is 3 minutes ahead, so now falls in the second shift.
        Dim t = {Hora(-4), Hora(-3), Hora(-2), Hora(3)}
        Dim f = Preparar(t)
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Dim r = Sql("SELECT hora, retraso, anticipo FROM FICHAJES ORDER BY id").Rows
        ' The entry is measured against t(2), the second shift's entry, not the first.
        Diferencia(t(2), r(0)("hora"), r(0)("retraso"))
        Diferencia(r(1)("hora"), t(3), r(1)("retraso"))
        Assert.Equal({"0:00:00"}, Columna("SELECT DISTINCT anticipo FROM FICHAJES"))
    End Sub

    <Fact>
    Public Sub HuellaDesconocidaYUsuarioSinHorarioNoAnotanFichaje()
        ' Nothing makes user 2 a user with no schedule.
        Dim f = Preparar(Turnos(), Nothing)
        ' No enrolled user matches the finger "nadie". Form1 then shows "----" and "Desconocido",
        ' and no user's DF changes.
        Fichar("nadie", Sub() f.FicharToolStripMenuItem.PerformClick())
        Assert.Equal("----", f.textcompro.Text)
        Assert.Equal("Desconocido", f.textcompro2.Text)
        Assert.Equal({"f", "f"}, Columna("SELECT DF FROM USUARIOS ORDER BY id"))
        ' With no schedule row the day's times are empty and the comparison with them fails.
        Assert.Throws(Of InvalidCastException)(Sub() Fichar("dedo2", Sub() f.FicharToolStripMenuItem.PerformClick()))
        ' Neither attempt left a row in FICHAJES.
        Assert.Empty(Columna("SELECT id FROM FICHAJES"))
    End Sub

    <Fact>
    Public Sub ComprobacionMuestraAlUsuarioSinAnotarNada()
        Dim f = Preparar(Turnos())
        ' Comprobación reads the finger and shows the user's code and name in GroupBox1. The ok
        ' button hides it again.
        Fichar("dedo1", Sub() f.ComprobacionDeHuellasToolStripMenuItem.PerformClick())
        Assert.True(f.GroupBox1.Visible)
        Assert.Equal("1", f.textcompro.Text)
        Assert.Equal("Usuario1", f.textcompro2.Text)
        f.ok.PerformClick()
        Assert.False(f.GroupBox1.Visible)
        Assert.Empty(Columna("SELECT id FROM FICHAJES"))
        Assert.Equal({"f"}, Columna("SELECT DF FROM USUARIOS"))
    End Sub

    <Fact>
    Public Sub RegistrarIncidenciaAbreUnaDelTipoElegido()
        Dim f = Preparar(Turnos())
        Incidencia(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(), 2, "dedo1")
        ' The number in the status line is the chosen type, index 2.
        Assert.StartsWith("Ultima incidencia Nº 2 Estado Inicio Usuario1 a las ", f.ToolStripStatusLabel1.Text)
        ' A NULL hora_final marks the incident as still open.
        Assert.Equal({"1 Usuario1 2 abierta"}, Columna("SELECT CONCAT_WS(' ', codusuario, usuario, incidencia, IFNULL(hora_final, 'abierta')) FROM INCIDENCIAS"))
    End Sub

    <Fact>
    Public Sub ElMismoTipoCierraLaAbiertaYTrasLaCerradaAbreOtra()
        Dim f = Preparar(Turnos())
        ' Form1's Button2 opens Registrar Incidencia just as the menu item does.
        Incidencia(Sub() f.Button2.PerformClick(), 4, "dedo1")
        Incidencia(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(), 4, "dedo1")
        ' The same type again by the same user while one is open ends that incident ("Estado Fin")
        ' rather than opening a second.
        Assert.StartsWith("Ultima incidencia Nº 4 Estado Fin Usuario1", f.ToolStripStatusLabel1.Text)
        Incidencia(Sub() f.MarcarIncidenciaToolStripMenuItem.PerformClick(), 4, "dedo1")
        ' The third registration opens a new incident, so in id order the rows read closed, then
        ' open.
        Assert.Equal({"cerrada", "abierta"}, Columna("SELECT IF(hora_final IS NULL, 'abierta', 'cerrada') FROM INCIDENCIAS ORDER BY id"))
    End Sub

    <Fact>
    Public Sub TiposDeIncidenciaSeGuardanYSeListan()
        Dim f = Preparar(Turnos())
        Abrir(Of tipoinici)(Sub() f.TiposDeIncidenciaToolStripMenuItem.PerformClick(),
                            Sub(t)
                                ' t9 still shows its seeded description, "Incidencia 9".
                                Assert.Equal("Incidencia 9", t.t9.Text)
                                t.t3.Text = "Medico"
                                t.Button1.PerformClick()
                            End Sub)
        Assert.Equal({"Medico"}, Columna("SELECT descripcion FROM TIPOS_INCIDENCIA WHERE id = 3"))
        Abrir(Of listinci)(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(),
                           Sub(l)
                               ' There are ten items for the nine types, and item 3 is type 3 with
                               ' its new description.
                               Assert.Equal(10, l.linci.Items.Count)
                               Assert.Equal("3 - Medico", l.linci.Items(3))
                           End Sub)
    End Sub

    <Fact>
    Public Sub ListadoDeFichajesBuscaYExportaLaTabla()
        Dim f = Preparar(Turnos(), Turnos())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo2", Sub() f.FicharToolStripMenuItem.PerformClick())
        Dim informe = "c:\Informes\Informe - "
        For Each a In Directory.GetFiles(".")
            If Path.GetFileName(a).StartsWith(informe) Then File.Delete(a)
        Next
        Dim vistas As List(Of String) = Nothing
        Abrir(Of listfich)(Sub() f.ListadoDeFichaesToolStripMenuItem.PerformClick(),
                           Sub(l)
                               l.MC1.SetDate(Today)
                               l.MC2.SetDate(Today)
                               l.Button1.PerformClick()
                               ' Before a user is chosen, the search shows both users' entries.
                               Assert.Equal(2, l.DataGrid4.RowCount)
                               ' Index 2 selects Usuario2.
                               l.USUARIOSlistados.SelectedIndex = 2
                               l.Button1.PerformClick()
                               vistas = Filas(l.DataGrid4)
                               ' Button2 writes the grid, as shown, to the report file.
                               l.Button2.PerformClick()
                           End Sub)
        Dim hora2 = Columna("SELECT hora FROM FICHAJES WHERE id = 2")(0)
        ' A row reads user;date;hour;ES, with the date in the current culture's short format and
        ' the hour as stored.
        Assert.Equal({"Usuario2;" & Today.ToShortDateString() & ";" & hora2 & ";Entrada"}, vistas)
        Dim csv = Array.Find(Directory.GetFiles("."), Function(a) Path.GetFileName(a).StartsWith(informe))
        Dim lineas = File.ReadAllLines(csv)
        File.Delete(csv)
        vistas.Insert(0, "usuario;fecha;hora;ES")
        ' The file holds a header line and then exactly the grid's rows.
        Assert.Equal(vistas, lineas)
    End Sub

    <Fact>
    Public Sub ElListadoIncluyeLosDiasDeSusLimites()
        Dim f = Preparar(Turnos())
        For i = 1 To 3
            Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Next
        ' The update moves row 1 to yesterday, keeps row 2 on today and moves row 3 to tomorrow.
        Sql("UPDATE FICHAJES SET fecha = fecha + INTERVAL (id - 2) DAY")
        Dim ids As New List(Of String)
        Abrir(Of listfich)(Sub() f.ListadoDeFichaesToolStripMenuItem.PerformClick(),
                           Sub(l)
                               ' The three ranges are today only, yesterday to today, and tomorrow
                               ' only. The expected ids show that both limit days are included.
                               For Each rango In {New Integer() {0, 0}, New Integer() {-1, 0}, New Integer() {1, 1}}
                                   l.MC1.SetDate(Today.AddDays(rango(0)))
                                   l.MC2.SetDate(Today.AddDays(rango(1)))
                                   l.Button1.PerformClick()
                                   For Each fila In Filas(l.DataGrid4)
                                       ' Only the first column of each row is kept, and "|"
                                       ' separates one search from the next.
                                       ids.Add(fila.Split(";"c)(0))
                                   Next
                                   ids.Add("|")
                               Next
                           End Sub)
        Assert.Equal({"2", "|", "1", "2", "|", "3", "|"}, ids)
    End Sub

    <Fact>
    Public Sub FichajesEmparejadosUnenEntradaYSalida()
        Dim f = Preparar(Turnos())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Dim horas = Columna("SELECT hora FROM FICHAJES ORDER BY id")
        ' Worked time is the exit hour minus the entry hour, formatted H:mm:ss through the Date
        ' ticks. Example: 10:03:00 - 09:58:00 gives 0:05:00.
        Dim trabajado = New Date((TimeSpan.Parse(horas(1)) - TimeSpan.Parse(horas(0))).Ticks).ToString("H:mm:ss")
        Abrir(Of fichemp)(Sub() f.ListadoDeFICHAJESEmparejadosToolStripMenuItem.PerformClick(),
                          Sub(p)
                              ' Index 1 selects Usuario1.
                              p.USUARIOSempa.SelectedIndex = 1
                              p.MC1.SetDate(Today)
                              p.MC2.SetDate(Today)
                              p.Button1.PerformClick()
                              ' The single paired row holds the entry and the exit hour side by
                              ' side, with the worked time last.
                              Assert.Equal({String.Join(";", "1", "1", "Usuario1", Today.ToShortDateString(), horas(0), horas(1), trabajado)}, Filas(p.DataGrid4))
                          End Sub)
    End Sub

    ' With user 2 gone, the third entry of each list is user 3.
    <Fact>
    Public Sub LosListadosTomanElCodigoDelUsuarioElegido()
        Dim f = Preparar(Turnos(), Turnos(), Turnos())
        ' With user 2 gone, index 2 of each user list now names Usuario3. Each report must search
        ' by that user's code, 3, not by the list position.
        Sql("DELETE FROM USUARIOS WHERE id = 2")
        Fichar("dedo3", Sub() f.FicharToolStripMenuItem.PerformClick())
        Fichar("dedo3", Sub() f.FicharToolStripMenuItem.PerformClick())
        Incidencia(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(), 2, "dedo3")
        Dim vistas As New List(Of String)
        Abrir(Of listfich)(Sub() f.ListadoDeFichaesToolStripMenuItem.PerformClick(),
                           Sub(l)
                               l.USUARIOSlistados.SelectedIndex = 2
                               l.MC1.SetDate(Today) : l.MC2.SetDate(Today)
                               l.Button1.PerformClick()
                               vistas.AddRange(Filas(l.DataGrid4))
                           End Sub)
        Abrir(Of fichemp)(Sub() f.ListadoDeFICHAJESEmparejadosToolStripMenuItem.PerformClick(),
                          Sub(p)
                              p.USUARIOSempa.SelectedIndex = 2
                              p.MC1.SetDate(Today) : p.MC2.SetDate(Today)
                              p.Button1.PerformClick()
                              vistas.AddRange(Filas(p.DataGrid4))
                          End Sub)
        Abrir(Of Listadoinci)(Sub() f.ListadoDeINCIDENCIASToolStripMenuItem.PerformClick(),
                              Sub(l)
                                  l.USUARIOSempa.SelectedIndex = 2
                                  l.MC1.SetDate(Today) : l.MC2.SetDate(Today)
                                  l.Button1.PerformClick()
                                  vistas.AddRange(Filas(l.DataGrid4))
                              End Sub)
        Assert.Equal(4, vistas.Count)
        ' Each row is compared only up to "Usuario3;". The paired and incident rows carry the user
        ' code 3 just before the name.
        Assert.Equal({"Usuario3;", "Usuario3;", "1;3;Usuario3;", "1;3;Usuario3;"},
                     vistas.ConvertAll(Function(v) v.Substring(0, v.IndexOf("Usuario3;") + 9)))
    End Sub

    <Fact>
    Public Sub FichajesEmparejadosMuestranSusTresTotales()
        Dim f = Preparar(Turnos())
        For i = 1 To 4
            Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Next
        ' ELT picks by row id, so the four clockings become 9:00, 13:30, 15:00 and 18:45, with
        ' delays 0:10 and 0:05 and early amounts 0:15 and 0:20.
        Sql("UPDATE FICHAJES SET hora = ELT(id, '9:00:00', '13:30:00', '15:00:00', '18:45:00'), " &
            "retraso = ELT(id, '0:10:00', '0:00:00', '0:05:00', '0:00:00'), anticipo = ELT(id, '0:00:00', '0:15:00', '0:00:00', '0:20:00')")
        Abrir(Of fichemp)(Sub() f.ListadoDeFICHAJESEmparejadosToolStripMenuItem.PerformClick(),
                          Sub(p)
                              p.USUARIOSempa.SelectedIndex = 1
                              p.MC1.SetDate(Today)
                              p.MC2.SetDate(Today)
                              p.Button1.PerformClick()
                              Dim trabajadas As New List(Of String)
                              For Each fila In Filas(p.DataGrid4)
                                  trabajadas.Add(fila.Substring(fila.LastIndexOf(";") + 1))
                              Next
                              ' The pairs give 13:30 - 9:00 = 4:30 and 18:45 - 15:00 = 3:45, which
                              ' together make the 8:15 total.
                              Assert.Equal({"4:30:00", "3:45:00"}, trabajadas)
                              Assert.Equal("Total Horas Trabajadas: 8:15:00", p.thoras.Text)
                              ' The retraso values sum to 0:10 + 0:05 = 0:15, and the anticipo
                              ' values to 0:15 + 0:20 = 0:35.
                              Assert.Equal("Total Horas perdidas del horario: 0:15:00", p.tretraso.Text)
                              Assert.Equal("Total Horas Añadidas al Horario: 0:35:00", p.tanticipo.Text)
                          End Sub)
    End Sub

    <Fact>
    Public Sub ListadoDeIncidenciasDaSusHorasYElTotal()
        Dim f = Preparar(Turnos())
        Incidencia(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(), 2, "dedo1")
        Incidencia(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(), 2, "dedo1")
        ' The two registrations of type 2 open one incident and close it, so there is a single
        ' row. Fixed hours make its duration 1:30.
        Sql("UPDATE INCIDENCIAS SET hora_inicio = '10:00:00', hora_final = '11:30:00'")
        Abrir(Of Listadoinci)(Sub() f.ListadoDeINCIDENCIASToolStripMenuItem.PerformClick(),
                              Sub(l)
                                  l.USUARIOSempa.SelectedIndex = 1
                                  l.MC1.SetDate(Today)
                                  l.MC2.SetDate(Today)
                                  l.Button1.PerformClick()
                                  Assert.Equal({"1;1;Usuario1;" & Today.ToShortDateString() & ";2;10:00:00;11:30:00;1:30:00"}, Filas(l.DataGrid4))
                                  Assert.Equal("Total Horas en INCIDENCIAS: 1:30:00", l.thoras.Text)
                              End Sub)
    End Sub

    <Fact>
    Public Sub EmpleadosTrabajandoYEnIncidenciaSeActualizan()
        Dim f = Preparar(Turnos(), Turnos())
        Fichar("dedo1", Sub() f.FicharToolStripMenuItem.PerformClick())
        Abrir(Of empleact)(Sub() f.EmpleadosTrabajandoActualmenteToolStripMenuItem.PerformClick(),
                           Sub(e)
                               ' After user 1's entry, ListBox1 lists those working and ListBox2
                               ' the rest, and each count is 1.
                               Assert.Equal({"Usuario1"}, Elementos(e.ListBox1))
                               Assert.Equal({"Usuario2"}, Elementos(e.ListBox2))
                               Assert.Equal({"1", "1"}, {e.emplet.Text, e.emplea.Text})
                               ' DF is changed directly in the database, and Button1 rereads it,
                               ' so both users now appear as working.
                               Sql("UPDATE USUARIOS SET DF = 'd'")
                               e.Button1.PerformClick()
                               Assert.Equal({"Usuario1", "Usuario2"}, Elementos(e.ListBox1))
                               Assert.Equal({"2", "0"}, {e.emplet.Text, e.emplea.Text})
                           End Sub)
        Incidencia(Sub() f.RegistrarIncidenciaToolStripMenuItem.PerformClick(), 5, "dedo2")
        Abrir(Of empleinci)(Sub() f.EmpleadosEnIncidenciaAcToolStripMenuItem.PerformClick(),
                            Sub(e)
                                ' Each line is the name and the open incident's type, separated by
                                ' a tab.
                                Assert.Equal({"Usuario2" & vbTab & "5"}, Elementos(e.ListBox1))
                                ' Setting hora_final closes the incident, so after the refresh the
                                ' list is empty.
                                Sql("UPDATE INCIDENCIAS SET hora_final = '12:00:00'")
                                e.Button1.PerformClick()
                                Assert.Empty(e.ListBox1.Items)
                            End Sub)
    End Sub
End Class
