''' <summary>
''' Exercises the plants catalogue window, opened alone or from the board's menu, on a garden made
''' by CreateGardenWithBed, and then checks what the window shows and what it wrote to the database.
''' Controls are set directly and buttons are pressed with PerformClick. Events that need a real
''' window system, such as Activated or a node click, are fired through Raise. Dialogs.Shown gathers
''' every message the program showed, so an empty collection means no message box came up.
''' </summary>
Public Class CatalogueTests
    Inherits FormTest

    <Fact>
    Public Sub CatalogueListsTheSpeciesAndSavesANewVariety()
        CreateGardenWithBed()
        Using book As New frmPlantsBook
            book.Show()
            ' The variety sits below its species and class, so the search has to walk every level
            ' of the tree and not only its roots.
            Assert.Contains("Tomate Coeur de boeuf", AllNodes(book.tvPlants.Nodes).Select(Function(n) n.Text))
            Assert.Equal(4, book.cbPlantType.Items.Count)

            ' New plant is pressed first so that the fields filled next describe a new row instead
            ' of editing the selected one.
            book.butNewPlant.PerformClick()
            book.cbPlantType.SelectedValue = 2
            book.txtLabel.Text = "Carotte de Nantes"
            book.txtSpaceBetweenRows.Text = "25"
            book.txtSpaceBetweenPlants.Text = "5"
            book.butSave.PerformClick()
        End Using
        Assert.Empty(Dialogs.Shown)
        ' The seed variety holds fPlantID 1, so the saved carrot is read back from row 2, along
        ' with the plant type 2 picked in the combo.
        Assert.Equal("Carotte de Nantes", getFieldValue("tblPlants", "fPlantID", 2, "fLabel_fr"))
        Assert.Equal(2, getFieldValue("tblPlants", "fPlantID", 2, "fPlantTypeID"))
    End Sub

    <Fact>
    Public Sub GroupingBySupplierPutsEachVarietyUnderItsSupplier()
        CreateGardenWithBed()
        executeQuery("variety", "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES(2, 1, 2, False, 80, 50, 'Tomate Cerise');")
        Using book As New frmPlantsBook
            book.Show()
            ' Both menu options are set before See all, which rebuilds the tree with them in
            ' force.
            book.mnuTreeViewSortBySupplier.Checked = True
            ' Species without a variety are listed too
            book.mnuShowNotArchivedOnly.Checked = False
            book.butSeeAll.PerformClick()

            Dim supplier = AllNodes(book.tvPlants.Nodes).Single(Function(n) n.Text = "Graines du potager")
            ' Tomate Cerise was inserted with fSupplierID 2, so it lands under this supplier with
            ' its class and species above it. Comparing whole arrays checks both the order and
            ' that nothing else is there.
            Assert.Equal({"Légumes-fruits", "Tomate", "Tomate Cerise"}, AllNodes(supplier.Nodes).Select(Function(n) n.Text).ToArray())
            Assert.Contains("Laitue", AllNodes(book.tvPlants.Nodes).Select(Function(n) n.Text))
        End Using
        Assert.Empty(Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub CatalogueOffersTheBoardsBedAndKeepsItsViewOptions()
        CreateGardenWithBed()
        executeQuery("bed 2", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        selectedArea = New Area(AreaID)
        selectedBed = New Bed(2)
        ' There is no Using block because Close on a window opened with Show also disposes it, and
        ' closing is what stores the menu's checked state in the settings.
        Dim book As New frmPlantsBook
        book.Show()
        ' The window comes to the front (no window manager here to do it)
        Raise(book, "Activated", EventArgs.Empty)
        Assert.Equal(2, book.cbAddToBed.SelectedValue)

        book.mnuTreeViewSortBySupplier.Checked = True
        book.Close()
        Assert.True(Global.Sow.My.Settings.frmPlantsBook_mnuTreeViewSortBySupplier_Checked)
        ' Reload replaces the settings held in memory with the stored ones.
        Global.Sow.My.Settings.Reload()
    End Sub

    <Fact>
    Public Sub AVarietyGoesFromTheCatalogueToABedAndToAList()
        CreateGardenWithBed()
        ' A second bed sown whole, which takes no quantity
        executeQuery("bed 2", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 120, 0, 200);")
        executeQuery("season bed 2", "INSERT INTO tblSeasonsBeds(fSeasonID, fBedID, fCultivationLayoutID, fPlannedOption) VALUES(" & currentSeasonID & ", 2, 4, 0);")
        Using board As New frmBoard
            board.Show()
            board.mnuPlantBook.PerformClick()
            ' The board creates the catalogue itself, so the test finds it among the open forms.
            Dim book = Application.OpenForms.OfType(Of frmPlantsBook).Single()
            Dim variety = AllNodes(book.tvPlants.Nodes).Single(Function(n) n.Text = "Tomate Coeur de boeuf")
            Raise(book.tvPlants, "NodeMouseClick", New TreeNodeMouseClickEventArgs(variety, MouseButtons.Left, 1, 0, 0))

            book.rbAddToBed.Checked = True
            book.cbAddToBed.SelectedValue = BedID
            book.txtAddToQuantities.Text = "12"
            book.butInsert.PerformClick()
            ' The inserted row is told apart as the only item with more than 34 sub-items. Its
            ' Text is the variety and sub-item 3 holds the quantity.
            Dim added = board.lvCultivations.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems.Count > 34)
            Assert.Equal({"Tomate Coeur de boeuf", "12"}, {added.Text, added.SubItems(3).Text})

            ' The quantity left blank before choosing that bed
            book.txtAddToQuantities.Text = ""
            book.cbAddToBed.SelectedValue = 2
            book.butInsert.PerformClick()
            ' Bed 2 still gets exactly one cultivation with no quantity given.
            Assert.Equal(1, getRowsCount("tblCultivations", "fBedID=2"))

            book.rbAddToList.Checked = True
            book.cbAddToList.SelectedValue = 2
            book.butInsert.PerformClick()
            ' Inserting into list 2 switches the board to that list and shows its content.
            Assert.Equal(2, board.cbLists.ComboBox.SelectedValue)
            Assert.Equal({"Tomate Coeur de boeuf"}, board.lvListContent.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        End Using
        ' The three messages are checked in order: two for the bed inserts and then one for the
        ' list.
        Assert.Equal({"La variété a été ajoutée à la planche.", "La variété a été ajoutée à la planche.", "La vaiété a été ajoutée à votre liste."}, Dialogs.Shown.ToArray())
    End Sub

    <Fact>
    Public Sub AFileThatIsNoPictureIsNotTakenAsASpeciesPicture()
        Dim notAPicture = IO.Path.GetTempFileName()
        IO.File.WriteAllText(notAPicture, "pas une image")
        ' GetTempFileName creates the file, and it is given text content, so IsValidImage must
        ' reject it.
        Assert.False(IsValidImage(notAPicture))
    End Sub

End Class
