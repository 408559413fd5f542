Imports System.Net.NetworkInformation

''' <summary>
''' Checks GARRALINNetworkClass and GARRALINEnvironmentClass against what .NET itself reports for
''' this machine's adapters, host addresses and root drive.
''' </summary>
Public Class HelperClassTests

    <Fact>
    Public Sub AdaptersAreReadFromThisMachine()
        Dim GNC As New GARRALINNetworkClass
        ' Before Initialize no adapter is chosen, and the name getter answers "FAILURE".
        Assert.Equal("FAILURE", GNC.GetCurrentNICName)
        GNC.Initialize()
        Dim Nics() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
        Assert.Equal(Nics.Length, GNC.GetNumberOfNICS)
        ' Adapters are numbered from 1 in SetNICNumberToWork but from 0 in the array, so the
        ' adapter at index 2 is number 3; the test needs at least one adapter with a gateway.
        Dim n As Integer = Array.FindIndex(Nics, Function(Nic) Nic.GetIPProperties.GatewayAddresses.Count > 0)
        GNC.SetNICNumberToWork = n + 1
        Assert.Equal(Nics(n).Name, GNC.GetCurrentNICName)
        ' The MAC is compared in PhysicalAddress.ToString form, twelve hex digits with no
        ' separators, unlike the colon form checked for GetLocalMACAddress below.
        Assert.Equal(Nics(n).GetPhysicalAddress.ToString, GNC.GetCurrentNICMAC)
        Assert.Equal(Nics(n).GetIPProperties.GatewayAddresses(0).Address.ToString, GNC.GetCurrentNICGateway1)
        Assert.Equal(Nics(n).GetIPProperties.DnsAddresses(0).ToString, GNC.GetCurrentNICDNS1)
    End Sub

    <Fact>
    Public Sub PingOfLoopbackAnswers()
        Dim GNC As New GARRALINNetworkClass With {.SetIPAddressToPing = "127.0.0.1"}
        ' A loopback ping should succeed with the "OK--roundtrip time = " prefix, while PingResult
        ' holds the number alone.
        Assert.StartsWith("OK--roundtrip time = ", GNC.DoPing)
        Assert.True(IsNumeric(GNC.PingResult))
    End Sub

    <Fact>
    Public Sub HostAddressesCountUpToTheLast()
        Dim Expected() As Net.IPAddress = Net.Dns.GetHostEntry(Environment.MachineName).AddressList
        Dim GNC As New GARRALINNetworkClass With {.SetMachineName = Environment.MachineName}
        Assert.Equal(Expected(0).ToString, GNC.GetFirstIP)
        Assert.Equal(Expected.Length, GNC.GetNumberOfIPs)
        ' NextIPToGet counts from 1: with three addresses, 3 gives the third and 4 gives an empty
        ' string.
        GNC.NextIPToGet = Expected.Length
        Assert.Equal(Expected.Last.ToString, GNC.GetNextIP)
        GNC.NextIPToGet = Expected.Length + 1
        Assert.Equal("", GNC.GetNextIP)
    End Sub

    <Fact>
    Public Sub LocalMACAddressIsOneOfThisMachines()
        ' Each adapter's address becomes hex pairs joined by colons; an adapter with no hardware
        ' address gives an empty string here.
        Dim Macs = NetworkInterface.GetAllNetworkInterfaces.Select(Function(Nic) BitConverter.ToString(Nic.GetPhysicalAddress.GetAddressBytes).Replace("-", ":"))
        Assert.Contains(New GARRALINNetworkClass().GetLocalMACAddress, Macs)
    End Sub

    <Fact>
    Public Sub DriveFactsAndBar()
        Dim GENV As New GARRALINEnvironmentClass With {.SetDriveForInfo = "/"}
        Dim Drive As New IO.DriveInfo("/")
        Assert.Equal(Drive.TotalSize, GENV.GetExactTotalDriveSpace)
        Assert.Equal("/", GENV.getDriveName)
        Assert.Equal(GENV.FormatSpaceFriendly(Drive.TotalSize), GENV.GetFriendlyTotalDriveSpace)
        Dim PBar As New ProgressBar, LabPBar As New Label
        Assert.True(GENV.DriveUseProgressBar(PBar, LabPBar, New ErrorProvider))
        ' The bar shows percent used: 250 GB free of 1000 GB gives 100 - 25 = 75, rounded by CInt.
        Assert.Equal(CInt(100 - GENV.GetExactAvailableDriveSpace / GENV.GetExactTotalDriveSpace * 100), PBar.Value)
        ' The label starts with the drive name, a dash, the friendly drive type and another dash.
        Assert.StartsWith("/-" & GENV.GetDriveTypeFriendly & "-", LabPBar.Text)
    End Sub

    <Fact>
    Public Sub SpaceIsShownInTheLargestWholeUnit()
        Dim GENV As New GARRALINEnvironmentClass
        ' Units step by 1000, not 1024, and the value is cut to a whole number rather than
        ' rounded, so 999999 bytes shows as 999 KB, not 1000 KB.
        Assert.Equal("999 bytes", GENV.FormatSpaceFriendly(999))
        Assert.Equal("1 KB", GENV.FormatSpaceFriendly(1000))
        Assert.Equal("999 KB", GENV.FormatSpaceFriendly(999999))
        Assert.Equal("1 MB", GENV.FormatSpaceFriendly(1000000))
        Assert.Equal("999 MB", GENV.FormatSpaceFriendly(999999999))
        Assert.Equal("1 GB", GENV.FormatSpaceFriendly(1000000000))
        Assert.Equal("999 GB", GENV.FormatSpaceFriendly(999999999999))
        Assert.Equal("1 TB", GENV.FormatSpaceFriendly(1000000000000))
    End Sub

    <Fact>
    Public Sub DataPathIsAFolderToWriteIn()
        Dim sPath As String = New GetAppDataPath().GetFullDataPath
        ' The data path is expected to end in a separator, so the name is appended directly;
        ' Combine after trimming must point at the same file.
        IO.File.WriteAllText(sPath & "probe.txt", "")
        Dim sProbe As String = IO.Path.Combine(sPath.TrimEnd("\"c, "/"c), "probe.txt")
        Assert.True(IO.File.Exists(sProbe))
        IO.File.Delete(sProbe)
    End Sub

End Class
