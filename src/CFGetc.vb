Imports System.Diagnostics
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.DateAndTime

Public Class CFGetc
    Dim sHelpURL As String = "file:///" & System.Windows.Forms.Application.StartupPath & "/PingBatsHelp.htm"
    Const sOnlineURL As String = "http://www.obdania.example/PingBatsOnline.htm"
    Const sPBPage As String = "http://www.obdania.example/PingBats"
    Dim lTop As Long, lLeft As Long
    ''' <summary>
    ''' A new instance is made for every read or save, so nothing carries over between them.
    ''' </summary>
    Dim CPB As Class_PingBats
    Dim sThisMachineName As String ' system name
    ''' <summary>
    ''' Set to the profile last loaded by a Use button (1, 2 or 3); starts at 1.
    ''' </summary>
    Dim nChangedUsage As Short = 1 ' mark that usage was changed
    ''' <summary>
    ''' Bounds are inclusive, so (30) gives 31 entries, 0 to 30. Only 0 to 29 are filled, as three
    ''' profiles of ten. Profile n uses indexes 10*(n-1) to 10*(n-1)+9; for example, profile 2's
    ''' gateway is index 12.
    ''' </summary>
    Public sTitles(30) As String ' setup array for the names
    ''' <summary>
    ''' Same layout as sTitles. Each entry is the dotted address for the title at the same index.
    ''' </summary>
    Public sPip(30) As String ' setup array for the pings
    ''' <summary>
    ''' Set True by any save or load of a profile and never reset in this form.
    ''' </summary>
    Dim bChangedUsage As Boolean = False ' mark config changed
    Dim bInitFlag As Boolean = False ' init somethings
    Dim bGetProfile As Boolean = False ' get name of profile
    Dim bProfileFlag As Boolean = False ' mark saving profile

    ' following lines gather up info from PB. program to pass to the current daisy chain
    Dim sGatewayIP As String = ""
    Dim sThisIP As String = ""
    Dim sDHCPServer As String = ""
    Dim sDNSserver1 As String = ""
    Dim sDNSserver2 As String = ""
    Dim sWINSserver As String = ""
    Dim sThisSubNet As String = ""

    ''' <summary>
    ''' 0 means no profile chosen yet; opening the configure tab treats it as profile 1.
    ''' </summary>
    Dim nUseConfig As Short = 0 ' Which config (from PBWork.cfg) to use
    Dim bChangeTab As Boolean = False ' User wants to change tabs on their own volition
    ''' <summary>
    ''' File names are appended with no separator, so this must end with one. For example, "C:\PB\"
    ''' gives "C:\PB\pingbats.data".
    ''' </summary>
    Dim sOurDataPath As String ' our data file path (e.g., Device\flash)
    Public bFirstRunEver As Boolean ' first time to run program ever

    ' Form properties to include settables
    Public Property SetDataPath() As String
        Get
            SetDataPath = sOurDataPath
        End Get

        Set(ByVal stValue As String)
            sOurDataPath = stValue
        End Set
    End Property

    ' Get config like IP address of gateway found in Get Profile "button"
    Public Property GetConfigToUse() As Short
        Get
            GetConfigToUse = nUseConfig
        End Get

        Set(ByVal nValue As Short)
            nUseConfig = nValue
        End Set
    End Property

    Public ReadOnly Property GetGatewayIP() As String
        Get
            GetGatewayIP = sGatewayIP
        End Get
    End Property

    Public ReadOnly Property GetThisIP() As String
        Get
            GetThisIP = sThisIP
        End Get
    End Property

    Public ReadOnly Property GetDHCPSrv() As String
        Get
            GetDHCPSrv = sDHCPServer
        End Get
    End Property

    Public ReadOnly Property GetDNS1() As String
        Get
            GetDNS1 = sDNSserver1
        End Get
    End Property

    Public ReadOnly Property GetDNS2() As String
        Get
            GetDNS2 = sDNSserver2
        End Get
    End Property

    Public ReadOnly Property GetWINSsrv() As String
        Get
            GetWINSsrv = sWINSserver
        End Get
    End Property

    Public ReadOnly Property GetSubNet() As String
        Get
            GetSubNet = sThisSubNet
        End Get
    End Property

    Public Property ThisMachineName() As String
        Get
            ThisMachineName = sThisMachineName
        End Get

        Set(ByVal stValue As String)
            sThisMachineName = stValue
        End Set
    End Property

    Public WriteOnly Property GetProfileName() As Boolean
        Set(ByVal bValue As Boolean)
            bGetProfile = bValue
        End Set
    End Property

    ''' <summary>
    ''' The getter reads the live position, but the setter only stores a value for Load. Reading
    ''' after setting but before Load returns the old position.
    ''' </summary>
    Public Property MyLeft() As Long
        Get
            MyLeft = Me.Left
        End Get

        Set(ByVal lValue As Long)
            lLeft = lValue
        End Set
    End Property


    ''' <summary>
    ''' Same split as MyLeft: the live position is read, and the stored value is used only at Load.
    ''' </summary>
    Public Property MyTop() As Long
        Get
            MyTop = Me.Top
        End Get

        Set(ByVal lValue As Long)
            lTop = lValue
        End Set
    End Property

    Public Property MachineName() As String
        Get
            MachineName = sThisMachineName
        End Get
        Set(ByVal tValue As String)
            sThisMachineName = tValue
        End Set
    End Property

    Public ReadOnly Property ChangeUsage() As Short
        Get
            ChangeUsage = nChangedUsage
        End Get
    End Property

    Public ReadOnly Property ChangedUseFlag() As Boolean
        Get
            ChangedUseFlag = bChangedUsage
        End Get
    End Property

    Public WriteOnly Property SetInitFlag() As Boolean
        Set(ByVal bValue As Boolean)
            bInitFlag = bValue
        End Set
    End Property

    Private Sub CFGetc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CInt throws if the stored value is outside the Integer range.
        Me.Left = CInt(lLeft)
        Me.Top = CInt(lTop)
        Label8.Text = "You can have up to 3 configuration profiles, but you must name at least one here.  Enter the 6-character name for your configuration profile(s), then click the SAVE button." + ControlChars.CrLf + ControlChars.CrLf + "Example names might be ""Office,"" ""Home,"" ""AirCrd"""

        ' Set up help and online browsers
        WebBrowser1.Navigate(sHelpURL)
        WebBrowser2.Navigate(sOnlineURL) ' load on-line page
        WebBrowser3.Navigate("file:///" & System.Windows.Forms.Application.StartupPath & "/explanation.htm") ' Load Explanation tab html 
        WebBrowser4.Navigate("file:///" & System.Windows.Forms.Application.StartupPath & "/WhoToCall.htm") ' Load Who To Call tab html
    End Sub

    ''' <summary>
    ''' Activated runs on every refocus, so while bGetProfile stays True the names tab is selected
    ''' each time. bProfileFlag, set by the names Save button, suppresses this once so the configure
    ''' tab stays shown.
    ''' </summary>
    Private Sub CFGetc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If bProfileFlag Then
            bProfileFlag = False ' reset profile flag
        Else
            ' If we have been passed in a request to get the browser IP config info do that here
            If bGetProfile Then TabControl1.SelectTab(7)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(sPBPage) ' launch the PingBats page on org. site
    End Sub

    ''' <summary>
    ''' Also disables the first two rows again after Manual-configure. The results appear only when
    ''' Timer3 fires.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clear out any previous values
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False
        TextBox5.Enabled = False
        TextBox6.Enabled = False
        TextBox7.Enabled = False
        TextBox8.Enabled = False
        TextBox9.Enabled = False
        TextBox10.Enabled = False
        TextBox11.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        GetIPConfig()
        ' ipconfig runs in a separate process that is not waited on; the delay gives it time to
        ' write pingbats.data. If it has not finished, the parse reads an empty, partial or
        ' earlier file.
        Timer3.Interval = 8000 ' wait this much time for things to setup
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Parses ipconfig /all output line by line, each line trimmed and lowercased. Reading stops at
    ''' whichever comes first: end of file, the first WINS line, a first octet of 169, or the next
    ''' line holding "adapter" once an address has been accepted. DHCP, DNS and WINS keep the first
    ''' value met, while the gateway keeps the last one read.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        '==========================================================================================
        ' Parses out IP config info the browser may need from the pingbats.data file created by the 2nd
        ' compile of the ipconfig /all returned data.  It seems the first call, or call just after
        ' power on consistently returns 169.254 (default for no connection) DHCP IP address
        ' even though a proper IP address is given
        Dim bOnce As Boolean = False

        ' This tick only does the parse. It runs again only if something re-enables the timer.
        Timer3.Enabled = False ' stop the counter

        ' Initialize the return values from this call
        sGatewayIP = ""
        sThisIP = ""
        sDHCPServer = ""
        sDNSserver1 = ""
        sDNSserver2 = ""
        sWINSserver = ""
        sThisSubNet = ""

        Me.Cursor = Cursors.WaitCursor ' with hour glass
        Try
            ' File number 1 is shared by every reader and writer in this form. Closing it first
            ' avoids an already-open error if an earlier handler threw before its own close.
            FileClose(1) ' make certain 1 is closed

            FileOpen(1, sOurDataPath & "pingbats.data", OpenMode.Input, OpenAccess.Read) ' open it for info input
            Dim nCount As Short = 0 ' loop counter

            Do While Not EOF(1)
                Dim sMsg As String = LCase(Trim(LineInput(1))) ' get a trimmed line
                Dim nStart As Short
                nCount += 1 ' count loops to skip the first "c:" command line
                ' Only a "c:" on the very first line is skipped. The same text further down is
                ' parsed like any other line.
                If sMsg = "c:" And nCount = 1 Then Continue Do ' skip the 1st line
                Timer3.Enabled = False ' disable the counter
                nStart = InStr(sMsg, "adapter", CompareMethod.Binary) ' if first 4 chars are "adap" then there is a connection
                ' Once an address is accepted, the next adapter heading ends the loop. Only the
                ' lines up to the end of that adapter's block are ever read.
                If nStart > 0 And bOnce Then Exit Do ' look for sub-sequent calls
                nStart = InStr(sMsg, "host name", CompareMethod.Binary) ' if it holds "host name" then the machine name is here
                If nStart > 0 Then
                    nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of IP address
                    ' Takes the text after ": " to the end of the line. For example, "host name :
                    ' pc7" has ": " at 11, so Mid(s, 13, 15 - 11 - 1) gives "pc7".
                    sThisMachineName = Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)
                    TextBox1.Text = sThisMachineName ' display machine name here and in window
                Else ' COULD run into non-hosting type (local devices
                    If Not bOnce Then
                        ' Need to handle different IPv4/IPv6 stuff for address and mask
                        nStart = InStr(sMsg, "ipv4 address", CompareMethod.Binary) ' if first 4 chars are "ipv4 " then it is the ACTIVE one
                        ' Falls back to the "ip address" label when no "ipv4 address" text is on
                        ' the line.
                        If nStart <= 0 Then nStart = InStr(sMsg, "ip address", CompareMethod.Binary)
                        If nStart > 0 Then
                            nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of IP address
                            sThisIP = Trim(Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)) ' get it here
                            nStart = InStr(sThisIP, "(preferred)", CompareMethod.Binary)
                            If nStart > 0 Then
                                sThisIP = Mid(sThisIP, 1, nStart - 1) ' found a valid address so return it
                                bOnce = True
                            End If
                            ' Without the suffix, the address is accepted only if it starts with a
                            ' digit. Otherwise bOnce stays False and later adapters are still
                            ' searched.
                            If nStart <= 0 Then
                                ' Check to see if it is a valid IP address as it may read (Duplicate) etc.
                                If Mid(sThisIP, 1, 1) >= "0" And Mid(sThisIP, 1, 1) <= "9" Then bOnce = True
                            End If
                            ' Runs even when the address was not accepted, so the first row shows
                            ' the last address line read.
                            ParseOctets(sThisIP, TextBox2, TextBox3, TextBox4, TextBox5) ' spread these out into the ip text boxes (with dots automatically)
                            ' This may tell us that the computer has more than one card in it OR is the actively connected card
                            If TextBox6.Text = "" Then TextBox6.Text = "This IP" ' set the IP address tag
                        End If
                    End If

                    ' Parsing ends here, and the rows not yet reached keep whatever they showed
                    ' before this run, since only the stored strings were cleared above.
                    If TextBox2.Text = "169" Then Exit Do

                    nStart = InStr(sMsg, "default gateway", CompareMethod.Binary) ' if 1st 15 chars "Default Gateway" then is gateway address
                    If nStart > 0 Then
                        nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of Gateway IP address
                        sGatewayIP = Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)
                        TextBox7.Text = "Gateway IP"
                        ' See if it returns <None> and if so, do not add IP information
                        If Mid(sGatewayIP, 1, 1) <> "f" Then ' specified this value for NO gateway IP info
                            ParseOctets(sGatewayIP, TextBox11, TextBox10, TextBox9, TextBox8) ' spread these out into the ip text boxes (with dots automatically)
                        Else
                            TextBox7.Text = "" ' no gateway address
                        End If
                    End If

                    If sDHCPServer = "" Then
                        nStart = InStr(sMsg, "dhcp server", CompareMethod.Binary)
                        If nStart > 0 Then
                            nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of DHCP server IP address
                            sDHCPServer = Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)
                            ' When DHCP and gateway match, the DHCP row is left alone and the
                            ' gateway label becomes e.g. "Gateway IP, DHCP".
                            If sGatewayIP <> sDHCPServer Then
                                TextBox16.Text = "DHCP Server"
                                ParseOctets(sDHCPServer, TextBox15, TextBox14, TextBox13, TextBox12) ' spread these out into the ip text boxes (with dots automatically)
                            Else ' same address (usually xx.xx.xx.1) so add "[DHCP]" to previous label added for SAME address
                                TextBox7.Text = TextBox7.Text + ", DHCP"
                            End If
                        End If
                    End If

                    ' Primary DNS
                    If Mid(TextBox17.Text, 1, 3) <> "DNS" Then
                        If sDNSserver1 = "" Then
                            nStart = InStr(sMsg, "dns servers", CompareMethod.Binary) ' if 1st 11 chars "DNS Servers" then is nameservers address(es)
                            If nStart > 0 Then
                                nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of Nameserver IP address
                                sDNSserver1 = Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)
                                ' Compared with the DHCP server, but the suffix is added to the
                                ' gateway label, not to the DHCP row.
                                If sDHCPServer <> sDNSserver1 Then
                                    TextBox17.Text = "DNS server 1"
                                    ParseOctets(sDNSserver1, TextBox21, TextBox20, TextBox19, TextBox18) ' spread these out into the ip text boxes (with dots automatically)
                                Else ' same address so point to previous label--probably is an xx.xx.xx.1 address list
                                    TextBox7.Text = TextBox7.Text + ", DNS"
                                End If
                            End If
                        End If
                    End If

                    ' Secondary DNS
                    If Mid(TextBox26.Text, 1, 3) <> "DNS" Then
                        If sDNSserver2 = "" Then
                            nStart = InStr(sMsg, "dns servers", CompareMethod.Binary) ' if 1st 11 chars "DNS Servers" then is nameservers address(es)
                            If nStart > 0 Then
                                nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of DNS First IP address
                                sDNSserver2 = Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)
                                If sDNSserver2 <> sDNSserver1 Then
                                    TextBox26.Text = "DNS server 2"
                                    ParseOctets(sDNSserver2, TextBox25, TextBox24, TextBox23, TextBox22) ' spread these out into the ip text boxes (with dots autom
                                End If
                            End If
                        End If
                    End If

                    ' The label written below starts with "Primary WINS", so once it is shown, or
                    ' loaded from a profile, this block is skipped.
                    If Mid(TextBox36.Text, 1, 12) <> "Primary WINS" Then
                        If sWINSserver = "" Then
                            nStart = InStr(sMsg, "primary wins server", CompareMethod.Binary) ' if 1st 13 chars "WINS Servers" then is a windows server address
                            If nStart > 0 Then
                                nStart = InStr(sMsg, ": ", CompareMethod.Binary) ' find start of WINS server IP address
                                sWINSserver = Mid(sMsg, nStart + 2, Len(sMsg) - nStart - 1)
                                ' If sWINSserver = sGatewayIP, don't show!
                                If sWINSserver <> sGatewayIP Then
                                    TextBox36.Text = "Primary WINS server"
                                    ParseOctets(sWINSserver, TextBox35, TextBox34, TextBox33, TextBox32) ' spread these out into the ip text boxes (with dots automatically)
                                Else ' just say WINS is on in TextBox7.Text if the WINS server address is the same as the Gateway address
                                    TextBox7.Text = TextBox7.Text + " & WINS"
                                End If
                                ' Skips the rest of the file. Nothing after the first WINS line is
                                ' read.
                                GoTo Click2ACE
                            End If
                        End If
                    End If

                End If
            Loop ' until EOF

' Reached both by the jump above and by normal loop exit, so the file is closed on either path.
Click2ACE: ' NO 3RD pass of this info needed
            FileClose(1) ' close file
            Me.Cursor = Cursors.Default
            ' Cleared before the click because Button2 ends by clicking Button3, which clicks
            ' Button2 again while this flag is set.
            If bGetProfile Then
                bGetProfile = False
                Button2.PerformClick()
            End If

        Catch Exc As Exception
            ' The file may still be open after an error; the next FileClose(1) releases it.
            Me.Cursor = Cursors.Default
            MsgBox("Auto configuration failed", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text + " (1816)")
            Exit Sub

        End Try

    End Sub

    Private Sub ParseOctets(ByVal sIncoming As String, ByRef T1 As TextBox, ByRef T2 As TextBox, ByRef T3 As TextBox, ByRef T4 As TextBox)
        ' break up a four ocet IP address or IPv6 address... of form xxx.xxx.xxx.xxx for IPv4 or xx::xx:xx etc. for the IPv6 address.
        ' Gets the periods... 
        Dim nIndex As Short
        Dim nLoop As Short = 0
        Dim sAddr As String ' holds individual octet---only for IPv4 stuff
        Dim sTest As String ' IPv6 test
        If sIncoming = "" Then
            ' set them to blank, usually an based on an optional card or device
            T1.Text = ""
            T2.Text = ""
            T3.Text = ""
            T4.Text = ""
            Exit Sub
        End If
        ' A saved row of four empty boxes is stored as "...", which splits back into four empty
        ' boxes.
        Do
            nLoop += 1
            nIndex = InStr(sIncoming, ".") ' look for next period
            If nIndex > 0 Then
                ' Handle IPv4 addresses here
                sAddr = Mid(sIncoming, 1, nIndex - 1) ' get the input
                Select Case nLoop
                    Case 1 : T1.Text = sAddr
                        nIndex = nIndex + 1
                        sIncoming = Mid(sIncoming, nIndex, Len(sIncoming) - nIndex + 1)
                    Case 2 : T2.Text = sAddr
                        nIndex = nIndex + 1
                        sIncoming = Mid(sIncoming, nIndex, Len(sIncoming) - nIndex + 1)
                    Case 3
                        T3.Text = sAddr
                        nIndex = nIndex + 1
                        sIncoming = Mid(sIncoming, nIndex, Len(sIncoming) - nIndex + 1) ' get the last one
                        T4.Text = sIncoming
                        Exit Do '
                End Select
            Else ' IPv6 DHCP or LINKLOCAL (not routable or WAN accessible, show as error)
                sTest = Mid(sIncoming, 1, 2) ' verify these values, can get others besides 'fe80::'
                ' The test is case-sensitive. Text starting "ff" or "fe" is cleared silently; any
                ' other text without a dot shows a message first.
                If sTest <> "ff" And sTest <> "fe" Then MsgBox("Improper address cannot be parsed: " & sIncoming, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text + " ERROR (251)")
                T1.Text = ""
                T2.Text = ""
                T3.Text = ""
                T4.Text = ""
                Exit Sub '
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Saves the screen into profile 1, indexes 0 to 9. The file is read first so profiles 2 and 3
    ''' survive. sTitles and sPip receive the values as read, before this save.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click ' Save this in PBWork.cfg
        Dim nTemp As Short = 0
        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1

        ' Update label names if changed
        CPB.sCfgNames(0) = TextBox49.Text
        CPB.sCfgNames(1) = TextBox50.Text
        CPB.sCfgNames(2) = TextBox51.Text
        CPB.sThisMachineName = sThisMachineName
        For nTemp = 0 To 29
            sTitles(nTemp) = CPB.sTitles(nTemp)
            sPip(nTemp) = CPB.sPip(nTemp)
        Next
        ' Index 0 of each profile is always loopback, whatever the screen shows.
        CPB.sTitles(0) = "Loopback"  ' these settings are repeated 3 times
        CPB.sTitles(1) = TextBox6.Text
        CPB.sTitles(2) = TextBox7.Text ' gateway name
        CPB.sTitles(3) = TextBox16.Text
        CPB.sTitles(4) = TextBox17.Text ' primary DNS name
        CPB.sTitles(5) = TextBox26.Text ' secondary DNS name (not set, needs to be for the time being)
        CPB.sTitles(6) = TextBox27.Text ' other gateway name (default with mine)
        CPB.sTitles(7) = TextBox36.Text ' WINS name
        CPB.sTitles(8) = TextBox37.Text ' other entry
        CPB.sTitles(9) = TextBox46.Text ' other entry
        ' Only this save records the profile in use; Save 2nd and Save Other keep the stored
        ' number.
        CPB.nUseConfig = nUseConfig ' set the one we are updating
        CPB.sPip(0) = "127.0.0.1"  ' Fix this one forever
        ' Empty boxes join as "...". Rows after the first number their boxes right to left, so the
        ' gateway reads TextBox11, 10, 9, 8 in order.
        CPB.sPip(1) = TextBox2.Text & "." & TextBox3.Text & "." & TextBox4.Text & "." & TextBox5.Text
        CPB.sPip(2) = TextBox11.Text & "." & TextBox10.Text & "." & TextBox9.Text & "." & TextBox8.Text
        CPB.sPip(3) = TextBox15.Text & "." & TextBox14.Text & "." & TextBox13.Text & "." & TextBox12.Text
        CPB.sPip(4) = TextBox21.Text & "." & TextBox20.Text & "." & TextBox19.Text & "." & TextBox18.Text
        CPB.sPip(5) = TextBox25.Text & "." & TextBox24.Text & "." & TextBox23.Text & "." & TextBox22.Text
        CPB.sPip(6) = TextBox31.Text & "." & TextBox30.Text & "." & TextBox29.Text & "." & TextBox28.Text
        CPB.sPip(7) = TextBox35.Text & "." & TextBox34.Text & "." & TextBox33.Text & "." & TextBox32.Text
        CPB.sPip(8) = TextBox41.Text & "." & TextBox40.Text & "." & TextBox39.Text & "." & TextBox38.Text
        CPB.sPip(9) = TextBox45.Text & "." & TextBox44.Text & "." & TextBox43.Text & "." & TextBox42.Text
        CPB.SaveConfiguration("PBWork.cfg") ' save this configuration
        bChangedUsage = True ' set change flag
        ' Reloads profile 1 from the file just written, which also marks it in use.
        Button3.PerformClick() ' go back and do init with different frame
    End Sub

    ''' <summary>
    ''' Same as Button2, for profile 2 at indexes 10 to 19.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click ' Save this in PBWork.cfg
        Dim nTemp As Short = 0

        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1

        ' Update label names if changed
        CPB.sCfgNames(0) = TextBox49.Text
        CPB.sCfgNames(1) = TextBox50.Text
        CPB.sCfgNames(2) = TextBox51.Text
        CPB.sThisMachineName = sThisMachineName
        For nTemp = 0 To 29
            sTitles(nTemp) = CPB.sTitles(nTemp)
            sPip(nTemp) = CPB.sPip(nTemp)
        Next
        CPB.sTitles(10) = "Loopback"  ' these settings are repeated 3 times
        CPB.sTitles(11) = TextBox6.Text
        CPB.sTitles(12) = TextBox7.Text ' gateway name
        CPB.sTitles(13) = TextBox16.Text
        CPB.sTitles(14) = TextBox17.Text ' primary DNS name
        CPB.sTitles(15) = TextBox26.Text ' secondary DNS name (not set, needs to be for the time being)
        CPB.sTitles(16) = TextBox27.Text ' other gateway name (default with mine)
        CPB.sTitles(17) = TextBox36.Text ' WINS name
        CPB.sTitles(18) = TextBox37.Text ' other entry
        CPB.sTitles(19) = TextBox46.Text ' other entry
        CPB.sPip(10) = "127.0.0.1"  ' Fix this one forever
        CPB.sPip(11) = TextBox2.Text & "." & TextBox3.Text & "." & TextBox4.Text & "." & TextBox5.Text
        CPB.sPip(12) = TextBox11.Text & "." & TextBox10.Text & "." & TextBox9.Text & "." & TextBox8.Text
        CPB.sPip(13) = TextBox15.Text & "." & TextBox14.Text & "." & TextBox13.Text & "." & TextBox12.Text
        CPB.sPip(14) = TextBox21.Text & "." & TextBox20.Text & "." & TextBox19.Text & "." & TextBox18.Text
        CPB.sPip(15) = TextBox25.Text & "." & TextBox24.Text & "." & TextBox23.Text & "." & TextBox22.Text
        CPB.sPip(16) = TextBox31.Text & "." & TextBox30.Text & "." & TextBox29.Text & "." & TextBox28.Text
        CPB.sPip(17) = TextBox35.Text & "." & TextBox34.Text & "." & TextBox33.Text & "." & TextBox32.Text
        CPB.sPip(18) = TextBox41.Text & "." & TextBox40.Text & "." & TextBox39.Text & "." & TextBox38.Text
        CPB.sPip(19) = TextBox45.Text & "." & TextBox44.Text & "." & TextBox43.Text & "." & TextBox42.Text
        CPB.SaveConfiguration("PBWork.cfg") ' save this configuration
        ' Reloads profile 2 from the file just written and marks it in use.
        Button4.PerformClick() ' go back and do init with different frame
        bChangedUsage = True ' set change flag
    End Sub

    ''' <summary>
    ''' Same as Button2, for profile 3 at indexes 20 to 29.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click ' Save this in PBWork.cfg
        Dim nTemp As Short = 0

        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1 so we do not loose old values

        ' Update label names if changed
        For nTemp = 0 To 29
            sTitles(nTemp) = CPB.sTitles(nTemp)
            sPip(nTemp) = CPB.sPip(nTemp)
        Next
        CPB.sCfgNames(0) = TextBox49.Text
        CPB.sCfgNames(1) = TextBox50.Text
        CPB.sCfgNames(2) = TextBox51.Text
        CPB.sThisMachineName = sThisMachineName

        CPB.sTitles(20) = "Loopback"  ' these settings are repeated 3 times
        CPB.sTitles(21) = TextBox6.Text
        CPB.sTitles(22) = TextBox7.Text ' gateway name
        CPB.sTitles(23) = TextBox16.Text
        CPB.sTitles(24) = TextBox17.Text ' primary DNS name
        CPB.sTitles(25) = TextBox26.Text ' secondary DNS name (not set, needs to be for the time being)
        CPB.sTitles(26) = TextBox27.Text ' other gateway name (default with mine)
        CPB.sTitles(27) = TextBox36.Text ' WINS name
        CPB.sTitles(28) = TextBox37.Text ' other entry
        CPB.sTitles(29) = TextBox46.Text ' other entry
        CPB.sPip(20) = "127.0.0.1"  ' Fix this one forever
        CPB.sPip(21) = TextBox2.Text & "." & TextBox3.Text & "." & TextBox4.Text & "." & TextBox5.Text
        CPB.sPip(22) = TextBox11.Text & "." & TextBox10.Text & "." & TextBox9.Text & "." & TextBox8.Text
        CPB.sPip(23) = TextBox15.Text & "." & TextBox14.Text & "." & TextBox13.Text & "." & TextBox12.Text
        CPB.sPip(24) = TextBox21.Text & "." & TextBox20.Text & "." & TextBox19.Text & "." & TextBox18.Text
        CPB.sPip(25) = TextBox25.Text & "." & TextBox24.Text & "." & TextBox23.Text & "." & TextBox22.Text
        CPB.sPip(26) = TextBox31.Text & "." & TextBox30.Text & "." & TextBox29.Text & "." & TextBox28.Text
        CPB.sPip(27) = TextBox35.Text & "." & TextBox34.Text & "." & TextBox33.Text & "." & TextBox32.Text
        CPB.sPip(28) = TextBox41.Text & "." & TextBox40.Text & "." & TextBox39.Text & "." & TextBox38.Text
        CPB.sPip(29) = TextBox45.Text & "." & TextBox44.Text & "." & TextBox43.Text & "." & TextBox42.Text
        CPB.SaveConfiguration("PBWork.cfg") ' save this configuration
        ' Reloads profile 3 from the file just written and marks it in use.
        Button6.PerformClick() ' go back and do init with different frame
        bChangedUsage = True ' set change flag

    End Sub

    ''' <summary>
    ''' Loads profile 1 into the screen and stores 1 as the profile in use. The name boxes are
    ''' refilled from the file, dropping unsaved edits there.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim nTemp As Short = 0

        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1
        nUseConfig = 1
        ' Update label names if changed
        TextBox49.Text = CPB.sCfgNames(0)
        TextBox50.Text = CPB.sCfgNames(1)
        TextBox51.Text = CPB.sCfgNames(2)
        CPB.nUseConfig = nUseConfig
        ' Writes the whole configuration back with only the in-use number changed.
        CPB.SaveConfiguration("PBWork.cfg") ' make sure it is up to date in the file

        For nTemp = 0 To 29
            sTitles(nTemp) = CPB.sTitles(nTemp)
            sPip(nTemp) = CPB.sPip(nTemp)
        Next
        TextBox6.Text = CPB.sTitles(1)
        TextBox7.Text = CPB.sTitles(2) ' gateway name
        TextBox16.Text = CPB.sTitles(3)
        TextBox17.Text = CPB.sTitles(4) ' primary DNS name
        TextBox26.Text = CPB.sTitles(5) ' secondary DNS name (not set, needs to be for the time being)
        TextBox27.Text = CPB.sTitles(6) ' other gateway name (default with mine)
        TextBox36.Text = CPB.sTitles(7) ' WINS name
        TextBox37.Text = CPB.sTitles(8) ' other entry
        TextBox46.Text = CPB.sTitles(9) ' other entry

        ' Index 0 (loopback) is not shown; indexes 1 to 9 fill the nine rows.
        ParseOctets(sPip(1), TextBox2, TextBox3, TextBox4, TextBox5)
        ParseOctets(sPip(2), TextBox11, TextBox10, TextBox9, TextBox8)
        ParseOctets(sPip(3), TextBox15, TextBox14, TextBox13, TextBox12)
        ParseOctets(sPip(4), TextBox21, TextBox20, TextBox19, TextBox18)
        ParseOctets(sPip(5), TextBox25, TextBox24, TextBox23, TextBox22)
        ParseOctets(sPip(6), TextBox31, TextBox30, TextBox29, TextBox28)
        ParseOctets(sPip(7), TextBox35, TextBox34, TextBox33, TextBox32)
        ParseOctets(sPip(8), TextBox41, TextBox40, TextBox39, TextBox38)
        ParseOctets(sPip(9), TextBox45, TextBox44, TextBox43, TextBox42)
        UseConfigNames()
        nChangedUsage = 1 ' set last changed
        bChangedUsage = True ' set change flag
        If bGetProfile Then Button2.PerformClick() ' save the profile
        bGetProfile = False
    End Sub

    ''' <summary>
    ''' Same as Button3, for profile 2 at indexes 11 to 19.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim nTemp As Short = 0

        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1
        CPB.nUseConfig = 2 ' does not matter though
        nUseConfig = 2
        CPB.SaveConfiguration("PBWork.cfg") ' make sure it is up to date in the file

        ' Update label names if changed
        TextBox49.Text = CPB.sCfgNames(0)
        TextBox50.Text = CPB.sCfgNames(1)
        TextBox51.Text = CPB.sCfgNames(2)
        nUseConfig = CPB.nUseConfig
        For nTemp = 0 To 29
            sTitles(nTemp) = CPB.sTitles(nTemp)
            sPip(nTemp) = CPB.sPip(nTemp)
        Next
        ' Update label names if changed just in case
        TextBox49.Text = CPB.sCfgNames(0)
        TextBox50.Text = CPB.sCfgNames(1)
        TextBox51.Text = CPB.sCfgNames(2)
        TextBox6.Text = CPB.sTitles(11)
        TextBox7.Text = CPB.sTitles(12) ' gateway name
        TextBox16.Text = CPB.sTitles(13)
        TextBox17.Text = CPB.sTitles(14) ' primary DNS name
        TextBox26.Text = CPB.sTitles(15) ' secondary DNS name (not set, needs to be for the time being)
        TextBox27.Text = CPB.sTitles(16) ' other gateway name (default with mine)
        TextBox36.Text = CPB.sTitles(17) ' WINS name
        TextBox37.Text = CPB.sTitles(18) ' other entry
        TextBox46.Text = CPB.sTitles(19) ' other entry

        ParseOctets(sPip(11), TextBox2, TextBox3, TextBox4, TextBox5)
        ParseOctets(sPip(12), TextBox11, TextBox10, TextBox9, TextBox8)
        ParseOctets(sPip(13), TextBox15, TextBox14, TextBox13, TextBox12)
        ParseOctets(sPip(14), TextBox21, TextBox20, TextBox19, TextBox18)
        ParseOctets(sPip(15), TextBox25, TextBox24, TextBox23, TextBox22)
        ParseOctets(sPip(16), TextBox31, TextBox30, TextBox29, TextBox28)
        ParseOctets(sPip(17), TextBox35, TextBox34, TextBox33, TextBox32)
        ParseOctets(sPip(18), TextBox41, TextBox40, TextBox39, TextBox38)
        ParseOctets(sPip(19), TextBox45, TextBox44, TextBox43, TextBox42)
        UseConfigNames()
        nChangedUsage = 2 ' set last changed
        bChangedUsage = True ' set change flag
    End Sub

    ''' <summary>
    ''' Same as Button3, for profile 3 at indexes 21 to 29.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim nTemp As Short = 0

        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1
        nUseConfig = 3 ' usage does not matter though
        CPB.nUseConfig = nUseConfig ' on third array
        CPB.SaveConfiguration("PBWork.cfg") ' make sure it is up to date in the file

        ' Update label names if changed
        TextBox49.Text = CPB.sCfgNames(0)
        TextBox50.Text = CPB.sCfgNames(1)
        TextBox51.Text = CPB.sCfgNames(2)
        nUseConfig = CPB.nUseConfig
        For nTemp = 0 To 29
            sTitles(nTemp) = CPB.sTitles(nTemp)
            sPip(nTemp) = CPB.sPip(nTemp)
        Next
        ' Update label names if changed just in case
        TextBox6.Text = CPB.sTitles(21)
        TextBox7.Text = CPB.sTitles(22) ' gateway name
        TextBox16.Text = CPB.sTitles(23)
        TextBox17.Text = CPB.sTitles(24) ' primary DNS name
        TextBox26.Text = CPB.sTitles(25) ' secondary DNS name (not set, needs to be for the time being)
        TextBox27.Text = CPB.sTitles(26) ' other gateway name (default with mine)
        TextBox36.Text = CPB.sTitles(27) ' WINS name
        TextBox37.Text = CPB.sTitles(28) ' other entry
        TextBox46.Text = CPB.sTitles(29) ' other entry

        ParseOctets(sPip(21), TextBox2, TextBox3, TextBox4, TextBox5)
        ParseOctets(sPip(22), TextBox11, TextBox10, TextBox9, TextBox8)
        ParseOctets(sPip(23), TextBox15, TextBox14, TextBox13, TextBox12)
        ParseOctets(sPip(24), TextBox21, TextBox20, TextBox19, TextBox18)
        ParseOctets(sPip(25), TextBox25, TextBox24, TextBox23, TextBox22)
        ParseOctets(sPip(26), TextBox31, TextBox30, TextBox29, TextBox28)
        ParseOctets(sPip(27), TextBox35, TextBox34, TextBox33, TextBox32)
        ParseOctets(sPip(28), TextBox41, TextBox40, TextBox39, TextBox38)
        ParseOctets(sPip(29), TextBox45, TextBox44, TextBox43, TextBox42)
        UseConfigNames()
        nChangedUsage = 3 ' set last changed
        bChangedUsage = True ' set change flag
    End Sub

    ''' <summary>
    ''' Overwrites pingbats.bat in the data folder, starts it and returns at once. Results must be
    ''' read later from pingbats.data. If the batch file cannot be created, a message is shown and
    ''' nothing runs.
    ''' </summary>
    Private Sub GetIPConfig() ' gets the IP configuration and looks for the gateway, DHCP, and DNS info
        ' This code writes to pingbats.bat 4 lines
        ' + "c:" ' so we are on the c drive
        ' + "cd \" ' move to the root of the C drive
        ' + "ipconfig /all > pingbats.data"  ' put the out output into the file
        ' + "Exit" ' end the batch
        ' REF: http://www.microsoft.com/technet/archive/winntas/software/tcpip/ipconfigioutput.mspx?mfr=true
        Try
            FileClose(1) ' make certain 1 is closed
            FileOpen(1, sOurDataPath & "pingbats.bat", OpenMode.Output, OpenAccess.Write)  ' pingbats.bat
        Catch Exc As Exception
            MsgBox("Unable to write necessary file " & sOurDataPath & "pingbats.bat" & ControlChars.CrLf & Err.Description, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text + " (557)")
            Exit Sub
        End Try

        Print(1, "c:" & ControlChars.CrLf) ' switch to the c drive
        Print(1, "cd \" & ControlChars.CrLf)
        ' The full quoted path keeps the output in the data folder despite the cd above and any
        ' spaces in the path.
        Print(1, "ipconfig /all > """ & sOurDataPath & "pingbats.data""" & ControlChars.CrLf)
        Print(1, "Exit" & ControlChars.CrLf) ' end the batch

        FileClose(1) ' close the work file (toss it)

        Try ' this may fail---if does, generate error
            ' Wait is False, so Shell returns as soon as the batch starts. Callers use a timer
            ' before reading the output.
            Shell("""" & sOurDataPath & "pingbats.bat" & """", AppWinStyle.Hide, False) ' go execute the bat file
        Catch Exc As Exception
            MsgBox("Auto configuration failed " & Err.Description & ControlChars.CrLf & sOurDataPath & "pingbats.bat", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text + " (1777)")
        End Try

    End Sub

    ''' <summary>
    ''' Click fires only when a tab is clicked with the mouse; SelectTab in code does not raise it.
    ''' Indexes follow the order the pages were added: 0 Explanation through 8 Get www IP, which has
    ''' no case here.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' handles when we select a different screen via th screen tabs
        Dim nTemp As Short
        nTemp = TabControl1.SelectedIndex ' get the selected index

        Select Case nTemp 'sel index
            ' Reloads the page every time the tab is clicked.
            Case 0 : WebBrowser3.Navigate("file:///" & System.Windows.Forms.Application.StartupPath & "/explanation.htm") ' This is the help page, show the explanation
                Exit Sub
            Case 1 : Exit Sub ' who to call (web page), leave it as is since it asynchronously loads itself
            ' With a profile request pending, auto-configure runs instead of loading a saved
            ' profile.
            Case 2 : bChangeTab = True
                If Not bGetProfile Then
                    Select Case nUseConfig
                        ' 0 means no profile chosen yet and is handled as profile 1.
                        Case 0 : Button3.PerformClick()
                            Exit Sub
                        Case 1 : Button3.PerformClick()
                            Exit Sub
                        Case 2 : Button4.PerformClick()
                            Exit Sub
                        Case 3 : Button6.PerformClick()
                            Exit Sub
                    End Select
                Else
                    Button1.PerformClick()
                    Exit Sub
                End If
            Case 3 : Exit Sub ' Help topics
            Case 4 : Exit Sub ' About PingBats page (just sits there)
            Case 5 : Exit Sub ' online page
            Case 6 ' get the IP config information window
                ' IPConfig stuff here
                Me.Cursor = Cursors.WaitCursor
                GetIPConfig()
                ' Same delay as auto-configure, but Timer4 shows the raw file instead of parsing
                ' it.
                Timer4.Interval = 8000
                Timer4.Enabled = True
                Exit Sub
            Case 7 ' Get applicable names for BUTTON labels for current cfg file setup
                ' Fills the configure rows from profile 1's entries, indexes 1 to 9, whatever
                ' nUseConfig holds.
                CPB = New Class_PingBats
                CPB.SetDataPath = sOurDataPath ' set path

                CPB.ReadConfiguration("PBWork.cfg") ' read in array 1

                ' Update label names if changed
                TextBox49.Text = CPB.sCfgNames(0)
                TextBox50.Text = CPB.sCfgNames(1)
                TextBox51.Text = CPB.sCfgNames(2)
                nUseConfig = CPB.nUseConfig
                For nTemp = 0 To 29
                    sTitles(nTemp) = CPB.sTitles(nTemp)
                    sPip(nTemp) = CPB.sPip(nTemp)
                Next
                TextBox6.Text = CPB.sTitles(1)
                TextBox7.Text = CPB.sTitles(2) ' gateway name
                TextBox16.Text = CPB.sTitles(3)
                TextBox17.Text = CPB.sTitles(4) ' primary DNS name
                TextBox26.Text = CPB.sTitles(5) ' secondary DNS name (not set, needs to be for the time being)
                TextBox27.Text = CPB.sTitles(6) ' other gateway name (default with mine)
                TextBox36.Text = CPB.sTitles(7) ' WINS name
                TextBox37.Text = CPB.sTitles(8) ' other entry
                TextBox46.Text = CPB.sTitles(9) ' other entry
                ParseOctets(sPip(1), TextBox2, TextBox3, TextBox4, TextBox5)
                ParseOctets(sPip(2), TextBox11, TextBox10, TextBox9, TextBox8)
                ParseOctets(sPip(3), TextBox15, TextBox14, TextBox13, TextBox12)
                ParseOctets(sPip(4), TextBox21, TextBox20, TextBox19, TextBox18)
                ParseOctets(sPip(5), TextBox25, TextBox24, TextBox23, TextBox22)
                ParseOctets(sPip(6), TextBox31, TextBox30, TextBox29, TextBox28)
                ParseOctets(sPip(7), TextBox35, TextBox34, TextBox33, TextBox32)
                ParseOctets(sPip(8), TextBox41, TextBox40, TextBox39, TextBox38)
                ParseOctets(sPip(9), TextBox45, TextBox44, TextBox43, TextBox42)
                UseConfigNames()
        End Select
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim sTemp As String = "" ' line holder
        Me.Cursor = Cursors.WaitCursor ' with hour glass up
        Timer4.Enabled = False
        TextBox48.Text = "" ' clear out any old data
        Try
            FileClose(1) ' make certain 1 is closed
            FileOpen(1, sOurDataPath & "pingbats.data", OpenMode.Input, OpenAccess.Read) ' open it for info input
            Do While Not EOF(1)
                ' Input reads one comma-delimited field at a time. A line holding commas shows as
                ' several lines, and enclosing quotes are dropped.
                Input(1, sTemp) ' read a line
                TextBox48.Text = TextBox48.Text + sTemp + ControlChars.CrLf
            Loop
            FileClose(1)
            Me.Cursor = Cursors.Default
        Catch Exc As Exception ' probably no file or something bad
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Saves only the three names. The profile in use is reread from the file rather than taken
    ''' from this form.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click ' Save configuration names for the current configuration
        CPB = New Class_PingBats
        CPB.SetDataPath = sOurDataPath ' set path
        CPB.bFirstRunEver = bFirstRunEver ' first time to run program ever
        CPB.ReadConfiguration("PBWork.cfg") ' read in array 1 so we do know which one is current and can keep old values
        nUseConfig = CPB.nUseConfig
        ' Save the names of the configuration profiles
        CPB.sCfgNames(0) = TextBox49.Text
        CPB.sCfgNames(1) = TextBox50.Text
        CPB.sCfgNames(2) = TextBox51.Text
        CPB.SaveConfiguration("PBWork.cfg") ' save this configuration

        UseConfigNames() ' update the config buttons with new names
        ' With a profile request pending, this moves to the configure tab and auto-configures;
        ' Timer3 then saves the result into profile 1. bProfileFlag keeps the next activation from
        ' switching back to this tab.
        If bGetProfile Then
            bProfileFlag = True ' turn this flag on always when saving a profile
            TabControl1.SelectTab(2) ' so we undo this later
            Button1.PerformClick() ' Autoconfig to everything and show in text boxes to see stuff
        Else
            bGetProfile = False ' reset this flag does nothing here though
        End If
    End Sub

    ''' <summary>
    ''' Names are trimmed only for the captions; the boxes keep the text as typed. Empty names give
    ''' captions "Save " and "Use ".
    ''' </summary>
    Private Sub UseConfigNames() ' Update the Config buttons with new names
        Button2.Text = "Save " & Trim(TextBox49.Text) ' 1st one
        Button3.Text = "Use " & Trim(TextBox49.Text) ' 1st one
        Button5.Text = "Save " & Trim(TextBox50.Text) ' 2nd one
        Button4.Text = "Use " & Trim(TextBox50.Text) ' 2nd one
        Button7.Text = "Save " & Trim(TextBox51.Text) ' 3rd one
        Button6.Text = "Use " & Trim(TextBox51.Text) ' 3rd one
    End Sub

    ''' <summary>
    ''' Uses file number 7 so it cannot close a read in progress on number 1. If the file cannot be
    ''' opened, TB is left empty.
    ''' </summary>
    Private Sub ShowExplanation(ByVal sInputFile As String, ByVal TB As TextBox)
        '================================================================================
        ' Reads the explanation file and puts it into a text box
        Dim sTemp As String
        FileClose(7) ' make certain 7 is closed
        TB.Text = ""

        Try
            FileOpen(7, Application.StartupPath & "/" & sInputFile, OpenMode.Input, OpenAccess.Read) ' try to open the file to input
        Catch Exc As Exception ' file not available?
            MsgBox("Unable to locate file " + Application.StartupPath & "/" + sInputFile + "--reinstall the software or call for tech support as appropriate to your situation.", _
                MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "OBDANIA® PingBats Error (740)")
            Exit Sub
        End Try

        Do While Not EOF(7)
            sTemp = LineInput(7)
            TB.Text = TB.Text + sTemp + ControlChars.CrLf
        Loop
        FileClose(7)
    End Sub

    ''' <summary>
    ''' Same as Auto-configure, but the boxes are not disabled.
    ''' </summary>
    Public Sub PingThemNowA() ' just passes back most of the first part of a given click event
        GetIPConfig() ' this takes several seconds if not for a reboot so wait even longer
        Timer3.Interval = 8000
        Timer3.Enabled = True ' a timer just sets a code part to run after a given time
    End Sub

    ''' <summary>
    ''' Parses whatever pingbats.data already holds. Interval 1 makes Timer3 fire at the next timer
    ''' message.
    ''' </summary>
    Public Sub PingThemNowB() ' just passes back most of the first part of a given click event
        Timer3.Interval = 1
        Timer3.Enabled = True ' a timer just sets a code part to run after a given time
    End Sub

    Private Sub TabControl1_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged
        Dim nTemp As Short
        nTemp = TabControl1.SelectedIndex ' get the selected index

        Select Case nTemp 'sel index
            Case 2 ' config by name
                If Not bGetProfile Then
                Else
                    bChangeTab = True
                    Button1.PerformClick() ' get the info here
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Opens the first two rows for typing; Auto-configure disables them again.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        TextBox6.Text = "This IP " ' need this field cleared out
        TextBox7.Text = "Gateway "
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox4.Enabled = True
        TextBox5.Enabled = True
        TextBox6.Enabled = True
        TextBox7.Enabled = True
        TextBox8.Enabled = True
        TextBox9.Enabled = True
        TextBox10.Enabled = True
        TextBox11.Enabled = True
        TextBox6.Focus()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click ' given a URL return it's address
        Me.Cursor = Cursors.WaitCursor ' with hour glass
        Dim sHost As String = Trim(TextBox52.Text) ' name to look up
        ' The host goes unquoted into a batch line, so only letters, digits, dot, underscore,
        ' colon and hyphen are accepted, and at least one of them.
        If Not System.Text.RegularExpressions.Regex.IsMatch(sHost, "^[A-Za-z0-9._:-]+$") Then
            Me.Cursor = Cursors.Default
            MsgBox("Enter a host name or IP address only, e.g., www.xyz.com", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If
        Try
            FileClose(1) ' make certain 1 is closed
            FileOpen(1, sOurDataPath + "pingbats.bat", OpenMode.Output, OpenAccess.Write) ' open it for batch file output--set it and forget it
        Catch Exc As Exception
            MsgBox("Unable to write necessary file " & sOurDataPath & "pingbats.bat" & ControlChars.CrLf & Err.Description, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text + " (557)")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Print(1, "c:" & ControlChars.CrLf) ' switch to the c drive
        Print(1, "cd \" & ControlChars.CrLf)
        ' Writes to the same pingbats.data that ipconfig uses, replacing its contents.
        Print(1, "nslookup " & sHost & " > """ & sOurDataPath & "pingbats.data""" & ControlChars.CrLf)
        Print(1, "Exit" & ControlChars.CrLf) ' end the batch
        FileClose(1) ' close the work file (toss it)

        ' Started before Shell, so it fires even when Shell throws, and the tick shows whatever
        ' pingbats.data holds.
        Timer1.Interval = 8000
        Timer1.Enabled = True

        Try ' this may fail---if does, generate error
            Shell("""" & sOurDataPath & "pingbats.bat" & """", AppWinStyle.Hide, False) ' go execute the bat file
        Catch Exc As Exception
            MsgBox("Auto configuration failed " + Err.Description, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Text + " (1777)")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick ' read in IP address
        Timer1.Enabled = False
        TextBox53.Text = "" ' clear out any old data
        Try
            FileClose(1) ' make certain 1 is closed
            FileOpen(1, sOurDataPath & "pingbats.data", OpenMode.Input, OpenAccess.Read) ' open it for info input
            Dim sTemp As String ' line holder
            Do While Not EOF(1)
                ' LineInput keeps whole lines, commas and quotes included, unlike the Input call
                ' in Timer4.
                sTemp = LineInput(1) ' read a line
                TextBox53.Text = TextBox53.Text + sTemp + ControlChars.CrLf
            Loop
            FileClose(1) ' close the file
        Catch Exc As Exception
            MsgBox("Sorry--this did not work. " & Err.Description, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "PingBats ERROR 991")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CFGetc_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' place the form here
        Me.Width = 463
        Me.Height = 490
    End Sub
End Class
