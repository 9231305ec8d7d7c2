''' <summary>
''' Tests of label searches from the board's search window and from the catalogue, and of the lists
''' context menu used on search results. AddVariety adds a second tomato variety with template
''' calendar 6. SearchByLabel drives the search window from the board's menu. RightClick sends the
''' context-menu message, so a menu item acts on the list that was clicked.
''' </summary>
Public Class SearchTests
    Inherits FormTest

    Private Shared Sub AddVariety()
        ' Plant 2 has the same plant type and supplier as the existing tomato, plant 1.
        executeQuery("variety", "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES(2, 1, 1, False, 80, 50, 'Tomate Émeraude');")
        ' Template calendar 6 belongs to plant 2, and the move test counts it afterwards.
        executeQuery("calendar", "INSERT INTO tblTimelines(fTimelineID, fPlantID, fTemplate, fClimateID, fAreaTypeID, fSeedingProcessID) VALUES(6, 2, True, 1, 1, 1);")
    End Sub

    ''' <summary>A search of the board on a variety's label, through the search window.</summary>
    Private Shared Sub SearchByLabel(board As frmBoard, label As String)
        board.mnuSearchCriteria.PerformClick()
        ' Single requires the menu to have opened exactly one search window.
        Dim search = Application.OpenForms.OfType(Of frmSearch).Single()
        search.chkOnLabel.Checked = True
        search.txtOnLabel.Text = label
        search.butOK.PerformClick()
    End Sub

    <Fact>
    Public Sub SearchByLabelIgnoresCaseAndTheSelectedCultivation()
        Dim newBed = CreateGardenWithBed()
        AddVariety()
        newBed.AddCultivation(1, 5, 10)
        Using board As New frmBoard
            board.Show()
            ' A cultivation is selected on the board, and the search result must not depend on it.
            board.lvCultivations.Items(0).Selected = True
            ' An upper-case query must match the mixed-case label.
            SearchByLabel(board, "ÉMERAUDE")
            Assert.Equal({"Tomate Émeraude"}, board.lvSearchContent.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())

            ' Association with the selection picked, then the association box unticked
            board.mnuSearchCriteria.PerformClick()
            ' Last takes the window just opened, even if an earlier one is still listed.
            Dim search = Application.OpenForms.OfType(Of frmSearch).Last()
            search.rbOnAssociationWithPlant.Checked = True
            search.chkOnAssociation.Checked = False
            search.chkOnLabel.Checked = True
            search.txtOnLabel.Text = "ÉMERAUDE"
            search.butOK.PerformClick()
            Assert.Equal({"Tomate Émeraude"}, board.lvSearchContent.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        End Using
        Assert.Empty(Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub CatalogueSearchIgnoresCase()
        CreateGardenWithBed()
        AddVariety()
        Using book As New frmPlantsBook
            book.Show()
            ' A lower-case query against the label's capital É.
            book.txtSearch.Text = "émeraude"
            book.butSearch.PerformClick()
            ' AllNodes walks the tree depth first, so varieties nested under their types are
            ' found.
            Dim labels = AllNodes(book.tvPlants.Nodes).Select(Function(n) n.Text).ToList()
            Assert.Contains("Tomate Émeraude", labels)
            Assert.DoesNotContain("Tomate Coeur de boeuf", labels)
        End Using
    End Sub

    ''' <summary>The system's context-menu message, as a right click sends it: the control opens its menu.</summary>
    Private Shared Sub RightClick(target As Control)
        ' The message goes straight to the control's WndProc, found by reflection because it is
        ' not public, so the menu opens without a mouse.
        Dim contextMenu = Message.Create(target.Handle, &H7B, target.Handle, New IntPtr(-1))
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {contextMenu})
    End Sub

    <Fact>
    Public Sub TheListsMenuActsOnTheSearchResult()
        CreateGardenWithBed()
        AddVariety()
        ' Plant 1 goes into list 1 with calendar 5, the entry that must survive the remove
        ' command.
        executeQuery("listed", "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) VALUES(1, 1, 5);")
        Using board As New frmBoard
            board.Show()
            ' A list entry is selected on the lists tab before the search, so the menu has a
            ' selection that is not the result.
            board.tcBottom.SelectedTab = board.TabPage3
            board.lvListContent.Items(0).Selected = True
            SearchByLabel(board, "Émeraude")
            board.lvSearchContent.Items(0).Selected = True

            ' A search result is in no list: the entry selected on the hidden lists tab stays
            Dialogs.Answer(DialogResult.OK)
            RightClick(board.lvSearchContent)
            board.mnuListsContentLV_Remove.PerformClick()
            ' That message is the only box shown.
            Assert.Equal({"Aucun élément sélectionné"}, Dialogs.Shown.ToArray())
            ' Neither the list row nor its calendar was removed.
            Assert.Equal(1, getRowsCount("tblListsPlants"))
            Assert.Equal(1, getRowsCount("tblTimelines", "fTimelineID=5"))

            RightClick(board.lvSearchContent)
            board.mnuListsContentLV_copyToSelectedBed.PerformClick()
            ' Copying adds one cultivation of plant 2 to the selected bed.
            Assert.Equal(1, getRowsCount("tblCultivations", "fPlantID=2"))
            ' A result moved to the bed is taken from no list
            RightClick(board.lvSearchContent)
            board.mnuListsContentLV_moveToSelectedBed.PerformClick()
            ' Moving adds a second cultivation, while template calendar 6 and the list row stay as
            ' they were.
            Assert.Equal(2, getRowsCount("tblCultivations", "fPlantID=2"))
            Assert.Equal(1, getRowsCount("tblTimelines", "fTimelineID=6"))
            Assert.Equal(1, getRowsCount("tblListsPlants"))

            RightClick(board.lvSearchContent)
            board.mnuListsContentLV_ShowPlantDetail.PerformClick()
            ' Plant details open the catalogue on the result's variety.
            Assert.Equal("Tomate Émeraude", Application.OpenForms.OfType(Of frmPlantsBook).Single().txtLabel.Text)
        End Using
    End Sub

End Class
