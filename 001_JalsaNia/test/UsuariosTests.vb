' Users, departments, sections and schedules, each job from its menu, read back from MariaDB.
Public Class UsuariosTests

    ' Started and logged in as administrator; datos is SQL run first (departments, sections...).
    Private Shared Function Preparar(Optional datos As String = Nothing) As JalsaNia.Form1
        Arrancar()
        ' Without datos no SQL runs, so a test that passes nothing starts from what Arrancar
        ' leaves and adds its rows through the screens; when given, the SQL always runs before the
        ' administrator logs in.
        If datos IsNot Nothing Then Sql(datos)
        ArranqueTests.EntrarComoAdministrador()
        Return Pantallas().Form1
    End Function

    ''' <summary>
    ''' The tests count on these rows taking ids in the order written: Ventas 1 and Almacen 2; Caja
    ''' 1 (Ventas), Recepcion 2 and Muelle 3 (both Almacen); schedules 1 and 2. Most numbers
    ''' asserted below are these ids.
    ''' </summary>
    Private Const Datos As String = "INSERT INTO DEPARTAMENTOS (descripcion) VALUES ('Ventas'), ('Almacen');" &
        "INSERT INTO SECCIONES (ndepartamento, seccion) VALUES (1, 'Caja'), (2, 'Recepcion'), (2, 'Muelle');" &
        "INSERT INTO HORARIOS (lhe1) VALUES ('08:00'), ('09:00');"

    ' Each row's columns joined by "|", rows by ";".
    Private Shared Function Filas(consulta As String) As String
        Dim t As New List(Of String)
        ' Every column is joined, and a DBNull column reads as empty text; two rows (1, Ventas)
        ' and (2, Almacen) read "1|Ventas;2|Almacen".
        For Each r As DataRow In Sql(consulta).Rows
            t.Add(String.Join("|", r.ItemArray))
        Next
        Return String.Join(";", t)
    End Function

    Private Shared Function Textos(lista As ComboBox) As List(Of String)
        Dim t As New List(Of String)
        ' Items come in list order, placeholder entries such as "Escoja Seccion" included, each by
        ' its ToString.
        For Each o In lista.Items
            t.Add(o.ToString())
        Next
        Return t
    End Function

    ' A click on a grid's row, as the person choosing it.
    Private Shared Sub Elegir(grid As DataGridView, fila As Integer)
        ' OnCellClick is protected, so it is reached by reflection; it runs the grid's CellClick
        ' handlers for column 0 of row fila.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(0, fila)})
    End Sub

    ' Nuevo Horario: the four times of every day, the days of laborables checked, then Guardar.
    Private Shared Function NuevoHorario(f As JalsaNia.Form1, ParamArray laborables() As Integer) As String
        Dim numero As String = Nothing
        ' The number is read before anything is typed or saved, so it is the code the new schedule
        ' takes; the first schedule gives "1".
        Dialogos(Sub() f.NuevoHorarioToolStripMenuItem.PerformClick(), Function(d)
                     Dim h = CType(d, JalsaNia.Nhorario)
                     numero = h.Numnhorario.Text
                     For dia = 0 To 6
                         For Each c In {"hentr1_", "hsal1_", "hentr2_", "hsal2_"}
                             ' Each time box gets its own name as text, e.g. hentr1_3 holds
                             ' "hentr1_3", so each stored column shows which box filled it. Find
                             ' searches nested containers, and (0) throws IndexOutOfRangeException
                             ' if no control has that name.
                             h.Controls.Find(c & dia, True)(0).Text = c & dia
                         Next
                         ' A day is checked only if it is in laborables; NuevoHorario(f, 0) checks
                         ' day 0 alone.
                         CType(h.Controls.Find("labo_" & dia, True)(0), CheckBox).Checked = Array.IndexOf(laborables, dia) >= 0
                     Next
                     h.Button1.PerformClick()
                     Return True
                 End Function)
        Return numero
    End Function

    <Fact>
    Public Sub AltaGuardaElUsuarioConLoElegidoYSuHuellaLoIdentifica()
        Dim f = Preparar(Datos)
        ' Removed before the screen opens so no file left by an earlier run is there.
        File.Delete("c:\infoDCPR_NET\dcprhubc.fdb")
        Dim codigo As String = Nothing, fecha As String = Nothing, secciones As List(Of String) = Nothing, sinHuella, conHuella As Boolean
        Dialogos(Sub() f.AltaDeUsuarioToolStripMenuItem.PerformClick(), Function(d)
                     Dim a = CType(d, JalsaNia.altausuario)
                     codigo = a.codalta.Text : fecha = a.faltaalta.Text
                     a.nombrealta.Text = "Ana"
                     ' Index 0 is the placeholder, so 2 is Almacen, department 2.
                     a.departamentoALTA.SelectedIndex = 2
                     ' Read after the department is chosen: the placeholder plus only Almacen's
                     ' sections, Recepcion and Muelle.
                     secciones = Textos(a.seccionalta)
                     ' Index 2 of that list is Muelle, stored as section 3.
                     a.seccionalta.SelectedIndex = 2
                     a.horarioALTA.SelectedIndex = 2
                     a.CheckBox1.Checked = False
                     ' An empty preset capture: Button1 then leaves Button2 disabled, while the
                     ' "indice" capture next enables it.
                     NBioBSPCOMLib.Lector.PresentarDedo("")
                     a.Button1.PerformClick()
                     sinHuella = a.Button2.Enabled
                     NBioBSPCOMLib.Lector.PresentarDedo("indice")
                     a.Button1.PerformClick()
                     conHuella = a.Button2.Enabled
                     a.Button2.PerformClick()
                     Return True
                 End Function)
        Assert.Equal("1", codigo)
        ' The form's date is compared with today's in yyyy-MM-dd, the same text later expected in
        ' fechaalta.
        Assert.Equal(Now.ToString("yyyy-MM-dd"), fecha)
        Assert.Equal({"Escoja Seccion", "Recepcion", "Muelle"}, secciones)
        Assert.False(sinHuella)
        Assert.True(conHuella)
        ' Almacen, its section Muelle (id 3), the second schedule; not active.
        Assert.Equal("Ana|" & fecha & "|2|3|2|f|0", Filas("SELECT nombre, fechaalta, DEPARTAMENTO, seccion, HORARIO, DF, ACTIVO FROM USUARIOS"))
        ' The same finger again: the check can only name her if this capture equals the one kept
        ' at Alta.
        NBioBSPCOMLib.Lector.PresentarDedo("indice")
        f.ComprobacionDeHuellasToolStripMenuItem.PerformClick()
        Assert.Equal({"1", "Ana"}, {f.textcompro.Text, f.textcompro2.Text})
    End Sub

    <Fact>
    Public Sub ListadoDeUsuariosModificaElElegido()
        ' These two users take ids 1 and 2, both in Ventas, Caja, schedule 1 and active; Eva,
        ' added next, becomes id 3.
        Dim f = Preparar(Datos & "INSERT INTO USUARIOS (nombre, apellidos, telefono, fechaalta, EMAIL, ANACIMIENTO, CARGO, INFOEXTRA, DEPARTAMENTO, seccion, HORARIO, DF, ACTIVO) VALUES " &
                         "('Ana', 'Gil', '600', '2024-01-02', 'ana@x', '1990', 'Caja', '', 1, 1, 1, 'f', 1), ('Luis', 'Paz', '700', '2024-01-03', 'luis@x', '1985', 'Mozo', '', 1, 1, 1, 'f', 1)")
        ' The last user, whom SHOWDATA shows after each Guardar, comes from Alta de Usuario: no surname.
        Dialogos(Sub() f.AltaDeUsuarioToolStripMenuItem.PerformClick(), Function(d)
                     Dim a = CType(d, JalsaNia.altausuario)
                     a.nombrealta.Text = "Eva"
                     ' Ventas and its first section, Caja.
                     a.departamentoALTA.SelectedIndex = 1
                     a.seccionalta.SelectedIndex = 1
                     ' A finger is preset so Button1 has a capture before Button2 saves.
                     NBioBSPCOMLib.Lector.PresentarDedo("pulgar")
                     a.Button1.PerformClick()
                     a.Button2.PerformClick()
                     Return True
                 End Function)
        Dim elegido As String = Nothing, cuantas As String = Nothing, nombreEnGrid As String = Nothing
        Dialogos(Sub() f.ListadoDeUSUARIOSToolStripMenuItem.PerformClick(), Function(d)
                     Dim l = CType(d, JalsaNia.listusu)
                     ' Rows.Count is an Integer turned to text by the assignment; three users give
                     ' "3".
                     cuantas = l.DataGrid1.Rows.Count
                     ' Row 0 is Ana, user 1, whose fields fill the edit boxes.
                     Elegir(l.DataGrid1, 0)
                     elegido = String.Join("|", l.cod.Text, l.nombre.Text, l.apellidos.Text, l.telefono.Text, l.email.Text, l.CARGO.Text)
                     l.modi.PerformClick()
                     l.nombre.Text = "Ana Maria"
                     ' Department index 2 is Almacen; section index 3 and schedule index 2 are
                     ' stored as 3 and 2, as the row checked below shows.
                     l.departamento.SelectedIndex = 2
                     l.seccion.SelectedIndex = 3
                     l.horario.SelectedIndex = 2
                     l.Activo.Checked = False
                     l.guar.PerformClick()
                     ' After Guardar the grid already shows the new name in row 0.
                     nombreEnGrid = l.DataGrid1.Rows(0).Cells("nombre").Value.ToString()
                     ' This second edit acts on the user SHOWDATA left shown after the first
                     ' Guardar, Eva, so only her Cargo changes.
                     l.modi.PerformClick()
                     l.CARGO.Text = "Cajera"
                     l.guar.PerformClick()
                     Return False
                 End Function)
        Assert.Equal("3", cuantas)
        Assert.Equal("1|Ana|Gil|600|ana@x|Caja", elegido)
        Assert.Equal("Ana Maria", nombreEnGrid)
        ' Ana carries every edit, Activo unchecked stored as 0; Luis, never chosen, keeps 1|1|1|1.
        Assert.Equal("Ana Maria|2|3|2|0;Luis|1|1|1|1", Filas("SELECT nombre, DEPARTAMENTO, seccion, HORARIO, ACTIVO FROM USUARIOS WHERE id < 3 ORDER BY id"))
        ' Eva's Cargo changed after SHOWDATA showed her; her surname stays empty, not another user's.
        Assert.Equal("Eva||Cajera", Filas("SELECT nombre, apellidos, CARGO FROM USUARIOS WHERE id = 3"))
    End Sub

    <Fact>
    Public Sub DepartamentosAnadeYRenombra()
        Dim f = Preparar()
        ' codigos collects the code the screen offers next: before each of the two adds and once
        ' after.
        Dim codigos As New List(Of String), enAlta As List(Of String) = Nothing
        Dialogos(Sub() f.DepartametosToolStripMenuItem.PerformClick(), Function(d)
                     Dim p = CType(d, JalsaNia.departamentos)
                     For Each nombre In {"Ventas", "Almacen"}
                         codigos.Add(p.coddepartamento.Text)
                         p.descdepartamento.Text = nombre
                         p.Button1.PerformClick()
                     Next
                     codigos.Add(p.coddepartamento.Text)
                     ' Read from Alta de Usuario's list while this dialog is still open, so it
                     ' must already hold both departments just added.
                     enAlta = Textos(Pantallas().altausuario.departamentoALTA)
                     ' Row 1 is Almacen, department 2; its new name goes in descdepartamenton and
                     ' guardep saves it.
                     Elegir(p.DataGrid2, 1)
                     p.descdepartamenton.Text = "Almacen Central"
                     p.guardep.PerformClick()
                     Return False
                 End Function)
        Assert.Equal({"1", "2", "3"}, codigos)
        Assert.Equal({"Escoja Departamento", "Ventas", "Almacen"}, enAlta)
        Assert.Equal("1|Ventas;2|Almacen Central", Filas("SELECT id, descripcion FROM DEPARTAMENTOS ORDER BY id"))
    End Sub

    <Fact>
    Public Sub SeccionesPorDepartamentoAnadeYModifica()
        Dim f = Preparar("INSERT INTO DEPARTAMENTOS (descripcion) VALUES ('Ventas'), ('Almacen'); INSERT INTO SECCIONES (ndepartamento, seccion) VALUES (1, 'Caja')")
        Dim antes, despues As Integer, codigo As String = Nothing
        Dialogos(Sub() f.SECCIONESToolStripMenuItem.PerformClick(), Function(d)
                     Dim s = CType(d, JalsaNia.SECCIONES)
                     ' Index 2 is Almacen, which has no section yet, so its grid starts with 0
                     ' rows.
                     s.depsec.SelectedIndex = 2
                     antes = s.DataGrid3.Rows.Count
                     ' The code offered is 2 although Almacen has no sections: it follows Caja, id
                     ' 1, across all departments.
                     codigo = s.codseccion.Text
                     s.descseccion.Text = "Muelle"
                     s.Button1.PerformClick()
                     despues = s.DataGrid3.Rows.Count
                     ' Row 0 of Almacen's grid is the new Muelle.
                     Elegir(s.DataGrid3, 0)
                     s.descseccionn.Text = "Muelle Norte"
                     s.guarsec.PerformClick()
                     Return False
                 End Function)
        Assert.Equal({0, 1}, {antes, despues})
        Assert.Equal("2", codigo)
        ' Caja is untouched; Muelle, id 2 in department 2, carries the new name.
        Assert.Equal("1|1|Caja;2|2|Muelle Norte", Filas("SELECT id, ndepartamento, seccion FROM SECCIONES ORDER BY id"))
    End Sub

    <Fact>
    Public Sub NuevoHorarioSeGuardaYSeOfreceEnListadoYAlta()
        Dim f = Preparar()
        ' Monday to Friday are working days; Saturday and Sunday, left unchecked, stay 0.
        Assert.Equal("1", NuevoHorario(f, 0, 1, 2, 3, 4))
        ' A column's first letter is its day: l is day 0, v day 4, s day 5, d day 6; ll, vl, sl
        ' and dl are the working-day flags, 1 for days 0 and 4, 0 for 5 and 6.
        Assert.Equal("1|hentr1_0|hsal1_0|hentr2_0|hsal2_0|1|hentr1_4|1|hentr1_5|0|hentr1_6|hsal2_6|0",
                     Filas("SELECT id, lhe1, lhs1, lhe2, lhs2, ll, vhe1, vl, she1, sl, dhe1, dhs2, dl FROM HORARIOS"))
        Dim enListado As List(Of String) = Nothing, enAlta As List(Of String) = Nothing
        Dialogos(Sub() f.ListadoDeHORARIOSToolStripMenuItem.PerformClick(), Function(d)
                                                                                 enListado = Textos(CType(d, JalsaNia.listHORARIOS).snhorario)
                                                                                 Return False
                                                                             End Function)
        Dialogos(Sub() f.AltaDeUsuarioToolStripMenuItem.PerformClick(), Function(d)
                                                                            enAlta = Textos(CType(d, JalsaNia.altausuario).horarioALTA)
                                                                            Return False
                                                                        End Function)
        ' Both lists offer the placeholder and the schedule's code 1.
        Assert.Equal({"Escoja Horario", "1"}, enListado)
        Assert.Equal({"Escoja Horario", "1"}, enAlta)
    End Sub

    <Fact>
    Public Sub ListadoDeHorariosMuestraYGuardaLosCambios()
        Dim f = Preparar()
        ' Schedule 1, with only day 0 working.
        NuevoHorario(f, 0)
        Dim mostrado As String = Nothing, atras As Boolean
        Dialogos(Sub() f.ListadoDeHORARIOSToolStripMenuItem.PerformClick(), Function(d)
                     Dim l = CType(d, JalsaNia.listHORARIOS)
                     ' Index 1 is schedule 1; index 0 is the placeholder.
                     l.snhorario.SelectedIndex = 1
                     ' Button5 loads the schedule into the boxes and shows GroupBox2.
                     l.Button5.PerformClick()
                     mostrado = String.Join("|", l.hentr1_0.Text, l.hsal2_6.Text, l.labo_0.Checked, l.labo_6.Checked, l.GroupBox2.Visible)
                     ' Button4 goes back: GroupBox1 shown, GroupBox2 hidden.
                     l.Button4.PerformClick()
                     atras = l.GroupBox1.Visible And Not l.GroupBox2.Visible
                     l.Button5.PerformClick()
                     l.hentr1_0.Text = "07:30"
                     l.labo_0.Checked = False
                     l.labo_6.Checked = True
                     ' Button2 saves the boxes as they now are: 07:30 for day 0, day 0 off and day
                     ' 6 on.
                     l.Button2.PerformClick()
                     Return True
                 End Function)
        Assert.Equal("hentr1_0|hsal2_6|True|False|True", mostrado)
        Assert.True(atras)
        ' The working days are the ones of this screen, not of Nuevo Horario (Monday still checked there).
        Assert.Equal("07:30|0|1", Filas("SELECT lhe1, ll, dl FROM HORARIOS"))
    End Sub

    <Fact>
    Public Sub UnHorarioQueNoExisteDejaListHORARIOSComoEstaba()
        Dim f = Preparar()
        NuevoHorario(f, 0)
        Dim mostrado As String = Nothing
        Dialogos(Sub() f.ListadoDeHORARIOSToolStripMenuItem.PerformClick(), Function(d)
                     Dim l = CType(d, JalsaNia.listHORARIOS)
                     l.snhorario.SelectedIndex = 1
                     l.Button5.PerformClick()
                     l.Button4.PerformClick()
                     ' Index 0 is the placeholder "Escoja Horario", which names no schedule.
                     l.snhorario.SelectedIndex = 0
                     l.Button5.PerformClick()
                     mostrado = String.Join("|", l.hentr1_0.Text, l.labo_0.Checked, l.GroupBox2.Visible)
                     Return False
                 End Function)
        ' The boxes still hold schedule 1's values, and GroupBox2 is shown again though Button4
        ' hid it.
        Assert.Equal("hentr1_0|True|True", mostrado)
    End Sub
End Class
