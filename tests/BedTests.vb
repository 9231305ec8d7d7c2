''' <summary>
''' Tests how Bed numbers, sizes and lays out cultivations. Each case starts from a fresh garden
''' with one bed and reads the results back from tblCultivations or from the cells of a bed laid out
''' again.
''' </summary>
Public Class BedTests
    Inherits FormTest

    <Fact>
    Public Sub RenumberingMovesOnlyThisSeasonsCultivations()
        Dim newBed = CreateGardenWithBed()
        ' Adds three identical cultivations. All but the first are then given location 2, and the
        ' third is moved to the next season.
        Dim first As Integer = newBed.AddCultivation(1, 5, 10)
        Dim second As Integer = newBed.AddCultivation(1, 5, 10)
        Dim otherSeason As Integer = newBed.AddCultivation(1, 5, 10)
        executeQuery("locations", "UPDATE tblCultivations SET fLocationNumber=2 WHERE fCultivationID<>" & first & ";")
        executeQuery("other season", "UPDATE tblCultivations SET fSeasonID=" & currentSeasonID + 1 & " WHERE fCultivationID=" & otherSeason & ";")

        ' Renumber must return True and swap only within this season: first goes to 2, second goes
        ' from 2 to 1, and the other season's cultivation stays at 2.
        Assert.True(newBed.Renumber(1, 2, first))
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", first, "fLocationNumber"))
        Assert.Equal(1, getFieldValue("tblCultivations", "fCultivationID", second, "fLocationNumber"))
        Assert.Equal(2, getFieldValue("tblCultivations", "fCultivationID", otherSeason, "fLocationNumber"))
    End Sub

    <Fact>
    Public Sub ACultivationInRowsIsSizedByItsOwnBed()
        CreateGardenWithBed()
        ' Puts every season bed on layout 1, the layout in rows.
        executeQuery("rows", "UPDATE tblSeasonsBeds SET fCultivationLayoutID=1;")
        executeQuery("wider bed", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P2', 1, 300, 200, 0, 200);")
        Dim rowsBed As New Bed(BedID)
        rowsBed.SetLayout(currentSeasonID)

        ' 120 cm wide, tomatoes every 50 cm: 2 plants a row, 3 rows
        selectedBed = Nothing
        Dim first As Integer = rowsBed.AddCultivation(1, 5, 3)
        Assert.Equal(6, getFieldValue("tblCultivations", "fCultivationID", first, "fQuantity"))
        ' Bed 2 is 200 wide, yet with it as selectedBed the quantity is still 6, so it follows
        ' rowsBed, not the selection.
        selectedBed = New Bed(2)
        Dim second As Integer = rowsBed.AddCultivation(1, 5, 3)
        Assert.Equal(6, getFieldValue("tblCultivations", "fCultivationID", second, "fQuantity"))

        ' Moved onto the same bed again, it is sized anew from that bed
        rowsBed.MoveCultivation(second, 1, 2)
        ' After the move the quantity is recomputed to 4 instead of keeping 6.
        Assert.Equal(4, getFieldValue("tblCultivations", "fCultivationID", second, "fQuantity"))
    End Sub

    <Fact>
    Public Sub ABedInRowsKeepsItsCellsWhenItsFirstCultivationGoesBackToTheWishList()
        ' Repeats the scenario for layouts 1 and 2, each on a newly created garden.
        For Each layoutID In {1, 2}
            CreateGardenWithBed()
            executeQuery("layout", "UPDATE tblSeasonsBeds SET fCultivationLayoutID=" & layoutID & ";")
            Dim newBed As New Bed(BedID)
            newBed.SetLayout(currentSeasonID)
            Dim first As Integer = newBed.AddCultivation(1, 5, 1)
            newBed.AddCultivation(1, 5, 1)
            Using board As New frmBoard
                board.Show()
                ' Subitem 31 holds the cultivation ID, which picks out the first cultivation's
                ' row.
                board.lvCultivations.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(31).Text = CStr(first)).Selected = True
                board.mnuCultivationLV_backLWishList.PerformClick()
            End Using
            Dim laidOut As New Bed(BedID)
            laidOut.SetLayout(currentSeasonID)
            ' The cultivation left behind keeps cell number 2 and is not renumbered to 1.
            Assert.Equal(2, laidOut.Cells.Cast(Of BedCell).Single().Number)
        Next
    End Sub

End Class
