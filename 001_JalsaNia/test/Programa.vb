Imports System.Reflection
Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the program as its own start does (Form1 shown, Form1_Load), on the trial that "Version
' de Prueba" begins, against the MariaDB of README's start; closes the dialogs that it opens.
Friend Module Programa
    Public Const Codigo As String = "c0nexion"
    Public ReadOnly Bd As String = "Server=127.0.0.1;Port=3306;Database=velnenix_VELTEVIK_Retail_NET;User ID=jalsania;Password=YOUR_DB_PASSWORD"

    ' Runs accion while a timer answers each dialog that comes up: responder may act on it and
    ' return True, otherwise it is closed. Returns what each dialog said (its message or its name).
    Public Function Dialogos(accion As Action, Optional responder As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim vistos As New List(Of String)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If Not f.Modal OrElse f.Tag Is "visto" Then Continue For
                                   Dim texto = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   vistos.Add(If(texto Is Nothing, f.Name, CStr(texto.GetValue(f))))
                                   f.Tag = "visto"
                                   If responder Is Nothing OrElse Not responder(f) Then f.Close()
                                   Exit For
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
        End Try
        Return vistos
    End Function

    ' A first start on the trial begun today, associated to the connection code, with no database;
    ' then Crear BD, and a new start, whose dialogs it returns.
    Public Function Arrancar(Optional idioma As String = "0") As List(Of String)
        Directory.SetCurrentDirectory(Path.GetTempPath())
        With JalsaNia.My.MySettings.Default
            .Idioma = idioma : .e_prueba = "1" : .f_prueba = Now.Date : .registrado = ""
            .server = "" : .pass = Codigo : .id_usu = "jalsania" : .Cod_admin = "adm" : .Cod_usu = "usu"
        End With
        Pantallas(True)
        Sql("DROP DATABASE IF EXISTS velnenix_VELTEVIK_Retail_NET", "Server=127.0.0.1;Port=3306;User ID=jalsania;Password=YOUR_DB_PASSWORD")
        Dialogos(Sub() Pantallas().Form1.Show())
        Dialogos(Sub() Pantallas().Form1.CrearBaseDatos(Codigo))
        Return Dialogos(Sub() Pantallas(True).Form1.Show())
    End Function

    ' The program's screens (its default instances), new ones when nuevas.
    Public Function Pantallas(Optional nuevas As Boolean = False) As JalsaNia.My.MyProject.MyForms
        If nuevas Then
            For Each p In GetType(JalsaNia.My.MyProject.MyForms).GetProperties()
                If p.CanWrite Then p.SetValue(JalsaNia.My.MyProject.Forms, Nothing)
            Next
        End If
        Return JalsaNia.My.MyProject.Forms
    End Function

    Public Function Sql(consulta As String, Optional conexion As String = Nothing) As DataTable
        Using c As New MySqlConnection(If(conexion, Bd))
            c.Open()
            Dim tabla As New DataTable
            Using r = New MySqlCommand(consulta, c).ExecuteReader()
                tabla.Load(r)
            End Using
            Return tabla
        End Using
    End Function
End Module
