''' <summary>
''' Tests start as the program does: a new database copied from the empty one by the splash
''' screen's start-up steps, in a folder of their own.
''' </summary>
Module TestStart

    Public Sub StartOnNewDatabase()
        dbPath = IO.Path.Combine(IO.Path.GetTempPath(), "sow-tests", Guid.NewGuid().ToString("N")) & "/"
        ilPlantsTypes.Images.Clear()
        frmSplashScreen.startUp()
    End Sub

End Module
