Imports System.Net.NetworkInformation

Public Class GetMacAddressClass

    ''' <summary>
    ''' The MAC address ("00:1A:2B:3C:4D:5E") of this computer's first working network adapter
    ''' that has one, or "" when there is none or the name is not this computer's.
    ''' </summary>
    Public Shared Function GetMacAddress_ByComputer_name(ByVal computer_name As String) As String
        If Not String.Equals(computer_name, My.Computer.Name, StringComparison.OrdinalIgnoreCase) Then
            Return ""
        End If
        Try
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Dim bytes() As Byte = nic.GetPhysicalAddress().GetAddressBytes()
                If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso nic.OperationalStatus = OperationalStatus.Up AndAlso bytes.Length > 0 Then
                    Return String.Join(":", bytes.Select(Function(b) b.ToString("X2")))
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

End Class
