' Incidence and attendance features of the main form, run against MySQL tables whose names are a
' base name followed by the text of `server`, through the shared `DBCon` connection. Menu handlers
' first load data into a dialog form and then show it modally, so the dialog opens already filled.
' `TextoSql` and `TablaSql` escape values and table names before they are joined into SQL text.
' For the incidence report, `creartablatinc` rebuilds a `temporalinc` table, copies the selected
' user's incidences into it with their durations, and then calls `showgrid6` to bind that table to
' the grid. The shared `idioma` value picks Spanish (0) or English (1) messages.
Imports MySQLDriverCS

Imports System.net.Sockets
Imports Microsoft.Win32
Imports System.IO.Ports

Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Management


Imports NBioBSPCOMLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal. It doubles backslashes and
    ''' single quotes, so O'Ne\il becomes O''Ne\\il. Nothing becomes an empty string, so callers
    ''' never join a null into the SQL.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Quotes a table name in backticks and doubles any backtick inside it. For example, USUARIOS1
    ''' becomes `USUARIOS1`. The whole name, including the server suffix, is quoted as a single
    ''' identifier.
    ''' </summary>
    Private Function TablaSql(ByVal nombre As String) As String
        If nombre Is Nothing Then nombre = ""
        Return "`" & nombre.Replace("`", "``") & "`"
    End Function

    ''' <summary>
    ''' Splits the users of the current server's user table between the two lists of `empleact`. A
    ''' `df` value of exactly "d" goes to ListBox1, and any other value goes to ListBox2. Each
    ''' list's count is then written to its label.
    ''' </summary>
    Sub empleadostrabajando()
        Dim Rd As IDataReader
        Dim Rd2 As IDataReader
        With empleact


            ' Both lists are cleared first, so when the query fails the dialog shows empty lists
            ' rather than stale ones.
            .ListBox1.Items.Clear()
            .ListBox2.Items.Clear()

            Dim Comm4 As New MySQLCommand
            Comm4.Connection = DBCon
            Comm4.CommandText = "SELECT * FROM " & TablaSql("USUARIOS" & server.Text)
            Comm4.CommandType = CommandType.Text

            Try
                Rd2 = Comm4.ExecuteReader
            Catch : MsgBox("Error " & Err.Description)
                Exit Sub
            End Try


            Do While Rd2.Read

                ' `Estado` is not declared in this method, so the value from the last row read
                ' stays in it after the loop ends.
                Estado = Rd2("df")
                If Estado = "d" Then
                    .ListBox1.Items.Add(Rd2("nombre"))
                Else
                    .ListBox2.Items.Add(Rd2("nombre"))
                End If
            Loop

            Rd2.Close()
            Rd2 = Nothing

            ' The counts are taken after the loop, so they match the number of rows placed in each
            ' list.
            .emplet.Text = .ListBox1.Items.Count
            .emplea.Text = .ListBox2.Items.Count

            Dim Comm5 As New MySQLCommand
            Comm5.Connection = DBCon
            Comm5.CommandText = "SELECT * FROM  " & TablaSql("USUARIOS" & server.Text)
            Comm5.CommandType = CommandType.Text

            Try
                Rd = Comm5.ExecuteReader
            Catch : MsgBox("Error " & Err.Description)
                Exit Sub
            End Try
            Rd.Close()

        End With

    End Sub
    Private Sub FICHAJESToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FICHAJESToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Fills the nine description boxes before `ShowDialog`, so the dialog opens with the stored
    ''' texts.
    ''' </summary>
    Private Sub TiposDeIncidenciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeIncidenciaToolStripMenuItem.Click
        SHOWDATAinci()
        tipoinici.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads incidence type descriptions into the boxes `t1` to `t9` by matching each row's `id`.
    ''' Rows with other ids are ignored. A box whose id has no row keeps whatever text it had
    ''' before.
    ''' </summary>
    Private Sub SHOWDATAinci()


        Dim Rd As IDataReader
        With tipoinici


            Dim Comm3 As New MySQLCommand
            Comm3.Connection = DBCon
            Comm3.CommandText = "SELECT * FROM " & TablaSql("TIPOS_INCIDENCIA" & server.Text)
            Comm3.CommandType = CommandType.Text

            Try
                Rd = Comm3.ExecuteReader
            Catch : MsgBox("Error " & Err.Description)
                Exit Sub
            End Try

            Do While Rd.Read


                Select Case Rd("id")
                    Case 1 : .t1.Text = Rd("descripcion")
                    Case 2 : .t2.Text = Rd("descripcion")
                    Case 3 : .t3.Text = Rd("descripcion")
                    Case 4 : .t4.Text = Rd("descripcion")
                    Case 5 : .t5.Text = Rd("descripcion")
                    Case 6 : .t6.Text = Rd("descripcion")
                    Case 7 : .t7.Text = Rd("descripcion")
                    Case 8 : .t8.Text = Rd("descripcion")
                    Case 9 : .t9.Text = Rd("descripcion")

                End Select


            Loop

            Rd.Close()
            Rd = Nothing
        End With

    End Sub
    ''' <summary>
    ''' Writes each box `t1` to `t9` back to the row with the same ID, which mirrors the mapping in
    ''' `SHOWDATAinci`. There is no error handling here, so a failing update throws to the caller,
    ''' the updates after it are skipped, and the earlier ones stay applied.
    ''' </summary>
    Sub actualizarinci()

        Dim Comm5 As MySQLCommand

        With tipoinici

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t1.Text) & "' Where ID = '1'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t2.Text) & "' Where ID = '2'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t3.Text) & "' Where ID = '3'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t4.Text) & "' Where ID = '4'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()


            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t5.Text) & "' Where ID = '5'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t6.Text) & "' Where ID = '6'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t7.Text) & "' Where ID = '7'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t8.Text) & "' Where ID = '8'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

            Comm5 = New MySQLCommand
            Comm5.CommandText = "update " & TablaSql("TIPOS_INCIDENCIA" & server.Text) & "  set descripcion= '" & TextoSql(.t9.Text) & "' Where ID = '9'"
            Comm5.CommandType = CommandType.Text
            Comm5.Connection = DBCon
            Comm5.ExecuteNonQuery()

        End With
    End Sub
    ''' <summary>
    ''' Fills the user list of `Listadoinci` before the dialog opens.
    ''' </summary>
    Private Sub ListadoDeINCIDENCIASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeINCIDENCIASToolStripMenuItem.Click
        llenarUSUARIOS()
        Listadoinci.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the incidence report for one user over a date range. It drops and recreates the
    ''' `temporalinc` table for this server, copies each matching incidence row into it with its
    ''' duration, shows the table in the grid, and writes the total hours to a label.
    ''' </summary>
    Sub creartablatinc()
        With Listadoinci
            ' Index 0 counts as "no user chosen". Each user's entry starts with its code, which
            ' the query below takes as codusuario.
            If .USUARIOSempa.SelectedIndex = 0 Then
                Select Case idioma
                    Case 0 : MsgBox("Por favor Seleccione Usuario")
                    Case 1 : MsgBox("Please select User")

                End Select
                ' Returns before anything is dropped, so the previous report table stays intact.
                Exit Sub
            End If


            ToolStripStatusLabel1.Text = "Procesando..."
            ' `showgrid6` reads a table with this same literal name, so the two names must stay
            ' equal.
            tabla = "temporalinc"


            ' Dropping fails when the table does not exist yet, as on the first run, and that
            ' error is deliberately ignored.
            Try ' nombre de la tabla
                Dim Comm3 As New MySQLCommand
                Comm3.CommandText = "drop table " & TablaSql(tabla & server.Text)
                Comm3.CommandType = CommandType.Text
                Comm3.Connection = DBCon
                Comm3.ExecuteNonQuery()
            Catch
            End Try


            ' The table is created with only its auto-increment `id`, and each report column is
            ' then added by a separate ALTER. None of these statements is guarded, so a failure
            ' throws and leaves the status label on "Procesando...".
            Dim Act As String = "CREATE TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " (  `id` int(11) NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"

            Dim comm10 As New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()


            ' Every report column is `varchar(40)`, so dates, times and durations are stored as
            ' text in whatever format the insert below produces.
            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()



            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `usuario` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()

            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `fecha` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()

            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `incidencia` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()

            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `Entrada` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()

            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `Salida` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()


            Act = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET`." & TablaSql(tabla & server.Text) & " ADD COLUMN `Horas_de_Incidencia` varchar(40) NULL DEFAULT NULL;"

            comm10 = New MySQLCommand
            comm10.CommandText = Act
            comm10.CommandType = CommandType.Text
            comm10.Connection = DBCon
            comm10.ExecuteNonQuery()


            Dim Rd As IDataReader
            Dim fecha1 As Date
            Dim horasTT As Date
            Dim h1 As Date
            Dim horasTranscurridas As Date
            Dim usu As String
            Dim tinc As String
            Dim f As Date


            Dim Comm5 As New MySQLCommand
            Comm5.Connection = DBCon
            ' `Val` reads only the leading number of the selected entry, so "12 - Ana" gives 12.
            ' The date bounds are compared as text by the database in the form the user typed
            ' them.
            Comm5.CommandText = "SELECT * FROM " & TablaSql("INCIDENCIAS" & server.Text) & " where codusuario = '" & Val(.USUARIOSempa.Text) & "' and fecha between '" & TextoSql(.fechalistadosemp1.Text) & "' And '" & TextoSql(.fechalistadosemp2.Text) & "'"
            Comm5.CommandType = CommandType.Text

            Try
                Rd = Comm5.ExecuteReader
            Catch : MsgBox("Error " & Err.Description)
                Exit Sub
            End Try
            Do While Rd.Read()

                usu = Rd("usuaRIO")
                tinc = Rd("incidencia")
                fecha1 = Rd("fecha")
                ' The end time defaults to the current time, so an incidence with no `Hora_final`
                ' is measured up to now.
                f = Now.ToShortTimeString
                h1 = Rd("hora_inicio")

                ' Reading a null `Hora_final` into a Date throws, and that error is swallowed so
                ' the default end time stays in place.
                Try
                    f = Rd("Hora_final")
                Catch
                End Try
                ' When `sTiempo` throws, the duration stays at Nothing, which is 00:00:00, so the
                ' row adds no time.
                horasTranscurridas = Nothing
                Try

                    horasTranscurridas = sTiempo(h1, f)
                Catch
                End Try

                ' Only the time of day of each duration is added to the running total. For
                ' example, 01:30:00 plus 02:45:10 gives 04:15:10. Beyond 24 hours, the extra day
                ' goes into the date part of `horasTT` instead of the hour count.
                horasTT = horasTT.AddHours(horasTranscurridas.Hour)
                horasTT = horasTT.AddMinutes(horasTranscurridas.Minute)
                horasTT = horasTT.AddSeconds(horasTranscurridas.Second)


                ' The dates and times are converted to text with the current culture's format
                ' before being stored in the varchar columns.
                Act = "INSERT INTO velnenix_VELTEVIK_Retail_NET." & TablaSql(tabla & server.Text) & " (codusuario,usuario,fecha,incidencia, entrada,salida, horas_de_incidencia) values('" & Val(.USUARIOSempa.Text) & "','" & TextoSql(usu) & "','" & fecha1 & "','" & TextoSql(tinc) & "','" & h1 & "','" & f & "', '" & horasTranscurridas & "')"


                comm10 = New MySQLCommand
                comm10.CommandText = Act
                comm10.CommandType = CommandType.Text
                comm10.Connection = DBCon
                comm10.ExecuteNonQuery()

            Loop
            Rd.Close()
            Rd = Nothing


            ' The grid is filled only after the reader is closed and every row has been inserted,
            ' so it shows the complete report.
            showgrid6()
            ' With an `idioma` other than 0 or 1, the total label is left unchanged.
            Select Case idioma
                Case 0 : .thoras.Text = ("Total Horas en INCIDENCIAS: " & horasTT)
                Case 1 : .thoras.Text = ("Total Hours in Incidence: " & horasTT)
            End Select

            ToolStripStatusLabel1.Text = ""

        End With

    End Sub
    ''' <summary>
    ''' Reads the whole `temporalinc` table of the current server into a DataSet and binds its first
    ''' table's default view to `DataGrid4`. On failure it shows the error and leaves the grid's
    ''' previous source in place.
    ''' </summary>
    Private Sub showgrid6()

        Dim objAdapter As MySQLDataAdapter
        Dim objData As DataSet
        With Listadoinci

            ' data grid

            Dim objCmd As New MySQLCommand
            objCmd.Connection = DBCon
            objCmd.CommandText = "SELECT * FROM " & TablaSql("temporalinc" & server.Text)
            objCmd.CommandType = CommandType.Text

            objAdapter = New MySQLDataAdapter(objCmd)
            objData = New DataSet()

            Try
                objAdapter.Fill(objData)

                .DataGrid4.DataSource = objData.Tables(0).DefaultView()

            Catch : MsgBox("Error " & Err.Description)
                Exit Sub
            End Try


        End With
    End Sub
    ''' <summary>
    ''' Fills the list of open incidences before the dialog opens.
    ''' </summary>
    Private Sub EmpleadosEnIncidenciaAcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosEnIncidenciaAcToolStripMenuItem.Click
        empleadosincidencia()
        empleinci.ShowDialog()

    End Sub
    ''' <summary>
    ''' Lists every incidence row in INCIDENCIAS that has no `Hora_final`, which counts as an
    ''' incidence still in progress, as "usuario&lt;TAB&gt;incidencia".
    ''' </summary>
    Sub empleadosincidencia()

        With empleinci

            .ListBox1.Items.Clear()

            With .ListBox1
                Dim Rd As IDataReader

                Dim Comm5 As New MySQLCommand
                Comm5.Connection = DBCon
                Comm5.CommandText = "SELECT * FROM " & TablaSql("INCIDENCIAS" & server.Text)
                Comm5.CommandType = CommandType.Text

                Try
                    Rd = Comm5.ExecuteReader
                Catch : MsgBox("Error " & Err.Description)
                    Exit Sub
                End Try
                Dim objAdapter As MySQLDataAdapter
                Dim objData As DataSet
                Dim tiempoff As String

                Do While Rd.Read()

                    tiempoff = ""

                    ' A null `Hora_final` cannot convert to String and throws. The error is
                    ' swallowed, so `tiempoff` stays empty and the row counts as open.
                    Try
                        tiempoff = Rd("Hora_final")
                    Catch
                    End Try

                    If tiempoff = "" Then
                        ' `Replace` turns every comma into a tab, so a comma inside the user or
                        ' incidence text also splits into columns.
                        .Items.Add(Replace((Rd("usuaRIO") & "," & Rd("incidencia")), ",", vbTab))
                    End If

                    objAdapter = New MySQLDataAdapter(Comm5)
                    objData = New DataSet()
                    objAdapter.Fill(objData)

                Loop

                Rd.Close()
                Rd = Nothing

            End With
        End With
    End Sub

    ''' <summary>
    ''' Runs `ulthorario` before opening the new schedule dialog.
    ''' </summary>
    Private Sub NuevoHorarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoHorarioToolStripMenuItem.Click
        ulthorario()
        Nhorario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when other code attaches it to an event. It opens
    ''' `inicio` with `Show`, so Form1 stays usable.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        inicio.Show()
    End Sub

    ''' <summary>
    ''' Has no Handles clause either. It opens `registro` with `Show`, so Form1 stays usable.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        registro.Show()
    End Sub
End Class
