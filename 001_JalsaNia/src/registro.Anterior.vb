Imports System.IO
''' <summary>
''' Collects a name, machine field and serial number, and when the serial exactly matches Label9's
''' text, writes the name, machine field, serial and a literal "1" to four files under
''' c:\infoDCPR_NET, then shows Form1 and closes itself. Form1 is hidden when this form loads and is
''' shown again after registration or after the trial is chosen. The trial button writes "1" and
''' today's date to two other files instead. The other button ends the program.
''' </summary>
Public Class registro

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub registro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form1 stays hidden until a successful registration or the trial choice shows it again.
        Form1.Hide()
        Form1.VolumeSerialNumber()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Or checks all three fields, and any empty one stops here before the serial is compared.
        If nserie.Text = "" Or nmaquina.Text = "" Or registradoa.Text = "" Then
            MsgBox("Por favor, rellene todos los campos.")
            Exit Sub
        End If
        ' The comparison is exact and case-sensitive, and a mismatch writes no files.
        If nserie.Text = Label9.Text Then

            ' Each write has its own Try, so a failure on one file is silently dropped and the
            ' remaining files are still attempted.
            Try
                Dim FILE_NAME As String = "c:\infoDCPR_NET\rdcpr_NET1.dp"
                Dim TextToBeWritten As String = registradoa.Text


                Dim fs As FileStream = File.Open(FILE_NAME, FileMode.OpenOrCreate, FileAccess.Write)
                Dim sw As StreamWriter = New StreamWriter(fs)

                sw.Write(TextToBeWritten)
                sw.Close()

            Catch
            End Try

            Try
                Dim FILE_NAME As String = "c:\infoDCPR_NET\rdcpr_NET2.dp"
                Dim TextToBeWritten As String = nmaquina.Text


                Dim fs As FileStream = File.Open(FILE_NAME, FileMode.OpenOrCreate, FileAccess.Write)
                Dim sw As StreamWriter = New StreamWriter(fs)

                sw.Write(TextToBeWritten)
                sw.Close()

            Catch
            End Try

            Try
                Dim FILE_NAME As String = "c:\infoDCPR_NET\rdcpr_NET3.dp"
                Dim TextToBeWritten As String = nserie.Text


                Dim fs As FileStream = File.Open(FILE_NAME, FileMode.OpenOrCreate, FileAccess.Write)
                Dim sw As StreamWriter = New StreamWriter(fs)

                sw.Write(TextToBeWritten)
                sw.Close()

            Catch
            End Try

            Try
                Dim FILE_NAME As String = "c:\infoDCPR_NET\rdcpr_NET4.dp"
                Dim TextToBeWritten As String = "1"


                Dim fs As FileStream = File.Open(FILE_NAME, FileMode.OpenOrCreate, FileAccess.Write)
                Dim sw As StreamWriter = New StreamWriter(fs)

                sw.Write(TextToBeWritten)
                sw.Close()

            Catch
            End Try


            ' The success message and the return to Form1 happen even if every write above failed.
            MsgBox("Programa Registrado, Gracias.")
            Form1.Show()
            Form1.Focus()
            Me.Close()

        Else
            MsgBox("Numero de serie incorrecto.")
            Exit Sub
        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim FILE_NAME1 As String = "c:\infoDCPR_NET\PRUDCPR_net1.dp"
        Dim fs1 As FileStream = File.Open(FILE_NAME1, FileMode.OpenOrCreate, FileAccess.Write)
        Dim sw1 As StreamWriter = New StreamWriter(fs1)

        sw1.Write("1")
        sw1.Close()

        Dim FILE_NAME2 As String = "c:\infoDCPR_NET\PRUDCPR_net2.dp"
        Dim fs2 As FileStream = File.Open(FILE_NAME2, FileMode.OpenOrCreate, FileAccess.Write)
        Dim sw2 As StreamWriter = New StreamWriter(fs2)

        ' Now.Date is today at midnight, written as text in the current culture's date format.
        sw2.Write(Now.Date)
        sw2.Close()

        MsgBox("Dispone de 30 dias de prueba")
        ' Unlike after registration, this form is left open after the trial starts.
        Form1.Show()
    End Sub
End Class
