''' <summary>
''' Tests the area design form by pressing its buttons and raising mouse events on its drawing zone,
''' then checking stored sizes, zoom labels and bitmaps. Most tests start from CreateGardenWithBed
''' and reach the design through the board's edit-area button. The shared helper pumps messages
''' before it looks the form up. One test builds a second garden with no area and opens the design
''' on it directly.
''' </summary>
Public Class AreaDesignTests
    Inherits FormTest

    Private Function OpenAreaDesign() As frmAreaDesign
        CreateGardenWithBed()
        Dim board As New frmBoard
        board.Show()
        board.butEditArea.PerformClick()
        ' The design draws on what its first paint prepares
        Application.DoEvents()
        ' Single fails unless exactly one design form is open, so it also checks that the button
        ' opened one.
        Return Application.OpenForms.OfType(Of frmAreaDesign).Single()
    End Function

    ''' <summary>
    ''' Raises a single left-button event by name so the drawing zone's handlers run without real
    ''' input. Callers convert area units to zone pixels themselves, using BitmapZoomRatio.
    ''' </summary>
    Private Shared Sub Mouse(design As frmAreaDesign, eventName As String, at As Point)
        Raise(design.drawingZone, eventName, New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0))
    End Sub

    <Fact>
    Public Sub DrawingKeepsSizesInMetresAndAClickResizesNothing()
        Dim design = OpenAreaDesign()

        ' A new bed whose length is blanked out and whose width is 0 gets the default, in metres
        design.butNewBed.PerformClick()
        design.txtLength.Text = ""
        design.txtWidth.Text = "0"
        Mouse(design, "MouseMove", New Point(10, 10))
        ' The blank length and the zero width both read back as 1 after the next mouse move.
        Assert.Equal(1, CDec(design.txtLength.Text))
        Assert.Equal(1, CDec(design.txtWidth.Text))
        ' Negative values, one written with a comma decimal separator, must also fall back to 1 on
        ' the next move.
        design.txtLength.Text = "-2"
        design.txtWidth.Text = "-0,5"
        Dim zoom = selectedArea.BitmapZoomRatio
        ' Converts area units to zone pixels: with a zoom of 0.5, (400, 50) becomes (200, 25).
        Dim freeSpot As New Point(CInt(400 * zoom), CInt(50 * zoom))
        Mouse(design, "MouseMove", freeSpot)
        Assert.Equal(1, CDec(design.txtLength.Text))
        Assert.Equal(1, CDec(design.txtWidth.Text))
        Mouse(design, "MouseClick", freeSpot)
        ' The saved bed is 100 by 100, so the 1 typed in the boxes is stored as 100. Its fX is at
        ' least 350, close to the clicked x of 400.
        Assert.Equal(1, getRowsCount("tblBeds", "fLabel='P2' AND fLength=100 AND fWidth=100 AND fX>=350"))

        ' A click on the area's resize box, then a release elsewhere (inside the grid, past the beds)
        Dim box As New Point(CInt((600 - 8) * zoom), CInt((200 - 8) * zoom))
        ' The box point sits 8 units inside the far corner of the 600 by 200 area.
        Mouse(design, "MouseDown", box)
        Mouse(design, "MouseUp", box)
        ' The press was already released, so a later move and release 40 pixels to the left must
        ' leave the area at 600 by 200.
        Mouse(design, "MouseMove", box - New Size(40, 0))
        Mouse(design, "MouseUp", box - New Size(40, 0))
        Assert.Equal(600, getFieldValue("tblAreas", "fAreaID", AreaID, "fLength"))
        Assert.Equal(200, getFieldValue("tblAreas", "fAreaID", AreaID, "fWidth"))
    End Sub

    <Fact>
    Public Sub ZoomingFarOutStillDrawsTheAreaAndItsBed()
        Dim design = OpenAreaDesign()
        ' Six zoom-outs must bring the ratio below 1/24.
        For i = 1 To 6
            design.butZoomOut.PerformClick()
        Next
        Assert.True(selectedArea.BitmapZoomRatio < 1 / 24)
        Assert.NotNull(selectedArea.GetBitmap())
        ' Fitted again, the label says so
        design.butZoomAdjust.PerformClick()
        ' The label shows the ratio times 100 with no decimals, so a ratio of 0.25 reads "Zoom
        ' 25%".
        Assert.Equal("Zoom " & Format(selectedArea.BitmapZoomRatio * 100, "0") & "%", design.lblZoom.Text)
        ' A bed drawn on its own at a 0.05 zoom must still yield a bitmap once its season layout
        ' is set.
        Dim bed = New Bed(BedID) With {.BitmapZoomRatio = 0.05D}
        bed.SetLayout(currentSeasonID)
        Assert.NotNull(bed.GetBitmap())
    End Sub

    <Fact>
    Public Sub ANewAreaGetsTheDefaultSize()
        Dim design = OpenAreaDesign()
        ' The text answered here becomes the new area's label.
        Dialogs.Answer("Serre")
        design.butNewArea.PerformClick()
        Assert.Equal("Serre", design.cbArea.Text)
        ' The new area is 600 by 200, belongs to the current garden and opens at
        ' defaultNewAreaZoom.
        Assert.Equal(1, getRowsCount("tblAreas", "fLabel='Serre' AND fLength=600 AND fWidth=200 AND fGardenID=" & GardenID))
        Assert.Equal("Zoom " & Format(defaultNewAreaZoom * 100, "0") & "%", design.lblZoom.Text)

        ' Saved under a new name, the area is shown under it
        design.txtAreaLabel.Text = "Grande serre"
        Dialogs.Answer(DialogResult.OK)
        design.butAreaSave.PerformClick()
        Assert.Equal("Grande serre", design.cbArea.Text)
    End Sub

    <Fact>
    Public Sub TheDesignOpensOnTheBoardsAreaAndZoomsNothingWithoutOne()
        CreateGardenWithBed()
        ' Adds a second area, ID 2, in garden 1, so the board can pick an area other than its
        ' first one.
        executeQuery("second area", "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth) VALUES(2, 1, 1, 'Zone B', 400, 300);")
        Using board As New frmBoard
            board.Show()
            ' The design must open on the area selected on the board, and selectedArea must point
            ' to it.
            board.cbAreas.ComboBox.SelectedValue = 2
            board.butEdit.PerformClick()
            Dim design = Application.OpenForms.OfType(Of frmAreaDesign).Single()
            Assert.Equal("Zone B", design.cbArea.Text)
            Assert.Equal(2, selectedArea.ID)
        End Using

        ' A garden with no area yet
        executeQuery("second garden", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(2, 'Verger');")
        ' With garden 2 current and no area selected, the design opens empty. Zooming in and out
        ' must then leave selectedArea as Nothing.
        currentGardenID = 2
        selectedArea = Nothing
        Dim emptyDesign As New frmAreaDesign
        emptyDesign.Show()
        emptyDesign.butZoomIn.PerformClick()
        emptyDesign.butZoomOut.PerformClick()
        Assert.Null(selectedArea)
    End Sub

End Class
