''' <summary>
''' Registration dialog shown in place of Form1, which it hides on load before calling
''' Form1.VolumeSerialNumber. Registering needs all three fields filled and the serial to equal
''' Label9's text; it then saves the details to My.Settings, sets registrado to "1" and returns to
''' Form1. The trial button instead records a trial flag and start date.
''' </summary>
Public Class registro

    ''' <summary>
    ''' End terminates the whole application, not only this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub registro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Hide()
        Form1.VolumeSerialNumber()
    End Sub
   
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Or evaluates all three checks, and any blank field stops registration.
        If (nserie.Text = "" Or nmaquina.Text = "" Or registradoa.Text = "") Then
            MsgBox("Por favor, rellene todos los campos.")
        ElseIf (nserie.Text = Label9.Text) Then
            My.Settings.n_empresa = registradoa.Text
            My.Settings.n_maquina = nmaquina.Text
            My.Settings.N_serie = nserie.Text
            My.Settings.registrado = "1"
            MsgBox("Programa Registrado, Gracias.")
            Form1.Show()
            Form1.Focus()
            Me.Close()
        Else
            MsgBox("Numero de serie incorrecto.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Settings.e_prueba = "1"
        ' Now.Date keeps only the day, with the time set to midnight.
        My.Settings.f_prueba = Now.Date
        Me.Hide()
        MsgBox("Dispone de 30 dias de prueba")
        Form1.Show()
    End Sub
End Class
