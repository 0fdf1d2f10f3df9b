' Stand-in for the members of System.Management (WMI) that SIREV calls, which Mono leaves
' unimplemented. It answers only Win32_PhysicalMedia's SerialNumber: the serial of the machine's
' first disk, read from Linux's sysfs (empty when the disk reports none).
Namespace System.Management
    Public Class ManagementObject
        Public ReadOnly Property Properties As New PropertyDataCollection

        Public Sub New(ByVal C_Ruta As String)
            Properties.Serie = Serie_PrimerDisco()
        End Sub

        ' The first block device in /sys/block that is a real device (loop and zram devices have
        ' no device link), with its serial in serial or device/serial.
        Private Shared Function Serie_PrimerDisco() As String
            If Not Directory.Exists("/sys/block") Then Return ""
            Dim A_Discos() As String = Directory.GetDirectories("/sys/block")
            Array.Sort(A_Discos, StringComparer.Ordinal)
            For Each C_Disco As String In A_Discos
                If Not Directory.Exists(Path.Combine(C_Disco, "device")) Then Continue For
                For Each C_Archivo As String In {Path.Combine(C_Disco, "serial"), Path.Combine(C_Disco, "device", "serial")}
                    If File.Exists(C_Archivo) Then Return File.ReadAllText(C_Archivo).Trim()
                Next
                Return ""
            Next
            Return ""
        End Function
    End Class

    Public Class PropertyDataCollection
        Friend Serie As String = ""

        Default Public ReadOnly Property Item(ByVal C_Nombre As String) As PropertyData
            Get
                Return New PropertyData(If(C_Nombre = "SerialNumber", Serie, Nothing))
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public ReadOnly Property Value As Object

        Public Sub New(ByVal V_Valor As Object)
            Value = V_Valor
        End Sub
    End Class
End Namespace
