' Records employee clock-ins, clock-outs and incidents in MySQL tables, and fills the lists for
' the incident and clocking dialogs. Every table name is a fixed prefix plus server.Text, wrapped
' by SqlTabla, and text values go into queries through SqlTexto. The menu handlers set the shared
' field tipo and then pass a fingerprint capture to UserIdentify; anotar_fichaje branches on tipo.
' For a clocking, anotar_fichaje flips the user's DF flag and sets Estado. It then reads the
' schedule for today, computes retraso and anticipo, inserts the clocking and reports it in the
' status bar. For an incident it opens or closes an INCIDENCIAS row for the current inci.
Imports MySQLDriverCS

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each backslash and each single quote so the text can sit inside a single-quoted
    ''' MySQL literal, for example O'Brien becomes O''Brien. Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Wraps a table name in backticks and doubles any backtick inside it, so USUARIOS1 becomes
    ''' `USUARIOS1`.
    ''' </summary>
    Private Function SqlTabla(ByVal nombre As String) As String
        Return "`" & nombre.Replace("`", "``") & "`"
    End Function

    ''' <summary>
    ''' Handles one identification for the user whose id is x. When tipo is "Comprobando" nothing is
    ''' done. Otherwise the user's DF flag is flipped, and then either a clocking or an incident is
    ''' written, depending on tipo.
    ''' </summary>
    Private Sub anotar_fichaje(ByVal x As Integer)

        If tipo = "Comprobando" Then
        Else
            Dim diasemana As String
            Dim horario As String

            Dim df, coment As String
            Dim MySQLCmd As MySQLCommand
            Dim reader As IDataReader
            Dim fecha As DateTime
            Dim fech As String
            Dim hora As DateTime
            Dim queryCommand7 As MySQLCommand
            Dim reader2 As IDataReader
            ' fech and hora are taken once, so the DF update, the schedule lookup and the insert
            ' all use the same moment.
            fech = Format(Now.Date, "yyyy/MM/dd")
            hora = Now.TimeOfDay.ToString
            MySQLCmd = New MySQLCommand
            MySQLCmd.Connection = DBCon
            MySQLCmd.CommandText = "SELECT * FROM " & SqlTabla("USUARIOS" & server.Text) & "  where id = " & x
            MySQLCmd.CommandType = CommandType.Text
            ' Only this read and the incident read are guarded; on failure a message is shown and
            ' the method returns before anything is written.
            Try
                reader = MySQLCmd.ExecuteReader

            Catch ex As Exception
                MsgBox("Error " & Err.Description)
                Return
            End Try

            ' horario names the user's schedule row and df holds the in/out flag. If no user row
            ' matches, coment and horario stay unset and Estado keeps its previous value.
            While reader.Read
                horario = reader("horario")
                df = reader("df")

                ' The local df is not reassigned, so the DF of 'd' is flipped to 'f' here and the
                ' next If does not flip it back. Any other DF value leaves the flag and Estado
                ' untouched.
                If df = "d" Then
                    coment = "Salida"

                    Dim queryCommand6 As New MySQLCommand
                    queryCommand6.CommandText = "update " & SqlTabla("USUARIOS" & server.Text) & "  set DF= 'f' Where ID = '" & x & "'"
                    queryCommand6.CommandType = CommandType.Text
                    queryCommand6.Connection = DBCon
                    queryCommand6.ExecuteNonQuery()
                    Estado = "Salida"
                Else ''''''''ENTRADA
                End If

                ' DF 'f' means the next clocking is an entry; it is flipped to 'd', so entries and
                ' exits alternate.
                If df = "f" Then
                    coment = "Entrada"

                    Dim queryCommand5 As New MySQLCommand
                    queryCommand5.CommandText = "update " & SqlTabla("USUARIOS" & server.Text) & "  set DF= 'd' Where ID = '" & x & "'"
                    queryCommand5.CommandType = CommandType.Text
                    queryCommand5.Connection = DBCon
                    queryCommand5.ExecuteNonQuery()
                    Estado = "Entrada"
                Else
                End If
            End While
            reader.Close()
            reader = Nothing

            ' Incidents skip schedule handling and go on to the INCIDENCIAS code below the End If.
            If tipo = "Incidencia" Then
            Else
                fecha = Now.Date
                ' Weekday counts from Monday (1, the l columns), whatever the machine's
                ' regional setting.
                diasemana = Weekday(fecha, FirstDayOfWeek.Monday)
                queryCommand7 = New MySQLCommand
                queryCommand7.Connection = DBCon
                ' Loads the HORARIOS row whose id is the user's horario, from which only today's
                ' columns are used.
                queryCommand7.CommandText = "SELECT * FROM " & SqlTabla("HORARIOS" & server.Text) & "  where id = '" & SqlTexto(horario) & "'"
                queryCommand7.CommandType = CommandType.Text
                reader2 = queryCommand7.ExecuteReader
                Dim ent1, sal1, ent2, sal2, horlabor As String
                While reader2.Read
                    ' Each day has its own column group: first entry and exit, second entry and
                    ' exit, and a working-hours value. For example, Saturday gives 6 and reads
                    ' she1, shs1, she2, shs2 and sl.
                    Select Case diasemana
                        Case 1
                            ent1 = reader2("lhe1")
                            sal1 = reader2("lhs1")
                            ent2 = reader2("lhe2")
                            sal2 = reader2("lhs2")
                            horlabor = reader2("ll")
                        Case 2
                            ent1 = reader2("mhe1")
                            sal1 = reader2("mhs1")
                            ent2 = reader2("mhe2")
                            sal2 = reader2("mhs2")
                            horlabor = reader2("ml")
                        Case 3
                            ent1 = reader2("xhe1")
                            sal1 = reader2("xhs1")
                            ent2 = reader2("xhe2")
                            sal2 = reader2("xhs2")
                            horlabor = reader2("xl")
                        Case 4
                            ent1 = reader2("jhe1")
                            sal1 = reader2("jhs1")
                            ent2 = reader2("jhe2")
                            sal2 = reader2("jhs2")
                            horlabor = reader2("jl")
                        Case 5
                            ent1 = reader2("vhe1")
                            sal1 = reader2("vhs1")
                            ent2 = reader2("vhe2")
                            sal2 = reader2("vhs2")
                            horlabor = reader2("vl")
                        Case 6
                            ent1 = reader2("she1")
                            sal1 = reader2("shs1")
                            ent2 = reader2("she2")
                            sal2 = reader2("shs2")
                            horlabor = reader2("sl")
                        Case 7
                            ent1 = reader2("dhe1")
                            sal1 = reader2("dhs1")
                            ent2 = reader2("dhe2")
                            sal2 = reader2("dhs2")
                            horlabor = reader2("dl")
                    End Select
                End While
                reader2.Close()
                reader2 = Nothing

                ' sTiempo is always given the earlier time first. An entry before sal1 is
                ' measured against ent1. After ent1 it counts as lateness, and at or before
                ' ent1 it counts as early. For example, with ent1 09:00 and an entry at 09:10,
                ' retraso comes from sTiempo(09:00, 09:10). Both start at 00:00 for each clocking.
                retraso = "00:00"
                anticipo = "00:00"
                Select Case Estado
                    Case "Entrada"
                        ' An entry at or after sal1 is judged against the second shift instead.
                        If hora < sal1 Then
                            If hora > ent1 Then 'entrada1
                                retraso = sTiempo(ent1, hora)
                                anticipo = "00:00"
                            Else ''anticipo
                                retraso = "00:00"
                                anticipo = sTiempo(hora, ent1)
                            End If 'FIN entrada1

                        Else
                            ' An entry at or after sal2 leaves both at 00:00.
                            If hora < sal2 Then 'descanso entrada 2
                                ' An entry between sal1 and ent2, for example 15:00 with ent2
                                ' 16:00, falls in the break and is stored as anticipo from
                                ' sTiempo(15:00, 16:00).
                                If hora > ent2 Then '' entrada2
                                    retraso = sTiempo(ent2, hora)
                                    anticipo = "00:00"
                                Else 'descanso entrada 2
                                    retraso = "00:00"
                                    anticipo = sTiempo(hora, ent2)
                                End If
                            Else 'descanso entrada 2
                            End If

                        End If
                    ' For exits the roles are reversed: leaving before the shift end is stored
                    ' as retraso, and leaving at or after it as anticipo. Before ent2 the end
                    ' is sal1, after ent2 it is sal2, and an exit exactly at ent2 leaves both at
                    ' 00:00.
                    Case "Salida"
                        'ingresar hora anticilada o retrasada
                        If hora < ent2 Then 'salida 1
                            ' With sal1 14:00, an exit at 13:30 gives retraso from sTiempo(13:30,
                            ' 14:00), and an exit at 14:20 gives anticipo from sTiempo(14:00,
                            ' 14:20).
                            If hora < sal1 Then
                                retraso = sTiempo(hora, sal1)
                                anticipo = "00:00"
                            Else 'anticipo
                                retraso = "00:00"
                                anticipo = sTiempo(sal1, hora)
                            End If 'fin salida 1
                        Else
                            If hora > ent2 Then 'descanso salida 2
                                If hora < sal2 Then '' SALIDA2
                                    retraso = sTiempo(hora, sal2)
                                    anticipo = "00:00"
                                Else 'anticipo 2
                                    retraso = "00:00"
                                    anticipo = sTiempo(sal2, hora)
                                End If
                            Else
                            End If
                        End If

                End Select

                ''guardamos el fichaje
                Dim queryCommand As New MySQLCommand
                ' coment ("Entrada" or "Salida") goes into the ES column, and the identified name
                ' from textcompro2 goes into usuario.
                queryCommand.CommandText = "INSERT INTO " & SqlTabla("FICHAJES" & server.Text) & " (codusuario,usuario, fecha,hora,retraso,anticipo,ES) values('" & x & "','" & SqlTexto(textcompro2.Text) & "','" & fech & "','" & hora & "','" & retraso & "','" & anticipo & "','" & coment & "')"
                queryCommand.CommandType = CommandType.Text
                queryCommand.Connection = DBCon
                queryCommand.ExecuteNonQuery()
                ' idioma 0 gives the Spanish message and 1 the English one. Any other value leaves
                ' the status label unchanged.
                Select Case idioma
                    Case 0
                        ToolStripStatusLabel1.Text = "Ultimo registro " & Estado & " " & textcompro2.Text & " a las " & Now.ToString
                    Case 1
                        ToolStripStatusLabel1.Text = "Last Record " & Estado & " " & textcompro2.Text & " at " & Now.ToString
                End Select
                ' Returning here keeps a clocking from reaching the incident code below.
                Return
            End If

            ''Comprobar si hay incidencia 
            Dim queryCommand4 As MySQLCommand
            Dim reader4 As IDataReader

            queryCommand4 = New MySQLCommand
            queryCommand4.Connection = DBCon
            ' Finds this user's rows for the selected incident type inci.
            queryCommand4.CommandText = "SELECT * FROM " & SqlTabla("INCIDENCIAS" & server.Text) & "  where codusuario = " & x & " and incidencia = " & inci
            queryCommand4.CommandType = CommandType.Text
            Dim horacomp As String
            Dim idcomp As Integer
            Dim horafin As String
            Try
                reader4 = queryCommand4.ExecuteReader

            Catch ex As Exception
                MsgBox("Error " & Err.Description)
                Return
            End Try

            ' Only the last row read is kept: its id, its start and its end. horacomp is reset for
            ' each row so that a row's start is not confused with an earlier one.
            While reader4.Read
                horacomp = ""
                horafin = Nothing
                idcomp = reader4("id")
                horacomp = reader4("Hora_Inicio")
                Try
                    ' A Hora_final that cannot be converted to String, such as a database null,
                    ' leaves horafin as Nothing, which marks the incident as still open.
                    horafin = reader4("Hora_final")
                Catch ex As Exception

                End Try

            End While
            reader4.Close()
            reader4 = Nothing
            ' With no rows horacomp is never assigned, and Nothing compares equal to "", so a new
            ' incident is started. An empty Hora_Inicio takes the same path.
            If horacomp = "" Then
                Dim queryCommand3 As New MySQLCommand
                queryCommand3.CommandText = "INSERT INTO " & SqlTabla("INCIDENCIAS" & server.Text) & " (codusuario,usuario, fecha,hora_inicio,incidencia) values('" & x & "','" & SqlTexto(textcompro2.Text) & "','" & fech & "','" & hora & "','" & inci & "')"
                queryCommand3.CommandType = CommandType.Text
                queryCommand3.Connection = DBCon
                queryCommand3.ExecuteNonQuery()
                inciden = "Inicio"
                Select Case idioma
                    Case 0
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                    Case 1
                        ToolStripStatusLabel1.Text = "Last Incidence # " & inci & " Estado " & inciden & " " & textcompro2.Text & " at " & Now.ToString
                End Select

            Else
                ' The last incident of this type is still open, so it is closed by writing the
                ' current time as its end on that row.
                If horafin = vbNullString Then
                    Dim queryCommand6 As New MySQLCommand
                    queryCommand6.CommandText = "update " & SqlTabla("INCIDENCIAS" & server.Text) & "  set hora_final= '" & hora & "' Where ID = '" & idcomp & "'"
                    queryCommand6.CommandType = CommandType.Text
                    queryCommand6.Connection = DBCon
                    queryCommand6.ExecuteNonQuery()
                    inciden = "Fin"
                    Select Case idioma
                        Case 0
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                        Case 1
                            ToolStripStatusLabel1.Text = "Last Incidence # " & inci & " Estado " & inciden & " " & textcompro2.Text & " at " & Now.ToString
                    End Select

                Else
                    ' The last incident of this type is already closed, so a new one is started.
                    Dim queryCommand3 As New MySQLCommand
                    queryCommand3.CommandText = "INSERT INTO " & SqlTabla("INCIDENCIAS" & server.Text) & " (codusuario,usuario, fecha,hora_inicio,incidencia) values('" & x & "','" & SqlTexto(textcompro2.Text) & "','" & fech & "','" & hora & "','" & inci & "')"
                    queryCommand3.CommandType = CommandType.Text
                    queryCommand3.Connection = DBCon
                    queryCommand3.ExecuteNonQuery()
                    inciden = "Inicio"
                    Select Case idioma
                        Case 0
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                        Case 1
                            ToolStripStatusLabel1.Text = "Last Incidence # " & inci & " Estado " & inciden & " " & textcompro2.Text & " at " & Now.ToString
                    End Select

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' tipo is set before identification so that anotar_fichaje records a clocking and not an
    ''' incident.
    ''' </summary>
    Private Sub FicharToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FicharToolStripMenuItem.Click
        textcompro.Text = ""
        tipo = "Fichaje"
        UserIdentify(NSDK.NSDK_GetHuella())

    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click

    End Sub

    ''' <summary>
    ''' The incident list is refilled each time, before the dialog opens modally.
    ''' </summary>
    Private Sub RegistrarIncidenciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarIncidenciaToolStripMenuItem.Click
        llenarINCIDENCIAS()
        listinci.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the incident-type list in listinci from TIPOS_INCIDENCIA. The prompt is always the
    ''' first item, so a real type is at index 1 or higher.
    ''' </summary>
    Private Sub llenarINCIDENCIAS()
        Dim MySQLCmd3 As MySQLCommand
        Dim reader3 As IDataReader


        listinci.linci.Items.Clear()

        Select Case idioma
            Case 0
                listinci.linci.Items.Add("Escoja Tipo de Incidencia")
            Case 1
                listinci.linci.Items.Add("Select Type of Incidence")
        End Select
        ' The prompt is preselected so the dialog opens with no type chosen. On a read error the
        ' list holds only the prompt.
        listinci.linci.SelectedIndex = 0
        MySQLCmd3 = New MySQLCommand
        MySQLCmd3.Connection = DBCon
        MySQLCmd3.CommandText = "SELECT * FROM " & SqlTabla("TIPOS_INCIDENCIA" & server.Text)
        MySQLCmd3.CommandType = CommandType.Text
        Try
            reader3 = MySQLCmd3.ExecuteReader

        Catch ex As Exception
            MsgBox("Error " & Err.Description)
            Return
        End Try

        While reader3.Read

            ' Each item has the form "id - descripcion", for example "3 - Medico".
            listinci.linci.Items.Add(reader3("id") & " - " & reader3("descripcion"))
        End While
        reader3.Close()
        reader3 = Nothing
    End Sub

    ''' <summary>
    ''' Public counterpart of the clocking handler: tipo "Incidencia" makes anotar_fichaje open or
    ''' close an incident for the current inci instead of writing a clocking.
    ''' </summary>
    Public Sub regincidencia()
        textcompro.Text = ""
        tipo = "Incidencia"
        UserIdentify(NSDK.NSDK_GetHuella())

    End Sub

    ''' <summary>
    ''' The user list is refilled through llenarUSUARIOS before the clocking list dialog opens
    ''' modally.
    ''' </summary>
    Private Sub ListadoDeFichaesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichaesToolStripMenuItem.Click
        llenarUSUARIOS()
        listfich.ShowDialog()
    End Sub
End Class
