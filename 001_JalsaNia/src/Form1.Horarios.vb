' Stores and reloads weekly schedules, runs a few maintenance actions and handles small window
' events for the main form, all through the open MySQL connection DBCon and other forms' controls.
' Schedule rows live in a per-server table named by TablaHorarios: insertnhorario writes one row
' from the Nhorario form, llenarnumHORARIOS lists the row ids in listHORARIOS, and
' showdataHORARIOS loads a chosen row back into that form's matching controls. Each day uses five
' columns, four text fields plus a 0/1 flag, under the prefixes L, M, X, J, V, S, D, which match
' control suffixes 0 to 6. VolumeSerialNumber reads a disk model through WMI, and PasaANumerosH
' turns it into the codes shown on the registro form. Exportar writes any DataGridView to a
' semicolon-separated file.
Imports MySQLDriverCS
Imports System.Security.Cryptography
Imports System.Management
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles backslashes and single quotes so that user text stays inside a single-quoted MySQL
    ''' literal, e.g. O'Neil\x becomes O''Neil\\x.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Builds a backtick-quoted table name from server.Text and doubles any backtick in it, so
    ''' server "01" gives `HORARIOS01`. Every schedule query here goes through it, so all of them
    ''' target the same table.
    ''' </summary>
    Private Function TablaHorarios() As String
        Return "`HORARIOS" & Replace(server.Text, "`", "``") & "`"
    End Function

    ''' <summary>
    ''' Inserts one schedule row from the Nhorario form and does not catch errors, so a failing
    ''' insert raises to the caller. DBCon must already be open.
    ''' </summary>
    Sub insertnhorario()

        ' Integer locals start at 0, so each day's flag is 0 unless its checkbox is checked.
        Dim llu, llm, llx, llj, llv, lls, lld As Integer

        With Nhorario

            If Nhorario.labo_0.Checked = True Then
                llu = 1
            End If

            If Nhorario.labo_1.Checked = True Then
                llm = 1
            End If

            If Nhorario.labo_2.Checked = True Then
                llx = 1
            End If

            If Nhorario.labo_3.Checked = True Then
                llj = 1
            End If

            If Nhorario.labo_4.Checked = True Then
                llv = 1
            End If

            If Nhorario.labo_5.Checked = True Then
                lls = 1
            End If

            If Nhorario.labo_6.Checked = True Then
                lld = 1
            End If

            ' Values follow the column list exactly: for each day, the four text boxes with suffix
            ' n (day 0 = L through 6 = D), then that day's flag. The flags are also sent as quoted
            ' text.
            Dim instxt As String = "INSERT INTO " & TablaHorarios() & "(LHE1,LHS1,LHE2,LHS2,LL,MHE1,MHS1,MHE2,MHS2,ML,XHE1,XHS1,XHE2,XHS2,XL,JHE1,JHS1,JHE2,JHS2,JL,VHE1,VHS1,VHE2,VHS2,VL,SHE1,SHS1,SHE2,SHS2,SL,DHE1,DHS1,DHE2,DHS2,DL) " & "values( '" & _
            EscaparTexto(.hentr1_0.Text) & "','" & _
            EscaparTexto(.hsal1_0.Text) & "','" & _
            EscaparTexto(.hentr2_0.Text) & "','" & _
            EscaparTexto(.hsal2_0.Text) & "','" & _
            llu & "','" & _
            EscaparTexto(.hentr1_1.Text) & "','" & _
            EscaparTexto(.hsal1_1.Text) & "','" & _
            EscaparTexto(.hentr2_1.Text) & "','" & _
             EscaparTexto(.hsal2_1.Text) & "','" & _
            llm & "','" & _
            EscaparTexto(.hentr1_2.Text) & "','" & _
             EscaparTexto(.hsal1_2.Text) & "','" & _
             EscaparTexto(.hentr2_2.Text) & "','" & _
             EscaparTexto(.hsal2_2.Text) & "','" & _
             llx & "','" & _
             EscaparTexto(.hentr1_3.Text) & "','" & _
             EscaparTexto(.hsal1_3.Text) & "','" & _
             EscaparTexto(.hentr2_3.Text) & "','" & _
             EscaparTexto(.hsal2_3.Text) & "','" & _
             llj & "','" & _
             EscaparTexto(.hentr1_4.Text) & "','" & _
             EscaparTexto(.hsal1_4.Text) & "','" & _
             EscaparTexto(.hentr2_4.Text) & "','" & _
             EscaparTexto(.hsal2_4.Text) & "','" & _
             llv & "','" & _
             EscaparTexto(.hentr1_5.Text) & "','" & _
             EscaparTexto(.hsal1_5.Text) & "','" & _
             EscaparTexto(.hentr2_5.Text) & "','" & _
             EscaparTexto(.hsal2_5.Text) & "','" & _
             lls & "','" & _
             EscaparTexto(.hentr1_6.Text) & "','" & _
             EscaparTexto(.hsal1_6.Text) & "','" & _
             EscaparTexto(.hentr2_6.Text) & "','" & _
             EscaparTexto(.hsal2_6.Text) & "','" & _
             lld & "')"


            Dim command As New MySQLCommand
            command.CommandText = instxt
            command.CommandType = CommandType.Text
            command.Connection = DBCon
            command.ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Loads the id list before the modal ShowDialog. GroupBox1 is shown and GroupBox2 hidden for
    ''' this listing mode.
    ''' </summary>
    Private Sub ListadoDeHORARIOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeHORARIOSToolStripMenuItem.Click
        llenarnumHORARIOS()
        listHORARIOS.GroupBox1.Visible = True
        listHORARIOS.GroupBox2.Visible = False
        listHORARIOS.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the listHORARIOS combo: a placeholder in the current language at index 0, then one
    ''' item per stored row id. If the query fails, a message is shown and only the placeholder is
    ''' left.
    ''' </summary>
    Sub llenarnumHORARIOS()
        listHORARIOS.snhorario.Items.Clear()

        ' idioma 0 gives Spanish text and 1 gives English. The same switch picks message language
        ' throughout this file.
        Select Case idioma
            Case 0
                listHORARIOS.snhorario.Items.Add("Escoja Horario")
            Case 1
                listHORARIOS.snhorario.Items.Add("Select Schedule")
        End Select

        listHORARIOS.snhorario.SelectedIndex = 0
        Dim reader As IDataReader
        Dim cmd As New MySQLDriverCS.MySQLCommand


        cmd.Connection = DBCon
        cmd.CommandText = "SELECT * FROM " & TablaHorarios()
        cmd.CommandType = CommandType.Text
        Try
            reader = cmd.ExecuteReader()
        Catch
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try

        Do While reader.Read


            listHORARIOS.snhorario.Items.Add(reader("id"))
        Loop
        reader.Close()
        reader = Nothing

    End Sub
    ''' <summary>
    ''' Fills the listHORARIOS controls from the row whose id matches. If no row matches, the
    ''' controls keep their old values. If several match, the last one read wins.
    ''' </summary>
    Sub showdataHORARIOS(ByVal id As Integer)

        Dim lun, mar, mie, jue, vie, sab, dom As Integer
        Dim reader As IDataReader
        Dim cmd As New MySQLDriverCS.MySQLCommand


        cmd.Connection = DBCon
        ' The numeric id is sent as a quoted literal, and MySQL converts it for the comparison.
        cmd.CommandText = "SELECT * FROM " & TablaHorarios() & " where id = '" & id & "'"
        cmd.CommandType = CommandType.Text
        Try
            reader = cmd.ExecuteReader()
        Catch
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try

        Do While reader.Read

            With listHORARIOS
                .hentr1_0.Text = reader("lhe1")
                .hsal1_0.Text = reader("lhs1")
                .hentr2_0.Text = reader("lhe2")
                .hsal2_0.Text = reader("lhs2")
                ' A stored flag of exactly 1 checks the day's box. Any other value clears it,
                ' which mirrors the 0/1 written by insertnhorario.
                lun = reader("ll")
                If lun = 1 Then
                    .labo_0.Checked = True
                Else
                    .labo_0.Checked = False
                End If

                .hentr1_1.Text = reader("mhe1")
                .hsal1_1.Text = reader("mhs1")
                .hentr2_1.Text = reader("mhe2")
                .hsal2_1.Text = reader("mhs2")
                mar = reader("ml")
                If mar = 1 Then
                    .labo_1.Checked = True
                Else
                    .labo_1.Checked = False
                End If

                .hentr1_2.Text = reader("xhe1")
                .hsal1_2.Text = reader("xhs1")
                .hentr2_2.Text = reader("xhe2")
                .hsal2_2.Text = reader("xhs2")
                mie = reader("xl")
                If mie = 1 Then
                    .labo_2.Checked = True
                Else
                    .labo_2.Checked = False
                End If

                .hentr1_3.Text = reader("jhe1")
                .hsal1_3.Text = reader("jhs1")
                .hentr2_3.Text = reader("jhe2")
                .hsal2_3.Text = reader("jhs2")
                jue = reader("jl")
                If jue = 1 Then
                    .labo_3.Checked = True
                Else
                    .labo_3.Checked = False
                End If

                .hentr1_4.Text = reader("vhe1")
                .hsal1_4.Text = reader("vhs1")
                .hentr2_4.Text = reader("vhe2")
                .hsal2_4.Text = reader("vhs2")
                vie = reader("vl")
                If vie = 1 Then
                    .labo_4.Checked = True
                Else
                    .labo_4.Checked = False
                End If

                .hentr1_5.Text = reader("she1")
                .hsal1_5.Text = reader("shs1")
                .hentr2_5.Text = reader("she2")
                .hsal2_5.Text = reader("shs2")
                sab = reader("sl")
                If sab = 1 Then
                    .labo_5.Checked = True
                Else
                    .labo_5.Checked = False
                End If

                .hentr1_6.Text = reader("dhe1")
                .hsal1_6.Text = reader("dhs1")
                .hentr2_6.Text = reader("dhe2")
                .hsal2_6.Text = reader("dhs2")
                dom = reader("dl")
                If dom = 1 Then
                    .labo_6.Checked = True
                Else
                    .labo_6.Checked = False
                End If

            End With
        Loop
        reader.Close()
        reader = Nothing

    End Sub

    ''' <summary>
    ''' Asks for a confirmation code in the current language. It proceeds only when the code equals
    ''' the serial text on the inicio form.
    ''' </summary>
    Private Sub ElimiarBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElimiarBaseDeDatosToolStripMenuItem.Click
        Dim codigo As String
        Select Case idioma
            Case 0
                codigo = InputBox("Por favor introduzca el codigo de confirmacion", "Password")
            Case 1
                codigo = InputBox("Please enter the confirmation code", "Password")
        End Select


        If codigo = inicio.nserie.Text Then
            Dim command As New MySQLCommand
            ' The schema name is fixed here rather than taken from the connection.
            command.CommandText = "Drop database velnenix_VELTEVIK_Retail_NET;"
            command.CommandType = CommandType.Text
            command.Connection = DBCon
            ' The database the program connects to, then the fingerprint file that cmdLoadDB_Click loads.
            command.ExecuteNonQuery()
            ' The file name includes server.Text, so only the current server's file is removed.
            Kill("c:\infoDCPR_NET\dcprhubc" & server.Text & ".fdb")
            Select Case idioma
                Case 0
                    MsgBox("Base de Datos y Huellas Borrada")
                Case 1
                    MsgBox("Database and Fingerprints Deleted")
            End Select

            End
        Else
            Select Case idioma
                Case 0
                    MsgBox("Identificacion Erronea", MsgBoxStyle.Critical)
                Case 1
                    MsgBox("Identification Error", MsgBoxStyle.Critical)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Enumerates physical disks through WMI and keeps the model of the first disk that reports a
    ''' non-empty one in the shared modelo_disco. It then passes that model to PasaANumerosH for its
    ''' effect on the registro form, and the returned string is ignored.
    ''' </summary>
    Sub VolumeSerialNumber()
        Dim moSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
        Dim moItem As ManagementObject
        Dim discoduro1 As discoduro
        For Each moItem In moSearcher.Get

            discoduro1 = New discoduro()

            discoduro1.Tipo = moItem("InterfaceType").ToString()
            discoduro1.Modelo = moItem("Model").ToString()
            modelo_disco = discoduro1.Modelo
            If discoduro1.Modelo <> "" Then
                Exit For
            End If
        Next
        PasaANumerosH(modelo_disco)
    End Sub

    ''' <summary>
    ''' Hex-encodes the text two digits per character, e.g. "ST" becomes "5354". It derives eight
    ''' numbers from single hex digits at fixed positions, writes them and two derived codes into
    ''' registro's labels, and returns the first 30 hex digits (15 characters).
    ''' </summary>
    Function PasaANumerosH(ByVal texto As String) As String
        Dim contador As Long = 1
        Dim codificado As String = ""
        Dim car As String
        Dim longitudTexto As Long = Len(texto)

        Dim modelo, numero, calculo1, calculo2, calculo3, calculo4 As String
        Dim part1, part2, part3, part4, part5, part6, part7, part8 As Integer
        For contador = contador To longitudTexto
            car = Hex(Asc(Mid(texto, contador, 1)))
            If Len(car) = 1 Then
                ' Pads single-digit codes so each character always takes two hex digits and the
                ' fixed positions below stay aligned.
                car = "0" & car
            End If
            codificado = codificado & car
        Next
        modelo = Mid(codificado, 1, 30)
        numero = codificado
        part1 = 999
        part2 = 999
        part3 = 999
        part4 = 999
        part5 = 999
        part6 = 999
        part7 = 999
        part8 = 999



        ' Val reads a single hex digit A-F as 0, and Mid past the end of the text gives "", which
        ' is also 0; in both cases the part stays 999. Example: a first digit "5" gives 999 - 5*72
        ' = 639.
        part1 = part1 - Val(Mid(numero, 1, 1)) * 72
        part2 = part2 - Val(Mid(numero, 12, 1)) * 54
        part3 = part3 - Val(Mid(numero, 3, 1)) * 5
        part4 = part4 - Val(Mid(numero, 14, 1)) * 85
        part5 = part5 - Val(Mid(numero, 25, 1)) * 13
        part6 = part6 - Val(Mid(numero, 6, 1)) * 69
        part7 = part7 - Val(Mid(numero, 27, 1)) * 91
        part8 = part8 - Val(Mid(numero, 18, 1)) * 59

        registro.nmaquina.Text = part1 & "-" & part2 & "-" & part3 & "-" & part4 & "-" & part5 & "-" & part6 & "-" & part7 & "-" & part8


        ' The calculo variables are Strings, so each sum is stored as decimal text, e.g. part1 639
        ' gives "652", and Hex(calculo1) turns that back into the number 652, shown as "28C".
        calculo1 = part1 + 13
        calculo2 = (((part2 + 15) + (part3 + 10))) * 2
        calculo3 = part4 + 2 + ((part6 + 214))
        calculo4 = part7 + 2 + (part8 * 7)

        registro.Label9.Text = "DCPR_NET-" & Hex(calculo1) & "-" & Hex(calculo2) & "-" & Hex(calculo3) & "-" & Hex(calculo4)
        ' Because all four operands are Strings, + here joins their decimal texts rather than
        ' adding them, and Hex converts the joined digits as one number.
        registro.Label8.Text = Hex(calculo1 + calculo2 + calculo3 + calculo4)


        Return modelo
    End Function

    Private Sub AcercaDeVELTEVIKRetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeVELTEVIKRetailToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Hides the form, leaving only the tray icon, and shows its balloon tip. The 30 is the tip's
    ''' timeout in milliseconds.
    ''' </summary>
    Private Sub MinimizarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizarToolStripMenuItem.Click

        Me.Visible = False
        NotifyIcon1.ShowBalloonTip(30)

    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon toggles the form. The balloon appears only when the form is
    ''' being hidden.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If Me.Visible = True Then
            NotifyIcon1.ShowBalloonTip(30)
            Me.Visible = False
        Else
            Me.Visible = True
        End If
    End Sub

    Private Sub AyudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Help.ShowHelp(Me, AppPath & "\Resources\Ayuda VELTEVIK Retail.chm")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar ayuda", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AcercaDeVELTEVIKRetailToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeVELTEVIKRetailToolStripMenuItem1.Click
        acercade.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the compiled help file from the Resources folder under AppPath and reports any failure
    ''' in a message box instead of raising.
    ''' </summary>
    Private Sub AyudaToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem.Click
        Try
            Help.ShowHelp(Me, AppPath & "\Resources\Ayuda VELTEVIK Retail.chm")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar ayuda", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub RegistrarVELTEVIKRetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarVELTEVIKRetailToolStripMenuItem.Click
        ' Disables registro's Button3 before the modal dialog opens, since ShowDialog blocks until
        ' the dialog closes.
        registro.Button3.Enabled = False
        registro.ShowDialog()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Writes every row and column of the grid to a timestamped .csv under c:\Informes, using ";"
    ''' as the separator and UTF-8, then opens it with the program associated with .csv.
    ''' </summary>
    Function Exportar(ByVal datgr As DataGridView)
        Dim archivo As String
        Dim a, b, c, line As Object
        Dim filas As Object = datgr.RowCount
        Dim columnas As Object = datgr.ColumnCount
        Dim fecha As String
        fecha = Now.ToString
        ' Slashes and colons from the date text are replaced because they cannot appear in a
        ' Windows file name.
        fecha = Replace(fecha, "/", "-")
        fecha = Replace(fecha, ":", "-")
        archivo = "c:\Informes\Informe - " & fecha & ".csv"

        Try
            ' Any existing file is deleted first because File.OpenWrite does not truncate, so
            ' leftover bytes could otherwise trail the new content. Errors are ignored when there
            ' is nothing to delete.
            System.IO.File.Delete(archivo)
        Catch
        End Try

        Try
            ' Creates the folder if needed. The error raised when it already exists is ignored.
            MkDir("c:\informes")
        Catch
        End Try

        Dim fs As System.IO.Stream = System.IO.File.OpenWrite(archivo)
        Dim sw As New System.IO.StreamWriter(fs, System.Text.Encoding.UTF8)

        'Grab the headers
        Dim headers
        For a = 0 To columnas - 1
            headers = headers & datgr.Columns(a).Name & ";"
        Next
        ' Removes the final ";" added by the loop, so three columns A, B, C give "A;B;C".
        headers = Mid(headers, 1, headers.ToString.Length - 1)
        sw.WriteLine(headers)
        headers = Nothing
        'Grab the documents and trowing them to a file
        For b = 0 To filas - 1
            For c = 0 To columnas - 1
                line = line & datgr.Item(c, b).Value & ";"
            Next
            line = Mid(line, 1, line.ToString.Length - 1)
            sw.WriteLine(line)
            ' Reset so that the next row does not append to this one.
            line = Nothing
        Next
        sw.Close()
        Try
            ' Process.Start opens the file with its associated program, and the confirmation shows
            ' only when that launch succeeds.
            Process.Start(archivo)
            Select Case idioma
                Case 0
                    MsgBox("El informe se guardo en la carpeta 'C:\Informes'")
                Case 1
                    MsgBox("The report was saved in the folder 'C:\Informes'")
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, ex.Source)
        End Try
    End Function

    Private Sub BindingSource1_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ReportViewer2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub reportDocument1_InitReport(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clears the result text and sets the shared tipo to "Fichaje" before identification, then
    ''' passes the fingerprint returned by NSDK.NSDK_GetHuella to UserIdentify.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        textcompro.Text = ""
        tipo = "Fichaje"


        UserIdentify(NSDK.NSDK_GetHuella())

    End Sub

    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The incident list is filled before the modal dialog opens.
        llenarINCIDENCIAS()
        listinci.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same toggle as the tray double-click: hides with a balloon tip when visible, otherwise shows
    ''' the form.
    ''' </summary>
    Private Sub RestaurarVELTEVIKRetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestaurarVELTEVIKRetailToolStripMenuItem.Click
        If Me.Visible = True Then
            NotifyIcon1.ShowBalloonTip(30)
            Me.Visible = False
        Else
            Me.Visible = True
        End If
    End Sub
End Class
