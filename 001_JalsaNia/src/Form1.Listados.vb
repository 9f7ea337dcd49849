Imports System.Management
Imports System.Data.OleDb
Imports MySQLDriverCS
Imports System.Data
Imports System.Data.Odbc

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a backquoted table name from the base name plus server.Text, so each server value
    ''' addresses its own set of tables. Backticks are doubled so the result stays one identifier.
    ''' For example, "USUARIOS" with server.Text "2" gives `USUARIOS2`.
    ''' </summary>
    Private Function nombreTabla(ByVal nombre As String) As String
        Return "`" & (nombre & server.Text).Replace("`", "``") & "`"
    End Function

    Private Sub agregarParametro(ByVal command As IDbCommand, ByVal nombre As String, ByVal valor As Object)
        Dim p As IDbDataParameter = command.CreateParameter()
        p.ParameterName = nombre
        p.Value = valor
        command.Parameters.Add(p)
    End Sub

    ''' <summary>
    ''' Refills the user pickers of three dialogs from the user table. For idioma 0 or 1 each picker
    ''' first gets a placeholder, then one "id - nombre" entry per user, so Val on the selected text
    ''' yields the id: "12 - Ana" gives 12. Callers read index 0 as "all users" or "no user".
    ''' </summary>
    Private Sub llenarUSUARIOS()
        listfich.USUARIOSlistados.Items.Clear()
        fichemp.USUARIOSempa.Items.Clear()
        Listadoinci.USUARIOSempa.Items.Clear()
        Select Case idioma

            Case 0

                listfich.USUARIOSlistados.Items.Add("Todos los USUARIOS")
                fichemp.USUARIOSempa.Items.Add("Seleccionar un usuario")
                Listadoinci.USUARIOSempa.Items.Add("Seleccionar un usuario")


            Case 1

                listfich.USUARIOSlistados.Items.Add("All Users")
                fichemp.USUARIOSempa.Items.Add("Select User")
                Listadoinci.USUARIOSempa.Items.Add("Select User")

        End Select

        ' Index 0 is selected before any user is added, so each picker starts on its placeholder.
        listfich.USUARIOSlistados.SelectedIndex = 0
        fichemp.USUARIOSempa.SelectedIndex = 0
        Listadoinci.USUARIOSempa.SelectedIndex = 0

        Dim reader As IDataReader

        Dim command As New MySQLCommand
        command.Connection = DBCon
        command.CommandText = "SELECT * FROM " & nombreTabla("USUARIOS")
        command.CommandType = CommandType.Text
        ' If the query fails, the message shows and the pickers keep only their placeholders.
        Try
            reader = command.ExecuteReader
        Catch
            MsgBox("Error " + Err.Description)
            Exit Sub
        End Try

        While reader.Read
            listfich.USUARIOSlistados.Items.Add(reader.Item("id") & " - " & reader.Item("nombre"))
            fichemp.USUARIOSempa.Items.Add(reader.Item("id") & " - " & reader.Item("nombre"))
            Listadoinci.USUARIOSempa.Items.Add(reader.Item("id") & " - " & reader.Item("nombre"))

        End While
        reader.Close()
        reader = Nothing
    End Sub
    ''' <summary>
    ''' Fills the clock-in grid for the chosen date range. Index 0 lists every column for all users,
    ''' and any other index lists four columns for the user whose id leads the selected text.
    ''' </summary>
    Public Sub showgrid4()
        With listfich
            Dim command As New MySQLCommand
            command.Connection = DBCon
            If .USUARIOSlistados.SelectedIndex = 0 Then
                command.CommandText = "SELECT * FROM " & nombreTabla("FICHAJES") & "  where fecha between @desde And @hasta"
            Else
                command.CommandText = "SELECT usuario,fecha,hora,ES FROM " & nombreTabla("FICHAJES") & "  where codusuario = '" & Val(.USUARIOSlistados.Text) & "'and fecha between @desde And @hasta"
            End If
            ' The date bounds travel as parameters and are compared exactly as typed, so the two
            ' fields must match the way fecha is stored for BETWEEN to pick the right rows.
            agregarParametro(command, "@desde", .fechalistados1.Text)
            agregarParametro(command, "@hasta", .fechalistados2.Text)
            command.CommandType = CommandType.Text
            Dim da As New MySQLDataAdapter(command)
            Dim ds As New DataSet
            ' Fill has no Try around it, so a query error here goes up to the caller.
            da.Fill(ds)
            .DataGrid4.DataSource = ds.Tables(0).DefaultView

            ds = Nothing

            Dim command1 As New MySQLCommand
            command1.Connection = DBCon
            If .USUARIOSlistados.SelectedIndex = 0 Then
                command1.CommandText = "SELECT * FROM " & nombreTabla("FICHAJES") & "  where fecha between @desde And @hasta"
            Else
                command1.CommandText = "SELECT usuario,fecha,hora,ES FROM " & nombreTabla("FICHAJES") & "  where codusuario = '" & Val(.USUARIOSlistados.Text) & "'and fecha between @desde And @hasta"
            End If
            agregarParametro(command1, "@desde", .fechalistados1.Text)
            agregarParametro(command1, "@hasta", .fechalistados2.Text)

            command1.CommandType = CommandType.Text
            Dim reader As IDataReader
            Try
                reader = command1.ExecuteReader
            Catch
                MsgBox("Error " & Err.Description)
                Exit Sub
            End Try
            reader.Close()
        End With
    End Sub
    ''' <summary>
    ''' Sections are loaded before SHOWDATA because SHOWDATA selects a section by its stored
    ''' position in that list. The grid is loaded after the fields.
    ''' </summary>
    Private Sub ListadoDeUSUARIOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeUSUARIOSToolStripMenuItem.Click
        Call llenardepartamentos()
        Call llenarSECCIONESlistado()
        Call llenarnumHORARIOSalta()
        Call SHOWDATA()
        Call showgrid()
        listusu.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists sections under a placeholder at index 0, so the Nth section read sits at index N. The
    ''' stored seccion value is this index, not a section key, so it depends on the rows coming back
    ''' in the same order every time.
    ''' </summary>
    Private Sub llenarSECCIONESlistado()
        Dim reader As IDataReader
        Dim command As MySQLCommand
        With listusu
            .seccion.Items.Clear()
            Select Case idioma

                Case 0
                    .seccion.Items.Add("Escoja Seccion")
                Case 1
                    .seccion.Items.Add("Select Section")
            End Select

            command = New MySQLCommand
            command.Connection = DBCon
            command.CommandText = "SELECT * FROM " & nombreTabla("SECCIONES")
            command.CommandType = CommandType.Text
            Try
                reader = command.ExecuteReader
            Catch
                MsgBox("Error " + Err.Description)
                Exit Sub
            End Try
            While reader.Read
                .seccion.Items.Add(reader.Item("seccion"))

            End While
            reader.Close()
            reader = Nothing
        End With
    End Sub
    ''' <summary>
    ''' Copies the user fields into the form once for each row read, so the form ends up showing the
    ''' last user the query returns. If there are no rows, the fields keep their previous values.
    ''' </summary>
    Private Sub SHOWDATA()
        Dim reader As IDataReader
        Dim command As MySQLCommand
        Dim a As Integer
        With listusu
            command = New MySQLCommand
            command.Connection = DBCon
            command.CommandText = "SELECT * FROM " & nombreTabla("USUARIOS") & " "
            command.CommandType = CommandType.Text
            Try
                reader = command.ExecuteReader
            Catch
                MsgBox("Error " + Err.Description)
                Exit Sub
            End Try
            While reader.Read
                .cod.Text = reader.Item("id")
                .nombre.Text = reader.Item("nombre")
                ' Only APELLIDOS is guarded. A null there fails the string conversion and is
                ' skipped, while a null in any of the other columns raises an error.
                Try
                    .apellidos.Text = reader.Item("APELLIDOS")
                Catch : End Try

                .telefono.Text = reader.Item("telefono")
                .email.Text = reader.Item("email")
                .falta.Text = reader.Item("fechaalta")
                .CARGO.Text = reader.Item("CARGO")
                .ANACIMIENTO.Text = reader.Item("ANACIMIENTO")
                .INFOEXTRA.Text = reader.Item("INFOEXTRA")
                ' HORARIO, DEPARTAMENTO and seccion hold list positions, so each stored value must
                ' be below its list's item count.
                .horario.SelectedIndex = reader.Item("HORARIO")
                .departamento.SelectedIndex = reader.Item("DEPARTAMENTO")
                .seccion.SelectedIndex = reader.Item("seccion")
                ' Only 1 marks the user active. 0 or any other number clears the box.
                a = reader.Item("activo")
                If a = 1 Then
                    .Activo.Checked = True
                Else
                    .Activo.Checked = False
                End If

            End While
            reader.Close()
            reader = Nothing
        End With
    End Sub
    Public Sub showgrid()
        With listusu
            Dim command As MySQLCommand
            command = New MySQLCommand
            command.Connection = DBCon
            command.CommandText = "SELECT * FROM " & nombreTabla("USUARIOS") & " "
            command.CommandType = CommandType.Text
            Dim da As New MySQLDataAdapter(command)
            Dim ds As New DataSet
            Try
                da.Fill(ds)
                .DataGrid1.DataSource = ds.Tables(0).DefaultView
            Catch
                MsgBox("Error " & Err.Description)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Saves the form fields over the row whose ID equals cod. The checkbox is stored as 1 or 0,
    ''' and the three lists are stored as their selected index, matching what SHOWDATA reads back.
    ''' Single quotes in the text fields are doubled so they stay inside the literals.
    ''' </summary>
    Public Sub guardarlistUSUARIOS()
        With listusu
            Dim command As MySQLCommand
            Dim a As Integer
            If .Activo.Checked = True Then
                a = 1
            Else
                a = 0
            End If
            command = New MySQLCommand
            command.CommandText = "update " & nombreTabla("USUARIOS") & "  set nombre= '" & .nombre.Text.Replace("'", "''") & "', apellidos = '" & .apellidos.Text.Replace("'", "''") & "', telefono = '" & .telefono.Text.Replace("'", "''") & "', cargo = '" & .CARGO.Text.Replace("'", "''") & "', infoextra = '" & .INFOEXTRA.Text.Replace("'", "''") & "',departamento = ' " & .departamento.SelectedIndex & "', seccion = ' " & .seccion.SelectedIndex & "', horario = '" & .horario.SelectedIndex & "', activo = ' " & a & "' Where ID = '" & .cod.Text.Replace("'", "''") & "'"
            command.CommandType = CommandType.Text
            command.Connection = DBCon
            command.ExecuteNonQuery()

            ' The fields and grid are reloaded after the update. SHOWDATA leaves the fields on the
            ' last user the query returns.
            Call SHOWDATA()
            Call showgrid()


        End With
    End Sub

    ''' <summary>
    ''' The user pickers are filled before the dialog opens modally, and its selection then drives
    ''' creartablatempFICHAJESemparaejados.
    ''' </summary>
    Private Sub ListadoDeFICHAJESEmparejadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFICHAJESEmparejadosToolStripMenuItem.Click
        Call llenarUSUARIOS()

        fichemp.ShowDialog()

    End Sub
    ''' <summary>
    ''' Rebuilds the temporal table with one row per entry and exit pair for one user and date
    ''' range. It then shows that table in the grid along with three totals: time worked, late time
    ''' and early time.
    ''' </summary>
    Public Sub creartablatempFICHAJESemparaejados()
        If fichemp.USUARIOSempa.SelectedIndex = 0 Then
            Select Case idioma
                Case 0
                    MsgBox("Por favor Seleccione Usuario")
                Case 1
                    MsgBox("Please, Select User")
            End Select
        Else
            Dim entrada As Date
            Dim salida As String
            Dim horafichada As Date
            Dim retrasohorafichada As Date
            Dim anticipohorafichada As Date
            Dim diferencia As Date
            Dim horastotales As Date
            Dim tiempotrabajado As Date
            Dim totaltrabajado As Date
            Dim usuario As String
            Dim fecha As String
            fecha = Format(Now.Date, "yyyy/MM/dd")
            Dim tabla As String
            tabla = "temporal"

            Select Case idioma

                Case 0

                    ToolStripStatusLabel1.Text = "Procesando..."

                Case 1

                    ToolStripStatusLabel1.Text = "Procesing..."

            End Select
            ' The table may not exist yet, so a failed drop is ignored.
            Try
                Dim command2 As New MySQLCommand
                command2.CommandText = "drop table " & nombreTabla(tabla)
                command2.CommandType = CommandType.Text
                command2.Connection = DBCon
                command2.ExecuteNonQuery()
            Catch
            End Try
            Dim cadena3 As String
            ' Creates the table in a fixed schema with only an auto-increment id. The columns are
            ' then added one by one, all as varchar(40), so times are stored as text.
            cadena3 = "CREATE TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
            Dim command1 As New MySQLCommand
            command1.CommandText = cadena3
            command1.CommandType = CommandType.Text
            command1.Connection = DBCon
            command1.ExecuteNonQuery()
            cadena3 = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"
            Dim commando5 As New MySQLCommand
            commando5.CommandText = cadena3
            commando5.CommandType = CommandType.Text
            commando5.Connection = DBCon
            commando5.ExecuteNonQuery()
            cadena3 = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " ADD COLUMN `usuario` varchar(40) NULL DEFAULT NULL;"
            Dim commando4 As New MySQLCommand
            commando4.CommandText = cadena3
            commando4.CommandType = CommandType.Text
            commando4.Connection = DBCon
            commando4.ExecuteNonQuery()
            cadena3 = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " ADD COLUMN `fecha` varchar(40) NULL DEFAULT NULL;"
            Dim commando3 As New MySQLCommand
            commando3.CommandText = cadena3
            commando3.CommandType = CommandType.Text
            commando3.Connection = DBCon
            commando3.ExecuteNonQuery()
            cadena3 = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " ADD COLUMN `Entrada` varchar(40) NULL DEFAULT NULL;"
            Dim command4 As New MySQLCommand
            command4.CommandText = cadena3
            command4.CommandType = CommandType.Text
            command4.Connection = DBCon
            command4.ExecuteNonQuery()
            cadena3 = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " ADD COLUMN `Salida` varchar(40) NULL DEFAULT NULL;"
            Dim commando6 As New MySQLCommand
            commando6.CommandText = cadena3
            commando6.CommandType = CommandType.Text
            commando6.Connection = DBCon
            commando6.ExecuteNonQuery()
            cadena3 = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & nombreTabla(tabla) & " ADD COLUMN `Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"
            Dim command45 As New MySQLCommand
            command45.CommandText = cadena3
            command45.CommandType = CommandType.Text
            command45.Connection = DBCon
            command45.ExecuteNonQuery()

            With fichemp
                Dim comando As New MySQLCommand
                comando.Connection = DBCon
                ' codusuario is compared as the quoted text of the numeric id, and the date bounds
                ' are bound as parameters.
                comando.CommandText = "SELECT * FROM " & nombreTabla("FICHAJES") & "  where (codusuario = '" & Val(.USUARIOSempa.Text) & "') and (fecha between @desde And @hasta)"
                agregarParametro(comando, "@desde", .fechalistadosemp1.Text)
                agregarParametro(comando, "@hasta", .fechalistadosemp2.Text)
                comando.CommandType = CommandType.Text
                Dim reader As IDataReader
                Try
                    reader = comando.ExecuteReader
                Catch
                    MsgBox("Error " + Err.Description)
                    Exit Sub
                End Try
                While reader.Read
                    usuario = reader.Item("usuaRIO")
                    salida = reader.Item("ES")
                    fecha = reader.Item("fecha")

                    ' A null retraso or anticipo fails the Date conversion, and the error is
                    ' swallowed.
                    Try
                        retrasohorafichada = reader.Item("retraso")
                    Catch
                    End Try
                    Try
                        anticipohorafichada = reader.Item("anticipo")
                    Catch
                    End Try
                    ' Only the exact text "Entrada" starts a pair. Every other ES value counts as
                    ' an exit and is closed against the most recent entry time.
                    If salida = "Entrada" Then

                        entrada = reader.Item("hora")
                        ' Each total adds the hours, minutes and seconds of a Date to a Date that
                        ' starts at its minimum value. For example, 7:30 plus 8:15 gives 15:45 on
                        ' the first day. Totals past 24 hours move into the date part. Late and
                        ' early times are added on entry rows and again on exit rows.
                        horastotales = horastotales.AddHours(retrasohorafichada.Hour)
                        horastotales = horastotales.AddMinutes(retrasohorafichada.Minute)
                        horastotales = horastotales.AddSeconds(retrasohorafichada.Second)

                        diferencia = diferencia.AddHours(anticipohorafichada.Hour)
                        diferencia = diferencia.AddMinutes(anticipohorafichada.Minute)
                        diferencia = diferencia.AddSeconds(anticipohorafichada.Second)
                    Else
                        ' When two exits come in a row, both are paired with the same last entry.
                        horafichada = reader.Item("hora")

                        ' Reset before each pair so that a failed sTiempo call adds zero rather
                        ' than the previous pair's time.
                        tiempotrabajado = Nothing
                        Try
                            tiempotrabajado = sTiempo(entrada, horafichada)
                        Catch
                        End Try

                        totaltrabajado = totaltrabajado.AddHours(tiempotrabajado.Hour)
                        totaltrabajado = totaltrabajado.AddMinutes(tiempotrabajado.Minute)
                        totaltrabajado = totaltrabajado.AddSeconds(tiempotrabajado.Second)
                        horastotales = horastotales.AddHours(retrasohorafichada.Hour)
                        horastotales = horastotales.AddMinutes(retrasohorafichada.Minute)
                        horastotales = horastotales.AddSeconds(retrasohorafichada.Second)

                        diferencia = diferencia.AddHours(anticipohorafichada.Hour)
                        diferencia = diferencia.AddMinutes(anticipohorafichada.Minute)
                        diferencia = diferencia.AddSeconds(anticipohorafichada.Second)
                        Dim commando As New MySQLCommand
                        ' Inserts one row per exit. The user and date go in as parameters, while
                        ' the entry, exit and worked times are written in their default Date
                        ' string form, which is what the grid shows.
                        commando.CommandText = "INSERT INTO velnenix_VELTEVIK_Retail_NET." & nombreTabla(tabla) & " (codusuario,usuario,fecha,entrada,salida, horas_trabajadas) values('" & Val(.USUARIOSempa.Text) & "',@usuario,@fecha,'" & entrada & "','" & horafichada & "', '" & tiempotrabajado & "')"
                        agregarParametro(commando, "@usuario", usuario)
                        agregarParametro(commando, "@fecha", fecha)
                        commando.CommandType = CommandType.Text
                        commando.Connection = DBCon
                        commando.ExecuteNonQuery()
                    End If
                End While
                reader.Close()
                reader = Nothing

                ' The grid reads the table just filled, so this call must come after the loop.
                Call showgrid5()
                ' Totals appear only for idioma 0 or 1. A total under 24 hours prints as a time
                ' only, because its Date is still on the first day.
                Select Case idioma
                    Case 0
                        .thoras.Text = "Total Horas Trabajadas: " & totaltrabajado
                        .tretraso.Text = "Total Horas perdidas del horario: " & horastotales
                        .tanticipo.Text = "Total Horas Añadidas al Horario: " & diferencia
                    Case 1
                        .thoras.Text = "Total Hours Worked: " & totaltrabajado
                        .tretraso.Text = "Total Hours Lost Time: " & horastotales
                        .tanticipo.Text = "Total Overtime: " & diferencia
                End Select
                ToolStripStatusLabel1.Text = ""

            End With
        End If

    End Sub
    ''' <summary>
    ''' Adds an "H:mm" duration to an "H:mm" time on a fixed date and returns the short time string,
    ''' so "08:30" plus "01:45" gives 10:15. Past midnight the day is dropped: "23:00" plus "02:00"
    ''' rolls into the next day, and only 1:00 comes back. Seconds are never read. Text without a
    ''' colon, or with parts that are not whole numbers, throws.
    ''' </summary>
    Public Function SumarHoras(ByVal h1 As String, ByVal h2 As String) As String
        Dim separador1() = h1.Split(":")
        Dim separador2() = h2.Split(":")
        Dim d As New Date(1900, 1, 1, Integer.Parse(separador1(0)), Integer.Parse(separador1(1)), 0)
        d = d.AddHours(Integer.Parse(separador2(0)))
        d = d.AddMinutes(Integer.Parse(separador2(1)))
        Return d.ToShortTimeString()
    End Function
    ''' <summary>
    ''' Shows the temporal table built by creartablatempFICHAJESemparaejados in the paired clock-in
    ''' grid. A failed fill shows a message and leaves the grid as it was.
    ''' </summary>
    Private Sub showgrid5()
        With fichemp

            Dim command As MySQLCommand
            command = New MySQLCommand
            command.Connection = DBCon
            command.CommandText = "SELECT * FROM " & nombreTabla("temporal")
            command.CommandType = CommandType.Text
            Dim da As New MySQLDataAdapter(command)
            Dim ds As New DataSet
            Try
                da.Fill(ds)
                .DataGrid4.DataSource = ds.Tables(0).DefaultView
            Catch
                MsgBox("Error " & Err.Description)
            End Try
            Dim command2 As New MySQLCommand
            command2.Connection = DBCon
            command2.CommandText = "SELECT * FROM  " & nombreTabla("temporal")
            command2.CommandType = CommandType.Text
            Dim reader As IDataReader
            Try
                reader = command2.ExecuteReader
            Catch
                MsgBox("Error " & Err.Description)
                Exit Sub
            End Try
            reader.Close()

        End With
    End Sub

    Private Sub CrearBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearBaseDeDatosToolStripMenuItem.Click
        CrearBD.ShowDialog()
    End Sub


    ''' <summary>
    ''' The two employee lists are filled before the dialog opens modally, so it shows the current
    ''' working and absent counts.
    ''' </summary>
    Private Sub EmpleadosTrabajandoActualmenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosTrabajandoActualmenteToolStripMenuItem.Click
        empleadostrabajando()
        empleact.ShowDialog()
    End Sub
End Class
