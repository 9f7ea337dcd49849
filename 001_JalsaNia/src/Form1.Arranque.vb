Imports MySQLDriverCS

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Formulario Principal"
    ''' <summary>
    ''' Startup runs in a fixed order: the fingerprint SDK is shut down, the language is applied,
    ''' the saved settings are copied into the form's text boxes, the disk model is read, and then
    ''' the registration or trial checks run. Only after those, at INICIO_APLI, is the SDK started,
    ''' the fingerprint file loaded, the database connected and its stored schema version checked.
    ''' Later steps read the text boxes filled here (server, ID_USU, password), so these assignments
    ''' must stay ahead of cmdLoadDB_Click and Conexion.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NSDK.NSDK_Fin()
        ' idioma has to be set before any message box, because every later Select Case idioma
        ' picks its text from it.
        comprobaridioma()
        '**********ARCHIVOS**********
        Try
            ' cmdLoadDB_Click saves the downloaded fingerprint file into this folder. MkDir throws
            ' when the folder already exists, and the empty Catch absorbs that so startup goes on.
            MkDir("c:\infoDCPR_NET")
        Catch ex As Exception
        End Try

        password.Text = My.Settings.pass
        ID_USU.Text = My.Settings.id_usu
        ' server.Text is appended to every table name (USUARIOS, CONFIGURACION, HORARIOS...), so
        ' it selects which set of tables the whole form reads and writes.
        server.Text = My.Settings.server
        acercade.Label7.Text = server.Text
        pass_Ad.Text = My.Settings.Cod_admin
        pass_usu.Text = My.Settings.Cod_usu

        ' When no administrator code is stored, GroupBox3 is shown and the menu is enabled. Any
        ' stored code leaves the menu disabled.
        If pass_Ad.Text = "" Then
            GroupBox3.Visible = True
            MenuStrip1.Enabled = True
        Else
            MenuStrip1.Enabled = False
        End If

        'CHECK MODELO DISCO DURO
        ObtenerSerie()

        versiondcpr = "1.04"
        ' versionbd is compared below with the value stored under id 4 in CONFIGURACION, and
        ' CrearBaseDatos writes this same value there.
        versionbd = "1.1"
        ver.Text = versiondcpr
        inicio.version.Text = ver.Text
        acercade.version.Text = ver.Text
        acercade.versiondb.Text = versionbd

        comprobar_registro()
        comprobar_prueba()

        ' A registered install (regi "1") skips the trial branch entirely. Otherwise a trial flag
        ' of "1" makes the elapsed day count decide what happens.
        If regi = "1" Then
        ElseIf regipru = "1" Then
            Dim dias As Integer
            ' DateDiff counts whole calendar days from the stored trial start to now. A start 10
            ' days ago gives 10, which passes. A clock set earlier than the start gives a negative
            ' count, which is handled like an expired trial.
            dias = DateDiff(DateInterval.Day, regipru2, Now)

            ' An expired trial disables registro.Button3, shows the end message and then falls
            ' through to the registration checks below instead of jumping ahead.
            If dias > 30 Or dias < 0 Then
                registro.Button3.Enabled = False
                MsgBox("Fin de periodo de prueba.")
            Else
                Select Case idioma
                    Case 0
                        MsgBox("Lleva " & dias & " de prueba de los 30 totales.")
                    Case 1
                        MsgBox("You are in the " & dias & "th day of the 30 test")
                End Select


                ' A trial still inside its 30 days shows the splash and jumps straight to
                ' INICIO_APLI, skipping the machine-name, serial and registration checks.
                inicio.Timer1.Enabled = True
                inicio.ShowDialog()
                GoTo INICIO_APLI
            End If

        End If

        ' Only registered installs and expired trials get here.
        registro.registradoa.Text = My.Settings.n_empresa
        inicio.REGISTRADOA.Text = registro.registradoa.Text
        Me.VolumeSerialNumber()

        registro.anmaquina.Text = My.Settings.n_maquina

        ' The machine name saved in the settings is compared with registro.nmaquina. A mismatch
        ' opens the registration dialog modally and then hides this form.
        If registro.anmaquina.Text <> registro.nmaquina.Text Then
            registro.ShowDialog()
            Me.Hide()
        End If

        registro.nserie.Text = My.Settings.N_serie
        inicio.nserie.Text = registro.nserie.Text
        acercade.nserie.Text = registro.nserie.Text

        ' A serial that differs from registro.Label9 only hides the form. Startup still continues
        ' to the code below.
        If registro.nserie.Text <> registro.Label9.Text Then
            Me.Hide()
        End If

        ' An unregistered install gets the registration dialog. A registered one gets the splash,
        ' and the registration menu entry is disabled.
        If regi <> "1" Then
            registro.ShowDialog()
        Else
            inicio.Timer1.Enabled = True
            inicio.ShowDialog()
            RegistrarVELTEVIKRetailToolStripMenuItem.Enabled = False
        End If


INICIO_APLI:
        ' Both paths meet here: a valid trial through the GoTo, and every other case by falling
        ' through. The SDK is started again after the NSDK_Fin call at the top of this method.
        NSDK.NSDK_Ini()

        ' The fingerprint file is loaded before Conexion because the download only needs
        ' server.Text, not the database.
        cmdLoadDB_Click()
        Conexion()
        'CONFIGURACION
        recuperar_configuracion(4)

        ' tvalor holds what recuperar_configuracion(4) read. Val turns "1.1" into 1.1, so a stored
        ' "1.0" triggers this branch. A missing row or an empty value evaluates to 0 and triggers
        ' it too.
        If Val(tvalor) < Val(versionbd) Then
            Select Case idioma
                Case 0
                    MsgBox("Por actualizacion de version de VELTEVIK es preciso actualizar la base de datos." & vbCrLf & "Este proceso se realizará automaticamente.", MsgBoxStyle.Exclamation)
                Case 1
                    MsgBox("For updated version of the VELTEVIK is necessary to update the database." & vbCrLf & "This will happen automatically.", MsgBoxStyle.Exclamation)
            End Select


            Select Case tvalor
                Case "0"

            End Select
            Select Case idioma
                Case 0
                    MsgBox("Base de Datos actualizada", MsgBoxStyle.Information)
                    checkbd.Text = "Base Datos version " & tvalor & " - Ok"
                Case 1
                    MsgBox("Database Updated", MsgBoxStyle.Information)
                    checkbd.Text = "Database version " & tvalor & " - Ok"
            End Select
        Else
            ' A stored version equal to or newer than versionbd only reports that stored version
            ' in checkbd.
            Select Case idioma
                Case 0
                    checkbd.Text = "Base Datos version " & tvalor & " - Ok"
                Case 1
                    checkbd.Text = "Database version " & tvalor & " - Ok"
            End Select
        End If


    End Sub


    ''' <summary>
    ''' Val of the setting maps "0" to Spanish and "1" to English. Any other value leaves both menu
    ''' checks as they are and calls neither idioma0 nor idioma1.
    ''' </summary>
    Private Sub comprobaridioma()
        idioma = Val(My.Settings.Idioma)
        Select Case idioma
            Case 0
                EspañolToolStripMenuItem.CheckState = CheckState.Checked
                InglesToolStripMenuItem.CheckState = CheckState.Unchecked
                Call idioma0()
            Case 1
                EspañolToolStripMenuItem.CheckState = CheckState.Unchecked
                InglesToolStripMenuItem.CheckState = CheckState.Checked
                Call idioma1()
        End Select
    End Sub

#End Region

#Region "FUNCIONES"

    ''' <summary>
    ''' This queries WMI for Win32_DiskDrive and keeps the model of the first drive that reports a
    ''' non-empty one. If every model is empty, modelo_disco ends with the last drive's empty model.
    ''' The result is then handed to PasaANumerosH.
    ''' </summary>
    Private Sub ObtenerSerie()

        Dim drives As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim dsclass As discoduro
        For Each drive As System.Management.ManagementObject In drives.Get()
            dsclass = New discoduro()
            dsclass.Tipo = drive("InterfaceType").ToString()
            dsclass.Modelo = drive("Model").ToString()
            modelo_disco = dsclass.Modelo
            If dsclass.Modelo <> "" Then Exit For
        Next


        PasaANumerosH(modelo_disco)

    End Sub


    Private Sub comprobar_registro()
        regi = My.Settings.registrado
    End Sub

    Private Sub comprobar_prueba()
        ' regipru is the trial flag, and regipru2 is the trial start date that Form1_Load feeds to
        ' DateDiff.
        regipru = My.Settings.e_prueba
        regipru2 = My.Settings.f_prueba
    End Sub

    ''' <summary>
    ''' Backslashes are doubled first, then single quotes, so the text reads literally inside a
    ''' quoted MySQL string. For example, a'b\c becomes a''b\\c. Nothing becomes an empty string.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' This writes every field of one HORARIOS row. Control suffixes _0 to _6 map to the column
    ''' prefixes l, m, x, j, v, s, d in that order, and these are the same prefixes CrearBaseDatos
    ''' builds. The row is chosen by the id argument.
    ''' </summary>
    Public Sub updatehorario(ByVal id As Integer)
        With listHORARIOS

            Dim llu As Integer = 0
            Dim llm As Integer = 0
            Dim llx As Integer = 0
            Dim llj As Integer = 0
            Dim llv As Integer = 0
            Dim lls As Integer = 0
            Dim lld As Integer = 0

            With listHORARIOS
                ' Each labo_N checkbox becomes 1 or 0, and that value is stored in the matching
                ' <day>l column.
                If .labo_0.Checked = True Then llu = 1
                If .labo_1.Checked = True Then llm = 1
                If .labo_2.Checked = True Then llx = 1
                If .labo_3.Checked = True Then llj = 1
                If .labo_4.Checked = True Then llv = 1
                If .labo_5.Checked = True Then lls = 1
                If .labo_6.Checked = True Then lld = 1
            End With

            Dim myCommand As New MySQLCommand

            myCommand.CommandText = "update HORARIOS" & server.Text & " set lhe1= '" & EscaparSQL(.hentr1_0.Text) & "', lhs1 = '" & EscaparSQL(.hsal1_0.Text) & "', lhe2 = '" & EscaparSQL(.hentr2_0.Text) & "', lhs2 = '" & EscaparSQL(.hsal2_0.Text) & "', ll = '" & llu & "'," & _
                                            "mhe1= '" & EscaparSQL(.hentr1_1.Text) & "', mhs1 = '" & EscaparSQL(.hsal1_1.Text) & "', mhe2 = '" & EscaparSQL(.hentr2_1.Text) & "', mhs2 = '" & EscaparSQL(.hsal2_1.Text) & "', ml = '" & llm & "'," & _
                                            " xhe1= '" & EscaparSQL(.hentr1_2.Text) & "', xhs1 = '" & EscaparSQL(.hsal1_2.Text) & "', xhe2 = '" & EscaparSQL(.hentr2_2.Text) & "', xhs2 = '" & EscaparSQL(.hsal2_2.Text) & "', xl = '" & llx & "'," & _
                                            " jhe1= '" & EscaparSQL(.hentr1_3.Text) & "', jhs1 = '" & EscaparSQL(.hsal1_3.Text) & "', jhe2 = '" & EscaparSQL(.hentr2_3.Text) & "', jhs2 = '" & EscaparSQL(.hsal2_3.Text) & "', jl = '" & llj & "'," & _
                                            " vhe1= '" & EscaparSQL(.hentr1_4.Text) & "', vhs1 = '" & EscaparSQL(.hsal1_4.Text) & "', vhe2 = '" & EscaparSQL(.hentr2_4.Text) & "', vhs2 = '" & EscaparSQL(.hsal2_4.Text) & "', vl = '" & llv & "'," & _
                                            " she1= '" & EscaparSQL(.hentr1_5.Text) & "', shs1 = '" & EscaparSQL(.hsal1_5.Text) & "', she2 = '" & EscaparSQL(.hentr2_5.Text) & "', shs2 = '" & EscaparSQL(.hsal2_5.Text) & "', sl = '" & lls & "' ," & _
                                            "dhe1= '" & EscaparSQL(.hentr1_6.Text) & "', dhs1 = '" & EscaparSQL(.hsal1_6.Text) & "', dhe2 = '" & EscaparSQL(.hentr2_6.Text) & "', dhs2 = '" & EscaparSQL(.hsal2_6.Text) & "', dl = '" & lld & "' " & _
                                           "Where ID = '" & id & "'"


            myCommand.CommandType = CommandType.Text
            myCommand.Connection = DBCon
            ' This runs on the shared DBCon, so Conexion must already have left it open.
            myCommand.ExecuteNonQuery()

        End With
    End Sub

    ''' <summary>
    ''' This builds DBCon from the host setting, a fixed database name and ID_USU.Text. If the open
    ''' fails, it reports the error and returns with DBCon not open. After connecting, it compares
    ''' the valor of CONFIGURACION row 5 with password.Text, and a mismatch closes DBCon, so every
    ''' later query on it fails.
    ''' </summary>
    Private Sub Conexion()

        Dim connect As Boolean = False

        bd = "DCPR"
        usu = "root"

        DBCon = New MySQLConnection(New MySQLConnectionString(My.Settings.host, "velnenix_VELTEVIK_Retail_NET", ID_USU.Text, "YOUR_DB_PASSWORD", "3306").AsString)

        Try

            DBCon.Close()
            DBCon.Open()
            connect = True
            ToolStripStatusLabel2.Text = " Conectado con la Base de Datos .NET"

        Catch myerror As MySQLException
            Select Case idioma
                Case 0
                    MsgBox("No se creo la base de datos." & vbCrLf & myerror.Message)
                Case 1
                    MsgBox("Database Not Builded" & vbCrLf & myerror.Message)
            End Select
            connect = False

        End Try

        If connect = False Then
            Exit Sub
        End If

        'COMPROBAR CONTRASEÑA ADMINISTRADOR
        Dim command As New MySQLCommand
        Dim dataReader As IDataReader
        Dim dbpass As String

        command.Connection = DBCon
        ' Row 5 holds the connection code that CrearBaseDatos stores from the CrearBD text box.
        command.CommandText = "SELECT * FROM CONFIGURACION" & server.Text & " where id = '5'"
        command.CommandType = CommandType.Text

        Try
            dataReader = command.ExecuteReader()

        Catch

            MsgBox("Error " & Err.Description)
            Exit Sub

        End Try


        While dataReader.Read()

            dbpass = dataReader("valor")


            ' The check is a plain string comparison. If no row 5 exists, no comparison is made
            ' and the connection stays open.
            If dbpass <> password.Text Then
                MsgBox("Codigo de Conexion con la Base de Datos .NET erroneo")
                DBCon.Close()
            End If


        End While
        dataReader.Close()
        dataReader = Nothing
    End Sub


    ''' <summary>
    ''' This follows the same steps as Conexion, but takes the table suffix, connection code and
    ''' user as arguments. When the code matches, it writes all three to My.Settings and the text
    ''' boxes, and advises a restart because the startup code reads them only from the settings. A
    ''' failed open offers the CrearBD dialog.
    ''' </summary>
    Public Sub Conexion_Asociada(ByVal nom As String, ByVal pass As String, ByVal usua_W As String)

        Dim connect As Boolean = True

        bd = "DCPR"
        usu = "root"
        ID_USU.Text = usua_W

        DBCon = New MySQLConnection(New MySQLConnectionString(My.Settings.host, "velnenix_VELTEVIK_Retail_NET", ID_USU.Text, "YOUR_DB_PASSWORD", "3306").AsString)
        Try

            DBCon.Open()

        Catch myerror As MySQLException
            Select Case idioma
                Case 0
                    MsgBox("No se creo la base de datos." & vbCrLf & myerror.Message)
                Case 1
                    MsgBox("Database Not Builded" & vbCrLf & myerror.Message)
            End Select
            CrearBD.ShowDialog()
            connect = False

        End Try


        'COMPROBAR CONTRASEÑA ADMINISTRADOR
        Dim command As New MySQLCommand
        Dim dataReader As IDataReader
        Dim dbpass As String

        command.Connection = DBCon
        command.CommandText = "SELECT * FROM " & SqlTabla("CONFIGURACION" & nom) & " where id = '5'"
        command.CommandType = CommandType.Text

        Try
            dataReader = command.ExecuteReader()

        Catch

            MsgBox("Error " & Err.Description)
            Exit Sub

        End Try


        While dataReader.Read()

            dbpass = dataReader("valor")


            ' Only a matching code changes the saved settings. A mismatch closes DBCon and saves
            ' nothing.
            If dbpass <> pass Then
                MsgBox("Codigo de Conexion con la Base de Datos .NET erroneo")
                DBCon.Close()
            Else
                My.Settings.id_usu = usua_W
                password.Text = pass
                My.Settings.pass = pass
                My.Settings.server = nom
                server.Text = nom
                MsgBox("Conexion Correcta, se recomienda reiniciar VELTEVIK Retail .NET")
            End If


        End While
        dataReader.Close()
        dataReader = Nothing
    End Sub

    ''' <summary>
    ''' This downloads the fingerprint file for the current table suffix into c:\infoDCPR_NET, loads
    ''' whatever file is at that path into the SDK, and then refreshes the count shown in the status
    ''' bar. Descargar_Archivo keeps the old local copy when the download fails, so that older file
    ''' is what gets loaded. On Error Resume Next lets every later step run even if one of them
    ''' throws.
    ''' </summary>
    Public Sub cmdLoadDB_Click() Handles ActualizarBaseDatosDeHuellasToolStripMenuItem.Click
        On Error Resume Next
        Dim nbd As String = ""
        nbd = "c:\infoDCPR_NET\dcprhubc" & server.Text & ".fdb"
        Descargar_Archivo("https://www.velnenix.example/files/huellas/dcprhubc" & server.Text & ".fdb", nbd)

        If (nbd <> "") Then
            Dim iRet As Integer
            iRet = NSDK.NSDK_LoadDB(nbd)
            If iRet <> 0 Then
            End If
        Else
            MsgBox("You must enter filename !", , "Error")
            Exit Sub
        End If

        ActInfoDB()

    End Sub

#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        textcompro.Text = ""

        UserIdentify(NSDK.NSDK_GetHuella())

    End Sub



    ''' <summary>
    ''' The SDK returns an empty string when no fingerprint matches. Otherwise the last four
    ''' characters are taken as the user id: for example, "ABC0042" gives "0042", and the numeric
    ''' comparison in the query finds id 42. The global tipo then decides what follows.
    ''' "Comprobacion" shows GroupBox1, "Fichaje" and "Incidencia" both call anotar_fichaje, and any
    ''' other value is shown in a message box.
    ''' </summary>
    Public Function UserIdentify(ByVal sUserFIR As String) As String
        Dim idd As String = NSDK.NSDK_IdentifyUser(sUserFIR, 5)

        If idd <> "" Then


            idd = Strings.Right(idd, 4)
            textcompro.Text = idd

            Dim command As New MySQLCommand
            Dim dataReader As IDataReader

            command.Connection = DBCon
            command.CommandText = "SELECT * FROM USUARIOS" & server.Text & " where id = " & idd
            command.CommandType = CommandType.Text


            Try
                dataReader = command.ExecuteReader()

            Catch

                MsgBox("Error " & Err.Description)
                Exit Function

            End Try

            While dataReader.Read()

                ' USUARIOS.id is the primary key, so at most one row is read. If no row is found,
                ' textcompro2 keeps its previous text.
                textcompro2.Text = dataReader("Nombre")

            End While
            dataReader.Close()
            dataReader = Nothing


            Select Case tipo
                Case "Comprobacion"
                    GroupBox1.Visible = True
                Case "Fichaje"
                    anotar_fichaje(idd)
                Case "Incidencia"
                    anotar_fichaje(idd)
                Case Else
                    MsgBox(tipo)
            End Select

        Else
            ' No match shows placeholder values and records nothing.
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
        End If

    End Function

    Private Sub AltaDeUsuarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltaDeUsuarioToolStripMenuItem.Click

        ' The fingerprint file is reloaded first, then the combos are filled and the next user
        ' code is computed, and only then is the dialog shown.
        cmdLoadDB_Click()

        'comprobrar ultimo numero de usuario
        altausuario.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")

        llenardepartamentos()
        llenarSECCIONESalta()
        llenarnumHORARIOSalta()

        ultid()
        altausuario.ShowDialog()
    End Sub


#Region "ALTA USUARIO"


    ''' <summary>
    ''' This fills four combos with a prompt at index 0 and then each department description in the
    ''' order the query returns them. The combo index, not the row id, is what gets stored: with
    ''' rows "Ventas" and "Almacen", picking "Almacen" saves 2 as DEPARTAMENTO, and section filters
    ''' use the same index.
    ''' </summary>
    Private Sub llenardepartamentos()
        altausuario.departamentoALTA.Items.Clear()
        SECCIONES.depsec.Items.Clear()
        SECCIONES.depsecn.Items.Clear()
        listusu.departamento.Items.Clear()

        Select Case idioma
            Case 0
                altausuario.departamentoALTA.Items.Add("Escoja Departamento")
                SECCIONES.depsec.Items.Add("Escoja Departamento")
                SECCIONES.depsecn.Items.Add("Escoja Departamento")
                listusu.departamento.Items.Add("Escoja Departamento")
            Case 1
                altausuario.departamentoALTA.Items.Add("Select Depatment")
                SECCIONES.depsec.Items.Add("Select Depatment")
                SECCIONES.depsecn.Items.Add("Select Depatment")
                listusu.departamento.Items.Add("Select Depatment")
        End Select
        altausuario.departamentoALTA.SelectedIndex = 0
        SECCIONES.depsec.SelectedIndex = 0
        SECCIONES.depsecn.SelectedIndex = 0
        listusu.departamento.SelectedIndex = 0


        Dim command As New MySQLCommand
        Dim dataReader As IDataReader

        command.Connection = DBCon
        command.CommandText = "SELECT * FROM DEPARTAMENTOS" & server.Text
        command.CommandType = CommandType.Text

        Try
            dataReader = command.ExecuteReader()

        Catch

            MsgBox("Error " & Err.Description)
            Exit Sub

        End Try

        While dataReader.Read()

            altausuario.departamentoALTA.Items.Add(dataReader("descripcion"))
            SECCIONES.depsec.Items.Add(dataReader("descripcion"))
            SECCIONES.depsecn.Items.Add(dataReader("descripcion"))
            listusu.departamento.Items.Add(dataReader("descripcion"))


        End While
        dataReader.Close()
        dataReader = Nothing

    End Sub


    ''' <summary>
    ''' The section is stored as its row id, looked up through idseccionesalta by the combo index.
    ''' Department and schedule are stored as plain combo indexes. DF is always 'f', and ACTIVO is 1
    ''' or 0 from CheckBox1.
    ''' </summary>
    Public Sub Guardaralta()

        Dim activo As String

        With altausuario
            If .CheckBox1.Checked = True Then
                activo = 1
            Else
                activo = 0
            End If

            Dim myCommand As New MySQLCommand
            myCommand.Connection = DBCon
            myCommand.CommandText = "INSERT INTO USUARIOS" & server.Text & "(nombre,telefono,fechaalta,EMAIL,ANACIMIENTO, CARGO, INFOEXTRA, DEPARTAMENTO, seccion,HORARIO,DF,ACTIVO) values('" & EscaparSQL(.nombrealta.Text) & _
                                                                  "','" & EscaparSQL(.telefonoalta.Text) & "','" & EscaparSQL(.faltaalta.Text) & "','" & EscaparSQL(.emailalta.Text) & "','" & EscaparSQL(.ANACIMIENTOALTA.Text) & "','" & EscaparSQL(.CARGOALTA.Text) & "','" & EscaparSQL(.INFOEXTRAALTA.Text) & "','" & .departamentoALTA.SelectedIndex & "','" & idseccionesalta(.seccionalta.SelectedIndex) & "','" & .horarioALTA.SelectedIndex & "','f','" & activo & "')"

            myCommand.CommandType = CommandType.Text
            ' The command uses the Connection set above on the shared DBCon.
            myCommand.ExecuteNonQuery()

        End With
    End Sub

#End Region


End Class
