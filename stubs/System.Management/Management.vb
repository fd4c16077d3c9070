' STAND-IN for the device, not the framework's System.Management: WMI is not implemented in Mono
' (ManagementClass.GetInstances throws there). It holds only what Inicio calls, and knows one WMI
' class, Win32_DiskDrive, with one disk: this machine's, whose SerialNumber is taken from the
' machine id (/etc/machine-id, else /var/lib/dbus/machine-id). With no machine id there is no disk.
Namespace System.Management

    Public Class ManagementClass

        Private ReadOnly Clase As String

        Public Sub New(ByVal path As String)
            Clase = path
        End Sub

        Public Function GetInstances() As ManagementObject()
            If Not String.Equals(Clase, "Win32_DiskDrive", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Stand-in: only Win32_DiskDrive is known, not " & Clase)
            End If
            For Each Archivo As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If IO.File.Exists(Archivo) Then
                    Dim Id As String = IO.File.ReadAllText(Archivo).Trim()
                    If Id.Length >= 20 Then
                        Return {New ManagementObject(Id.Substring(0, 20).ToUpperInvariant())}
                    End If
                End If
            Next
            Return {}
        End Function

    End Class

    Public Class ManagementObject

        Private ReadOnly Propiedades As New Collections.Generic.Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal Serie As String)
            Propiedades("SerialNumber") = Serie
        End Sub

        ' A property the disk does not have throws, as WMI does.
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Propiedades(propertyName)
            End Get
        End Property

    End Class

End Namespace
