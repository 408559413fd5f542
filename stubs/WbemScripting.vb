' Stand-in for Windows' WMI scripting objects (the WbemScripting COM interop and the "winmgmts:"
' moniker), which this machine does not have. ExecQuery answers with this machine's own network
' adapters that have a hardware address, read through System.Net.NetworkInformation.
Imports System.Net.NetworkInformation

Namespace WbemScripting

    Public Class SWbemServices
        Public Function ExecQuery(ByVal strQuery As String) As SWbemObjectSet
            Dim Adapters As New SWbemObjectSet
            For Each Nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Dim MacBytes() As Byte = Nic.GetPhysicalAddress.GetAddressBytes
                If MacBytes.Length = 6 And Nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    '----WMI writes six hex pairs joined by colons
                    Adapters.Items.Add(New SWbemObject With {.MACAddress = BitConverter.ToString(MacBytes).Replace("-", ":")})
                End If
            Next
            Return Adapters
        End Function
    End Class

    Public Class SWbemObjectSet
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of SWbemObject)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class SWbemObject
        Public MACAddress As String
    End Class

End Namespace

Public Module WbemMoniker
    ''' <summary>
    ''' Serves "winmgmts:" and hands any other name on to Interaction.GetObject.
    ''' </summary>
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName = "winmgmts:" Then Return New WbemScripting.SWbemServices
        Return Interaction.GetObject(PathName, [Class])
    End Function
End Module
