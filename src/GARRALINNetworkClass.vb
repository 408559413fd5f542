''' <summary>
''' Gathers network details for the local machine and answers queries through setter-then-getter
''' pairs. Initialize fills sNICS with one row per adapter, starting at row 1, and
''' SetNICNumberToWork picks the row every GetCurrentNIC getter reads. SetIPAddressToPing names a
''' host that DoPing and PingResult each ping afresh through the shared Ping object. SetMachineName
''' must precede GetFirstIP, or NextIPToGet plus GetNextIP, which resolve the name on every call and
''' refresh the address count. GetLocalMACAddress works on its own through a WMI query.
''' </summary>
Public Class GARRALINNetworkClass

    Private Declare Function GetIpAddrTable_API Lib "IpHlpApi" Alias "GetIpAddrTable" _
        (ByVal pIPAddrTable As VariantType, _
        ByVal pdwSize As Long, _
        ByVal bOrder As Long _
        ) As Long

    ''' <summary>
    ''' Position counter kept as text; the increment and the comparison in GetAnIpAddress convert it
    ''' to a number each time.
    ''' </summary>
    Private sIPAddressCtr As String = 0
    Private MyPing As New System.Net.NetworkInformation.Ping()
    Private sHostIP As String
    Private sMachineName As String = ""
    Private nIPToGet As Short
    ''' <summary>
    ''' One row per adapter. Columns are 0 Id, 1 Name, 2 Description, 3 status, 4 MAC, 5 to 7
    ''' gateways and 8 to 10 DNS servers; Initialize resizes the array and leaves row 0 empty.
    ''' </summary>
    Private sNICS(30, 10) As String
    ''' <summary>
    ''' Number of rows Initialize filled, which is also the highest row SetNICNumberToWork can
    ''' validly select.
    ''' </summary>
    Private nNICcounter As Short = 0
    ''' <summary>
    ''' Row read by the GetCurrentNIC getters; it is 0 until set, and any value of 0 or less makes
    ''' them return "FAILURE".
    ''' </summary>
    Private nNICNumberWorking As Short
    Private nIPCount As Short

    Public WriteOnly Property SetMachineName() As String
        Set(ByVal value As String)
            sMachineName = value
        End Set
    End Property

    Public Sub Initialize()

        Dim IPG As System.Net.NetworkInformation.IPGlobalProperties = _
                System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()

        '----get the NIC's 1st
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = _
            System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        nNICcounter = 0
        ' An upper bound of nics.Length gives rows 0 to Length, so the 1-based counter fits; for
        ' example, three adapters fill rows 1 to 3. ReDim without Preserve discards data from any
        ' earlier call.
        ReDim sNICS(nics.Length, 10)

        '-----loop thru the NIC's
        '-----discover Ip addresses and names and such for the NIC's
        For Each Nic As System.Net.NetworkInformation.NetworkInterface In nics

            nNICcounter = nNICcounter + 1

            sNICS(nNICcounter, 0) = Nic.Id
            sNICS(nNICcounter, 1) = Nic.Name
            sNICS(nNICcounter, 2) = Nic.Description
            ' CStr on the enum stores its numeric value, for example "1" for Up, not its name.
            sNICS(nNICcounter, 3) = CStr(Nic.OperationalStatus)
            ' PhysicalAddress.ToString gives the hex digits with no separators.
            sNICS(nNICcounter, 4) = Nic.GetPhysicalAddress.ToString

            '----get gateway addresses
            Dim nStartGateway As Short = 4
            ' Gateways fill columns 5, 6 and 7 in order, and unused columns stay empty. A fourth
            ' or fifth gateway lands in column 8 or 9 and is cleared by the DNS block below; a
            ' sixth would pass column 10 and throw out of Initialize.
            sNICS(nNICcounter, 5) = ""
            sNICS(nNICcounter, 6) = ""
            sNICS(nNICcounter, 7) = ""
            For Each AddrList As System.Net.NetworkInformation.GatewayIPAddressInformation In Nic.GetIPProperties().GatewayAddresses
                nStartGateway = nStartGateway + 1
                sNICS(nNICcounter, nStartGateway) = AddrList.Address.ToString
            Next

            '----get DNS Stuff, max 3
            Dim nStartDNS As Short = 7
            sNICS(nNICcounter, 8) = ""
            sNICS(nNICcounter, 9) = ""
            sNICS(nNICcounter, 10) = ""
            ' DNS servers fill columns 8 to 10. A fourth would index column 11, and the Catch
            ' turns that IndexOutOfRange into the end of the loop, keeping the first three.
            For Each DNSIPAddresses As System.Net.IPAddress In Nic.GetIPProperties().DnsAddresses()
                nStartDNS = nStartDNS + 1
                Try
                    sNICS(nNICcounter, nStartDNS) = DNSIPAddresses.ToString
                Catch
                    Exit For
                End Try
            Next

        Next

    End Sub

    Public ReadOnly Property GetCurrentNICDNS3() As String
        Get
            '----if there are only 2 DNS addresses, you get "" --an empty string
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 10)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICDNS2() As String
        Get
            '----if there is only 1 DNS address, you get "" --an empty string
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 9)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICDNS1() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 8)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICGateway3() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 7)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICGateway2() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 6)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICGateway1() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 5)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICMAC() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 4)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICStatus() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 3)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICDescription() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 2)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICName() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 1)
        End Get
    End Property

    Public ReadOnly Property GetCurrentNICID() As String
        Get
            If nNICNumberWorking <= 0 Then Return "FAILURE"
            Return sNICS(nNICNumberWorking, 0)
        End Get
    End Property

    ''' <summary>
    ''' No range check here. Values above GetNumberOfNICS make every GetCurrentNIC getter throw, and
    ''' values of 0 or less make them return "FAILURE".
    ''' </summary>
    Public WriteOnly Property SetNICNumberToWork() As Short
        Set(ByVal value As Short)
            nNICNumberWorking = value
        End Set
    End Property

    Public ReadOnly Property GetNumberOfNICS() As Short
        Get
            Return nNICcounter
        End Get
    End Property

    ''' <summary>
    ''' Takes any object and stores it as the host string used by DoPing and PingResult.
    ''' </summary>
    Public WriteOnly Property SetIPAddressToPing() As Object
        Set(ByVal value As Object)
            sHostIP = value
        End Set

    End Property

    ''' <summary>
    ''' Each read sends a new synchronous ping. Exceptions from Ping.Send, such as for an unset or
    ''' unresolvable host, are not caught.
    ''' </summary>
    Public ReadOnly Property DoPing() As String
        Get
            Return PingIP(sHostIP)
        End Get

    End Property

    Public ReadOnly Property PingResult() As String
        Get
            Return GetPingResult(sHostIP)
        End Get
    End Property

    ''' <summary>
    ''' On success returns a sentence with the round trip in milliseconds; otherwise returns the
    ''' IPStatus name, such as "TimedOut".
    ''' </summary>
    Public Function PingIP(ByVal sip As String) As String

        Dim reply As System.Net.NetworkInformation.PingReply = MyPing.Send(sip)
        If (reply.Status = System.Net.NetworkInformation.IPStatus.Success) Then
            Return "OK--roundtrip time = " + reply.RoundtripTime.ToString + " milliseconds"
        Else
            Return reply.Status.ToString
        End If

    End Function

    ''' <summary>
    ''' Bare milliseconds on success; otherwise "Failed: " and the numeric status, for example
    ''' "Failed: 11010" for TimedOut.
    ''' </summary>
    Public Function GetPingResult(ByVal sip As String) As String

        Dim reply As System.Net.NetworkInformation.PingReply = MyPing.Send(sip)

        If (reply.Status = System.Net.NetworkInformation.IPStatus.Success) Then
            Return reply.RoundtripTime.ToString
        Else
            Return "Failed: " & CInt(reply.Status)
        End If

    End Function

    ''' <summary>
    ''' Asks WMI for adapters that have a MAC address, excluding the manufacturer named in the
    ''' filter, and returns the first one in enumeration order, or "" if none match. WMI gives the
    ''' address colon-separated, unlike the separator-free MACs Initialize stores.
    ''' </summary>
    Public Function GetLocalMACAddress() As String
        Dim Mac As String = ""

        For Each OnAdapter As WbemScripting.SWbemObject In _
            CType(GetObject("winmgmts:").ExecQuery("SELECT MACAddress FROM Win32_NetworkAdapter WHERE " + _
                "((MACAddress Is Not NULL) AND (Manufacturer <> 'Microsoft'))"), WbemScripting.SWbemObjectSet)
            Mac = OnAdapter.MACAddress
            Exit For
        Next

        Return Mac

    End Function

    Public WriteOnly Property NextIPToGet() As Short
        Set(ByVal value As Short)
            nIPToGet = value
        End Set
    End Property

    Public ReadOnly Property GetFirstIP() As String
        Get
            Return GetAnIpAddress(1)
        End Get

    End Property

    Public ReadOnly Property GetNextIP() As String

        Get
            Return GetAnIpAddress(nIPToGet)
        End Get

    End Property

    ''' <summary>
    ''' Updated only inside GetAnIpAddress, so it is 0 until the first lookup.
    ''' </summary>
    Public ReadOnly Property GetNumberOfIPs() As Short
        Get
            Return nIPCount
        End Get
    End Property

    Public Function GetAnIpAddress(ByVal nIPNumber As Short) As String

        If ((sMachineName = "") Or (sMachineName = Nothing)) Then
            MsgBox("Corrupt configuration--I don't have the machine name.", MsgBoxStyle.Critical)
            Return "00.00.00.00"
        End If

        Dim MyHostInfos As System.Net.IPHostEntry = System.Net.Dns.GetHostByName(sMachineName)
        sIPAddressCtr = 0
        ' The count is stored before the range check, so it is current even when the call returns
        ' "".
        nIPCount = MyHostInfos.AddressList.Length

        If (nIPNumber > MyHostInfos.AddressList.Length) Then
            Return ""
        End If

        '----loop through the list of IP's and get a ipAddress
        '----do this for as many IPs are listed
        '----1st IP's allocated to a machine are "current"
        For Each MyHostInfo As System.Net.IPAddress In MyHostInfos.AddressList()
            sIPAddressCtr = (sIPAddressCtr + 1)
            If sIPAddressCtr = nIPNumber Then
                Return MyHostInfo.ToString
            End If
        Next

        Return "00.00.00.00"

    End Function

End Class
