''' <summary>Lists of varieties, on the board and in the catalogue's "Mes listes" tab.</summary>
Public Class ListsTests
    Inherits FormTest

    ''' <summary>
    ''' The combos are bound to data rows, so each label is read from the fLabel column. The array
    ''' keeps the combo's order, so comparisons check the order too.
    ''' </summary>
    Private Shared Function ListLabels(combo As ComboBox) As String()
        Return combo.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("fLabel"))).ToArray()
    End Function

    <Fact>
    Public Sub ANewListListedFirstShowsItsOwnEmptyContent()
        CreateGardenWithBed()
        ' List 2 gets one variety, so its view is not empty before the new list is made.
        executeQuery("listed", "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) VALUES(2, 1, 5);")
        Using board As New frmBoard
            board.Show()
            board.cbLists.ComboBox.SelectedValue = 2
            Assert.Single(board.lvListContent.Items)
            Dialogs.Answer("Achats")
            board.mnuList_New.PerformClick()
            ' The new list becomes the shown one, and the previous list's variety must not stay in
            ' view.
            Assert.Equal("Achats", board.cbLists.Text)
            Assert.Empty(board.lvListContent.Items)
        End Using
    End Sub

    <Fact>
    Public Sub ACultivationSentBackGoesToTheWishList()
        Dim newBed = CreateGardenWithBed()
        newBed.AddCultivation(1, 5, 10)
        Using board As New frmBoard
            board.Show()
            ' List 2 is shown, yet the cultivation sent back goes to list 1, and its row leaves
            ' tblCultivations.
            board.cbLists.ComboBox.SelectedValue = 2
            board.lvCultivations.Items(0).Selected = True
            board.mnuCultivationLV_backLWishList.PerformClick()
        End Using
        Assert.Equal(1, getRowsCount("tblListsPlants", "fListID=1 AND fPlantID=1"))
        Assert.Equal(0, getRowsCount("tblCultivations"))
    End Sub

    <Fact>
    Public Sub ListsChangedInTheCatalogueAreOfferedEverywhere()
        CreateGardenWithBed()
        executeQuery("listed", "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) VALUES(1, 1, 5);")
        Using board As New frmBoard
            board.Show()
            board.mnuPlantBook.PerformClick()
            Dim book = Application.OpenForms.OfType(Of frmPlantsBook).Single()

            Dialogs.Answer("Achats")
            book.butAddList.PerformClick()
            ' Both the catalogue's combo and the board's combo get the new list, sorted by label.
            Assert.Equal({"Achats", "Favoris", "Liste de souhaits"}, ListLabels(book.cbAddToList))
            Assert.Equal({"Achats", "Favoris", "Liste de souhaits"}, ListLabels(board.cbLists.ComboBox))

            book.tvLists.SelectedNode = AllNodes(book.tvLists.Nodes).Single(Function(n) n.Text = "Achats")
            Dialogs.Answer(DialogResult.Yes)
            book.butDeleteList.PerformClick()
            Assert.Equal({"Favoris", "Liste de souhaits"}, ListLabels(book.cbAddToList))
            Assert.Equal({"Favoris", "Liste de souhaits"}, ListLabels(board.cbLists.ComboBox))

            ' A variety taken out of the wish list leaves the board's view of it
            Assert.Equal(1, board.cbLists.ComboBox.SelectedValue)
            Assert.Single(board.lvListContent.Items)
            book.tvLists.SelectedNode = AllNodes(book.tvLists.Nodes).Single(Function(n) n.Text = "Tomate Coeur de boeuf")
            ' Removing the variety from the catalogue's list tree also empties the board's view of
            ' that list.
            book.butRemoveItem.PerformClick()
            Assert.Empty(board.lvListContent.Items)
        End Using
    End Sub

End Class
