Imports NBioBSPCOMLib

' The fingerprint module Form1 calls: the reader, and the fingerprint database of the file that
' cmdLoadDB_Click loads.
Module NSDK
    Private lector As Lector
    Private ReadOnly huellas As New BaseHuellas
    Private archivoDB As String

    Public Sub NSDK_Ini()
        lector = New Lector
    End Sub

    Public Sub NSDK_Fin()
        lector = Nothing
    End Sub

    ' 0 when the file is loaded.
    Public Function NSDK_LoadDB(ByVal archivo As String) As Integer
        archivoDB = archivo
        If huellas.Cargar(archivo) Then Return 0
        Return 1
    End Function

    Public Function NSDK_Cuenta() As Integer
        Return huellas.Cuenta
    End Function

    ' One capture, as text.
    Public Function NSDK_GetHuella() As String
        Return lector.Capturar()
    End Function

    ' The enrolled id that matches the capture, "" for none.
    Public Function NSDK_IdentifyUser(ByVal huella As String, ByVal nivel As Integer) As String
        Return huellas.Identificar(huella)
    End Function

    ' Enrols the finger presented under the user's code and saves the loaded file.
    Public Function NSDK_Enroll(ByVal id As String) As Boolean
        Dim huella As String = NSDK_GetHuella()
        If huella = "" Then Return False
        huellas.Agregar(id, huella)
        huellas.Guardar(archivoDB)
        Return True
    End Function
End Module
