' A disk drive as ObtenerSerie and VolumeSerialNumber read it.
Public Class discoduro
    Public Tipo As String
    Public Modelo As String
End Class
