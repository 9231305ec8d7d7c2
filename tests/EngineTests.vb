''' <summary>Jobs that rest on what the database engine gives the program, as Access would.</summary>
Public Class EngineTests
    Inherits FormTest

    <Fact>
    Public Sub MovingACultivationUpSwapsItWithTheOneAbove()
        Dim cultivations = CreateGridWithTwoCultivations()
        Dim first As Integer = cultivations(0), second As Integer = cultivations(1)
        Using board As New frmBoard
            board.Show()
            ' Sub-item 31 holds the cultivation ID as text, which is used here to select the
            ' second cultivation.
            board.lvCultivations.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(31).Text = second.ToString).Selected = True
            board.butLVCult_moveUp.PerformClick()
        End Using
        ' The move up swaps the two location numbers: the second cultivation takes 1 and the first
        ' takes 2.
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", first, "fLocationNumber"))
        Assert.Equal(1, getFieldValue("tblCultivations", "fCultivationID", second, "fLocationNumber"))
    End Sub

    <Fact>
    Public Sub AListedVarietyDeletedInTheCatalogueLeavesTheCatalogueWorking()
        CreateGardenWithBed()
        executeQuery("variety", "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES(2, 2, 1, False, 25, 5, 'Carotte de Nantes');")
        ' The carrot is put in list 1, so deleting the variety must also take care of this list
        ' row.
        executeQuery("listed", "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) VALUES(1, 2, 2);")
        Using book As New frmPlantsBook
            book.Show()
            Dim variety = AllNodes(book.tvPlants.Nodes).Single(Function(n) n.Text = "Carotte de Nantes")
            Raise(book.tvPlants, "NodeMouseClick", New TreeNodeMouseClickEventArgs(variety, MouseButtons.Left, 1, 0, 0))
            ' The Yes answer is queued before the click, so it answers the delete confirmation.
            Dialogs.Answer(DialogResult.Yes)
            book.butDelete.PerformClick()
        End Using
        ' A fresh catalogue must still load its four plant types after the delete.
        Using book As New frmPlantsBook
            book.Show()
            Assert.Equal(4, book.cbPlantType.Items.Count)
        End Using
        ' This was the table's only row, so zero means the deleted variety's list entry went with
        ' it.
        Assert.Equal(0, getRowsCount("tblListsPlants"))
    End Sub

    <Fact>
    Public Sub ACalendarImportedAfterADeleteHasOnlyTheSpeciesPeriods()
        CreateGardenWithBed()
        Using book As New frmPlantsBook
            book.Show()
            Dim variety = AllNodes(book.tvPlants.Nodes).Single(Function(n) n.Text = "Tomate Coeur de boeuf")
            Raise(book.tvPlants, "NodeMouseClick", New TreeNodeMouseClickEventArgs(variety, MouseButtons.Left, 1, 0, 0))
            ' The variety's first timeline period is selected, and both confirmations are queued
            ' one at a time just before their buttons are pressed.
            book.lvTimeline.Items(0).Selected = True
            Dialogs.Answer(DialogResult.Yes)
            book.butTimelineDelete.PerformClick()
            Dialogs.Answer(DialogResult.Yes)
            book.butImportTimelineFromPlantType.PerformClick()
        End Using
        ' The timeline now attached to plant 1 is the imported one, and its period count must
        ' equal timeline 1's count, with nothing left over from before the delete.
        Dim imported = CInt(getFieldValue("tblTimelines", "fPlantID", 1, "fTimelineID"))
        Assert.Equal(getRowsCount("tblTimelinesPeriods", "fTimelineID=1"), getRowsCount("tblTimelinesPeriods", "fTimelineID=" & imported))
    End Sub

    <Fact>
    Public Sub ANewListAfterADeleteStartsEmpty()
        Dim newBed = CreateGardenWithBed()
        executeQuery("list", "INSERT INTO tblLists(fListID, fLabel) VALUES(3, 'Essais');")
        ' List 3 gets one variety, so a list reusing ID 3 would show that variety if the delete
        ' left it behind.
        executeQuery("listed", "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) VALUES(3, 1, 5);")
        Using board As New frmBoard
            board.Show()
            board.cbLists.ComboBox.SelectedValue = 3
            Assert.Single(board.lvListContent.Items)
            Dialogs.Answer(DialogResult.Yes)
            board.mnuList_Delete.PerformClick()
            Dialogs.Answer("Semis")
            board.mnuList_New.PerformClick()
            ' The new list "Semis" takes the freed ID 3, yet it must show no items.
            Assert.Equal(3, board.cbLists.ComboBox.SelectedValue)
            Assert.Empty(board.lvListContent.Items)
        End Using
    End Sub

    <Fact>
    Public Sub ADeletedCultivationTakesItsHarvestsWithIt()
        Dim newBed = CreateGardenWithBed()
        Dim cultivationID As Integer = newBed.AddCultivation(1, 5, 10)
        ' The harvest task points at the cultivation through fCultivationID, and the date is
        ' written as the text of Now.
        executeQuery("harvest", "INSERT INTO tblTasks(fTaskTypeID, fSeasonID, fAreaID, fBedID, fCultivationID, fHarvestQuantity, fWeight, fUnitID, fDate, fStatus) VALUES(1, " & currentSeasonID & ", 1, 1, " & cultivationID & ", 3, 3, 1, '" & Now & "', 1);")
        Using board As New frmBoard
            board.Show()
            board.lvCultivations.Items(0).Selected = True
            Dialogs.Answer(DialogResult.Yes)
            board.mnuCultivationLV_Delete.PerformClick()
            ' The next cultivation takes the freed number
            Assert.Equal(cultivationID, newBed.AddCultivation(1, 5, 10))
            ' The next cultivation reuses the deleted one's ID, so any harvest left behind would
            ' show against it. An empty harvest list shows the harvest was deleted along with its
            ' cultivation.
            board.refreshHarvestListview()
            Assert.Empty(board.lvHarvest.Items)
        End Using
    End Sub

    <Fact>
    Public Sub AScheduledTaskSentBackIsListedAtTheFortnightOfItsDate()
        CreateGardenWithBed()
        Dim taskDate As New Date(Now.Year, 3, 20)
        ' A task dated 20 March is inserted with status 1 and type 2, and it shows up in the
        ' scheduled list.
        executeQuery("task", "INSERT INTO tblTasks(fTaskTypeID, fSeasonID, fAreaID, fNote, fDate, fStatus) VALUES(2, " & currentSeasonID & ", 1, 'Arroser', '" & taskDate & "', 1);")
        Using planning As New frmPlanning
            planning.Show()
            planning.lvScheduled.Items.Cast(Of ListViewItem).Single().Selected = True
            planning.mnuBackToToDo.PerformClick()
            Assert.Empty(planning.lvScheduled.Items)
            Dim task = planning.lvTodo.Items.Cast(Of ListViewItem).Single()
            ' The to-do row is labelled "Arrosage", not with the task's note "Arroser".
            Assert.Equal("Arrosage", task.Text)
        End Using
        ' 6 is the fortnight the task is listed at: 20 March falls in the second fortnight of the
        ' third month, with two fortnights per month.
        Assert.Equal(6, getValueFromQuery("SELECT fMinFN FROM reqPlanningMerged;", "fMinFN", New List(Of Object) From {currentSeasonID}))
    End Sub

    <Fact>
    Public Sub APlantClassAddedByTheUserGoesWithTheReset()
        CreateGardenWithBed()
        Using board As New frmBoard
            board.Show()
            ' The plant classes menu opens the table editor; a row is added, labelled and then
            ' stored by Update.
            board.mnuPlantsClasses.PerformClick()
            Dim file = Application.OpenForms.OfType(Of frmEditTable).Single()
            file.butAdd.PerformClick()
            file.txtLabel.Text = "Petits fruits"
            file.butUpdate.PerformClick()
        End Using
        Assert.Equal(1, getRowsCount("tblPlantsClasses", "fLabel_fr='Petits fruits'"))
        initDB()
        Assert.Equal(0, getRowsCount("tblPlantsClasses", "fLabel_fr='Petits fruits'"))
        ' The reset removes the user's class and leaves the 9 reference classes.
        Assert.Equal(9, getRowsCount("tblPlantsClasses"))
    End Sub

End Class
