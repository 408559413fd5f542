''' <summary>
''' Hands the window its data folder and machine name, then runs it until closed.
''' </summary>
Module StartPingBats

    Sub Main()
        Dim GADP As New GetAppDataPath
        Dim GENV As New GARRALINEnvironmentClass
        Dim PB As New CFGetc
        PB.SetDataPath = GADP.GetFullDataPath
        PB.ThisMachineName = GENV.MachineName
        Application.Run(PB)
    End Sub

End Module
