' Stand-in for the fingerprint reader's SDK (NBioBSPCOMLib): the reader is a device that isn't on
' this machine. A capture is the text typed by the person at the screen for the finger presented.
Namespace NBioBSPCOMLib

    Public Class Lector
        Private Shared siguiente As String

        ' Only a test's own call presets the finger of the next capture.
        Public Shared Sub PresentarDedo(ByVal dedo As String)
            siguiente = dedo
        End Sub

        Public Function Capturar() As String
            If siguiente IsNot Nothing Then
                Capturar = siguiente
                siguiente = Nothing
                Return Capturar
            End If
            Return InputBox("Ponga el dedo en el lector (escriba el dedo presentado):", "Lector de huellas")
        End Function
    End Class

    ' The fingerprint database: (id, template) pairs, kept one a line in its file.
    Public Class BaseHuellas
        Private ReadOnly huellas As New List(Of KeyValuePair(Of String, String))

        Public ReadOnly Property Cuenta() As Integer
            Get
                Return huellas.Count
            End Get
        End Property

        Public Sub Agregar(ByVal id As String, ByVal plantilla As String)
            huellas.Add(New KeyValuePair(Of String, String)(id, plantilla))
        End Sub

        Public Function Identificar(ByVal captura As String) As String
            For Each h In huellas
                If captura <> "" AndAlso h.Value = captura Then Return h.Key
            Next
            Return ""
        End Function

        Public Function Cargar(ByVal archivo As String) As Boolean
            huellas.Clear()
            If Not File.Exists(archivo) Then Return False
            For Each linea In File.ReadAllLines(archivo)
                Dim partes = linea.Split(ControlChars.Tab)
                If partes.Length = 2 Then Agregar(partes(0), partes(1))
            Next
            Return True
        End Function

        Public Sub Guardar(ByVal archivo As String)
            Dim lineas As New List(Of String)
            For Each h In huellas
                lineas.Add(h.Key & ControlChars.Tab & h.Value)
            Next
            File.WriteAllLines(archivo, lineas)
        End Sub
    End Class
End Namespace
