''' <summary>
''' Adds a harvest to the board's only cultivation through the task window and checks the weighed
''' total shown on the board and in reqHarvestByCultivationID. A second harvest, counted in pieces,
''' must appear in the list without changing that total.
''' </summary>
Public Class HarvestTests
    Inherits FormTest

    <Fact>
    Public Sub HarvestOfACultivationIsWeighedAndTotalled()
        Dim newBed = CreateGardenWithBed()
        Dim cultivationID As Integer = newBed.AddCultivation(1, 5, 10)
        Using board As New frmBoard
            board.Show()
            board.lvCultivations.Items(0).Selected = True
            board.mnuCultivationLV_addHarvest.PerformClick()
            Dim task = Application.OpenForms.OfType(Of frmTask).Single()
            Assert.Equal(cultivationID, task.cbCultivation.SelectedValue)
            ' The comma is the decimal separator, and the total comes out as 2,50 kg.
            task.txtQuantity.Text = "2,5"
            task.butOK.PerformClick()

            Assert.Equal("2,50 kg", board.lblTotalHarvest.Text)
            Assert.Equal(Format(Today, "dd/MM/yyyy"), board.lvHarvest.Items(0).SubItems(3).Text)

            ' A harvest counted in pieces with no weight leaves the total as it was
            executeQuery("pieces", "INSERT INTO tblTasks(fTaskTypeID, fBedID, fCultivationID, fHarvestQuantity, fUnitID, fDate, fStatus) VALUES(1, 1, " & cultivationID & ", 4, 2, Now(), 1);")
            board.refreshHarvestListview()
            Assert.Equal(2, board.lvHarvest.Items.Count)
            Assert.Equal("2,50 kg", board.lblTotalHarvest.Text)
        End Using
        Assert.Empty(Dialogs.Shown)
        Assert.Equal(2.5, getValueFromQuery("SELECT fTotalWeight FROM reqHarvestByCultivationID WHERE fCultivationID=" & cultivationID & ";", "fTotalWeight"))
    End Sub

End Class
