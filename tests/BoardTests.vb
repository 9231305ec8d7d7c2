Public Class BoardTests
    Inherits FormTest

    Private Shared Function Rows(board As frmBoard) As List(Of ListViewItem)
        Return board.lvCultivations.Items.Cast(Of ListViewItem).ToList()
    End Function

    <Fact>
    Public Sub WholeGardenListShowsEveryBedWithoutABedSelected()
        Dim newBed = CreateGardenWithBed()
        newBed.AddCultivation(1, 5, 10)
        newBed.AddCultivation(1, 5, 20)
        newBed.AddCultivation(1, 5, 30)
        executeQuery("empty bed", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        ' An area without beds, listed first
        executeQuery("area", "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth) VALUES(2, 1, 1, 'Allée', 100, 100);")
        selectedBed = Nothing

        Using board As New frmBoard
            board.Show()
            Assert.Equal("Allée", board.cbAreas.Text)
            ' The first click ticks the menu, the second lists
            board.mnuLVCult_ShowAll.PerformClick()
            board.mnuLVCult_ShowAll.PerformClick()
            Assert.Equal(4, Rows(board).Count)

            ' A partial refresh of a bed replaces its rows
            board.refreshCultivationsListview(Nothing, New List(Of Integer) From {1})
            Assert.Equal(4, Rows(board).Count)

            ' Associations with the carrot: good for the tomatoes, none for the empty bed
            board.cbShowAssociation.SelectedIndex = 3
            board.cbAssociationPlantTypeID.SelectedValue = 2
            Assert.Equal({Color.Green, Color.Green, Color.Green}, Rows(board).Where(Function(r) r.SubItems.Count > 34).Select(Function(r) r.ForeColor).ToArray())
        End Using
        Assert.Empty(Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub DroppingACultivationOnARowPutsItAtThatLocation()
        CreateGardenWithBed()
        executeQuery("grid", "UPDATE tblSeasonsBeds SET fCultivationLayoutID=3, fRowsCount=1, fColumnsCount=2;")
        Dim newBed As New Bed(BedID)
        newBed.SetLayout(currentSeasonID)
        Dim first As Integer = newBed.AddCultivation(1, 5, 0, 1)
        Dim second As Integer = newBed.AddCultivation(1, 5, 0, 2)

        Using board As New frmBoard
            board.Show()
            Application.DoEvents()
            Dim source = Rows(board).Single(Function(r) r.SubItems(31).Text = first.ToString)
            Dim target = Rows(board).Single(Function(r) r.SubItems(31).Text = second.ToString)
            source.Selected = True
            Dim onTarget = board.lvCultivations.PointToScreen(New Point(target.Bounds.X + 4, target.Bounds.Y + target.Bounds.Height \ 2))
            Raise(board.lvCultivations, "DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "cultivation_from_lvCultivations"), 0, onTarget.X, onTarget.Y, DragDropEffects.All, DragDropEffects.Move))
        End Using
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", first, "fLocationNumber"))
    End Sub

    <Fact>
    Public Sub DeletedGardensStayHiddenWhenGardensAreAddedOrRenamed()
        CreateGardenWithBed()
        executeQuery("garden", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(2, 'Verger');")
        Using board As New frmBoard
            board.Show()
            Dialogs.Answer(DialogResult.Yes)
            board.butDeleteGarden.PerformClick()
            Dialogs.Answer("Jardin 3")
            board.butAddGarden.PerformClick()
            Assert.Equal({"Jardin 3", "Verger"}, board.cbGarden.ComboBox.Items.Cast(Of DataRowView).Select(Function(r) r("fLabel")).ToArray())
            Dialogs.Answer("Jardin trois")
            board.butRenameGarden.PerformClick()
            Assert.Equal({"Jardin trois", "Verger"}, board.cbGarden.ComboBox.Items.Cast(Of DataRowView).Select(Function(r) r("fLabel")).ToArray())
        End Using
        Assert.True(getFieldValue("tblGardens", "fGardenID", 1, "fArchived"))
        Assert.Equal(Today, CDate(getFieldValue("tblGardens", "fGardenID", 1, "fArchivedDate")).Date)
    End Sub

    <Fact>
    Public Sub ABedShownForTheFirstTimeInTheSeasonStartsBlank()
        CreateGardenWithBed()
        executeQuery("group", "INSERT INTO tblGroups(fLabel) VALUES('Fruits');")
        executeQuery("bed 1", "UPDATE tblSeasonsBeds SET fNote='Fumier', fPlannedOption=2, fPlannedGroupID=1;")
        executeQuery("bed 2", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        Using board As New frmBoard
            board.Show()
            Assert.Equal("Fumier", board.txtSeasonBedNote.Text)
            Assert.True(board.rbGroupPlanned.Checked)

            board.cbBeds.ComboBox.SelectedValue = 2
            Assert.Equal("", board.txtSeasonBedNote.Text)
            Assert.True(board.rbNoPlanification.Checked)
            Assert.Equal(-1, board.cbGroupPlanned.SelectedIndex)
        End Using
        Assert.Equal(1, getRowsCount("tblSeasonsBeds", "fBedID=2 AND fPlannedOption=0"))
    End Sub

    <Fact>
    Public Sub SupplierFileAddsALabelledSupplier()
        CreateGardenWithBed()
        Using board As New frmBoard
            board.Show()
            board.mnuSuppliersFile.PerformClick()
            Dim file = Application.OpenForms.OfType(Of frmEditTable).Single()
            Assert.Equal("Nom du fournisseur :", file.lblLabel.Text)

            file.butAdd.PerformClick()
            file.txtLabel.Text = "Semences bio"
            file.Controls("txtfWebSite").Text = "https://semences.example"
            file.butUpdate.PerformClick()
        End Using
        Assert.Empty(Dialogs.Shown)
        Assert.Equal("https://semences.example", getValueFromQuery("SELECT fWebSite FROM tblSuppliers WHERE fLabel=?;", "fWebSite", New List(Of Object) From {"semences BIO"}))
    End Sub

    <Fact>
    Public Sub ExportReplacesAnExistingFile()
        CreateGardenWithBed()
        Dim target = dbPath & "export.mdb"
        IO.File.WriteAllText(target, "older export")
        Using board As New frmBoard
            board.Show()
            board.sfdExportDB.FileName = target
            ' Save, then yes to replacing the file
            Dialogs.Answer(CType(Sub(box) box.Controls.OfType(Of Button).Single(Function(b) b.Text = "Save").PerformClick(), Action(Of Form)), DialogResult.Yes)
            board.mnuDBExport.PerformClick()
        End Using
        Assert.Equal(IO.File.ReadAllBytes(dbPath & dbName), IO.File.ReadAllBytes(target))
    End Sub

    <Fact>
    Public Sub ImportReplacesTheGardensAndKeepsABackup()
        CreateGardenWithBed()
        Dim saved = dbPath & "saved.mdb"
        IO.File.Copy(dbPath & dbName, saved)
        executeQuery("rename", "UPDATE tblGardens SET fLabel='Renommé' WHERE fGardenID=1;")
        Using board As New frmBoard
            board.Show()
            board.ofdImportDB.FileName = saved
            Dialogs.Answer(CType(Sub(box) box.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open").PerformClick(), Action(Of Form)), DialogResult.Yes)
            board.mnuDBImport.PerformClick()
            Assert.Equal("Potager", board.cbGarden.Text)
        End Using
        Assert.Equal("Potager", getFieldValue("tblGardens", "fGardenID", 1, "fLabel"))
        localDBConnectionString = getCnxString(IO.Directory.GetFiles(dbPath, "backup_*").Single())
        Assert.Equal("Renommé", getFieldValue("tblGardens", "fGardenID", 1, "fLabel"))
    End Sub

End Class
