''' <summary>The garden database through the program's own helpers, on a new copy of the empty one.</summary>
Public Class DatabaseTests

    ''' <summary>
    ''' These are the seed variety and its timeline, which every test here passes to AddCultivation.
    ''' </summary>
    Private Const VarietyID As Integer = 1, VarietyTimelineID As Integer = 5

    <Fact>
    Public Sub CultivationComesBackThroughTheToDoListOfItsSeason()
        Dim newBed = CreateGardenWithBed()
        ' The 10 is passed as the third argument, and the call returns the new cultivation's ID.
        Dim cultivationID As Integer = newBed.AddCultivation(VarietyID, VarietyTimelineID, 10)

        ' reqPlanningMerged binds the one season value to each of its branches
        Dim toDo = createDataSet("SELECT * FROM reqPlanningMerged;", New List(Of Object) From {currentSeasonID}).Tables(0)
        ' All three rows carry the single cultivation's ID, one row from each branch of the merged
        ' query.
        Assert.Equal(3, toDo.Rows.Count)
        Assert.All(toDo.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(cultivationID, r("fID")))
        Assert.Equal(18, getValueFromQuery("SELECT MAX(fMaxFN) AS fMax FROM reqPlanningMerged WHERE fID=" & cultivationID & ";", "fMax", New List(Of Object) From {currentSeasonID}))
        ' A season with no cultivations yields no rows, which shows the parameter really filters
        ' every branch.
        Assert.Equal(0, createDataSet("SELECT * FROM reqPlanningMerged;", New List(Of Object) From {currentSeasonID + 1}).Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub TimelineIsCopiedWhileItsPeriodsAreRead()
        CreateGardenWithBed()
        ' DuplicateTimeline returns the copy's ID, and the copy must hold all 8 periods and not be
        ' marked as a template.
        Dim copyID As Integer = DuplicateTimeline(VarietyTimelineID)
        Assert.Equal(8, getRowsCount("tblTimelinesPeriods", "fTimelineID=" & copyID))
        Assert.False(getFieldValue("tblTimelines", "fTimelineID", copyID, "fTemplate"))
    End Sub

    <Fact>
    Public Sub DateWrittenInTheCultureComesBackAsADate()
        Dim newBed = CreateGardenWithBed()
        Dim cultivationID As Integer = newBed.AddCultivation(VarietyID, VarietyTimelineID, 10)
        ' The date carries a time of day, so the round trip also checks that the hours, minutes
        ' and seconds survive.
        Dim sowingDate As Date = New Date(Now.Year, 3, 5, 14, 2, 11)
        executeQuery("sowing", "UPDATE tblCultivations SET fCultivationStatusID=2, fSowingDate='" & CStr(sowingDate) & "' WHERE fCultivationID=" & cultivationID & ";")

        Assert.Equal(sowingDate, getFieldValue("tblCultivations", "fCultivationID", cultivationID, "fSowingDate"))
        Dim schedule = createDataSet("SELECT * FROM reqScheduleMerged;", New List(Of Object) From {currentSeasonID}).Tables(0)
        ' The sowing comes first in the schedule, with the label #SOWING and the exact stored
        ' date.
        Assert.Equal("#SOWING", schedule.Rows(0)("fTaskLabel"))
        Assert.Equal(sowingDate, schedule.Rows(0)("fDate"))
    End Sub

    <Fact>
    Public Sub InitDBKeepsTheReferenceRowsAndABackupOfTheLastChange()
        CreateGardenWithBed()
        executeQuery("list", "INSERT INTO tblLists(fListID, fLabel) VALUES(3, 'Essais');")
        ' After initDB, gardens and plants are empty, the two reference lists and four timelines
        ' are back, and task type 1 is kept.
        initDB()

        Assert.Equal(0, getRowsCount("tblGardens"))
        Assert.Equal(0, getRowsCount("tblPlants"))
        Assert.Equal(2, getRowsCount("tblLists"))
        Assert.Equal(4, getRowsCount("tblTimelines"))
        Assert.Equal(1, getRowsCount("tblTasksTypes", "fTaskTypeID=1"))

        ' Single fails unless exactly one backup file matches the pattern.
        Dim backup = IO.Directory.GetFiles(dbPath, "backup_*_MyGardens.mdb").Single()
        ' Connecting to the backup shows that it was taken after list 3 was added.
        localDBConnectionString = getCnxString(backup)
        Assert.Equal("Essais", getFieldValue("tblLists", "fListID", 3, "fLabel"))
    End Sub

End Class
