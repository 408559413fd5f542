' Stand-in for Interaction.Shell on this machine, where Mono starts only executables and managed
' programs, so a batch file cannot be started. It runs the batch file as the command interpreter
' would run its lines, through /bin/sh, with the folder of PingBats.exe first on PATH so that the
' ipconfig stand-in beside it is found.
Imports System.Text.RegularExpressions

Public Module CommandInterpreter
    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Dim Start As New ProcessStartInfo("/bin/sh") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Start.EnvironmentVariables("PATH") = IO.Path.GetDirectoryName(GetType(CommandInterpreter).Assembly.Location) & ":" & Start.EnvironmentVariables("PATH")
        Dim Batch As Diagnostics.Process = Diagnostics.Process.Start(Start)
        For Each sLine As String In IO.File.ReadAllLines(PathName.Trim(""""c))
            '-----a drive-letter line ("c:") has no meaning here
            If Not Regex.IsMatch(sLine, "^\s*[A-Za-z]:\s*$") Then
                Batch.StandardInput.WriteLine(Regex.Replace(sLine.Replace("\", "/"), "^\s*exit\s*$", "exit", RegexOptions.IgnoreCase))
            End If
        Next
        Batch.StandardInput.Close()
        If Wait Then Batch.WaitForExit(Timeout)
        Return Batch.Id
    End Function
End Module
