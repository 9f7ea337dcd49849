' Stand-in for the MySQLDriverCS driver (not served): hands each call on to MySqlConnector.
Namespace MySQLDriverCS

    ''' <summary>Builds the connection text from host, database, user, password and port.</summary>
    Public Class MySQLConnectionString
        Public ReadOnly Property AsString As String

        Public Sub New(ByVal host As String, ByVal baseDatos As String, ByVal usuario As String, ByVal clave As String, ByVal puerto As String)
            Dim cadena As New MySqlConnector.MySqlConnectionStringBuilder()
            cadena.Server = host
            cadena.Database = baseDatos
            cadena.UserID = usuario
            cadena.Password = clave
            cadena.Port = CUInt(puerto)
            AsString = cadena.ConnectionString
        End Sub
    End Class

    ''' <summary>Thrown by MySQLConnection.Open when the server refuses or can't be reached.</summary>
    Public Class MySQLException
        Inherits Exception

        Public Sub New(ByVal mensaje As String, ByVal interna As Exception)
            MyBase.New(mensaje, interna)
        End Sub
    End Class

    Public Class MySQLConnection
        Friend ReadOnly Conexion As MySqlConnector.MySqlConnection

        Public Sub New(ByVal cadena As String)
            Conexion = New MySqlConnector.MySqlConnection(cadena)
        End Sub

        Public Sub Open()
            Try
                Conexion.Open()
            Catch ex As MySqlConnector.MySqlException
                Throw New MySQLException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            Conexion.Close()
        End Sub
    End Class

    ''' <summary>
    ''' A command whose ExecuteReader reads every row at once and hands back a DataTable's reader,
    ''' so the connection is free for the next command while that reader is still in use.
    ''' </summary>
    Public Class MySQLCommand
        Implements IDbCommand

        Private ReadOnly Comando As New MySqlConnector.MySqlCommand()

        Public Property Connection As MySQLConnection
        Public Property CommandText As String Implements IDbCommand.CommandText
        Public Property CommandType As CommandType = CommandType.Text Implements IDbCommand.CommandType
        Public Property CommandTimeout As Integer = 30 Implements IDbCommand.CommandTimeout
        Public Property Transaction As IDbTransaction Implements IDbCommand.Transaction
        Public Property UpdatedRowSource As UpdateRowSource Implements IDbCommand.UpdatedRowSource

        Private Property ConexionIDb As IDbConnection Implements IDbCommand.Connection
            Get
                Return If(Connection Is Nothing, Nothing, Connection.Conexion)
            End Get
            Set(ByVal value As IDbConnection)
                Throw New NotSupportedException("Use Connection con un MySQLConnection.")
            End Set
        End Property

        Public ReadOnly Property Parameters As IDataParameterCollection Implements IDbCommand.Parameters
            Get
                Return Comando.Parameters
            End Get
        End Property

        ''' <summary>The MySqlConnector command, brought up to date with this one's settings.</summary>
        Friend Function Preparado() As MySqlConnector.MySqlCommand
            Comando.Connection = If(Connection Is Nothing, Nothing, Connection.Conexion)
            Comando.CommandText = CommandText
            Comando.CommandType = CommandType
            Comando.CommandTimeout = CommandTimeout
            Comando.Transaction = CType(Transaction, MySqlConnector.MySqlTransaction)
            Return Comando
        End Function

        ''' <summary>Runs the command and reads all its rows into a table.</summary>
        Friend Function LeerTabla(ByVal comportamiento As CommandBehavior) As DataTable
            Dim tabla As New DataTable()
            Using lector As MySqlConnector.MySqlDataReader = Preparado().ExecuteReader(comportamiento)
                For i As Integer = 0 To lector.FieldCount - 1
                    tabla.Columns.Add(lector.GetName(i), lector.GetFieldType(i))
                Next
                Dim fila(lector.FieldCount - 1) As Object
                While lector.Read()
                    lector.GetValues(fila)
                    tabla.Rows.Add(fila)
                End While
            End Using
            Return tabla
        End Function

        Public Function ExecuteReader() As IDataReader Implements IDbCommand.ExecuteReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Function ExecuteReader(ByVal comportamiento As CommandBehavior) As IDataReader Implements IDbCommand.ExecuteReader
            Return LeerTabla(comportamiento).CreateDataReader()
        End Function

        Public Function ExecuteNonQuery() As Integer Implements IDbCommand.ExecuteNonQuery
            Return Preparado().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object Implements IDbCommand.ExecuteScalar
            Return Preparado().ExecuteScalar()
        End Function

        Public Function CreateParameter() As IDbDataParameter Implements IDbCommand.CreateParameter
            Return Comando.CreateParameter()
        End Function

        Public Sub Prepare() Implements IDbCommand.Prepare
            Preparado().Prepare()
        End Sub

        Public Sub Cancel() Implements IDbCommand.Cancel
            Comando.Cancel()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Comando.Dispose()
        End Sub
    End Class

    Public Class MySQLDataAdapter
        Private ReadOnly Comando As MySQLCommand

        Public Sub New(ByVal comando As MySQLCommand)
            Me.Comando = comando
        End Sub

        Public Function Fill(ByVal datos As DataSet) As Integer
            Using adaptador As New MySqlConnector.MySqlDataAdapter(Comando.Preparado())
                Return adaptador.Fill(datos)
            End Using
        End Function
    End Class

    ''' <summary>SELECT of the given columns from the given tables; the rows are in Table.</summary>
    Public Class MySQLSelectCommand
        Public ReadOnly Property Table As DataTable

        ''' <remarks>The last three arguments are Nothing in every caller and are not used.</remarks>
        Public Sub New(ByVal conexion As MySQLConnection, ByVal columnas As String(), ByVal tablas As String(), ByVal arg4 As Object, ByVal arg5 As Object, ByVal arg6 As Object)
            Dim comando As New MySQLCommand()
            comando.Connection = conexion
            comando.CommandText = "SELECT " & String.Join(",", Array.ConvertAll(columnas, AddressOf Nombre)) & " FROM " & String.Join(",", Array.ConvertAll(tablas, AddressOf Nombre))
            Table = comando.LeerTabla(CommandBehavior.Default)
        End Sub

        Private Shared Function Nombre(ByVal texto As String) As String
            Return "`" & texto.Replace("`", "``") & "`"
        End Function
    End Class

End Namespace
