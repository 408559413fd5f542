''' <summary>
''' Opens CFGetc as the start does, on a data folder of the test's own, and works its controls.
''' </summary>
Friend Module Window

    ''' <summary>
    ''' The nine configure rows: the title box, then the four address boxes in order.
    ''' </summary>
    Friend ReadOnly Rows()() As String = {
        ({"TextBox6", "TextBox2", "TextBox3", "TextBox4", "TextBox5"}),
        ({"TextBox7", "TextBox11", "TextBox10", "TextBox9", "TextBox8"}),
        ({"TextBox16", "TextBox15", "TextBox14", "TextBox13", "TextBox12"}),
        ({"TextBox17", "TextBox21", "TextBox20", "TextBox19", "TextBox18"}),
        ({"TextBox26", "TextBox25", "TextBox24", "TextBox23", "TextBox22"}),
        ({"TextBox27", "TextBox31", "TextBox30", "TextBox29", "TextBox28"}),
        ({"TextBox36", "TextBox35", "TextBox34", "TextBox33", "TextBox32"}),
        ({"TextBox37", "TextBox41", "TextBox40", "TextBox39", "TextBox38"}),
        ({"TextBox46", "TextBox45", "TextBox44", "TextBox43", "TextBox42"})}

    Friend Function DataFolder() As String
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(sFolder)
        Return sFolder & "/"
    End Function

    Friend Function Open(ByVal sFolder As String) As CFGetc
        Dim PB As New CFGetc With {.SetDataPath = sFolder, .ThisMachineName = "HOST1"}
        PB.Show()
        Application.DoEvents()
        Return PB
    End Function

    Friend Function Box(ByVal PB As CFGetc, ByVal sName As String) As Control
        Return PB.Controls.Find(sName, True)(0)
    End Function

    ''' <summary>
    ''' The four address boxes of row nRow (1 to 9) joined as a dotted address.
    ''' </summary>
    Friend Function Address(ByVal PB As CFGetc, ByVal nRow As Integer) As String
        Return String.Join(".", Rows(nRow - 1).Skip(1).Select(Function(sName) Box(PB, sName).Text))
    End Function

    ''' <summary>
    ''' Shows the button's tab page, as a user would, and clicks it.
    ''' </summary>
    Friend Sub Click(ByVal PB As CFGetc, ByVal sName As String)
        Dim Btn As Button = Box(PB, sName)
        CType(Box(PB, "TabControl1"), TabControl).SelectedTab = Btn.Parent
        Btn.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises the control's event through its protected On method, as Windows would.
    ''' </summary>
    Friend Sub Raise(ByVal Target As Control, ByVal sOnEvent As String, ByVal Args As EventArgs)
        Target.GetType.GetMethod(sOnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ''' <summary>
    ''' The settings of this machine's adapter that has a default gateway.
    ''' </summary>
    Friend Function GatewayAdapter() As Net.NetworkInformation.IPInterfaceProperties
        Return Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.First(Function(n) n.GetIPProperties.GatewayAddresses.Count > 0).GetIPProperties
    End Function

    Friend Function ThisIP() As String
        Return GatewayAdapter.UnicastAddresses.First(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork).Address.ToString
    End Function

    Friend Sub PumpUntil(ByVal Done As Func(Of Boolean), ByVal nSeconds As Integer)
        Dim Until As Date = Now.AddSeconds(nSeconds)
        Do Until Done() Or Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Module
