Imports NBioBSPCOMLib
Imports MySQLDriverCS ' incluye la libreria mysql
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports System.Threading.Timer
Imports System.ComponentModel
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ' The id of each section offered in Alta de Usuario, by its index there (0 for the prompt).
    Dim idseccionesalta As New List(Of Integer)

    ''' <summary>
    ''' This lists the sections whose ndepartamento equals the chosen department's combo index,
    ''' which is how nuevaseccion stored them. idseccionesalta runs parallel to the combo: with
    ''' sections of ids 7 and 9, it holds {0, 7, 9}, and picking the second section makes
    ''' Guardaralta save 9.
    ''' </summary>
    Sub llenarSECCIONESalta2() '////////// llenar Combo SECCIONES ALTAUSUARIO//////////////////
        altausuario.seccionalta.Items.Clear()
        ' The list is reset together with Items.Clear so each list index stays aligned with its
        ' combo item.
        idseccionesalta = New List(Of Integer) From {0}

        Select Case (idioma)
            Case 0
                altausuario.seccionalta.Items.Add("Escoja Seccion")
            Case 1
                altausuario.seccionalta.Items.Add("Select Section")
        End Select
        altausuario.seccionalta.SelectedIndex = 0
        Dim dr As IDataReader
        Dim cmd As New MySQLCommand

        cmd.Connection = DBCon
        '////////// CONSULTA // Recoger datos de la consulta
        cmd.CommandText = "SELECT * FROM SECCIONES" & server.Text & " where ndepartamento = " & altausuario.departamentoALTA.SelectedIndex
        cmd.CommandType = CommandType.Text
        Try
            dr = cmd.ExecuteReader
            '////////////////////////////////////////////////////////
        Catch
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try
        While dr.Read
            altausuario.seccionalta.Items.Add(dr.Item("seccion"))
            idseccionesalta.Add(dr.Item("id"))
        End While

        dr.Close()
        dr = Nothing


    End Sub

    ''' <summary>
    ''' This only shows the "choose a department first" prompt. idseccionesalta is not touched here.
    ''' </summary>
    Private Sub llenarSECCIONESalta() '////llenar SECCIONES usuario////////////////////////////////////////////////////////

        altausuario.seccionalta.Items.Clear()
        '////////////ESCOJA DEPARTAMENTO //////////////

        Select Case (idioma)
            Case 0
                altausuario.seccionalta.Items.Add("Escoja Departamento Primero")
            Case 1
                altausuario.seccionalta.Items.Add("Select Department First")
        End Select

        altausuario.seccionalta.SelectedIndex = 0
        '//////////////////////////////////////////




    End Sub


    ''' <summary>
    ''' Both schedule combos get a prompt at index 0, then one HORARIOS id per row in query order.
    ''' Guardaralta stores the selected index, not the item text.
    ''' </summary>
    Private Sub llenarnumHORARIOSalta() '////llenar Horarios usuario////////////////////////////////////////////////////////

        altausuario.horarioALTA.Items.Clear()
        listusu.horario.Items.Clear()
        '////////////ESCOJA HORARIO //////////////
        Select Case (idioma)
            Case 0
                altausuario.horarioALTA.Items.Add("Escoja Horario")
                listusu.horario.Items.Add("Escoja Horario")
            Case 1
                altausuario.horarioALTA.Items.Add("Select Schedule ")
                listusu.horario.Items.Add("Select Schedule")
        End Select
        altausuario.horarioALTA.SelectedIndex = 0
        listusu.horario.SelectedIndex = 0
        '//////////////////////////////////////////


        Dim dr As IDataReader
        Dim cmd As New MySQLCommand

        cmd.Connection = DBCon
        '////////// CONSULTA // Recoger datos de la consulta
        cmd.CommandText = "SELECT * FROM HORARIOS" & server.Text
        cmd.CommandType = CommandType.Text
        Try
            dr = cmd.ExecuteReader
            '////////////////////////////////////////////////////////
        Catch
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try
        While dr.Read
            altausuario.horarioALTA.Items.Add(dr.Item("id"))
            listusu.horario.Items.Add(dr.Item("id"))

        End While

        dr.Close()
        dr = Nothing


    End Sub

    ''' <summary>
    ''' The next user code is the highest id plus 1: ids 1, 2, 5 give 6. On an empty table Compute
    ''' returns DBNull, its text is empty, Val gives 0, and the code shown is 1.
    ''' </summary>
    Sub ultid()

        '################ sacar el ultimo numero:#################3
        Dim colNames() As String = {"id"}
        Dim tableNames() As String = {"USUARIOS" & server.Text}
        Dim dtSearch As System.Data.DataTable
        '###########################################################################################################################

        dtSearch = New MySQLSelectCommand(DBCon, colNames, tableNames, Nothing, Nothing, Nothing).Table
        '###########################################################################################################################
        '##########Rellenar ultimo id#############################
        altausuario.codalta.Text = Val(dtSearch.Compute("MAX(id)", "").ToString) + 1
        '#########################################################
        dtSearch = Nothing

        '###########################################################################################################################
    End Sub

    ''' <summary>
    ''' Unlike ultid, this counts rows plus 1: ids 1, 2, 5 give 4, not 6.
    ''' </summary>
    Sub ulthorario()

        '################ sacar el ultimo numero:#################3
        Dim colNames() As String = {"id"}
        Dim tableNames() As String = {"HORARIOS" & server.Text}
        Dim dtSearch As System.Data.DataTable
        '###########################################################################################################################
        dtSearch = New MySQLSelectCommand(DBCon, colNames, tableNames, Nothing, Nothing, Nothing).Table
        '###########################################################################################################################
        '##########Rellenar ultimo id#############################
        Nhorario.Numnhorario.Text = dtSearch.Rows.Count + 1
        '#########################################################
        dtSearch = Nothing

        '###########################################################################################################################
    End Sub


    Private Sub USUARIOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USUARIOSToolStripMenuItem.Click
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' SHOWDATA2 fills the edit fields, showgrid2 fills the grid and ultid2 proposes the next code,
    ''' all before the dialog opens.
    ''' </summary>
    Private Sub DepartametosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartametosToolStripMenuItem.Click
        SHOWDATA2()
        showgrid2()
        ultid2()
        departamentos.ShowDialog()
    End Sub
    Private Sub showgrid2() '//////// FUNCION MOSTRAR DATAGRID DEPARTAMENTOS/////////////////////////////////////////////

        Dim cmd As New MySQLCommand
        cmd.Connection = DBCon
        cmd.CommandText = "SELECT * FROM DEPARTAMENTOS" & server.Text
        cmd.CommandType = CommandType.Text
        Dim adapter As New MySQLDataAdapter(cmd)
        Dim dataset As New DataSet()
        adapter.Fill(dataset)
        departamentos.DataGrid2.DataSource = dataset.Tables(0).DefaultView
        '###########################################################################################################################
    End Sub
    ''' <summary>
    ''' This shows the sections whose ndepartamento equals the index picked in depsec. A failed Fill
    ''' shows a message asking for departments and sections to be entered first.
    ''' </summary>
    Public Sub showgrid3() '//////// FUNCION MOSTRAR DATAGRID SECCIONES/////////////////////////////////////////////

        Dim cmd As New MySQLCommand
        cmd.Connection = DBCon
        cmd.CommandText = "SELECT * FROM SECCIONES" & server.Text & " where ndepartamento = " & SECCIONES.depsec.SelectedIndex
        cmd.CommandType = CommandType.Text
        Dim adapter As New MySQLDataAdapter(cmd)
        Dim dataset As New DataSet()
        Try
            adapter.Fill(dataset)
            SECCIONES.DataGrid3.DataSource = dataset.Tables(0).DefaultView
        Catch

            Select Case (idioma)
                Case 0
                    MsgBox("Por favor primero inserte Departamentos y SECCIONES")
                Case 1
                    MsgBox("Please insert the first departments and sections")
            End Select

        End Try
        '###########################################################################################################################
    End Sub
    ''' <summary>
    ''' The proposed department code is the row count plus 1, as in ulthorario, so it differs from
    ''' the next id when ids have gaps.
    ''' </summary>
    Sub ultid2()

        '################ sacar el ultimo numero:#################3
        Dim colNames() As String = {"id"}
        Dim tableNames() As String = {"DEPARTAMENTOS" & server.Text}
        Dim dtSearch As System.Data.DataTable
        '###########################################################################################################################
        dtSearch = New MySQLSelectCommand(DBCon, colNames, tableNames, Nothing, Nothing, Nothing).Table
        '###########################################################################################################################
        '##########Rellenar ultimo id#############################
        departamentos.coddepartamento.Text = dtSearch.Rows.Count + 1
        '#########################################################
        dtSearch = Nothing

        '###########################################################################################################################
    End Sub

    ''' <summary>
    ''' The description is escaped the same way EscaparSQL does. After the insert, the grid, the
    ''' four department combos and the proposed code are refreshed. If the insert throws, none of
    ''' that refresh runs.
    ''' </summary>
    Public Sub nuevodepartamento()
        Dim cmd As New MySQLCommand
        cmd.CommandText = "INSERT INTO DEPARTAMENTOS" & server.Text & "  (descripcion) values('" & Replace(Replace(departamentos.descdepartamento.Text, "\", "\\"), "'", "''") & "')"
        cmd.CommandType = CommandType.Text
        cmd.Connection = DBCon
        cmd.ExecuteNonQuery()
        '//////////////////////
        showgrid2()

        llenardepartamentos()
        ultid2()
        '//////////////////

    End Sub
    Sub nuevaseccion()
        Dim cmd As New MySQLCommand
        ' ndepartamento is stored as depsec's combo index, which is the value showgrid3 and
        ' llenarSECCIONESalta2 filter on.
        cmd.CommandText = "INSERT INTO SECCIONES" & server.Text & "  (ndepartamento, seccion) values('" & SECCIONES.depsec.SelectedIndex & "','" & Replace(Replace(SECCIONES.descseccion.Text, "\", "\\"), "'", "''") & "')"
        cmd.CommandType = CommandType.Text
        cmd.Connection = DBCon
        cmd.ExecuteNonQuery()

    End Sub
    Public Sub guardardseccion()
        Dim cmd As New MySQLCommand
        ' The row is chosen by the code in codseccionn, and its department becomes depsecn's
        ' index. guarsec is disabled only after the update succeeds.
        cmd.CommandText = "update SECCIONES" & server.Text & "  set seccion= '" & Replace(Replace(SECCIONES.descseccionn.Text, "\", "\\"), "'", "''") & "', ndepartamento= '" & SECCIONES.depsecn.SelectedIndex & "' Where ID = '" & Replace(Replace(SECCIONES.codseccionn.Text, "\", "\\"), "'", "''") & "'"
        cmd.CommandType = CommandType.Text
        cmd.Connection = DBCon
        cmd.ExecuteNonQuery()
        '//////////////////////

        SECCIONES.guarsec.Enabled = False
        '//////////////////

    End Sub
    ''' <summary>
    ''' The row is chosen by coddepartamenton. The SHOWDATA2 call that follows reloads the edit
    ''' fields from the table.
    ''' </summary>
    Public Sub guardardepartamento()
        Dim cmd As New MySQLCommand
        cmd.CommandText = "update departamentos" & server.Text & "  set descripcion= '" & Replace(Replace(departamentos.descdepartamenton.Text, "\", "\\"), "'", "''") & "' Where ID = '" & Replace(Replace(departamentos.coddepartamenton.Text, "\", "\\"), "'", "''") & "'"
        cmd.CommandType = CommandType.Text
        cmd.Connection = DBCon
        cmd.ExecuteNonQuery()
        '//////////////////////
        SHOWDATA2()
        showgrid2()

        departamentos.guardep.Enabled = False
        '//////////////////

    End Sub

    ''' <summary>
    ''' Every row is written into the same two text boxes, so they end up holding the last row the
    ''' query returns. An empty table leaves them unchanged.
    ''' </summary>
    Private Sub SHOWDATA2()

        altausuario.horarioALTA.Items.Clear()

        Select Case (idioma)
            Case 0
                altausuario.horarioALTA.Items.Add("Escoja Seccion")
            Case 1
                altausuario.horarioALTA.Items.Add("Select Section")
        End Select
        altausuario.horarioALTA.SelectedIndex = 0


        Dim dr As IDataReader
        Dim cmd As New MySQLCommand

        cmd.Connection = DBCon
        '////////// CONSULTA // Recoger datos de la consulta
        cmd.CommandText = "SELECT * FROM DEPARTAMENTOS" & server.Text
        cmd.CommandType = CommandType.Text
        Try
            dr = cmd.ExecuteReader
            '////////////////////////////////////////////////////////
        Catch
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try
        While dr.Read
            departamentos.coddepartamenton.Text = dr.Item("id")
            departamentos.descdepartamenton.Text = dr.Item("descripcion")

        End While

        dr.Close()
        dr = Nothing


    End Sub
    Sub ultid3()

        '################ sacar el ultimo numero:#################3
        Dim colNames() As String = {"id"}
        Dim tableNames() As String = {"SECCIONES" & server.Text}
        Dim dtSearch As System.Data.DataTable
        '###########################################################################################################################
        dtSearch = New MySQLSelectCommand(DBCon, colNames, tableNames, Nothing, Nothing, Nothing).Table
        '###########################################################################################################################
        '##########Rellenar ultimo id#############################
        SECCIONES.codseccion.Text = dtSearch.Rows.Count + 1
        '#########################################################
        dtSearch = Nothing

        '###########################################################################################################################
    End Sub

    Private Sub SECCIONESToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SECCIONESToolStripMenuItem.Click
        ' The department combos are filled before the dialog opens, because showgrid3 and
        ' nuevaseccion read depsec's index.
        llenardepartamentos()
        ultid3()
        SECCIONES.ShowDialog()
    End Sub

    Private Sub ComprobacionDeHuellasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobacionDeHuellasToolStripMenuItem.Click
        textcompro.Text = ""
        ' tipo must be set before UserIdentify, which makes a match show GroupBox1 instead of
        ' recording a clocking.
        tipo = "Comprobacion"
        UserIdentify(NSDK.NSDK_GetHuella())


    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ok_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' This hides the result panel that a "Comprobacion" match opened.
        GroupBox1.Visible = False
    End Sub


    Function sTiempo(ByVal dInicio As Date, ByVal dFin As Date) As String
        Dim sSalida As String

        ' The second count is split into hours mod 24, minutes and seconds. Str$ adds a leading
        ' space and no zero padding: 3725 seconds gives " 1: 2: 5". Whole days are dropped, so
        ' 90000 seconds (25 hours) gives " 1: 0: 0".
        sSalida = Str$((DateDiff("s", dInicio, dFin) \ 3600) Mod 24) & ":"
        sSalida &= Str$((DateDiff("s", dInicio, dFin) \ 60) Mod 60) & ":"
        sSalida &= Str$((DateDiff("s", dInicio, dFin) Mod 60))
        Return sSalida
    End Function

End Class
