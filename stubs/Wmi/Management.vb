' Stand-in for System.Management (Windows Management Instrumentation), which Mono does not
' implement. Compiled as source into the project: it answers the Win32_* queries the program makes
' from this machine's own facts (DMI files, the machine id, the network interfaces); a fact that
' can't be read gives "".
Imports System.Collections.Generic
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly m_Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal name As String, ByVal value As Object)
            m_Properties.Add(name, value)
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return m_Properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly m_strQuery As String

        Public Sub New(ByVal queryString As String)
            m_strQuery = queryString
        End Sub

        ''' <summary>
        ''' The instances of the queried class: one per network adapter with addresses for
        ''' Win32_NetworkAdapterConfiguration, one for each of the other classes.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection
            Dim strClass As String = Regex.Match(m_strQuery, "from\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            Select Case strClass.ToLowerInvariant()
                Case "win32_networkadapterconfiguration"
                    For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                        If nic.OperationalStatus = OperationalStatus.Up AndAlso nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                            Dim addresses As New List(Of String)
                            For Each addr As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                                addresses.Add(addr.Address.ToString())
                            Next
                            If addresses.Count > 0 Then result.Add(New ManagementObject("IPAddress", addresses.ToArray()))
                        End If
                    Next
                Case "win32_computersystem"
                    result.Add(New ManagementObject("Model", ReadFact("/sys/class/dmi/id/product_name")))
                Case "win32_computersystemproduct"
                    Dim strSerial As String = ReadFact("/sys/class/dmi/id/product_serial")
                    If strSerial = "" Then strSerial = ReadFact("/sys/class/dmi/id/product_uuid")
                    result.Add(New ManagementObject("IdentifyingNumber", strSerial))
                Case "win32_operatingsystem"
                    result.Add(New ManagementObject("SerialNumber", ReadFact("/etc/machine-id")))
            End Select
            Return result
        End Function

        Private Shared Function ReadFact(ByVal path As String) As String
            Try
                Return IO.File.ReadAllText(path).Trim()
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class

End Namespace
