' Holds the designer half of the main Windows Forms window: its menu items, buttons, password text
' boxes, labels, timer and status labels, plus form-wide state shared by the rest of the class,
' such as a language flag, a MySQL connection, fixed data-file paths, registration strings and a
' kernel32 volume-information import. The constructor runs InitializeComponent, and Dispose
' releases the designer component container before handing off to the base form.
Option Explicit On
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports MySQLDriverCS
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Security
Imports System.Drawing
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit Dispose call and only if the container exists,
        ' but MyBase.Dispose runs in every case, so the window handle and child controls are still
        ' released when components is Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses, and assigning a new control to one of
    ''' these fields moves those handlers onto it.
    ''' </summary>
    Friend WithEvents RegistrarVELTEVIKRetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RestaurarVELTEVIKRetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcarFichajeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcarIncidenciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdiomaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EspañolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InglesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarBaseDatosDeHuellasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsociarABaseDeDatosNETToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ID_USU As System.Windows.Forms.TextBox
    Friend WithEvents est_Sis As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents pass_usu_Ad As System.Windows.Forms.TextBox
    Friend WithEvents Rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents pass_Ad As System.Windows.Forms.TextBox
    Friend WithEvents pass_usu As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents pwu1 As System.Windows.Forms.TextBox
    Friend WithEvents pwu2 As System.Windows.Forms.TextBox
    Friend WithEvents pwa2 As System.Windows.Forms.TextBox
    Friend WithEvents pwa1 As System.Windows.Forms.TextBox
    Friend WithEvents CambiarCodigosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents id As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label

#Region "Variables Declaración"
    Dim bEspAnsDisOBar As Boolean
    Dim m_bOpenPort As Boolean
    Private m_bSetUp As Boolean
    Dim tTimeOut As Integer
    Dim tTOutFinMis As Integer  'tiempo de espera para cerrar mensaje
    ''' <summary>
    ''' It is Public, so code outside this class can read or set the language choice; plain Integer,
    ''' so any value other than 1 or 2 is accepted here.
    ''' </summary>
    Public idioma As Integer  '1 español 2 inges
    Public inci As Integer
    Dim retraso As Date
    Dim anticipo As Date
    ''' <summary>
    ''' Public and starts as Nothing, so any use must wait until a connection object has been
    ''' assigned.
    ''' </summary>
    Public DBCon As MySQLConnection
    Dim dato As String
    Dim bd As String
    Dim versiondcpr As String
    Dim versionbd As String
    Dim enproceso2 As Boolean
    Dim usu As String
    Dim tipo As String
    Dim tabla As String
    Dim Estado As String
    ''' <summary>
    ''' This path and sRUTA are absolute drive paths, so they do not follow AppPath or the working
    ''' directory.
    ''' </summary>
    Dim FRUTA As String = "c:\infoDCPR_NET\pesdcprnet.dp"
    Dim PASS As String = ""
    Dim sRUTA As String = "c:\infoDCPR_NET\hesdcprnet.DP"
    Dim inciden As String

    ''' <summary>
    ''' These start as empty strings rather than Nothing, so members such as Length can be called on
    ''' them before any assignment.
    ''' </summary>
    Dim serv As String = ""
    Dim reg As String = ""
    Dim aREG As String = ""
    Dim SREG As String = ""
    Dim tvalor As String
    Dim MREG As String = ""
    Dim regi As String
    Dim regipru As String
    Dim regipru2 As Date
    Dim modelo_disco As String
    ''' <summary>
    ''' Maps to GetVolumeInformationA, the ANSI entry point, so the String arguments are marshaled
    ''' as ANSI text and every argument is passed ByVal.
    ''' </summary>
    Private Declare Function GetVolumeSerialNumber Lib "kernel32" _
        Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, _
        ByVal lpVolumeNameBuffer As String, _
        ByVal nVolumeNameSize As Long, _
        ByVal lpVolumeSerialNumber As Long, _
        ByVal lpMaximumComponentLength As Long, _
        ByVal lpFileSystemFlags As Long, _
        ByVal lpFileSystemNameBuffer As String, _
        ByVal nFileSystemNameSize As Long) As Long
    Dim pprue As Integer = 0
    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent, so this
    ''' captures the process working directory at that moment; later directory changes do not update
    ''' it, and it can differ from the executable's folder.
    ''' </summary>
    Public AppPath As String = Directory.GetCurrentDirectory()
#End Region

    ''' <summary>
    ''' The WithEvents control fields hold no controls until InitializeComponent has run, so code
    ''' placed above that call cannot use them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
