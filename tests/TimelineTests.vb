''' <summary>
''' Tests of the calendar window. The first test edits a cultivation of a perennial variety: its
''' status must be kept, harvests are allowed with no earlier sowing, and a new spacing must be
''' saved. The second test saves a template calendar opened from the catalogue, and no box may open.
''' The third test edits a cultivation in a grid cell of a second bed, and its quantity is recounted
''' from the cell size.
''' </summary>
Public Class TimelineTests
    Inherits FormTest

    <Fact>
    Public Sub EditingACultivationFollowsItsOwnSpeciesAndKeepsItsStatus()
        Dim newBed = CreateGardenWithBed()
        ' A perennial bean variety whose ID is that of the annual carrot species
        executeQuery("perennial", "UPDATE tblPlantsTypes SET fRecurrenceID=3 WHERE fPlantTypeID=4;")
        executeQuery("variety", "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES(2, 4, 1, False, 40, 10, 'Haricot vert');")
        newBed.AddCultivation(1, 5, 10)
        ' The bean cultivation's ID is the one the board row and the checks look up.
        Dim bean As Integer = newBed.AddCultivation(2, 4, 10)
        ' Status 2 is set directly, and editing must keep it.
        executeQuery("status", "UPDATE tblCultivations SET fCultivationStatusID=2 WHERE fCultivationID=" & bean & ";")

        Using board As New frmBoard
            board.Show()
            ' Sub-item 31 holds the cultivation ID, which picks out the bean's row.
            board.lvCultivations.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(31).Text = bean.ToString).Selected = True
            board.butEditPlant.PerformClick()
            Dim timeline = Application.OpenForms.OfType(Of frmTimeline).Single()
            Assert.Equal(2, timeline.cbStatus.SelectedValue)

            ' A perennial may be harvested in a fortnight with no sowing before it
            Raise(timeline.lblSelHarvest, "Click", EventArgs.Empty)
            Raise(timeline.lblJan1, "Click", EventArgs.Empty)
            Assert.Contains("H", timeline.lblJan1.Tag.ToString)
            ' and may have a calendar of harvests only
            Raise(timeline.lblSelBlank, "Click", EventArgs.Empty)
            Raise(timeline.lblMay1, "Click", EventArgs.Empty)
            Raise(timeline.lblMay2, "Click", EventArgs.Empty)

            timeline.txtSpaceBetweenPlants.Text = "15"
            timeline.butSaveTimeline.PerformClick()
            ' After saving, the board's selection is still the bean.
            Assert.Equal(bean.ToString, board.lvCultivations.SelectedItems.Cast(Of ListViewItem).Single().SubItems(31).Text)
        End Using
        Assert.Empty(Dialogs.Shown)
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", bean, "fCultivationStatusID"))
        Assert.Equal(15, getFieldValue("tblCultivations", "fCultivationID", bean, "fSpaceBetweenPlants"))
    End Sub

    <Fact>
    Public Sub ACalendarCopiedToABedIsNoTwinOfItsTemplate()
        Dim newBed = CreateGardenWithBed()
        newBed.AddCultivation(1, 5, 10)
        Using book As New frmPlantsBook
            book.Show()
            Dim variety = AllNodes(book.tvPlants.Nodes).Single(Function(n) n.Text = "Tomate Coeur de boeuf")
            ' Raise fires a left NodeMouseClick on the variety node, which fills lvTimeline with
            ' its calendars.
            Raise(book.tvPlants, "NodeMouseClick", New TreeNodeMouseClickEventArgs(variety, MouseButtons.Left, 1, 0, 0))
            book.lvTimeline.Items(0).Selected = True
            book.butTimelineEdit.PerformClick()
            ' Saved unchanged, and it must close with no message.
            Application.OpenForms.OfType(Of frmTimeline).Single().butSaveTimeline.PerformClick()
        End Using
        Assert.Empty(Dialogs.Shown)
        Assert.Empty(Application.OpenForms.OfType(Of frmTimeline))
    End Sub

    <Fact>
    Public Sub ACultivationOfAnotherBedIsRecountedOnItsOwnBed()
        CreateGardenWithBed()
        executeQuery("bed 2", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        ' Bed 2 is laid out as a grid of 2 rows by 2 columns, so each cell is half its 300 by 120
        ' size.
        executeQuery("grid", "INSERT INTO tblSeasonsBeds(fSeasonID, fBedID, fCultivationLayoutID, fPlannedOption, fRowsCount, fColumnsCount) VALUES(" & currentSeasonID & ", 2, 3, 0, 2, 2);")
        Dim otherBed As New Bed(2)
        otherBed.SetLayout(currentSeasonID)
        Dim cultivationID As Integer = otherBed.AddCultivation(1, 5, 0, 1)
        ' The spacing and the quantity of 10 set here must be replaced by the recount when the
        ' calendar is saved.
        executeQuery("spacing", "UPDATE tblCultivations SET fSpaceBetweenRows=30, fSpaceBetweenPlants=30, fQuantity=10 WHERE fCultivationID=" & cultivationID & ";")

        Using board As New frmBoard
            board.Show()
            ' Show all lists cultivations of every bed, so the one on bed 2 can be selected.
            board.mnuLVCult_ShowAll.PerformClick()
            board.lvCultivations.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(31).Text = cultivationID.ToString).Selected = True
            board.butEditPlant.PerformClick()
            Dim timeline = Application.OpenForms.OfType(Of frmTimeline).Single()
            timeline.txtSpaceBetweenRows.Text = "50"
            timeline.txtSpaceBetweenPlants.Text = "50"
            timeline.butSaveTimeline.PerformClick()
        End Using
        ' A cell of 1.50 m by 0.60 m holds 3 plants 50 cm apart
        Assert.Equal(3, getFieldValue("tblCultivations", "fCultivationID", cultivationID, "fQuantity"))
    End Sub

End Class
