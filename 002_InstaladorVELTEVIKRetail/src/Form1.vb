''' <summary>
''' A launcher window for the VELTEVIK Retail setup in which each button independently starts one
''' bundled installer, opens the help file, or installs driver files. Every path is built from
''' AppPath, so installers are read from the "data" folder beside the executable and the help file
''' from that folder itself. The handlers share no state besides AppPath, and the code enforces no
''' order between them; installing in a sensible sequence is left to the user. A failure in any
''' handler is shown in a message box and never stops the form.
''' </summary>
Public Class Form1
    Dim ruta As String
    ''' <summary>
    ''' The executable's folder, so every "\data" path holds wherever the launcher is started from.
    ''' </summary>
    Public AppPath As String = Application.StartupPath

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A missing installer, or one that fails to start, is reported with its error.
        Try
            ' Process.Start returns as soon as the installer is launched, without waiting for it
            ' to finish, so the form stays usable and several installers could run at once.
            Diagnostics.Process.Start(AppPath & "\data\mysqlserver.exe")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Diagnostics.Process.Start(AppPath & "\data\setup.exe")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Diagnostics.Process.Start(AppPath & "\data\MySQLDriverCS.exe")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try

            ' The help file sits directly in the executable's folder, not under "data", so it must
            ' be shipped one level above the installers.
            System.Windows.Forms.Help.ShowHelp(Me, AppPath & "\Ayuda VELTEVIK Retail.chm")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar ayuda", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Diagnostics.Process.Start(AppPath & "\data\dotnetfx.exe")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try

            ' Any failed copy skips the remaining copies and all registration; files already
            ' copied stay in place. The message below gives the error, and the advice for
            ' system32, which needs administrator rights.
            FileCopy(AppPath & "\data\PrKBIOMAXctl.oca", "C:\windows\system32\PrKBIOMAXctl.oca")
            ' FileCopy runs synchronously, so every copy has finished before the registration
            ' lines below run.
            FileCopy(AppPath & "\data\PrKBIOMAXctl.ocx", "C:\windows\system32\PrKBIOMAXctl.ocx")
            FileCopy(AppPath & "\data\PrKBIOMAXdll.dll", "C:\windows\system32\PrKBIOMAXdll.dll")
            FileCopy(AppPath & "\data\NBioBSP.dll", "C:\windows\system32\NBioBSP.dll")
            FileCopy(AppPath & "\data\NBioBSPCOM.dll", "C:\windows\system32\NBioBSPCOM.dll")
            FileCopy(AppPath & "\data\PrKBIOMAXnet.dll", "C:\windows\system32\PrKBIOMAXnet.dll")
            FileCopy(AppPath & "\data\NSearch.dll", "C:\windows\system32\NSearch.dll")
            FileCopy(AppPath & "\data\MSADODC.DEP", "C:\windows\system32\MSADODC.DEP")
            FileCopy(AppPath & "\data\msadodc.ocx", "C:\windows\system32\msadodc.ocx")
            FileCopy(AppPath & "\data\adodb.dll", "C:\windows\system32\adodb.dll")


            ' Only these four of the ten copied files are registered; the others are only placed
            ' in system32. Shell does not wait by default, so the four regsvr32 runs start almost
            ' together, and their results are never checked. Only a failure to start regsvr32
            ' itself reaches the Catch; a failed registration appears only in regsvr32's own
            ' dialog.
            Shell("regsvr32 C:\windows\system32\msadodc.ocx", AppWinStyle.MinimizedFocus)
            Shell("regsvr32 C:\windows\system32\PrKBIOMAXctl.ocx", AppWinStyle.MinimizedFocus)
            Shell("regsvr32 C:\windows\system32\PrKBIOMAXdll.dll", AppWinStyle.MinimizedFocus)
            Shell("regsvr32 C:\windows\system32\NBioBSPCOM.dll", AppWinStyle.MinimizedFocus)
        Catch ex As Exception
            MsgBox("Error Copiando drivers. " & ex.Message & vbCrLf & vbCrLf & _
            "Si usted esta usando WINDOWS VISTA por favor deshabilite el control de cuentas por windows mientras realiza la instalacion." & _
            vbCrLf & vbCrLf & "Vaya a 'Panel de Control' -> 'Cuentas de Usuario' -> 'Desactivar el Control de Cuentas de Usuario.'" & _
            vbCrLf & vbCrLf & "Reinicie y prosiga con la instalacion.")
        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            ' An .msi is not an executable, so Process.Start hands it to the program Windows
            ' associates with that file type rather than running it directly.
            Diagnostics.Process.Start(AppPath & "\data\mysql-connector-odbc-3.51.26-win32.msi")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message(), "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
