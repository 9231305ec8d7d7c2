''' <summary>
''' Drives the board form the way a user would and checks its controls or the tables afterwards.
''' Data comes from executeQuery and the fixture helpers, and each board is shown inside Using so it
''' is disposed after the checks. Input arrives through PerformClick, raised events and answers
''' queued with Dialogs.Answer before the action that needs them. Tests that end with Dialogs.Shown
''' empty require that no message appeared along the way.
''' </summary>
Public Class BoardTests
    Inherits FormTest

    ''' <summary>
    ''' Reads the items again on every call, so each assertion sees the list as it is after the
    ''' latest refresh.
    ''' </summary>
    Private Shared Function Rows(board As frmBoard) As List(Of ListViewItem)
        Return board.lvCultivations.Items.Cast(Of ListViewItem).ToList()
    End Function

    <Fact>
    Public Sub WholeGardenListShowsEveryBedWithoutABedSelected()
        Dim newBed = CreateGardenWithBed()
        newBed.AddCultivation(1, 5, 10)
        newBed.AddCultivation(1, 5, 20)
        newBed.AddCultivation(1, 5, 30)
        ' Adds bed 2 with no cultivations, which gives one extra list row.
        executeQuery("empty bed", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        ' An area without beds, listed first
        executeQuery("area", "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth) VALUES(2, 1, 1, 'Allée', 100, 100);")
        ' With no bed selected, showing all must list the three cultivations plus one row for the
        ' empty bed, 4 in all.
        selectedBed = Nothing

        Using board As New frmBoard
            board.Show()
            ' The board opens on the area listed first, the bed-less one just added.
            Assert.Equal("Allée", board.cbAreas.Text)
            board.mnuLVCult_ShowAll.PerformClick()
            Assert.Equal(4, Rows(board).Count)

            ' A partial refresh of a bed replaces its rows
            board.refreshCultivationsListview(Nothing, New List(Of Integer) From {1})
            Assert.Equal(4, Rows(board).Count)

            ' Associations with the carrot: good for the tomatoes, none for the empty bed
            board.cbShowAssociation.SelectedIndex = 3
            board.cbAssociationPlantTypeID.SelectedValue = 2
            ' Rows with more than 34 subitems are the cultivation rows, and the empty bed's row
            ' has fewer. All three tomato rows must be green.
            Assert.Equal({Color.Green, Color.Green, Color.Green}, Rows(board).Where(Function(r) r.SubItems.Count > 34).Select(Function(r) r.ForeColor).ToArray())

            ' Still with no bed selected, a cultivation dragged onto the empty bed goes there
            Application.DoEvents()
            Dim moved = Rows(board).First(Function(r) r.SubItems.Count > 34)
            ' Single requires exactly one row without cultivation subitems, the empty bed's row.
            Dim target = Rows(board).Single(Function(r) r.SubItems.Count <= 34)
            moved.Selected = True
            ' Aims 4 pixels into the target row at half its height. The point is converted to
            ' screen coordinates because DragEventArgs carries screen positions.
            Dim onTarget = board.lvCultivations.PointToScreen(New Point(target.Bounds.X + 4, target.Bounds.Y + target.Bounds.Height \ 2))
            Raise(board.lvCultivations, "DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "cultivation_from_lvCultivations"), 0, onTarget.X, onTarget.Y, DragDropEffects.All, DragDropEffects.Move))
            ' The dropped cultivation now belongs to bed 2, even though no bed was selected.
            Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", CInt(moved.SubItems(31).Text), "fBedID"))
        End Using
        ' No message was shown at any point in the sequence.
        Assert.Empty(Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub DroppingACultivationOnARowPutsItAtThatLocation()
        ' The helper returns the two cultivation IDs. The first one is dragged onto the second
        ' one's row.
        Dim cultivations = CreateGridWithTwoCultivations()
        Dim first As Integer = cultivations(0), second As Integer = cultivations(1)

        Using board As New frmBoard
            board.Show()
            Application.DoEvents()
            Dim source = Rows(board).Single(Function(r) r.SubItems(31).Text = first.ToString)
            Dim target = Rows(board).Single(Function(r) r.SubItems(31).Text = second.ToString)
            source.Selected = True
            Dim onTarget = board.lvCultivations.PointToScreen(New Point(target.Bounds.X + 4, target.Bounds.Y + target.Bounds.Height \ 2))
            Raise(board.lvCultivations, "DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "cultivation_from_lvCultivations"), 0, onTarget.X, onTarget.Y, DragDropEffects.All, DragDropEffects.Move))
        End Using
        ' Dropped on the second's row, the first takes location 2.
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", first, "fLocationNumber"))
    End Sub

    <Fact>
    Public Sub DeletedGardensStayHiddenWhenGardensAreAddedOrRenamed()
        CreateGardenWithBed()
        executeQuery("garden", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(2, 'Verger');")
        Using board As New frmBoard
            board.Show()
            ' Yes confirms deleting the garden shown.
            Dialogs.Answer(DialogResult.Yes)
            board.butDeleteGarden.PerformClick()
            ' No garden is shown: the area editor does not open on the deleted one
            Dialogs.Answer(DialogResult.OK)
            board.butEditArea.PerformClick()
            ' OK dismisses the message, and no design form is left open.
            Assert.Empty(Application.OpenForms.OfType(Of frmAreaDesign))
            Dialogs.Answer("Jardin 3")
            ' The answered text becomes the new garden's label.
            board.butAddGarden.PerformClick()
            ' Its species can be planned
            Assert.Equal(4, board.lvBedsPlantsTypesPlanned.Items.Count)
            ' Lists the new garden and Verger, in that order, without garden 1.
            Assert.Equal({"Jardin 3", "Verger"}, board.cbGarden.ComboBox.Items.Cast(Of DataRowView).Select(Function(r) r("fLabel")).ToArray())
            Dialogs.Answer("Jardin trois")
            board.butRenameGarden.PerformClick()
            ' The rename changes the label in the list while garden 1 stays hidden.
            Assert.Equal({"Jardin trois", "Verger"}, board.cbGarden.ComboBox.Items.Cast(Of DataRowView).Select(Function(r) r("fLabel")).ToArray())
        End Using
        ' Garden 1 is archived, not removed: fArchived is set and fArchivedDate falls on today.
        Assert.True(getFieldValue("tblGardens", "fGardenID", 1, "fArchived"))
        Assert.Equal(Today, CDate(getFieldValue("tblGardens", "fGardenID", 1, "fArchivedDate")).Date)
    End Sub

    <Fact>
    Public Sub ABedShownForTheFirstTimeInTheSeasonStartsBlank()
        CreateGardenWithBed()
        executeQuery("group", "INSERT INTO tblGroups(fLabel) VALUES('Fruits');")
        ' Gives bed 1 a note and planned option 2 with group 1 for the current season.
        executeQuery("bed 1", "UPDATE tblSeasonsBeds SET fNote='Fumier', fPlannedOption=2, fPlannedGroupID=1;")
        ' Adds bed 2, which has no season row yet.
        executeQuery("bed 2", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        Using board As New frmBoard
            board.Show()
            Assert.Equal("Fumier", board.txtSeasonBedNote.Text)
            Assert.True(board.rbGroupPlanned.Checked)

            board.cbBeds.ComboBox.SelectedValue = 2
            ' Bed 2 must show an empty note, no planning and no group, not bed 1's values.
            Assert.Equal("", board.txtSeasonBedNote.Text)
            Assert.True(board.rbNoPlanification.Checked)
            Assert.Equal(-1, board.cbGroupPlanned.SelectedIndex)
        End Using
        ' Showing bed 2 created one season row for it, with option 0.
        Assert.Equal(1, getRowsCount("tblSeasonsBeds", "fBedID=2 AND fPlannedOption=0"))
    End Sub

    <Fact>
    Public Sub SupplierFileAddsALabelledSupplier()
        CreateGardenWithBed()
        Using board As New frmBoard
            board.Show()
            board.mnuSuppliersFile.PerformClick()
            Dim file = Application.OpenForms.OfType(Of frmEditTable).Single()
            ' The shared table editor opens labelled for suppliers.
            Assert.Equal("Nom du fournisseur :", file.lblLabel.Text)

            file.butAdd.PerformClick()
            file.txtLabel.Text = "Semences bio"
            file.Controls("txtfWebSite").Text = "https://semences.example"
            file.butUpdate.PerformClick()
        End Using
        Assert.Empty(Dialogs.Shown)
        ' The lookup uses the label in a different case, so the match must ignore case to find the
        ' saved web site.
        Assert.Equal("https://semences.example", getValueFromQuery("SELECT fWebSite FROM tblSuppliers WHERE fLabel=?;", "fWebSite", New List(Of Object) From {"semences BIO"}))
    End Sub

    <Fact>
    Public Sub ExportReplacesAnExistingFile()
        CreateGardenWithBed()
        Dim target = dbPath & "export.mdb"
        ' Puts a file with other content at the target path first.
        IO.File.WriteAllText(target, "older export")
        Using board As New frmBoard
            board.Show()
            board.sfdExportDB.FileName = target
            ' Save, then yes to replacing the file
            Dialogs.Answer(CType(Sub(box) box.Controls.OfType(Of Button).Single(Function(b) b.Text = "Save").PerformClick(), Action(Of Form)), DialogResult.Yes)
            board.mnuDBExport.PerformClick()
        End Using
        ' The export is a byte-for-byte copy of the current database.
        Assert.Equal(IO.File.ReadAllBytes(dbPath & dbName), IO.File.ReadAllBytes(target))
    End Sub

    <Fact>
    Public Sub ImportReplacesTheGardensAndKeepsABackup()
        CreateGardenWithBed()
        Dim saved = dbPath & "saved.mdb"
        ' Copies the database before the rename, so importing the copy brings the old label back.
        IO.File.Copy(dbPath & dbName, saved)
        executeQuery("rename", "UPDATE tblGardens SET fLabel='Renommé' WHERE fGardenID=1;")
        Using board As New frmBoard
            board.Show()
            board.ofdImportDB.FileName = saved
            ' Clicks Open in the file dialog, then answers Yes to the import.
            Dialogs.Answer(CType(Sub(box) box.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open").PerformClick(), Action(Of Form)), DialogResult.Yes)
            board.mnuDBImport.PerformClick()
            Assert.Equal("Potager", board.cbGarden.Text)
        End Using
        ' After the import, garden 1 has its label from before the rename.
        Assert.Equal("Potager", getFieldValue("tblGardens", "fGardenID", 1, "fLabel"))
        ' Pointing the connection at the only backup_* file shows it holds the database as it was
        ' just before the import.
        localDBConnectionString = getCnxString(IO.Directory.GetFiles(dbPath, "backup_*").Single())
        Assert.Equal("Renommé", getFieldValue("tblGardens", "fGardenID", 1, "fLabel"))
    End Sub

    <Fact>
    Public Sub TheFirstSeasonIsTheOneTheBoardWorksOn()
        StartOnNewDatabase()
        executeQuery("garden", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(1, 'Potager');")
        executeQuery("area", "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth) VALUES(1, 1, 1, 'Zone A', 600, 200);")
        executeQuery("bed", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P1', 1, 300, 120, 0, 0);")
        currentGardenID = GardenID
        ' With the season set to -1, adding a season must make the one created for the current
        ' year current.
        currentSeasonID = -1
        Using board As New frmBoard
            board.Show()
            Dialogs.Answer(DialogResult.OK)
            board.butAddSeason.PerformClick()
            Assert.Equal(getFieldValue("tblSeasons", "fYear", Now.Year, "fSeasonID"), currentSeasonID)
        End Using
    End Sub

    <Fact>
    Public Sub ASavedLayoutIsUsedAtOnceAndASingleLineIsKept()
        Dim newBed = CreateGardenWithBed()
        Using board As New frmBoard
            board.Show()
            ' A grid needs whole numbers of rows and columns
            board.cbCultivationsLayouts.SelectedValue = 3
            board.txtLayoutRowsCount.Text = "1"
            board.txtLayoutColCount.Text = "2,5"
            board.butUpdateBedLayout.PerformClick()
            Assert.Equal({"Le nombre de lignes et de colonnes doit être un nombre entier"}, Dialogs.Shown.ToArray())
            Assert.Equal(5, getFieldValue("tblSeasonsBeds", "fBedID", BedID, "fCultivationLayoutID"))
            Dialogs.Shown.Clear()

            board.cbCultivationsLayouts.SelectedValue = 1
            board.butUpdateBedLayout.PerformClick()
            ' Choosing layout 1 and updating applies it to selectedBed at once.
            Assert.Equal(1, selectedBed.LayoutID)

            ' Taking a line from a cultivation that has only one changes nothing
            selectedBed.AddCultivation(1, 5, 1)
            board.refreshCultivationsListview()
            board.lvCultivations.Items(0).Selected = True
            board.butLVCult_removeLine.PerformClick()
            ' The only row stays after the line removal and no message appears.
            Assert.Single(board.lvCultivations.Items)
        End Using
        Assert.Empty(Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub APastedCultivationHighlightsNoOther()
        Dim cultivations = CreateGridWithTwoCultivations()
        ' The first cultivation has the bed's number
        Assert.Equal(BedID, cultivations(0))
        Dim second As Integer = cultivations(1)
        Using board As New frmBoard
            board.Show()
            ' With no row selected, the menu shows no other bed and adds to the bed shown
            board.mnuCultivationLV_showBed.PerformClick()
            board.mnuCultivationLV_addCultivation.PerformClick()
            Assert.Equal(BedID, Application.OpenForms.OfType(Of frmPlantsBook).Single().cbAddToBed.SelectedValue)

            Dim row = Rows(board).Single(Function(r) r.SubItems(31).Text = second.ToString)
            row.Selected = True
            board.mnuCultivationLV_Copy.PerformClick()
            ' Copies the second cultivation and pastes it superposed.
            board.mnuCultivationLV_Paste_Superpose.PerformClick()
            Dim drawing = CType(board.drawingZoneBed.BackgroundImage, Bitmap)
            Dim blue = Color.Blue.ToArgb()
            ' Scans every pixel of the bed drawing; none may be Color.Blue after the paste.
            Assert.DoesNotContain(blue, From x In Enumerable.Range(0, drawing.Width) From y In Enumerable.Range(0, drawing.Height) Select drawing.GetPixel(x, y).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ASowingInTheBedHistoryIsNotDeletedAsATask()
        Dim newBed = CreateGardenWithBed()
        Dim cultivationID As Integer = newBed.AddCultivation(1, 5, 10)
        ' Marks the cultivation with status 2 and a sowing date written from Now in the current
        ' culture.
        executeQuery("sown", "UPDATE tblCultivations SET fCultivationStatusID=2, fSowingDate='" & Now & "' WHERE fCultivationID=" & cultivationID & ";")
        ' A task with the same number
        executeQuery("task", "INSERT INTO tblTasks(fTaskID, fTaskTypeID, fSeasonID, fAreaID, fBedID, fDate, fStatus) VALUES(" & cultivationID & ", 2, " & currentSeasonID & ", 1, 1, '" & Now & "', 1);")
        Using board As New frmBoard
            board.Show()
            CType(board.TabPage2.Parent, TabControl).SelectedTab = board.TabPage2
            ' Picks the history row whose fourth column reads #SOWING.
            Dim sowing = board.lvBedTaskHistory.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(3).Text = "#SOWING")
            sowing.Selected = True
            ' Yes and then OK answer the two dialogs raised by the deletion.
            Dialogs.Answer(DialogResult.Yes, DialogResult.OK)
            board.butBedTaskDelete.PerformClick()
            Assert.Equal(2, board.lvBedTaskHistory.Items.Count)
        End Using
        ' The task that shares the cultivation's ID is kept, so tblTasks still has its one row.
        Assert.Equal(1, getRowsCount("tblTasks"))
    End Sub

    <Fact>
    Public Sub AssociationsInContactLeaveOutTheRestOfTheBed()
        CreateGardenWithBed()
        ' Puts the bed on layout 1.
        executeQuery("strips", "UPDATE tblSeasonsBeds SET fCultivationLayoutID=1;")
        ' Adds two varieties with types 2 and 4, both supplied by supplier 1 and out of stock.
        executeQuery("varieties", "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES(2, 2, 1, False, 25, 5, 'Carotte de Nantes'), (3, 4, 1, False, 40, 10, 'Haricot vert');")
        Dim newBed As New Bed(BedID)
        newBed.SetLayout(currentSeasonID)
        ' Tomato beside carrot (good), carrot beside bean; tomato and bean (bad) apart
        newBed.AddCultivation(1, 5, 1, 1)
        newBed.AddCultivation(2, 2, 1, 2)
        newBed.AddCultivation(3, 4, 1, 3)
        Using board As New frmBoard
            board.Show()
            ' Orders the colours by the number in the second column, so the tomato comes first and
            ' the bean last.
            Dim colours = Function() Rows(board).OrderBy(Function(r) CInt(r.SubItems(1).Text)).Select(Function(r) r.ForeColor).ToArray()
            board.cbShowAssociation.SelectedIndex = 2
            ' Mode 2 colours only neighbours: tomato and carrot are green, and the bean, whose
            ' only neighbour is the carrot, stays black.
            Assert.Equal({Color.Green, Color.Green, Color.Black}, colours())
            board.cbShowAssociation.SelectedIndex = 1
            ' Mode 1 spans the whole bed, so tomato and bean turn red while the carrot stays
            ' green.
            Assert.Equal({Color.Red, Color.Green, Color.Red}, colours())
            board.cbShowAssociation.SelectedIndex = 2
            ' Returning to mode 2 must restore the contact colours with no red left over from mode
            ' 1.
            Assert.Equal({Color.Green, Color.Green, Color.Black}, colours())
        End Using
    End Sub

End Class
