''' <summary>
''' Checks how the window fills its configure rows from this machine's addresses, either live
''' through Button1 or by parsing a pingbats.data file in ipconfig's layout, and how the ipconfig
''' and nslookup tools answer. Each test opens its own window on a fresh temporary folder through
''' the Window helpers. It then pumps the message loop until the awaited text appears or a timeout
''' passes, because the results arrive after the call returns. Rows are read back with Address,
''' which joins a row's four boxes with dots.
''' </summary>
Public Class AutoConfigureTests

    ''' <summary>
    ''' Opens the window on a pingbats.data in ipconfig's layout, for host "parsed" and these
    ''' adapter lines, and lets Timer3 parse it.
    ''' </summary>
    Private Shared Function Parsed(ByVal ParamArray sLines() As String) As CFGetc
        Dim sFolder As String = Window.DataFolder()
        ' The file opens with a blank line, ipconfig's header and the host-name line, and the
        ' caller's adapter lines follow, so each test shapes only the adapter part.
        IO.File.WriteAllLines(sFolder & "pingbats.data", {"", "Windows IP Configuration", "", "   Host Name . . . . . . . . . . . . : parsed"}.Concat(sLines))
        Dim PB As CFGetc = Window.Open(sFolder)
        ' After PingThemNowB, the host name "parsed" appearing in TextBox1 is the sign that the
        ' file was read; PumpUntil returns after ten seconds either way, so a missed parse shows
        ' up only in the caller's asserts.
        PB.PingThemNowB()
        Window.PumpUntil(Function() Box(PB, "TextBox1").Text = "parsed", 10)
        Return PB
    End Function

    <Fact>
    Public Sub AutoConfigureFillsTheRowsFromThisMachine()
        Using PB As CFGetc = Window.Open(Window.DataFolder())
            Window.Click(PB, "Button1")
            ' Window.Open sets the name to HOST1, so a change from it shows that the
            ' auto-configure has run; thirty seconds are allowed.
            Window.PumpUntil(Function() PB.ThisMachineName <> "HOST1", 30)
            Assert.Equal(LCase(Net.Dns.GetHostName), PB.ThisMachineName)
            ' Row 1 should hold the IPv4 address of this machine's first adapter with a gateway,
            ' and row 2 that adapter's first gateway.
            Assert.Equal(ThisIP, Address(PB, 1))
            Assert.Equal(GatewayAdapter.GatewayAddresses(0).Address.ToString, Address(PB, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ParseFillsEachRowWithItsLabel()
        ' The blank line before the adapter header, the (Preferred) suffix and the second DNS
        ' server on a continuation line all follow ipconfig's own layout; the suffix must be
        ' stripped and row 4 takes the first DNS address.
        Using PB As CFGetc = Parsed("", "Ethernet adapter Local Area Connection:", "",
                "   IPv4 Address. . . . . . . . . . . : 198.51.100.7(Preferred)",
                "   Default Gateway . . . . . . . . . : 198.51.100.1",
                "   DHCP Server . . . . . . . . . . . : 198.51.100.2",
                "   DNS Servers . . . . . . . . . . . : 198.51.100.3",
                "                                       198.51.100.5",
                "   Primary WINS Server . . . . . . . : 198.51.100.4")
            Assert.Equal("198.51.100.7", Address(PB, 1))
            Assert.Equal({"Gateway IP", "198.51.100.1"}, {Box(PB, "TextBox7").Text, Address(PB, 2)})
            Assert.Equal({"DHCP Server", "198.51.100.2"}, {Box(PB, "TextBox16").Text, Address(PB, 3)})
            Assert.Equal({"DNS server 1", "198.51.100.3"}, {Box(PB, "TextBox17").Text, Address(PB, 4)})
            ' WINS lands in row 7, leaving rows 5 and 6 between it and the DNS row; those are not
            ' checked here.
            Assert.Equal({"Primary WINS server", "198.51.100.4"}, {Box(PB, "TextBox36").Text, Address(PB, 7)})
        End Using
    End Sub

    <Fact>
    Public Sub DhcpServerOnTheGatewayJoinsItsLabel()
        Using PB As CFGetc = Parsed("Ethernet adapter Local Area Connection:",
                "   IPv4 Address. . . . . . . . . . . : 198.51.100.7(Preferred)",
                "   Default Gateway . . . . . . . . . : 198.51.100.1",
                "   DHCP Server . . . . . . . . . . . : 198.51.100.1")
            ' When the DHCP server has the gateway's address, one row carries both labels, and row
            ' 3 stays "...", which is four empty boxes joined by dots.
            Assert.Equal("Gateway IP, DHCP", Box(PB, "TextBox7").Text)
            Assert.Equal("...", Address(PB, 3))
        End Using
    End Sub

    ''' <summary>
    ''' A second adapter header, or an IPv4 address starting 169.254 followed by a blank line, must
    ''' end the parse: the address still fills row 1, but the gateway line after it never reaches
    ''' row 2.
    ''' </summary>
    <Theory>
    <InlineData("198.51.100.7(Preferred)", "198.51.100.7", "Ethernet adapter Wireless:")>
    <InlineData("169.254.3.4(Preferred)", "169.254.3.4", "")>
    Public Sub ParseStopsAtTheNextAdapterOrALinkLocalAddress(ByVal sAddress As String, ByVal sThisIP As String, ByVal sStop As String)
        Using PB As CFGetc = Parsed("Ethernet adapter Local Area Connection:",
                "   IPv4 Address. . . . . . . . . . . : " & sAddress,
                sStop,
                "   Default Gateway . . . . . . . . . : 198.51.100.1")
            Assert.Equal(sThisIP, Address(PB, 1))
            Assert.Equal("...", Address(PB, 2))
        End Using
    End Sub

    <Fact>
    Public Sub IPConfigUtilityShowsIpconfig()
        Using PB As CFGetc = Window.Open(Window.DataFolder())
            Dim Tabs As TabControl = Box(PB, "TabControl1")
            ' Selecting tab index 6 and raising its click is expected to fill TextBox48 with
            ' ipconfig's output, whose host-name line carries the DNS host name.
            Tabs.SelectedIndex = 6
            Window.Raise(Tabs, "OnClick", EventArgs.Empty)
            Window.PumpUntil(Function() Box(PB, "TextBox48").Text <> "", 30)
            Assert.Contains("Host Name . . . . . . . . . . . . : " & Net.Dns.GetHostName, Box(PB, "TextBox48").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetWwwIPShowsNslookupsAnswer()
        Using PB As CFGetc = Window.Open(Window.DataFolder())
            Box(PB, "TextBox52").Text = "localhost"
            ' Button10 looks up the name typed in TextBox52, and the answer should appear in
            ' nslookup's layout, starting with its Server: line.
            Window.Click(PB, "Button10")
            Window.PumpUntil(Function() Box(PB, "TextBox53").Text <> "", 30)
            Assert.StartsWith("Server:", Box(PB, "TextBox53").Text)
            Assert.Contains("localhost", Box(PB, "TextBox53").Text)
        End Using
    End Sub

End Class
