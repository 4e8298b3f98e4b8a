' Stand-in for WMI, which Mono's System.Management cannot query (Get() throws
' NotImplementedException there). It answers the classes that the program reads from this machine's
' own identity: Win32_DiskDrive "signature" from /etc/machine-id, Win32_BaseBoard and Win32_BIOS
' "SerialNumber" from /sys/class/dmi/id. A value whose source cannot be read is empty; any other
' class has no instances.
Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly wmiClass As String

        Public Sub New(ByVal queryString As String)
            wmiClass = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim().ToLowerInvariant()
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim found As New ManagementObjectCollection
            Select Case wmiClass
                Case "win32_diskdrive"
                    Dim id As String = ReadSource("/etc/machine-id")
                    found.Add(New ManagementObject("signature", If(id.Length >= 8, CObj(Convert.ToUInt32(id.Substring(0, 8), 16)), Nothing)))
                Case "win32_baseboard"
                    found.Add(New ManagementObject("SerialNumber", ReadSource("/sys/class/dmi/id/board_serial")))
                Case "win32_bios"
                    found.Add(New ManagementObject("SerialNumber", ReadSource("/sys/class/dmi/id/product_serial")))
            End Select
            Return found
        End Function

        Private Shared Function ReadSource(ByVal file As String) As String
            Try
                Return IO.File.ReadAllText(file).Trim()
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Private ReadOnly name As String
        Private ReadOnly value As Object

        Friend Sub New(ByVal propertyName As String, ByVal propertyValue As Object)
            name = propertyName
            value = propertyValue
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If String.Equals(propertyName, name, StringComparison.OrdinalIgnoreCase) Then Return value
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
