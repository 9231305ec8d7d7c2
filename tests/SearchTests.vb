Public Class SearchTests
    Inherits FormTest

    Private Shared Sub AddVariety()
        executeQuery("variety", "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr) VALUES(2, 1, 1, False, 80, 50, 'Tomate Émeraude');")
        executeQuery("calendar", "INSERT INTO tblTimelines(fTimelineID, fPlantID, fTemplate, fClimateID, fAreaTypeID, fSeedingProcessID) VALUES(6, 2, True, 1, 1, 1);")
    End Sub

    <Fact>
    Public Sub SearchByLabelIgnoresCase()
        CreateGardenWithBed()
        AddVariety()
        Using board As New frmBoard
            board.Show()
            board.mnuSearchCriteria.PerformClick()
            Dim search = Application.OpenForms.OfType(Of frmSearch).Single()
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
            book.txtSearch.Text = "émeraude"
            book.butSearch.PerformClick()
            Dim labels = AllNodes(book.tvPlants.Nodes).Select(Function(n) n.Text).ToList()
            Assert.Contains("Tomate Émeraude", labels)
            Assert.DoesNotContain("Tomate Coeur de boeuf", labels)
        End Using
    End Sub

End Class
