''' <summary>
''' Start-up tests: the splash screen on an empty folder creates the database and opens the wizard
''' with no board, and the board on a test garden uses the shared plant-type icon list. The class
''' has no FormTest base, so it closes its forms itself.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRunCreatesTheDatabaseAndOpensTheWizard()
        ' A new GUID folder guarantees that no database exists there yet.
        dbPath = IO.Path.Combine(IO.Path.GetTempPath(), "sow-tests", Guid.NewGuid().ToString("N")) & "/"
        ilPlantsTypes.Images.Clear()
        Using splash As New frmSplashScreen
            splash.Show()
            ' DoEvents runs queued messages before the splash is disposed.
            Application.DoEvents()
        End Using

        Assert.True(IO.File.Exists(dbPath & dbName))
        Dim wizard = Application.OpenForms.OfType(Of frmStartUpWizard).Single()
        Assert.Equal("Tempéré", wizard.cbClimate.Text)
        wizard.Close()
        Assert.Empty(Application.OpenForms.OfType(Of frmBoard))
    End Sub

    <Fact>
    Public Sub BoardOpensOnTheNewDatabaseWithThePlantTypeIcons()
        CreateGardenWithBed()
        Using board As New frmBoard
            board.Show()
            Assert.Equal("Potager", board.cbGarden.Text)
            Assert.Same(ilPlantsTypes, board.lvCultivations.SmallImageList)
            Assert.True(ilPlantsTypes.Images.ContainsKey("4"))
            Assert.True(ilPlantsTypes.Images.ContainsKey("favorite"))
        End Using
    End Sub

End Class
