' Stand-in for the WMI query types of System.Management (Mono's throws NotImplementedException): answers Win32_DiskDrive from /sys/block.
Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly Consulta As String

        Public Sub New(ByVal consulta As String)
            Me.Consulta = consulta
        End Sub

        ''' <summary>
        ''' One object per disk that /sys/block shows with a device (loop and zram devices have
        ''' none), with its Model ("" where the kernel gives none) and InterfaceType.
        ''' </summary>
        Public Function [Get]() As List(Of ManagementObject)
            If Consulta.IndexOf("Win32_DiskDrive", StringComparison.OrdinalIgnoreCase) < 0 Then
                Throw New NotSupportedException(Consulta)
            End If
            Dim discos As New List(Of ManagementObject)
            If Not Directory.Exists("/sys/block") Then Return discos
            Dim nombres As String() = Directory.GetDirectories("/sys/block")
            Array.Sort(nombres)
            For Each bloque As String In nombres
                Dim dispositivo As String = Path.Combine(bloque, "device")
                If Not Directory.Exists(dispositivo) Then Continue For
                Dim archivoModelo As String = Path.Combine(dispositivo, "model")
                Dim disco As New ManagementObject()
                disco.Propiedades("Model") = If(File.Exists(archivoModelo), File.ReadAllText(archivoModelo).Trim(), "")
                disco.Propiedades("InterfaceType") = TipoInterfaz(Path.GetFileName(bloque))
                discos.Add(disco)
            Next
            Return discos
        End Function

        ''' <summary>USB or IDE (ATA) where the device path says so, else SCSI (sd, virtio, nvme).</summary>
        Private Shared Function TipoInterfaz(ByVal nombre As String) As String
            ' /sys/block/<name> links to the device's place in the bus tree.
            Dim destino(4095) As Byte
            Dim ruta As String = ""
            Try
                Dim largo As Integer = readlink("/sys/block/" & nombre, destino, New IntPtr(destino.Length)).ToInt32()
                If largo > 0 Then ruta = Text.Encoding.UTF8.GetString(destino, 0, largo)
            Catch
            End Try
            If ruta.Contains("/usb") Then Return "USB"
            If ruta.Contains("/ata") Then Return "IDE"
            Return "SCSI"
        End Function

        <Runtime.InteropServices.DllImport("libc")>
        Private Shared Function readlink(ByVal ruta As String, ByVal destino As Byte(), ByVal tamano As IntPtr) As IntPtr
        End Function
    End Class

    Public Class ManagementObject
        Friend ReadOnly Propiedades As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal nombre As String) As Object
            Get
                Return Propiedades(nombre)
            End Get
        End Property
    End Class

End Namespace
