''' <summary>
''' Drives the main window through its profile buttons, profile naming, manual configure, profile
''' request and about link. Each result is checked by reading PBWork.cfg back with Class_PingBats.
''' Profiles writes a file with three named profiles before a window opens, and Saved reads it after
''' the window is disposed, so every save is judged by what reached the disk. Entries 0 to 29 form
''' three profiles of ten, starting at 0, 10 and 20; row n shows the entry at offset n, and a save
''' writes offset 0 as Loopback at 127.0.0.1.
''' </summary>
Public Class WindowTests

    ''' <summary>
    ''' A PBWork.cfg with three named profiles, so that no question box opens. Entry i is titled
    ''' "Title i" at 192.0.2.i.
    ''' </summary>
    Private Shared Function Profiles() As String
        Dim sFolder As String = Window.DataFolder()
        ' Entry i gets the last octet i, so an entry's position can be read off its address.
        Dim CPB As New Class_PingBats With {.SetDataPath = sFolder, .nUseConfig = 0, .sThisMachineName = "HOST1"}
        For i As Integer = 0 To 29
            CPB.sTitles(i) = "Title " & i
            CPB.sPip(i) = "192.0.2." & i
        Next
        CPB.sCfgNames(0) = "Office" : CPB.sCfgNames(1) = "Home" : CPB.sCfgNames(2) = "Travel"
        CPB.SaveConfiguration("PBWork.cfg")
        Return sFolder
    End Function

    Private Shared Function Saved(ByVal sFolder As String) As Class_PingBats
        Dim CPB As New Class_PingBats With {.SetDataPath = sFolder}
        CPB.ReadConfiguration("PBWork.cfg")
        Return CPB
    End Function

    <Fact>
    Public Sub StartOpensTheWindowOnTheDataFolder()
        Dim sShownPath As String = Nothing, sShownName As String = Nothing
        ' The entry point blocks in its message loop, so a timer started beforehand records the
        ' open window's data path and name, then closes it to let Invoke return.
        Dim Closer As New Timer With {.Interval = 500}
        AddHandler Closer.Tick, Sub()
                                    Closer.Stop()
                                    Dim PB As CFGetc = Application.OpenForms.OfType(Of CFGetc).Single
                                    sShownPath = PB.SetDataPath
                                    sShownName = PB.ThisMachineName
                                    PB.Close()
                                End Sub
        Closer.Start()
        GetType(CFGetc).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Assert.Equal(New GetAppDataPath().GetFullDataPath, sShownPath)
        ' Window.Open is not used here, so the name comes from start-up as Environment.MachineName
        ' rather than HOST1.
        Assert.Equal(Environment.MachineName, sShownName)
    End Sub

    <Theory>
    <InlineData("Button3", "Button2", 0)>
    <InlineData("Button4", "Button5", 10)>
    <InlineData("Button6", "Button7", 20)>
    Public Sub SaveWritesItsProfileAndKeepsTheOthers(ByVal sUse As String, ByVal sSave As String, ByVal nFirst As Integer)
        Dim sFolder As String = Profiles()
        Using PB As CFGetc = Window.Open(sFolder)
            Window.Click(PB, sUse)
            For nRow As Integer = 1 To 9
                Dim sBoxes() As String = Rows(nRow - 1)
                ' Rows 1 to 8 get "Row n" at 198.51.100.n, and row 9 is emptied, so the save must
                ' write offset 9 as an empty title and address.
                Box(PB, sBoxes(0)).Text = If(nRow < 9, "Row " & nRow, "")
                Box(PB, sBoxes(1)).Text = If(nRow < 9, "198", "")
                Box(PB, sBoxes(2)).Text = If(nRow < 9, "51", "")
                Box(PB, sBoxes(3)).Text = If(nRow < 9, "100", "")
                Box(PB, sBoxes(4)).Text = If(nRow < 9, nRow.ToString, "")
            Next
            Window.Click(PB, sSave)
        End Using
        Dim CPB As Class_PingBats = Saved(sFolder)
        For i As Integer = 0 To 29
            Dim sTitle As String = "Title " & i, sIP As String = "192.0.2." & i
            Select Case i - nFirst
                Case 0 : sTitle = "Loopback" : sIP = "127.0.0.1"
                Case 1 To 8 : sTitle = "Row " & (i - nFirst) : sIP = "198.51.100." & (i - nFirst)
                Case 9 : sTitle = "" : sIP = ""
            End Select
            Assert.Equal(sTitle, CPB.sTitles(i))
            Assert.Equal(sIP, CPB.sPip(i))
        Next
        ' The profile names and the machine name must survive the save unchanged.
        Assert.Equal({"Office", "Home", "Travel"}, CPB.sCfgNames.Take(3))
        Assert.Equal("HOST1", CPB.sThisMachineName)
    End Sub

    <Theory>
    <InlineData("Button3", 0, 1)>
    <InlineData("Button4", 10, 2)>
    <InlineData("Button6", 20, 3)>
    Public Sub UseLoadsItsProfileAndRecordsIt(ByVal sUse As String, ByVal nFirst As Integer, ByVal nProfile As Short)
        Dim sFolder As String = Profiles()
        Using PB As CFGetc = Window.Open(sFolder)
            Window.Click(PB, sUse)
            For nRow As Integer = 1 To 9
                Assert.Equal("Title " & (nFirst + nRow), Box(PB, Rows(nRow - 1)(0)).Text)
                Assert.Equal("192.0.2." & (nFirst + nRow), Address(PB, nRow))
            Next
            ' The use button's caption becomes "Use " plus the profile's name, and GetConfigToUse
            ' and ChangeUsage both report the profile number, counted from 1.
            Assert.Equal("Use " & {"Office", "Home", "Travel"}(nProfile - 1), Box(PB, sUse).Text)
            Assert.Equal(nProfile, PB.GetConfigToUse)
            Assert.Equal(nProfile, PB.ChangeUsage)
        End Using
        ' The choice is written to the file at once, so it is still there after the window has
        ' closed.
        Assert.Equal(nProfile, Saved(sFolder).nUseConfig)
    End Sub

    <Fact>
    Public Sub CfgNamesSaveWritesTheNamesAndRelabelsTheButtons()
        Dim sFolder As String = Profiles()
        Using PB As CFGetc = Window.Open(sFolder)
            Box(PB, "TextBox49").Text = "Lab"
            Box(PB, "TextBox50").Text = "Car"
            Box(PB, "TextBox51").Text = "Cafe"
            ' Button8 saves the three names from TextBox49 to TextBox51 and relabels each save and
            ' use pair; the entries already in the file are kept, as entry 29 shows.
            Window.Click(PB, "Button8")
            Assert.Equal({"Save Lab", "Use Lab", "Save Car", "Use Car", "Save Cafe", "Use Cafe"},
                         {"Button2", "Button3", "Button5", "Button4", "Button7", "Button6"}.Select(Function(sName) Box(PB, sName).Text))
        End Using
        Dim CPB As Class_PingBats = Saved(sFolder)
        Assert.Equal({"Lab", "Car", "Cafe"}, CPB.sCfgNames.Take(3))
        Assert.Equal("192.0.2.29", CPB.sPip(29))
    End Sub

    <Fact>
    Public Sub ManualConfigureOpensTheFirstTwoRows()
        Using PB As CFGetc = Window.Open(Window.DataFolder())
            ' Button9 should enable all ten boxes of the first two rows.
            Window.Click(PB, "Button9")
            Assert.All(Rows(0).Concat(Rows(1)), Sub(sName) Assert.True(Box(PB, sName).Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub ProfileRequestSavesTheAutoConfigurationAsProfileOne()
        Dim sFolder As String = Profiles()
        Using PB As CFGetc = Window.Open(sFolder)
            PB.GetProfileName = True
            ' With GetProfileName set, activation is expected to switch to tab 7, where the first
            ' name box waits for input.
            Window.Raise(PB, "OnActivated", EventArgs.Empty)
            Dim Tabs As TabControl = Box(PB, "TabControl1")
            Assert.Equal(7, Tabs.SelectedIndex)
            Box(PB, "TextBox49").Text = "Lab"
            CType(Box(PB, "Button8"), Button).PerformClick()
            ' Here Button8 saves the auto-configuration as profile 1; ChangedUseFlag marks that
            ' this has finished, and up to thirty seconds are allowed.
            Window.PumpUntil(Function() PB.ChangedUseFlag, 30)
        End Using
        Dim CPB As Class_PingBats = Saved(sFolder)
        ' Entry 1 becomes "This IP" with this machine's IPv4 address, and the typed name becomes
        ' profile 1's name.
        Assert.Equal({"This IP", ThisIP, "Lab"}, {CPB.sTitles(1), CPB.sPip(1), CPB.sCfgNames(0)})
    End Sub

    <Fact>
    Public Sub AboutLinkHandsThePageToTheBrowser()
        Dim sFolder As String = Window.DataFolder()
        ' A script set as BROWSER writes its first argument to a file, so the address handed over
        ' can be read back without a desktop.
        IO.File.WriteAllText(sFolder & "browser", "#!/bin/sh" & vbLf & "echo ""$1"" > """ & sFolder & "opened""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & sFolder & "browser").WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", sFolder & "browser")
        Using PB As CFGetc = Window.Open(sFolder)
            Dim Link As LinkLabel = Box(PB, "LinkLabel1")
            Window.Raise(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0), MouseButtons.Left))
            Window.PumpUntil(Function() IO.File.Exists(sFolder & "opened"), 10)
            Assert.Equal("http://www.obdania.example/PingBats", IO.File.ReadAllText(sFolder & "opened").Trim)
            ' Following the link must leave the window open.
            Assert.True(PB.Visible)
        End Using
    End Sub

End Class
