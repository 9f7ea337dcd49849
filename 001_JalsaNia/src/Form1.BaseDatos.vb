Imports MySQLDriverCS

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' A failed download leaves the local file as it was.
    Sub Descargar_Archivo(ByVal url As String, ByVal archivo As String)
        Try
            ' DownloadData returns the whole body in memory before WriteAllBytes runs.
            System.IO.File.WriteAllBytes(archivo, New System.Net.WebClient().DownloadData(url))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The fingerprint count comes from the SDK, not from the database.
    ''' </summary>
    Sub ActInfoDB()
        Select Case idioma
            Case 0 : ToolStripStatusLabel1.Text = "Huellas en la base de datos: " & NSDK.NSDK_Cuenta()
            Case 1 : ToolStripStatusLabel1.Text = "Fingerprints in the database: " & NSDK.NSDK_Cuenta()
        End Select
    End Sub

    ''' <summary>
    ''' The id is sent as a parameter. If several rows come back, the last valor is kept. If none
    ''' do, tvalor keeps whatever it held before, and a query error shows a message and leaves it
    ''' unchanged too.
    ''' </summary>
    Sub recuperar_configuracion(ByVal id As Integer)
        Dim command As New MySQLCommand
        Dim dataReader As IDataReader

        command.Connection = DBCon
        command.CommandText = "SELECT valor FROM CONFIGURACION" & server.Text & " where id = @id"
        command.CommandType = CommandType.Text
        agregarParametro(command, "@id", id)
        Try
            dataReader = command.ExecuteReader()
        Catch
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try
        While dataReader.Read()
            tvalor = dataReader("valor")
        End While
        dataReader.Close()
        dataReader = Nothing
    End Sub

    ' Crear BD: the database Conexion connects to, made when missing, with each table the code uses.
    Public Sub CrearBaseDatos(ByVal codigo As String)
        ' s, the suffix from server.Text, is appended to every table name so they match the names
        ' the rest of the form queries.
        Dim s As String = server.Text
        Dim dias As String = ""
        ' Each day letter adds five columns. For example, "l" yields ", lhe1 VARCHAR(50), lhs1
        ' VARCHAR(50), lhe2 VARCHAR(50), lhs2 VARCHAR(50), ll INT DEFAULT 0". The leading comma
        ' lets the string follow the id column.
        For Each d As String In New String() {"l", "m", "x", "j", "v", "s", "d"}
            dias &= ", " & d & "he1 VARCHAR(50), " & d & "hs1 VARCHAR(50), " & d & "he2 VARCHAR(50), " & d & "hs2 VARCHAR(50), " & d & "l INT DEFAULT 0"
        Next
        Dim tablas() As String = { _
            "USUARIOS" & s & " (id INT AUTO_INCREMENT PRIMARY KEY, nombre VARCHAR(100), apellidos VARCHAR(100) NOT NULL DEFAULT '', telefono VARCHAR(50), fechaalta VARCHAR(50), EMAIL VARCHAR(100), ANACIMIENTO VARCHAR(50), CARGO VARCHAR(100), INFOEXTRA VARCHAR(255), DEPARTAMENTO INT, seccion INT, HORARIO INT, DF CHAR(1), ACTIVO INT)", _
            "DEPARTAMENTOS" & s & " (id INT AUTO_INCREMENT PRIMARY KEY, descripcion VARCHAR(100))", _
            "SECCIONES" & s & " (id INT AUTO_INCREMENT PRIMARY KEY, ndepartamento INT, seccion VARCHAR(100))", _
            "HORARIOS" & s & " (id INT AUTO_INCREMENT PRIMARY KEY" & dias & ")", _
            "FICHAJES" & s & " (id INT AUTO_INCREMENT PRIMARY KEY, codusuario INT, usuario VARCHAR(100), fecha DATE, hora VARCHAR(50), retraso VARCHAR(50), anticipo VARCHAR(50), ES VARCHAR(10))", _
            "INCIDENCIAS" & s & " (id INT AUTO_INCREMENT PRIMARY KEY, codusuario INT, usuario VARCHAR(100), fecha DATE, hora_inicio VARCHAR(50), hora_final VARCHAR(50), incidencia INT)", _
            "TIPOS_INCIDENCIA" & s & " (id INT PRIMARY KEY, descripcion VARCHAR(100))", _
            "CONFIGURACION" & s & " (id INT PRIMARY KEY, valor VARCHAR(100))"}
        Try
            ' An empty database name connects to the server without selecting a database, so
            ' CREATE DATABASE can run.
            Dim con As New MySQLConnection(New MySQLConnectionString(My.Settings.host, "", ID_USU.Text, "YOUR_DB_PASSWORD", "3306").AsString)
            con.Open()
            Dim command As New MySQLCommand
            command.Connection = con
            command.CommandText = "CREATE DATABASE IF NOT EXISTS velnenix_VELTEVIK_Retail_NET"
            command.ExecuteNonQuery()
            con.Close()
            ' The shared DBCon is replaced with a connection to the new database, and the rest of
            ' the form uses it afterwards.
            DBCon = New MySQLConnection(New MySQLConnectionString(My.Settings.host, "velnenix_VELTEVIK_Retail_NET", ID_USU.Text, "YOUR_DB_PASSWORD", "3306").AsString)
            DBCon.Open()
            For Each tabla As String In tablas
                command = New MySQLCommand
                command.Connection = DBCon
                ' IF NOT EXISTS leaves tables that already exist, and their rows, untouched on a
                ' repeat run.
                command.CommandText = "CREATE TABLE IF NOT EXISTS " & tabla
                command.ExecuteNonQuery()
            Next
            command = New MySQLCommand
            command.Connection = DBCon
            ' REPLACE overwrites rows 4 and 5: the schema version checked at startup and the code
            ' Conexion compares.
            command.CommandText = "REPLACE INTO CONFIGURACION" & s & " (id, valor) values (4, @version), (5, @codigo)"
            agregarParametro(command, "@version", versionbd)
            agregarParametro(command, "@codigo", codigo)
            command.ExecuteNonQuery()
            ' INSERT IGNORE keeps existing rows for ids 1 to 9, so a type whose description was
            ' already changed keeps it.
            For i As Integer = 1 To 9
                command = New MySQLCommand
                command.Connection = DBCon
                command.CommandText = "INSERT IGNORE INTO TIPOS_INCIDENCIA" & s & " (id, descripcion) values (@id, @descripcion)"
                agregarParametro(command, "@id", i)
                agregarParametro(command, "@descripcion", "Incidencia " & i)
                command.ExecuteNonQuery()
            Next
        Catch myerror As Exception
            MsgBox("Error " & myerror.Message)
            Exit Sub
        End Try
        Select Case idioma
            Case 0 : MsgBox("Base de datos creada.")
            Case 1 : MsgBox("Database created.")
        End Select
    End Sub
End Class
