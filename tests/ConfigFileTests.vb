<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Round-trips Class_PingBats through PBWork.cfg and checks the IHSsecurityClass cipher whose
''' output sits in the file's &lt;RF&gt; element.
''' </summary>
Public Class ConfigFileTests

    <Fact>
    Public Sub SavedConfigurationReadsBack()
        Dim sFolder As String = Window.DataFolder()
        ' The state code is given a whole word but reads back as its first two letters, and the
        ' password keeps its inner space.
        Dim Saved As New Class_PingBats With {.SetDataPath = sFolder, .nUseConfig = 2, .sThisMachineName = "HOST1",
            .sCustFirstName = "Ada", .sCustStateCode = "Texas", .sCustPwd = "se cret"}
        For i As Integer = 0 To 29
            Saved.sTitles(i) = "Title " & i
            Saved.sPip(i) = "192.0.2." & i
        Next
        ' An entry of "..." (an empty dotted address) must read back as an empty string.
        Saved.sPip(5) = "..."
        Saved.sCfgNames(0) = "Office" : Saved.sCfgNames(1) = "Home" : Saved.sCfgNames(2) = "Travel"
        Saved.SaveConfiguration("PBWork.cfg")

        Dim Read As New Class_PingBats With {.SetDataPath = sFolder}
        Read.ReadConfiguration("PBWork.cfg")
        Assert.Equal("Title 29", Read.sTitles(29))
        Assert.Equal("192.0.2.29", Read.sPip(29))
        Assert.Equal("", Read.sPip(5))
        Assert.Equal({"Office", "Home", "Travel"}, Read.sCfgNames.Take(3))
        Assert.Equal(2S, Read.nUseConfig)
        Assert.Equal("HOST1", Read.sThisMachineName)
        Assert.Equal("Ada", Read.sCustFirstName)
        Assert.Equal("Te", Read.sCustStateCode)
        Assert.Equal("se cret", Read.sCustPwd)
        ' The customer fields reach the file only in ciphered form inside <RF>, so the plain first
        ' name must not appear anywhere in it.
        Assert.Contains("<RF>", IO.File.ReadAllText(sFolder & "PBWork.cfg"))
        Assert.DoesNotContain("Ada", IO.File.ReadAllText(sFolder & "PBWork.cfg"))
    End Sub

    <Fact>
    Public Sub MissingFileOnAFirstRunKeepsTheFields()
        ' With bFirstRunEver set, a missing file is not an error, and fields set before the read
        ' stay as they were.
        Dim Read As New Class_PingBats With {.SetDataPath = Window.DataFolder(), .bFirstRunEver = True}
        Read.sTitles(3) = "kept"
        Read.ReadConfiguration("PBWork.cfg")
        Assert.Equal("kept", Read.sTitles(3))
    End Sub

    <Fact>
    Public Sub FieldUnderAnotherKeyKeepsItsValue()
        Dim sFolder As String = Window.DataFolder()
        ' An <RF> ciphered under a key other than the reader's must leave the field unchanged.
        Dim sOtherKey As String = New IHSsecurityClass().Encrypt("Eve", "OTHERKEY")
        IO.File.WriteAllLines(sFolder & "PBWork.cfg", {"<PingBats>", "<RF>" & sOtherKey & "</RF>", "</PingBats>"})
        Dim Read As New Class_PingBats With {.SetDataPath = sFolder, .sCustFirstName = "Ada"}
        Read.ReadConfiguration("PBWork.cfg")
        Assert.Equal("Ada", Read.sCustFirstName)
    End Sub

    <Fact>
    Public Sub EncryptThenDecryptGivesTheTextBack()
        Dim IHSSEC As New IHSsecurityClass
        Dim sSecret As String = IHSSEC.Encrypt("Ada Lovelace", "KEY12345")
        Assert.NotEqual("Ada Lovelace", sSecret)
        Assert.Equal("Ada Lovelace", IHSSEC.Decrypt(sSecret, "KEY12345"))
        ' A wrong key yields the text "ERR" rather than an exception.
        Assert.Equal("ERR", IHSSEC.Decrypt(sSecret, "OTHERKEY"))
    End Sub

End Class
