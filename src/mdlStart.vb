''' <summary>
''' Runs FclsMain only when mdlMain.Main accepts the command-line arguments.
''' </summary>
Module mdlStart
    Sub Main()
        If mdlMain.Main(Environment.GetCommandLineArgs()) Then Application.Run(FclsMain)
    End Sub
End Module
