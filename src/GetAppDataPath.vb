''' <summary>
''' Works out a writable per-user data folder when constructed, and exposes it along with the
''' environment values used to find it. New reads the user, domain, system directory and lowercased
''' OS version, derives the boot drive prefix and a user.domain name, then calls
''' CheckAccesstoSystemDrive. That routine picks a profile root and data subfolder from the version
''' text and probes each candidate by creating and deleting junk.txt. Failing that, it falls back to
''' other user-folder names, then the startup folder, then c:\. The getters only return stored
''' results; the probe runs once, in New, and may replace the full user name.
''' </summary>
Public Class GetAppDataPath

    Private sUserName As String
    Private sSystemdir As String
    Private sSystemDom As String
    Private sSystemOS As String
    Private sSystemDrive As String
    Private sFullUserName As String
    Private sAppDataPath As String

    Private bVista As Boolean
    Private bXP As Boolean
    Private bSrv2K3 As Boolean

    Public ReadOnly Property GetSystemDrive() As String
        Get
            '-----------boot drive (c:\)
            Return sSystemDrive
        End Get
    End Property

    Public ReadOnly Property GetUserName() As String
        Get
            Return sUserName
        End Get
    End Property

    Public ReadOnly Property GetSystemDomain() As String
        Get
            Return sSystemDom
        End Get
    End Property

    Public ReadOnly Property GetFullUserName() As String
        Get
            '---------username . domainname (dot separated)
            Return sFullUserName
        End Get
    End Property

    Public ReadOnly Property GetOSVer() As String
        Get
            Return sSystemOS '----all lowercase
        End Get
    End Property

    ''' <summary>
    ''' Ends with a backslash when a candidate was writable; it is "" when every candidate, c:\
    ''' included, failed.
    ''' </summary>
    Public ReadOnly Property GetFullDataPath() As String
        Get
            Return sAppDataPath
        End Get
    End Property

    Public Sub New()
        '-------------get enviromental values/fill variables
        sUserName = System.Environment.UserName
        sSystemdir = System.Environment.SystemDirectory
        sSystemDom = System.Environment.UserDomainName
        ' Lowercased so the InStr tests for "nt 6" and "nt 5." match the "Microsoft Windows NT
        ' ..." text regardless of case.
        sSystemOS = LCase(System.Environment.OSVersion.ToString)
        sSystemDrive = ""
        sFullUserName = ""
        sAppDataPath = ""

        bVista = False
        bXP = False
        bSrv2K3 = False

        '----------get drive prefix
        Dim n1 As Short
        ' For "C:\Windows\System32" the first backslash is at 3, giving "C:\". With no backslash
        ' the prefix stays "", and later paths start at the folder name.
        n1 = InStr(sSystemdir, "\")
        If (n1 > 0) Then
            sSystemDrive = Mid$(sSystemdir, 1, n1)
        End If

        '-----------give it a full user name
        sFullUserName = sUserName
        ' A domain is appended only when non-empty, giving "user.DOMAIN"; with no domain, the
        ' first probe candidate is the same as the second.
        If (((sSystemDom <> "") And (sSystemDom <> Nothing))) Then
            sFullUserName = sFullUserName & "." & sSystemDom
        End If

        '--------test the path for full user name access
        CheckAccesstoSystemDrive()

    End Sub

    ''' <summary>
    ''' Returns the path found, but New ignores the result; the lasting effects are sAppDataPath,
    ''' the OS flags and possibly a new sFullUserName. It must run after sSystemDrive and
    ''' sFullUserName are set.
    ''' </summary>
    Private Function CheckAccesstoSystemDrive()

        Dim n As Short
        Dim n1 As Short
        Dim nDestVer As Short
        Dim nCount As Short
        Dim sUsersDir As String
        Dim sDataFolder As String
        ' Fixed legacy file number used for the write probe.
        Const fh As Integer = 41

        '-------set the appdata path--if accessible show it
        sAppDataPath = sSystemDrive

        '------if xp original is boot drive\Documents and Settings\username
        '------if vista original is boot drive\users\username
        n1 = InStr(sSystemOS, "nt 6")
        ' Any version text containing "nt 6", which includes 6.1 and later 6.x, uses the "users\"
        ' root and the AppData flag.
        If (n1 > 0) Then
            sAppDataPath = sSystemDrive & "users\"
            sUsersDir = sAppDataPath
            bVista = True
            bSrv2K3 = False
            bXP = False
        Else
            '-----2000, xp, srv2k3, srv2k8, etc
            '-----microsoft windows nt 5.0.2195 < w2k
            '-----microsoft windows nt 5.1.2600 = xp
            '-----microsoft windows nt 5.2.3790 = srv2k3
            '-----microsoft windows nt 6.0.6000 = vista
            '--------assume xp
            n1 = InStr(sSystemOS, "nt 5.")
            If (n1 > 0) Then
                ' "nt 5." is five characters long, so n1 + 5 points at the minor digit. In
                ' "microsoft windows nt 5.1.2600" the match starts at 19 and position 24 holds
                ' "1", giving the XP flag. "5.2" gives 2 and the server flag, and "5.0" also gets
                ' the XP flag.
                n = n1 + 5
                nDestVer = Val(Mid$(sSystemOS, n, 1))
                If (nDestVer >= 2) Then
                    bVista = False
                    bXP = False
                    bSrv2K3 = True
                    sAppDataPath = sSystemDrive & "Documents and Settings\"
                    sUsersDir = sAppDataPath
                Else
                    sAppDataPath = sSystemDrive & "Documents and Settings\"
                    sUsersDir = sAppDataPath
                    bVista = False
                    bSrv2K3 = False
                    bXP = True
                End If
            Else
                ' Version text with neither "nt 6" nor "nt 5." sets no flag, so the data folder
                ' below becomes "My Documents\".
                sAppDataPath = sSystemDrive & "Documents and Settings\"
                sUsersDir = sAppDataPath
            End If
        End If

        sAppDataPath = sAppDataPath & sFullUserName & "\"
        If bVista = True Then
            '-------windows vista
            sAppDataPath = sAppDataPath & "AppData\"
            sDataFolder = "AppData\"
        Else
            If bXP = True Then
                sAppDataPath = sAppDataPath & "Application Data\"
                sDataFolder = "Application Data\"
            Else
                If bSrv2K3 = True Then
                    sAppDataPath = sAppDataPath & "Application Data\"
                    sDataFolder = "Application Data\"
                Else
                    '-----some other, unusual system
                    sAppDataPath = sAppDataPath & "My Documents\"
                    sDataFolder = "My Documents\"
                End If
            End If
        End If

        ' Counts probe attempts: 1 is user.domain, 2 the plain user, 3 user.machine, 4 the startup
        ' folder and 5 c:\, after which the path becomes "".
        nCount = 0
Start1:
        nCount = nCount + 1

        '----try writing a temp file
        '----exit the routine--with the path established/verified.
        Try
            ' Closes the number first, since FileOpen on a number that is still open throws.
            FileClose(fh)
            FileOpen(fh, sAppDataPath & "junk.txt", OpenMode.Output)
            FileClose(fh)
            Kill(sAppDataPath & "junk.txt")

            ' On success sFullUserName keeps the name from the candidate that worked, and
            ' GetFullUserName then reports it.
            Return sAppDataPath
        Catch ex As Exception
        End Try

        Select Case nCount
            Case 1
                '------test for ssUserName
                sFullUserName = sUserName
                sAppDataPath = sUsersDir & sFullUserName & "\" & sDataFolder
                GoTo Start1
            Case 2
                '------test for ssUserName.MachineName
                sFullUserName = sUserName & "." & System.Environment.MachineName
                sAppDataPath = sUsersDir & sFullUserName & "\" & sDataFolder
                GoTo Start1
            Case 3
                '------test for where the app exe is located
                sAppDataPath = Application.StartupPath & "\"
                GoTo Start1
            Case 4
                ' Only sets the path; control falls through to the GoTo after End Select, which
                ' tests it.
                sAppDataPath = "c:\"
            Case Else
                sAppDataPath = ""
                Return sAppDataPath
        End Select

        ' Reached only from Case 4; the next pass counts 5, and if that probe fails the routine
        ' returns "".
        GoTo Start1
    End Function

End Class
