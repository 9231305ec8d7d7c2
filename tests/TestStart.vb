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

''' <summary>A garden with one area and one bed (layout 5, whole bed) in a season of the current year.</summary>
Module TestGarden

    Public Const GardenID As Integer = 1, AreaID As Integer = 1, BedID As Integer = 1

    Public Function CreateGardenWithBed() As Bed
        StartOnNewDatabase()
        executeQuery("garden", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(1, 'Potager');")
        executeQuery("area", "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth) VALUES(1, 1, 1, 'Zone A', 600, 200);")
        executeQuery("bed", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P1', 1, 300, 120, 0, 0);")
        executeQuery("season", "INSERT INTO tblSeasons(fYear, fLabel) VALUES(" & Now.Year & ", '" & Now.Year & "');")
        currentGardenID = GardenID
        currentSeasonID = CInt(getFieldValue("tblSeasons", "fYear", Now.Year, "fSeasonID"))
        executeQuery("season bed", "INSERT INTO tblSeasonsBeds(fSeasonID, fBedID, fCultivationLayoutID, fPlannedOption) VALUES(" & currentSeasonID & ", 1, 5, 0);")
        Dim newBed As New Bed(BedID)
        newBed.SetLayout(currentSeasonID)
        Return newBed
    End Function

End Module
