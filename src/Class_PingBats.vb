Public Class Class_PingBats
    'BEFORE v 1.0b, we used a flat file, item by item setup.
    'But, bloat makes that confusing since 30 titles, IPs
    'And config names would mean a clunky config file.
    'So now, I'll add a class to hold the custom data,
    'Names and IPs.

    'New customization data for V1.0b
    Public sCustTitle As String 'Title: Mr. Ms. Mrs. Missus etc
    ''' <summary>
    ''' Each customer field from here down is saved only when it holds text, passed through Encrypt
    ''' with sHerePwd and written on its own line under a fixed two-letter tag outside any section;
    ''' ParseCFGData maps those tags back to these fields on load.
    ''' </summary>
    Public sCustFirstName As String
    Public sCustMI As String
    Public sCustLastName As String
    Public sCustAddr1 As String 'Address Line 1
    Public sCustAddr2 As String 'Address Line 2
    Public sCustCity As String
    Public sCustStateCode As String
    Public sCustZIPCode As String
    Public sCustCountry As String
    Public sCustPhone As String
    Public sCustEmailAddress As String
    Public sCustCompanyName As String
    Public sCustJobTitle As String
    Public sImageOutputFolder As String
    Public sCustOS As String
    Public sCustNLOK As String
    Public sCustOurInfoOk As String
    Public sCustOtherInfoOK As String
    Public sCustID As String 'Submitting Individual Author ID -- "SA"
    Public sCustPwd As String 'Submitting Individual Password

    Private bRestoreSN As Boolean = False

    ''' <summary>
    ''' Has 31 slots, but SaveConfiguration writes only indices 0 through 29; on load, the index
    ''' comes from the number in each line's tag, so it must fall between 0 and 30.
    ''' </summary>
    Public sTitles(0 To 30) As String
    ''' <summary>
    ''' Parallel to sTitles: the same index in each array describes one entry, and both are saved
    ''' and loaded the same way.
    ''' </summary>
    Public sPip(0 To 30) As String
    ''' <summary>
    ''' Only slots 0 to 2 are written, as &lt;0&gt;, &lt;1&gt; and &lt;2&gt; inside the &lt;cfgs&gt;
    ''' section, next to the &lt;uc&gt; value from nUseConfig.
    ''' </summary>
    Public sCfgNames(0 To 3) As String
    ''' <summary>
    ''' Saved as a single &lt;mn&gt; line; ReadConfiguration picks that line out wherever it appears
    ''' after the first line.
    ''' </summary>
    Public sThisMachineName As String
    ''' <summary>
    ''' The same key is passed to every Encrypt call in SaveConfiguration and every Decrypt call in
    ''' ParseCFGData, so the two must stay in step for saved customer fields to load again.
    ''' </summary>
    Private sHerePwd As String = "CONFIG_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Recreated at the start of SaveConfiguration and at the start of each ParseCFGData call
    ''' rather than kept between calls.
    ''' </summary>
    Private IHSSEC As IHSsecurityClass

    ''' <summary>
    ''' If this is already True when ReadConfiguration cannot open the file, it returns quietly
    ''' without asking the user anything.
    ''' </summary>
    Public bFirstRunEver As Boolean 'Set before calling read--param pass
    Public nUseConfig As Short '0 to 2 configs--which to load?
    ''' <summary>
    ''' Joined directly in front of the file name with nothing added, so it must end with a path
    ''' separator or be empty.
    ''' </summary>
    Private sOurDataPath As String 'set before saving or reading config

    Public Property SetDataPath() As String
        Get
            Return sOurDataPath
        End Get
        Set(ByVal Value As String)
            sOurDataPath = Value
        End Set
    End Property
    ''' <summary>
    ''' Writes a tag-per-line text file: the &lt;PingBats&gt; root, then the &lt;titles&gt;,
    ''' &lt;cfgs&gt; and &lt;ips&gt; sections, the &lt;mn&gt; line and the encrypted customer lines;
    ''' ReadConfiguration expects the section open and close tags each on a line by itself.
    ''' </summary>
    Public Sub SaveConfiguration(ByVal sFileName As String)
        'Which configuration, a, b, or c, loaded before
        'calling this

        Dim i As Short = 0

        IHSSEC = New IHSsecurityClass

        ' Closes file number 2 first, in case an earlier run left it open, so FileOpen can reuse
        ' that number.
        FileClose(2)
        Try
            ' Output mode replaces any existing file; if the open fails, the message is shown and
            ' nothing is written.
            FileOpen(2, sOurDataPath & sFileName, OpenMode.Output, OpenAccess.Write)
        Catch
            MsgBox("Unable to open file " & sOurDataPath & sFileName & " for output--Work configuration is NOT saved.", MsgBoxStyle.Critical, "PingBats -- ERROR (297)")
            Exit Sub
        End Try

        ' vbCrLf is appended explicitly because Print adds no line ending, and the reader splits
        ' on lines.
        Print(2, "<PingBats>" & vbCrLf)
        Print(2, "<titles>" & vbCrLf)
        ' Each title becomes one line whose tag is its index, for example title 5 "Router" becomes
        ' <5>Router</5>; ParseTitleLine reads the index back out of the opening tag.
        For i = 0 To 29
            Print(2, "<" & i.ToString & ">" & sTitles(i) & "</" & i.ToString & ">" & vbCrLf)
        Next
        Print(2, "</titles>" & vbCrLf)
        Print(2, "<cfgs>" & vbCrLf)
        Print(2, "<0>" & sCfgNames(0) & "</0>" & vbCrLf)
        Print(2, "<1>" & sCfgNames(1) & "</1>" & vbCrLf)
        Print(2, "<2>" & sCfgNames(2) & "</2>" & vbCrLf)
        Print(2, "<uc>" & nUseConfig.ToString & "</uc>" & vbCrLf)
        Print(2, "</cfgs>" & vbCrLf)
        Print(2, "<ips>" & vbCrLf)
        For i = 0 To 29
            ' A value of "..." is cleared in the array itself, not only in the file, so after a
            ' save the field holds "" and loads back as empty.
            If sPip(i) = "..." Then sPip(i) = ""
            Print(2, "<" & i.ToString & ">" & sPip(i) & "</" & i.ToString & ">" & vbCrLf)
        Next
        Print(2, "</ips>" & vbCrLf)
        ' The name is written as plain text; for example "HOST" gives <mn>HOST</mn>.
        Print(2, "<mn>" & sThisMachineName & "</mn>" & vbCrLf)

        'New settings for version 1.0b:

        If (sCustTitle <> "") And (sCustTitle IsNot Nothing) Then Print(2, "<RT>" & IHSSEC.Encrypt(sCustTitle, sHerePwd) & "</RT>" & vbCrLf)
        ' As on the title line above, comparing Nothing with "" in VB gives equal, so a field that
        ' is Nothing fails the first test and no line is written for it.
        If (sCustFirstName <> "") And (sCustFirstName IsNot Nothing) Then Print(2, "<RF>" & IHSSEC.Encrypt(sCustFirstName, sHerePwd) & "</RF>" & vbCrLf)
        If (sCustMI <> "") And (sCustMI IsNot Nothing) Then Print(2, "<RM>" & IHSSEC.Encrypt(sCustMI, sHerePwd) & "</RM>" & vbCrLf)
        If (sCustLastName <> "") And (sCustLastName IsNot Nothing) Then Print(2, "<RL>" & IHSSEC.Encrypt(sCustLastName, sHerePwd) & "</RL>" & vbCrLf)
        If (sCustAddr1 <> "") And (sCustAddr1 IsNot Nothing) Then Print(2, "<R1>" & IHSSEC.Encrypt(sCustAddr1, sHerePwd) & "</R1>" & vbCrLf)
        If (sCustAddr2 <> "") And (sCustAddr2 IsNot Nothing) Then Print(2, "<R2>" & IHSSEC.Encrypt(sCustAddr2, sHerePwd) & "</R2>" & vbCrLf)
        If (sCustCity <> "") And (sCustCity IsNot Nothing) Then Print(2, "<RC>" & IHSSEC.Encrypt(sCustCity, sHerePwd) & "</RC>" & vbCrLf)
        ' Only the first two characters of the state code are encrypted and saved, so a longer
        ' value loads back shortened to two.
        If (sCustStateCode <> "") And (sCustStateCode IsNot Nothing) Then Print(2, "<RS>" & IHSSEC.Encrypt(Mid(sCustStateCode, 1, 2), sHerePwd) & "</RS>" & vbCrLf)
        If (sCustZIPCode <> "") And (sCustZIPCode IsNot Nothing) Then Print(2, "<RZ>" & IHSSEC.Encrypt(sCustZIPCode, sHerePwd) & "</RZ>" & vbCrLf)
        If (sCustCountry <> "") And (sCustCountry IsNot Nothing) Then Print(2, "<RN>" & IHSSEC.Encrypt(sCustCountry, sHerePwd) & "</RN>" & vbCrLf)
        If (sCustPhone <> "") And (sCustPhone IsNot Nothing) Then Print(2, "<RP>" & IHSSEC.Encrypt(sCustPhone, sHerePwd) & "</RP>" & vbCrLf)
        If (sCustEmailAddress <> "") And (sCustEmailAddress IsNot Nothing) Then Print(2, "<RE>" & IHSSEC.Encrypt(sCustEmailAddress, sHerePwd) & "</RE>" & vbCrLf)
        If (sCustCompanyName <> "") And (sCustCompanyName IsNot Nothing) Then Print(2, "<RB>" & IHSSEC.Encrypt(sCustCompanyName, sHerePwd) & "</RB>" & vbCrLf)
        If (sCustJobTitle <> "") And (sCustJobTitle IsNot Nothing) Then Print(2, "<RJ>" & IHSSEC.Encrypt(sCustJobTitle, sHerePwd) & "</RJ>" & vbCrLf)
        If (sCustOS <> "") And (sCustOS IsNot Nothing) Then Print(2, "<RO>" & IHSSEC.Encrypt(sCustOS, sHerePwd) & "</RO>" & vbCrLf)
        If (sCustNLOK <> "") And (sCustNLOK IsNot Nothing) Then Print(2, "<RW>" & IHSSEC.Encrypt(sCustNLOK, sHerePwd) & "</RW>" & vbCrLf)
        If (sCustOurInfoOk <> "") And (sCustOurInfoOk IsNot Nothing) Then Print(2, "<RX>" & IHSSEC.Encrypt(sCustOurInfoOk, sHerePwd) & "</RX>" & vbCrLf)
        If (sCustOtherInfoOK <> "") And (sCustOtherInfoOK IsNot Nothing) Then Print(2, "<RY>" & IHSSEC.Encrypt(sCustOtherInfoOK, sHerePwd) & "</RY>" & vbCrLf)
        If (sCustID <> "") And (sCustID IsNot Nothing) Then Print(2, "<RI>" & IHSSEC.Encrypt(sCustID, sHerePwd) & "</RI>" & vbCrLf)
        ' The password field is saved like the others, encrypted under the same key.
        If (sCustPwd <> "") And (sCustPwd IsNot Nothing) Then Print(2, "<RQ>" & IHSSEC.Encrypt(sCustPwd, sHerePwd) & "</RQ>" & vbCrLf)

        ' The closing root tag lets ReadConfiguration stop before the end of the file.
        Print(2, "</PingBats>" & vbCrLf)
        '=============================
        FileClose(2)
    End Sub

    ''' <summary>
    ''' Reads the file line by line and turns on a flag at each section open tag; lines inside a
    ''' section go to the matching parser, and lines outside every section go to ParseCFGData.
    ''' </summary>
    Public Sub ReadConfiguration(ByVal sFilePath As String)

        Dim i As Short = 0
        Dim iFirstRunAnswer As Short = 0
        Dim bReadingTitleLines As Boolean = False
        Dim bReadingIPs As Boolean = False
        Dim bReadingNames As Boolean = False
        Dim sIncoming As String
        Try
            ' Closes file number 6 before opening it, so a handle left open earlier does not make
            ' FileOpen fail.
            FileClose(6)
            FileOpen(6, sOurDataPath & sFilePath, OpenMode.Input, OpenAccess.Read)
        Catch ex As Exception
            FileClose(6)
            ' Asks the user only when no first run has been recorded yet; a Yes sets bFirstRunEver
            ' and returns with nothing loaded.
            If Not bFirstRunEver Then
                'This could be a bitch.  Maybe we should just try to load and
                'if we don't, we only get the normal first-run reg message--
                'used to ask the user first and ask for change from that.
                iFirstRunAnswer = MsgBox("Is this the first time you've run PingBats?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "PingBats (91)")
            Else : Exit Sub
            End If
            ' MsgBox returns a MsgBoxResult, held here in a Short, so the comparison works on the
            ' numeric value of Yes.
            If iFirstRunAnswer = MsgBoxResult.Yes Then
                'First Run
                bFirstRunEver = True
                Exit Sub
            End If
            ' Reached only after a No, so the error text is shown along with the open failure's
            ' description.
            MsgBox("Unable to read the configuration file " & sOurDataPath & sFilePath & " for PingBats.  If this is the 1st time you've run PingBats or you haven't configured it yet, this is normal." & vbCrLf & Err.Description, MsgBoxStyle.Critical, "PingBats -- ERROR (255)")
            Exit Sub
        End Try
        ' i counts the lines read, so the check below can tell the first line apart from the rest.
        Do
            If Not EOF(6) Then
                sIncoming = LineInput(6)
                i = i + 1
            Else
                FileClose(6)
                Exit Do
            End If
            ' The first line must be exactly <PingBats>, with no leading or trailing spaces;
            ' otherwise the file is closed and nothing is read.
            If i = 1 Then
                If Not (sIncoming = "<PingBats>") Then
                    FileClose(6)
                    MsgBox("Your configuration file is invalid and must be rebuilt.", MsgBoxStyle.Critical, "PingBats -- ERROR (283)")
                    Exit Do
                End If
            Else
                ' Tested before the section flags, so the machine name is taken wherever the line
                ' appears; for "<mn>HOST</mn>" (13 characters) Mid starts at 5 and takes 13 - 9 =
                ' 4 characters, giving "HOST", and a line of 9 characters or fewer (an empty name)
                ' is passed on unchanged.
                If (Left(sIncoming, 4) = "<mn>") And Len(sIncoming) > 9 Then
                    sThisMachineName = (Mid(sIncoming, 5, Len(sIncoming) - 9))
                ElseIf sIncoming = "<titles>" Then
                    bReadingTitleLines = True
                ElseIf sIncoming = "</titles>" Then
                    bReadingTitleLines = False
                ElseIf sIncoming = "<ips>" Then
                    bReadingIPs = True
                ElseIf sIncoming = "</ips>" Then
                    bReadingIPs = False
                ElseIf sIncoming = "<cfgs>" Then
                    bReadingNames = True
                ElseIf sIncoming = "</cfgs>" Then
                    bReadingNames = False
                ElseIf sIncoming = "</PingBats>" Then
                    FileClose(6)
                    Exit Do
                ElseIf bReadingTitleLines Then
                    ParseTitleLine(sIncoming)
                ElseIf bReadingIPs Then
                    ParseIPs(sIncoming)
                ElseIf bReadingNames Then
                    ParseNames(sIncoming)
                Else
                    ' Anything outside the three sections, which in a file from SaveConfiguration
                    ' means the encrypted customer lines, ends up here.
                    ParseCFGData(sIncoming)
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Splits one line into a tag and a value, decrypts the value and stores it in the customer
    ''' field named by the tag; a result of "ERR" leaves the field as it was.
    ''' </summary>
    Private Sub ParseCFGData(ByVal sL As String)

        ' Static, so an element that is opened on one line and not closed there stays open for the
        ' next call, which ties continuation lines to that tag.
        Static sCurTag As String
        Dim i As Short = 0
        Dim j As Short = 0
        Dim k As Short = 0
        Dim t As String = sL
        Dim sT As String = Nothing
        Dim sA As String
        Dim p As String

        IHSSEC = New IHSsecurityClass

        Try
            ' An empty line while an element is open is handled as a line break under that tag; an
            ' empty line with nothing open is ignored.
            If sL = "" Or sL Is Nothing Then
                If sCurTag = "" Or sCurTag Is Nothing Then Exit Sub
                sL = vbCrLf
                k = Len(sL)
                p = UCase(sCurTag)
                sT = ""
                j = Len(p)
            Else
                ' With an element open, a line that ends in its closing tag has that tag removed
                ' and closes the element; for "hij</RT>" with RT open, sT becomes "RT" and sL
                ' becomes "hij".
                If (Not (sCurTag = "")) And (Not (sCurTag Is Nothing)) Then
                    sT = (Mid(sL, Len(sL) - Len(sCurTag) - 2))
                    If Mid(sT, 1, 2) = "</" Then
                        sT = Mid(sT, 3, Len(sT) - 3)
                        If sT = sCurTag Then
                            sL = Mid(sL, 1, Len(sL) - Len(sT) - 3)
                            p = UCase(sCurTag)
                            sCurTag = ""
                            j = Len(p)
                            GoTo A
                        End If
                    End If
                End If

                ' A line with no ">" and nothing open cannot be split into a tag and a value, so
                ' it is reported and skipped.
                i = InStr(sL, ">")
                If i < 1 And (sCurTag = "" Or sCurTag Is Nothing) Then
                    'Corrupt config file
                    MsgBox("CAUTION: your config file is corrupt at line:" & vbCrLf & t, MsgBoxStyle.Critical, "OBDANIA®--Job-1 (1319)")
                    Exit Sub
                End If
                ' Takes the text between "<" and the first ">", so for "<RT>abc</RT>" i is 4 and p
                ' is "RT".
                p = Mid(sL, 2, i - 2)
                j = Len(p)
                ' A line that is only the closing tag, such as "</RT>", closes the open element; j
                ' is 3, so sL shrinks to length 5 - 3 - 2 = 0 and the empty check at A returns
                ' without decrypting.
                If Mid(p, 1, 1) = "/" Then
                    If UCase(Mid(p, 2, Len(j - 1))) = UCase(sCurTag) Then
                        p = sCurTag
                        sCurTag = ""
                        sL = Mid(sL, 1, Len(sL) - j - 2)
                        GoTo A
                    End If
                End If
                ' From here on, the opening tag is recorded as open and removed from the line; for
                ' "<RT>abc</RT>", sL becomes "abc</RT>".
                sCurTag = p
                sL = Mid(sL, i + 1, Len(sL) - i)
                k = Len(p) + 3
                ' Checks for the closing tag at the end of the line: with k = 5 and sL =
                ' "abc</RT>" (length 8), Mid takes three characters from position 5, "/RT", which
                ' matches, so the element is closed and sL is cut to "abc".
                sA = UCase(Mid(sL, Len(sL) - k + 2, Len(p) + 1))
                p = UCase(p)
                If sA = "/" & p Then
                    sCurTag = ""
                    sL = Mid(sL, 1, Len(sL) - k)
                End If
            End If

A:
            ' Values that are empty after the tags are removed never reach Decrypt.
            If sL = "" Then
                Exit Sub
            End If
            ' Every case exits right after storing its value, so only one field changes per call.
            Select Case p
                Case "RT"
                    ' The code treats "ERR" from Decrypt as a failed decryption and keeps the
                    ' field's current value.
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustTitle = t
                    Exit Sub
                Case "RF"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustFirstName = t
                    Exit Sub
                Case "RM"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustMI = t
                    Exit Sub
                Case "RL"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustLastName = t
                    Exit Sub
                Case "R1"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustAddr1 = t
                    Exit Sub
                Case "R2"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustAddr2 = t
                    Exit Sub
                Case "RC"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustCity = t
                    Exit Sub
                Case "RS"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustStateCode = t
                    Exit Sub
                Case "RZ"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustZIPCode = t
                    Exit Sub
                Case "RN"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustCountry = t
                    Exit Sub
                Case "RP"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustPhone = t
                    Exit Sub
                Case "RE"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustEmailAddress = t
                    Exit Sub
                Case "RB"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustCompanyName = t
                    Exit Sub
                Case "RJ"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustJobTitle = t
                    Exit Sub
                Case "RO"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustOS = t
                    Exit Sub
                Case "RW"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustNLOK = t
                    Exit Sub
                Case "RX"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustOurInfoOk = t
                    Exit Sub
                Case "RY"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustOtherInfoOK = t
                    Exit Sub
                Case "RI"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustID = t
                    Exit Sub
                Case "RQ"
                    t = IHSSEC.Decrypt(sL, sHerePwd)
                    If Not t = "ERR" Then sCustPwd = t
                    Exit Sub
                Case Else
                    ' A tag that matches none of the cases is reported, and the line is otherwise
                    ' ignored.
                    MsgBox("Caution--your configuration file has an entry for " & sCurTag & " that is not valid in this version of PingBats or is corrupt", MsgBoxStyle.Critical, "OBDANIA PingBats 6109)")
            End Select
        Catch
            ' Any exception raised while splitting or decrypting the line is reported here, and
            ' that line is dropped.
            MsgBox("Caution--your configuration file has an entry for " & sCurTag & " that is not valid in this version of PingBats or is corrupt", MsgBoxStyle.Critical, "OBDANIA PingBats (6111)")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the text of a line such as "&lt;5&gt;Router&lt;/5&gt;" in the sTitles slot named by
    ''' its opening tag and returns False only when the line has no "&gt;".
    ''' </summary>
    Private Function ParseTitleLine(ByVal sIncoming As String) As Boolean

        Dim i As Short
        Dim j As Short
        Dim z As String = sIncoming
        Dim x As String
        Dim y As String

        ' For "<5>Router</5>", j is 3, x is "5" and z becomes "Router</5>"; Val of a non-numeric
        ' tag yields 0, so such a line overwrites title 0.
        j = InStr(z, ">")
        If j > 0 Then
            x = Mid(z, 2, j - 2)
            z = Mid(z, j + 1, Len(z) - j + 1)
            i = Val(x)
        Else
            MsgBox("Your configuration file is corrupt at line: " & vbCrLf & sIncoming, MsgBoxStyle.Critical, "PingBats -- ERROR 113")
            Return False
        End If
        y = "</" & x & ">"
        ' InStr gives 7 for "</5>" in "Router</5>", so j is 6 and Mid keeps "Router"; both an
        ' empty value (InStr 1) and a missing closing tag (InStr 0) leave j at or below 0 and
        ' store "".
        j = InStr(z, y) - 1
        If j > 0 Then
            y = Mid(z, 1, j)
        Else
            y = ""
        End If
        sTitles(i) = y
        Return True
    End Function
    ''' <summary>
    ''' Same parsing as ParseTitleLine, but the value lands in sPip at the tag's index.
    ''' </summary>
    Private Function ParseIPs(ByVal sIncoming As String) As Boolean

        Dim i As Short
        Dim j As Short
        Dim z As String = sIncoming
        Dim x As String
        Dim y As String

        j = InStr(z, ">")
        If j > 0 Then
            x = Mid(z, 2, j - 2)
            z = Mid(z, j + 1, Len(z) - j + 1)
            i = Val(x)
        Else
            MsgBox("Your configuration file is corrupt at line: " & vbCrLf & sIncoming, MsgBoxStyle.Critical, "PingBats -- ERROR 143")
            Return False
        End If
        y = "</" & x & ">"
        j = InStr(z, y) - 1
        If j > 0 Then
            y = Mid(z, 1, j)
        Else
            y = ""
        End If
        ' A blank address saved from "..." comes back here as "", not as "...".
        sPip(i) = y
        Return True
    End Function

    ''' <summary>
    ''' Handles the &lt;cfgs&gt; section: the &lt;uc&gt; line sets nUseConfig, and numbered lines
    ''' fill sCfgNames.
    ''' </summary>
    Private Function ParseNames(ByVal sIncoming As String) As Boolean

        Dim i As Short
        Dim j As Short
        Dim z As String = sIncoming
        Dim x As String
        Dim w As String

        ' For "<uc>1</uc>" (10 characters), Mid takes 10 - 9 = 1 character from position 5, "1",
        ' and Val turns it into the number of the configuration to use.
        If Mid(sIncoming, 1, 4) = "<uc>" Then
            w = Mid(sIncoming, 5, (Len(sIncoming) - 9))
            nUseConfig = Val(w)
        Else
            j = InStr(z, ">")
            If j > 0 Then
                x = Mid(z, 2, j - 2)
                z = Mid(z, j + 1, Len(z) - j + 1)
                i = Val(x)
            Else
                MsgBox("Your configuration file is corrupt at line: " & vbCrLf & sIncoming, MsgBoxStyle.Critical, "PingBats -- ERROR 143")
                Return False
            End If
            Dim y As String = "</" & x & ">"
            j = InStr(z, y) - 1
            If j > 0 Then
                w = Mid(z, 1, j)
            Else
                w = ""
            End If
            ' The index comes from the tag number, so it must lie between 0 and 3; the return
            ' value is not used by ReadConfiguration.
            sCfgNames(i) = w
            Return True
        End If
    End Function

End Class
