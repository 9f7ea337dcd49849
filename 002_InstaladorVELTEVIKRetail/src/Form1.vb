Public Class Form1
    Dim ruta As String
    ''' <summary>
    ''' This is the working directory when the form is created, not the executable's folder, so
    ''' every "\data" path assumes the launcher was started from its own folder.
    ''' </summary>
    Public AppPath As String = System.IO.Directory.GetCurrentDirectory()

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The empty Catch means a missing installer makes the click do nothing, with no message.
        Try
            Diagnostics.Process.Start(AppPath & "\data\mysqlserver.exe")

        Catch
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Diagnostics.Process.Start(AppPath & "\data\setup.exe")


        Catch
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Diagnostics.Process.Start(AppPath & "\data\MySQLDriverCS.exe")

        Catch
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try

            System.Windows.Forms.Help.ShowHelp(Me, AppPath & "\Ayuda VELTEVIK Retail.chm")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar ayuda", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Diagnostics.Process.Start(AppPath & "\data\dotnetfx.exe")
        Catch
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try

            ' Any failed copy skips the remaining copies and all registration; files already
            ' copied stay in place. Writing to system32 needs administrator rights, which is what
            ' the message below is about.
            FileCopy(AppPath & "\data\PrKBIOMAXctl.oca", "C:\windows\system32\PrKBIOMAXctl.oca")
            FileCopy(AppPath & "\data\PrKBIOMAXctl.ocx", "C:\windows\system32\PrKBIOMAXctl.ocx")
            FileCopy(AppPath & "\data\PrKBIOMAXdll.dll", "C:\windows\system32\PrKBIOMAXdll.dll")
            FileCopy(AppPath & "\data\NBioBSP.dll", "C:\windows\system32\NBioBSP.dll")
            FileCopy(AppPath & "\data\NBioBSPCOM.dll", "C:\windows\system32\NBioBSPCOM.dll")
            FileCopy(AppPath & "\data\PrKBIOMAXnet.dll", "C:\windows\system32\PrKBIOMAXnet.dll")
            FileCopy(AppPath & "\data\NSearch.dll", "C:\windows\system32\NSearch.dll")
            FileCopy(AppPath & "\data\MSADODC.DEP", "C:\windows\system32\MSADODC.DEP")
            FileCopy(AppPath & "\data\msadodc.ocx", "C:\windows\system32\msadodc.ocx")
            FileCopy(AppPath & "\data\adodb.dll", "C:\windows\system32\adodb.dll")


            ' Shell does not wait, so the four regsvr32 calls run at the same time and their
            ' failures never reach the Catch. They come after the copies because each registers
            ' the copy in system32.
            Shell("regsvr32 C:\windows\system32\msadodc.ocx", AppWinStyle.MinimizedFocus)
            Shell("regsvr32 C:\windows\system32\PrKBIOMAXctl.ocx", AppWinStyle.MinimizedFocus)
            Shell("regsvr32 C:\windows\system32\PrKBIOMAXdll.dll", AppWinStyle.MinimizedFocus)
            Shell("regsvr32 C:\windows\system32\NBioBSPCOM.dll", AppWinStyle.MinimizedFocus)
        Catch ex As Exception
            MsgBox("Error Copiando drivers. " & vbCrLf & vbCrLf & _
            "Si usted esta usando WINDOWS VISTA por favor deshabilite el control de cuentas por windows mientras realiza la instalacion." & _
            vbCrLf & vbCrLf & "Vaya a 'Panel de Control' -> 'Cuentas de Usuario' -> 'Desactivar el Control de Cuentas de Usuario.'" & _
            vbCrLf & vbCrLf & "Reinicie y prosiga con la instalacion.")
        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            ' An .msi is not an executable, so Process.Start relies on the shell's file
            ' association to open it.
            Diagnostics.Process.Start(AppPath & "\data\mysql-connector-odbc-3.51.26-win32.msi")

        Catch
        End Try
    End Sub

End Class
