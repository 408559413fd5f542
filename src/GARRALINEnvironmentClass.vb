Imports System.Windows.Forms
''' <summary>
''' Holds readouts of the environment and of one chosen drive; drive values are cached in fields by
''' GetDriveInfo and then read by the getters.
''' </summary>
Public Class GARRALINEnvironmentClass

    Public ReadOnly Property SystemDir() As String
        Get
            Return System.Environment.SystemDirectory
        End Get
    End Property

    Public ReadOnly Property SystemRootDir() As String
        Get
            Return GetSysRoot()
        End Get
    End Property

    Public ReadOnly Property MachineName() As String
        Get
            Return System.Environment.MachineName
        End Get
    End Property

    ''' <summary>
    ''' Returns the same value as UserDomainName; both read Environment.UserDomainName, which is the
    ''' logged-on user's domain and not the machine's.
    ''' </summary>
    Public ReadOnly Property DomainName() As String
        Get
            Return System.Environment.UserDomainName
        End Get
    End Property

    Public ReadOnly Property UserDomainName() As String
        Get
            Return System.Environment.UserDomainName
        End Get
    End Property

    Public ReadOnly Property UserName() As String
        Get
            Return System.Environment.UserName
        End Get
    End Property

    Public ReadOnly Property HasShutDownBegun() As Boolean
        Get
            Return System.Environment.HasShutdownStarted
        End Get
    End Property

    Public ReadOnly Property OSversion() As String
        Get
            Return System.Environment.OSVersion.ToString
        End Get
    End Property

    ''' <summary>
    ''' Keeps the text before the second backslash of the system directory. For
    ''' "C:\Windows\System32" the first InStr gives 3, so n becomes 4, the second InStr finds 11,
    ''' and Mid$ takes 10 characters, giving "C:\Windows". The path needs two backslashes: with only
    ''' one, the second InStr returns 0, Mid$ gets a length of -1 and throws.
    ''' </summary>
    Private Function GetSysRoot() As String
        Dim n As Short

        n = InStr(System.Environment.SystemDirectory, "\") + 1
        n = InStr(n, System.Environment.SystemDirectory, "\")
        Return Mid$(System.Environment.SystemDirectory, 1, n - 1)
    End Function

    ''' <summary>
    ''' Setting a drive (a letter or a root such as "C:\", as System.IO.DriveInfo accepts) stores it
    ''' and reads its details at once. The exact-space, format, name, label and type getters then
    ''' return that snapshot until the next set or the next friendly-space read. A drive that is
    ''' invalid or not ready makes the read throw out of this setter.
    ''' </summary>
    Public WriteOnly Property SetDriveForInfo() As String
        Set(ByVal value As String)
            sGetInfoOnDrive = value
            GetDriveInfo()
        End Set
    End Property

    ''' <summary>
    ''' Bytes available to the current user, as captured by the last GetDriveInfo call; 0 before any
    ''' drive is set.
    ''' </summary>
    Public ReadOnly Property GetExactAvailableDriveSpace() As Int64
        Get
            Return lDriveAvailFreeSpace
        End Get
    End Property

    Public ReadOnly Property GetExactTotalDriveSpace() As Int64
        Get
            Return lDriveTotalSpace
        End Get
    End Property

    Public ReadOnly Property GetFriendlyAvailableDriveSpace() As String
        Get
            Return ADS()
        End Get
    End Property

    Public ReadOnly Property GetFriendlyTotalDriveSpace() As String
        Get
            Return TDS()
        End Get
    End Property

    Public ReadOnly Property GetDriveFormat() As String
        Get
            Return sDriveFormat
        End Get
    End Property

    Public ReadOnly Property getDriveName() As String
        Get
            Return sDriveName
        End Get
    End Property

    Public ReadOnly Property GetDriveVolumeLabel() As String
        Get
            Return sDriveVolLabel
        End Get
    End Property

    ''' <summary>
    ''' Returns the drive type as the digits of its enum value (see nDriveType), not as its name.
    ''' </summary>
    Public ReadOnly Property getDriveType() As String
        Get
            Return nDriveType
        End Get
    End Property

    Private sGetInfoOnDrive As String
    Private lDriveAvailFreeSpace As Long
    Private lDriveTotalSpace As Long
    Private sDriveFormat As String
    Private sDriveName As String
    Private sDriveVolLabel As String
    ''' <summary>
    ''' Receives DrvInfo.DriveType converted to text, which yields the enum's numeric value, for
    ''' example "3" for Fixed; GetDriveTypeFriendly compares it back against the enum members.
    ''' </summary>
    Private nDriveType As String
    Private sDriveTypesFriendly(6) As String

    ''' <summary>
    ''' Reads every cached drive field from sGetInfoOnDrive in one pass. The free space is read
    ''' first, so if the drive is not ready the exception leaves all fields unchanged.
    ''' </summary>
    Private Sub GetDriveInfo()
        Dim DrvInfo As New System.IO.DriveInfo(sGetInfoOnDrive)
        lDriveAvailFreeSpace = DrvInfo.AvailableFreeSpace
        lDriveTotalSpace = DrvInfo.TotalSize
        sDriveFormat = DrvInfo.DriveFormat
        sDriveName = DrvInfo.Name
        sDriveVolLabel = DrvInfo.VolumeLabel
        nDriveType = DrvInfo.DriveType
    End Sub

    ''' <summary>
    ''' Re-reads the drive before formatting so the friendly text is current, which also refreshes
    ''' the exact values and every other cached field; TDS does the same for the total size.
    ''' </summary>
    Private Function ADS() As String
        GetDriveInfo()
        Return FormatSpaceFriendly(lDriveAvailFreeSpace)
    End Function

    Private Function TDS() As String
        GetDriveInfo()
        Return FormatSpaceFriendly(lDriveTotalSpace)
    End Function

    ''' <summary>
    ''' Scales by counting decimal digits, so units are powers of 1000 and the remainder is dropped,
    ''' not rounded. For example, 1536 has four digits and gives "1 KB", 999999 gives "999 KB", and
    ''' 123456789012 (twelve digits) gives "123 GB". Thirteen or more digits stay in TB, so
    ''' 2000000000000 gives "2 TB".
    ''' </summary>
    Public Function FormatSpaceFriendly(ByVal lValue As Long) As String
        '-----gets the value and friendlifies it to make it readable, and "copak-like!
        Dim sTempStr As String
        Dim sTempStr1 As String
        Dim nLen As Short

        sTempStr = ""
        sTempStr1 = ""

        nLen = Len(lValue.ToString)
        sTempStr1 = lValue.ToString
        ' Up to three digits, 0 to 999, is shown unscaled.
        If (Len(sTempStr1) <= 3) Then
            '------bytes
            sTempStr = sTempStr1 & " bytes"
            Return sTempStr
        Else
            '-------really bytes
            If (Len(sTempStr1) <= 6) Then
                '------kbytes
                '------take all but the 3 right characters
                sTempStr = Mid$(sTempStr1, 1, nLen - 3) & " KB"
                Return sTempStr
            Else
                '-------really kbytes
                If (Len(sTempStr1) <= 9) Then
                    '------mbytes
                    sTempStr = Mid$(sTempStr1, 1, nLen - 6) & " MB"
                    Return sTempStr
                Else
                    If (Len(sTempStr1) <= 12) Then
                        sTempStr = Mid$(sTempStr1, 1, nLen - 9) & " GB"
                        Return sTempStr
                    Else
                        '-------really gbytes
                        '------tbytes
                        sTempStr = Mid$(sTempStr1, 1, nLen - 12) & " TB"
                        Return sTempStr
                    End If
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Works from the fields cached by the last drive read, so SetDriveForInfo must be called
    ''' first. With no drive read, free and total space are both 0, so 0/0 is NaN and CInt throws.
    ''' The Catch then returns False before the bar or label is made visible.
    ''' </summary>
    Public Function DriveUseProgressBar(ByRef PBar As System.Windows.Forms.ProgressBar, ByRef LabPBar As Label, ByRef EP As ErrorProvider) As Boolean

        Dim Percent As Object

        Try

            ' Clears the previous warning and resets the colours, so a drive under the threshold
            ' does not keep an earlier red state.
            EP.SetError(PBar, "")
            PBar.Minimum = 0
            PBar.Maximum = 100
            PBar.ForeColor = Drawing.Color.Green
            PBar.BackColor = Drawing.Color.LightGreen

            ' Percent is the used share, rounded to a whole number. For example, 500 GB total with
            ' 40 GB free gives 100 - 8 = 92, which is above 90 and triggers the warning.
            Percent = CInt(100 - (lDriveAvailFreeSpace / lDriveTotalSpace * 100))
            If (Percent > 90) Then
                ' Volumes formatted CDFS are never flagged, whatever their fill level.
                If (sDriveFormat <> "CDFS") Then
                    PBar.ForeColor = Drawing.Color.Red
                    EP.SetError(PBar, "Less than 10% available space remains")
                End If
            End If

            PBar.Value = CInt(Percent)
            ' Builds text such as "C:-Fixed Drive-500 GB with 40 GB free (8% free)", beginning
            ' with the drive string exactly as it was set.
            LabPBar.Text = sGetInfoOnDrive & "-" & GetDriveTypeFriendly & "-" & _
                FormatSpaceFriendly(lDriveTotalSpace) & _
                " with " & FormatSpaceFriendly(lDriveAvailFreeSpace) & " free" & _
                " (" & (100 - Percent).ToString & "% free)"
            PBar.Visible = True
            LabPBar.Visible = True

        Catch
            Return False
        End Try

        Return True

    End Function

    Public ReadOnly Property GetDriveTypeFriendly() As String
        Get
            ' Case Else covers any value outside the seven enum members; both it and Unknown give
            ' "Unknown".
            Select Case nDriveType
                Case System.IO.DriveType.Unknown
                    Return "Unknown"
                Case System.IO.DriveType.NoRootDirectory
                    Return "No volume mounted???"
                Case System.IO.DriveType.Removable
                    Return "Removable Drive"
                Case System.IO.DriveType.Fixed
                    Return "Fixed Drive"
                Case System.IO.DriveType.Network
                    Return "Network Drive"
                Case System.IO.DriveType.CDRom
                    Return "CD/DVD Drive"
                Case System.IO.DriveType.Ram
                    Return "Ramdisk"
                Case Else
                    Return "Unknown"
            End Select
        End Get
    End Property

End Class
