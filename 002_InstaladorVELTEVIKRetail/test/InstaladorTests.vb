' Each step's button, clicked on the installer's own window, run in the stand-ins' folder
' (stubs/instalador, as README's start command runs it), with stubs/bin's regsvr32 on PATH.
Public Class InstaladorTests
    ''' <summary>
    ''' Five folders up from the test's output folder, where the stubs folder with instalador and
    ''' bin sits.
    ''' </summary>
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../../../stubs"))
    Private Shared ReadOnly Carpeta As String = Path.Combine(Stubs, "instalador")

    Shared Sub New()
        ' The stubs' bin goes first on PATH, with the Unix separator ":", so its regsvr32 is found
        ' before any other; set once for the whole class.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Stubs, "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ' Clicks the button in a new window whose working folder and AppPath are carpetaDeTrabajo (the
    ' launcher's folder, where its data is), then waits for
    ' the stand-ins to record the lines expected; returns what they recorded.
    Private Shared Function Pulsar(boton As String, carpetaDeTrabajo As String, esperadas As Integer) As String()
        Directory.SetCurrentDirectory(carpetaDeTrabajo)
        ' On Unix "C:/windows/system32" isn't rooted, so Combine gives nested folders, the first
        ' named "C:", inside the working folder.
        Directory.CreateDirectory(Path.Combine(carpetaDeTrabajo, "C:/windows/system32"))
        Dim log = Path.Combine(carpetaDeTrabajo, "instalado.log")
        ' Deleted so lines from an earlier click aren't counted.
        File.Delete(log)
        Dim f As New Form1()
        f.AppPath = carpetaDeTrabajo
        f.Show()
        CType(f.Controls.Find(boton, True)(0), Button).PerformClick()
        Dim hasta = Now.AddSeconds(15)
        ' Waits at most 15 seconds, pumping the form's messages with DoEvents, until the log has
        ' esperadas lines; with 0 it doesn't wait at all.
        While esperadas > 0 AndAlso Now < hasta AndAlso (Not File.Exists(log) OrElse File.ReadAllLines(log).Length < esperadas)
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
        f.Close()
        ' An empty array when nothing was recorded.
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    <Theory>
    <InlineData("Button1", "mysqlserver.exe")>
    <InlineData("Button2", "MySQLDriverCS.exe")>
    <InlineData("Button7", "mysql-connector-odbc-3.51.26-win32.msi")>
    <InlineData("Button6", "dotnetfx.exe")>
    <InlineData("Button3", "setup.exe")>
    Public Sub CadaPasoArrancaSuInstalador(boton As String, instalador As String)
        Assert.Equal({instalador}, Pulsar(boton, Carpeta, 1))
    End Sub

    <Fact>
    Public Sub DriversCopiaLosDiezArchivosYRegistraCuatro()
        Dim sistema = Path.Combine(Carpeta, "C:/windows/system32")
        ' Removed first so the count of 10 holds only this run's copies.
        If Directory.Exists(sistema) Then Directory.Delete(sistema, True)
        Dim registrados = Pulsar("Button5", Carpeta, 4)
        Assert.Equal(10, Directory.GetFiles(sistema).Length)
        ' Sorted so the order of registering isn't part of the check.
        Array.Sort(registrados)
        Assert.Equal({"regsvr32 C:\windows\system32\msadodc.ocx", "regsvr32 C:\windows\system32\NBioBSPCOM.dll",
                      "regsvr32 C:\windows\system32\PrKBIOMAXctl.ocx", "regsvr32 C:\windows\system32\PrKBIOMAXdll.dll"}, registrados)
    End Sub

    <Fact>
    Public Sub AyudaAbreElArchivoDeAyudaEnElVisor()
        Dim visor = Path.Combine(Path.GetTempPath(), "visor-instalador.sh")
        Dim abierto = visor & ".txt"
        File.Delete(abierto)
        ' The script writes its first argument, the path it was asked to open, with no newline, to
        ' the .txt file.
        File.WriteAllText(visor, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & abierto & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & visor).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", visor)
        Try
            Pulsar("Button4", Carpeta, 0)
            Dim hasta = Now.AddSeconds(10)
            While Not File.Exists(abierto) AndAlso Now < hasta
                Threading.Thread.Sleep(100)
            End While
            ' A short extra wait, since the file can exist before printf has finished writing it.
            Threading.Thread.Sleep(200)
            Dim ayuda = File.ReadAllText(abierto)
            Assert.Equal(Path.Combine(Carpeta, "Ayuda VELTEVIK Retail.chm"), ayuda)
            Assert.True(File.Exists(ayuda))
        Finally
            ' Cleared even when an assert fails, so later tests run without this viewer.
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub DriversSinArchivosAvisaDelErrorDeCopia()
        ' A new empty folder as working folder, so there is nothing in it to copy.
        Dim vacia = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(vacia)
        Dim avisos As New List(Of String)
        Dim t As New Timer With {.Interval = 300}
        ' With 0 lines expected Pulsar doesn't wait, so the message box's own modal loop is what
        ' runs this timer; each tick closes the first open form with a private msgbox_text field
        ' and keeps its text.
        AddHandler t.Tick, Sub()
                               For Each abierta As Form In Application.OpenForms
                                   Dim texto = abierta.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   If texto IsNot Nothing Then avisos.Add(CStr(texto.GetValue(abierta))) : abierta.Close() : Exit For
                               Next
                           End Sub
        t.Start()
        Pulsar("Button5", vacia, 0)
        t.Stop()
        ' Exactly one warning, beginning with the copy error text.
        Assert.StartsWith("Error Copiando drivers.", Assert.Single(avisos))
    End Sub
End Class
