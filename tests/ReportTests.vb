''' <summary>
''' Tests of the tasks report and the shopping list. The first test inserts one task stamped with
''' the current time and checks the report grid's columns and task label, then checks which date
''' filters keep the task or drop it. The second test adds a tomato cultivation and plans carrots on
''' the bed, then follows the shopping list through several steps: saving ticks as in stock,
''' switching filter and supplier, printing to the shopping-list report, and the save prompt on
''' leaving a filter.
''' </summary>
Public Class ReportTests
    Inherits FormTest

    <Fact>
    Public Sub TasksReportListsWhatIsScheduledByDay()
        CreateGardenWithBed()
        ' The note goes in as a query parameter, but the date is the text of Now, so the task
        ' carries today's time of day, not midnight.
        executeQuery("task", "INSERT INTO tblTasks(fTaskTypeID, fSeasonID, fAreaID, fNote, fDate, fStatus) VALUES(2, " & currentSeasonID & ", 1, ?, '" & Now & "', 1);", New List(Of Object) From {"Arroser"})

        Using report As New frmRptTasks
            report.Show()
            Dim grid = report.rptViewerTasks.Grid
            ' The grid must have exactly these columns, in this order.
            Assert.Equal({"fSeasonID", "fAreaID", "fBedID", "fDate", "fStatus", "fNote", "fTaskLabel", "fAreaLabel", "fBedLabel", "fPlantLabel", "fSeedingProcessID"},
                         grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name).ToArray())
            Assert.Equal(1, grid.Rows.Count)
            ' The label shown is "Arrosage", while the note stored is "Arroser", so this cell is
            ' not the note.
            Assert.Equal("Arrosage", grid.Rows(0).Cells("fTaskLabel").Value)

            report.rbFilterToday.Checked = True
            report.butRefresh.PerformClick()
            Assert.Equal(1, grid.Rows.Count)

            ' A range that ends today takes in today's task, whatever its hour
            report.dtpFrom.Value = Today.AddDays(-1)
            report.dtpTo.Value = Today
            report.butRefresh.PerformClick()
            Assert.Equal(1, grid.Rows.Count)

            ' A range lying wholly after today drops the task.
            report.dtpFrom.Value = Today.AddDays(1)
            report.dtpTo.Value = Today.AddDays(2)
            report.butRefresh.PerformClick()
            Assert.Equal(0, grid.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ShoppingListShowsWhatTheBedsNeedAndPrintsIt()
        Dim newBed = CreateGardenWithBed()
        newBed.AddCultivation(1, 5, 10)
        ' Carrots planned on the bed, with no variety chosen yet
        executeQuery("plan", "UPDATE tblSeasonsBeds SET fPlannedOption=1 WHERE fBedID=1;")
        ' Plant type 2 is planned for bed 1 in the current season, with no plant of its own.
        executeQuery("plan", "INSERT INTO tblBedsPlantsTypes(fBedID, fSeasonID, fPlantTypeID) VALUES(1, " & currentSeasonID & ", 2);")

        Using shop As New frmShop
            shop.Show()
            Dim rows = shop.lvSummary.Items.Cast(Of ListViewItem).ToList()
            ' The planned carrots come first, then the tomato from the cultivation.
            Assert.Equal({"Carotte", "Tomate Coeur de boeuf"}, rows.Select(Function(r) r.Text).ToArray())
            Assert.Equal("Pas de variété ni fournisseur choisi", rows(0).SubItems(1).Text)
            ' Sub-items 4 to 6 of the tomato row read 10, 1 and 11, the third being the sum of the
            ' first two here.
            Assert.Equal({"10", "1", "11"}, {rows(1).SubItems(4).Text, rows(1).SubItems(5).Text, rows(1).SubItems(6).Text})

            ' Bought: the tomato leaves the list of what is still to buy
            rows(1).Checked = True
            ' Saving with the tomato ticked takes it off the default filter's list.
            shop.butSave.PerformClick()
            Assert.Equal({"Carotte"}, shop.lvSummary.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).ToArray())
            ' Filter index 1 lists what is already in stock.
            shop.cbFilter.SelectedIndex = 1
            Assert.Equal({"Tomate Coeur de boeuf"}, shop.lvSummary.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).ToArray())
            ' Shown as in stock, and saved again as such
            Assert.True(shop.lvSummary.Items(0).Checked)
            shop.butSave.PerformClick()
            ' The second save keeps plant 1 in stock.
            Assert.True(getFieldValue("tblPlants", "fPlantID", 1, "fInStock"))

            ' Another supplier than the tomato's
            shop.cbSupplier.ComboBox.SelectedValue = 2
            ' Supplier 2 is not the tomato's, so nothing is listed.
            Assert.Empty(shop.lvSummary.Items)

            ' Value 0 clears the supplier filter before printing, so the report gets the tomato
            ' row.
            shop.cbSupplier.ComboBox.SelectedValue = 0
            shop.butPrint.PerformClick()
            Dim report = Application.OpenForms.OfType(Of frmRptShoppingList).Single()
            Assert.Equal(1, report.rptViewerShoppingList.Grid.Rows.Count)
            ' The printed grid has one row and fifteen columns.
            Assert.Equal(15, report.rptViewerShoppingList.Grid.Columns.Count)
            report.Close()

            ' Unticked by the second click on check all, and saved when asked on leaving the list
            shop.butCheckAll.PerformClick()
            shop.butCheckAll.PerformClick()
            ' The Yes is queued before the filter change, because the save prompt opens on leaving
            ' the list and the ticker answers it then.
            Dialogs.Answer(DialogResult.Yes)
            shop.cbFilter.SelectedIndex = 0
            ' Answering Yes saved the unticked row, so plant 1 is no longer in stock.
            Assert.False(getFieldValue("tblPlants", "fPlantID", 1, "fInStock"))
        End Using
    End Sub

End Class
