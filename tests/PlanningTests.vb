''' <summary>
''' Tests of the planning window on a fresh garden from CreateGardenWithBed, whose area and bed both
''' have ID 1. The first test checks that opening planning from the board carries the area and bed
''' into planning and then into a new task window. The second checks that another season's
''' fortnights are not drawn as past. The third checks that scheduling a to-do item moves it to the
''' scheduled list under today's day and updates the cultivation's row. Message boxes are answered
''' through the inherited Dialogs, and an empty Dialogs.Shown proves that none opened.
''' </summary>
Public Class PlanningTests
    Inherits FormTest

    <Fact>
    Public Sub PlanningOfABedOpensOnItAndPassesItToANewTask()
        CreateGardenWithBed()
        Using board As New frmBoard
            board.Show()
            board.butBedPlanning.PerformClick()
            ' Single fails if the button opened no planning window or more than one.
            Dim planning = Application.OpenForms.OfType(Of frmPlanning).Single()
            ' Planning's area and bed boxes are toolstrip combos, so their value is read through
            ' ComboBox, unlike the task window's.
            Assert.Equal(AreaID, planning.cbArea.ComboBox.SelectedValue)
            Assert.Equal(BedID, planning.cbBed.ComboBox.SelectedValue)

            planning.butTodoTaskAdd.PerformClick()
            Dim task = Application.OpenForms.OfType(Of frmTask).Single()
            Assert.Equal(AreaID, task.cbArea.SelectedValue)
            Assert.Equal(BedID, task.cbBed.SelectedValue)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherSeasonsFortnightsAreNotMarkedAsPast()
        Dim newBed = CreateGardenWithBed()
        ' The current season is kept here so it can be put back once last season's rows are in.
        Dim thisSeason = currentSeasonID
        executeQuery("last season", "INSERT INTO tblSeasons(fYear, fLabel) VALUES(" & Now.Year - 1 & ", '" & Now.Year - 1 & "');")
        ' Switching currentSeasonID makes the seasons-beds row and the cultivation added next
        ' belong to last season.
        currentSeasonID = CInt(getFieldValue("tblSeasons", "fYear", Now.Year - 1, "fSeasonID"))
        executeQuery("season bed", "INSERT INTO tblSeasonsBeds(fSeasonID, fBedID, fCultivationLayoutID, fPlannedOption) VALUES(" & currentSeasonID & ", 1, 5, 0);")
        newBed.AddCultivation(1, 5, 10)
        Dim lastSeason = currentSeasonID
        ' Restored so the window opens on this year and only the season combo moves it to last
        ' season.
        currentSeasonID = thisSeason

        Using planning As New frmPlanning
            planning.Show()
            planning.cbSeason.ComboBox.SelectedValue = lastSeason
            ' Picking the season is enough to list its tasks
            Assert.Equal(2, planning.lvTodo.Items.Count)
            planning.butRefresh.PerformClick()
            Dim sowing = planning.lvTodo.Items.Cast(Of ListViewItem).First()
            ' Fortnights 5 and 6 (March) of the indoor sowing: grey, as every other season's
            For fortnight = 5 To Math.Min(6, getCurrentFortnightNumber() - 1)
                ' Fortnight n sits at sub-item n + 2, so fortnight 5 is sub-item 7.
                Assert.Equal(Color.Gainsboro, sowing.SubItems(fortnight + 2).BackColor)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SchedulingASowingPutsItOnTodaysDay()
        Dim newBed = CreateGardenWithBed()
        Dim cultivationID As Integer = newBed.AddCultivation(1, 5, 10)
        Using planning As New frmPlanning
            planning.Show()
            Assert.Equal(2, planning.lvTodo.Items.Count)
            planning.TabControl1.SelectedTab = planning.TabPage2
            planning.lvTodo.Items(0).Selected = True
            planning.butSchedule.PerformClick()

            ' Of the two to-do items, the scheduled one leaves the list.
            Assert.Equal(1, planning.lvTodo.Items.Count)
            Dim scheduled = planning.lvScheduled.Items.Cast(Of ListViewItem).Single()
            ' The item's group carries its day as a date in its Tag, and only the date part is
            ' compared.
            Assert.Equal(Today, CDate(scheduled.Group.Tag).Date)
        End Using
        Assert.Empty(Dialogs.Shown)
        ' Scheduling is also written to the cultivation's row, as status 2 and a sowing date of
        ' today.
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", cultivationID, "fCultivationStatusID"))
        Assert.Equal(Today, CDate(getFieldValue("tblCultivations", "fCultivationID", cultivationID, "fSowingDate")).Date)
    End Sub

End Class
