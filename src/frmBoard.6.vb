' Handles dragging onto the bed and area drawing zones, and editing, moving and deleting
' cultivations chosen in the cultivations list view. The handlers read record IDs from fixed
' sub-item columns: column 31 of lvCultivations holds the cultivation ID, and columns 27, 29 and
' 30 of lvListContent hold the list-plant, plant and timeline IDs. Each change is written to the
' database through selectedBed, a fresh Bed or the query helpers. After that the code repopulates
' selectedArea or selectedBed, redraws both zones and refreshes the list with the touched beds
' highlighted. The DragOver handlers set selectedCell and the cbBeds selection while the pointer
' moves, and the drop handlers use that state. The green hover outlines are drawn on gBedDrawing
' and gAreaDrawing, which the form's Paint handler recreates.
Imports System.Data.OleDb

Partial Public Class frmBoard
    Inherits Form


#Region "Drag & drop"

#Region "Beds zone"
    ''' <summary>
    ''' Drop onto the bed drawing zone. The target cell is whatever DragOver last stored in
    ''' selectedCell. Each dragged row is either moved or created in selectedBed, and then every
    ''' view is rebuilt from the database.
    ''' </summary>
    Private Sub drawingZoneBed_DragDrop(sender As Object, e As DragEventArgs) Handles drawingZoneBed.DragDrop
        ' The highlight list starts with the destination bed and gains each source bed below, so
        ' both ends of a move stay highlighted after the refresh.
        Dim lHighlight As New List(Of Integer) From {selectedBed.ID}
        Dim lNewBedID As Integer

        ' Refresh erases the green cell outline that DragOver drew straight onto the control.
        drawingZoneBed.Refresh()

        'in case something is being dragged
        If e.Data.GetDataPresent(DataFormats.Text) = True Then
            Dim lDestinationCellNumber As Integer

            'destination sowing cell in the bed
            If selectedCell Is Nothing = True Then
                ' When no cell was hovered during the drag, the drop falls back to cell 1.
                lDestinationCellNumber = 1
            Else
                lDestinationCellNumber = selectedCell.Number
            End If

            ' The text payload set by the drag source tells which list the rows come from, so the
            ' same drop zone can serve two sources.
            Select Case e.Data.GetData(DataFormats.Text)
                Case "cultivation_from_lvCultivations" 'cultivation from the layout list is being dragged
                    If selectedBed Is Nothing = False Then
                        'so, let's read through the selected layout items and move them
                        For iCultivationsCounter As Integer = 0 To lvCultivations.SelectedItems.Count - 1
                            Dim lCultivationID As Integer = lvCultivations.SelectedItems(iCultivationsCounter).SubItems(31).Text
                            ' The bed ID is read before MoveCultivation runs, so it is the bed the
                            ' cultivation is leaving.
                            lNewBedID = getFieldValue("tblCultivations", "fCultivationID", lCultivationID, "fBedID")
                            If lHighlight.Contains(lNewBedID) = False Then
                                lHighlight.Add(lNewBedID)
                            End If

                            'we will keep multiple selection when moving layout
                            Select Case e.KeyState
                                Case 8      'Ctrl
                                    selectedBed.MoveCultivation(lCultivationID, lDestinationCellNumber, 1, False, True)
                                Case 32     'Alt
                                    selectedBed.MoveCultivation(lCultivationID, lDestinationCellNumber, 1, True, False)
                                Case 40     'Ctrl+Alt
                                    selectedBed.MoveCultivation(lCultivationID, lDestinationCellNumber, 1, True, True)
                                Case Else   'Standard move operation
                                    selectedBed.MoveCultivation(lCultivationID, lDestinationCellNumber, 1, False, False)
                            End Select
                        Next


                    End If

                ' Each selected row of the plant list becomes a new cultivation in selectedBed at
                ' the destination cell. It uses the plant ID from column 29, the timeline ID from
                ' column 30 and 1 as the third argument.
                Case "plant_from_lvListContent"         'item from the vegetables list is being dragged
                    For iListPlantCounter As Integer = 0 To lvListContent.SelectedItems.Count - 1
                        Dim lListPlantID As Integer = lvListContent.SelectedItems(iListPlantCounter).SubItems(27).Text
                        Dim lPlantID As Integer = lvListContent.SelectedItems(iListPlantCounter).SubItems(29).Text
                        Dim lTimelineID As Integer = lvListContent.SelectedItems(iListPlantCounter).SubItems(30).Text

                        selectedBed.AddCultivation(lPlantID, lTimelineID, 1, lDestinationCellNumber)

                        'if selected item from the list is to be removed from the list
                        If (e.KeyState <> 8) And (e.KeyState <> 40) Then
                            executeQuery("Retrait d'une plante d'une liste", "DELETE FROM tblListsPlants WHERE fListPlantID=" & lListPlantID & ";", Nothing)
                            executeQuery("Suppression d'une timeline", "DELETE FROM tblTimelines WHERE fTimelineID=" & lTimelineID & ";", Nothing)
                        End If
                    Next

                    refreshListContentListview()
            End Select

            ' The area is repopulated before drawing so that both drawings and the list show the
            ' rows just written.
            selectedArea.Populate()
            drawArea()
            drawBed(Nothing)
            refreshCultivationsListview(Nothing, lHighlight)
            highlightBedInListView(selectedBed.ID)
        End If
    End Sub

    ''' <summary>
    ''' Accepts every drag as Copy and hit-tests the pointer against the selected bed's cells. It
    ''' redraws only when the hovered cell number differs from selectedCell, which avoids repainting
    ''' on every mouse move inside one cell.
    ''' </summary>
    Private Sub drawingZoneBed_DragOver(sender As Object, e As DragEventArgs) Handles drawingZoneBed.DragOver
        If selectedBed Is Nothing Then Exit Sub

        Dim lCell As BedCell
        Dim lCoordinates As Point
        Dim lDestinationCellNumber As Integer

        e.Effect = DragDropEffects.Copy
        ' DragEventArgs reports screen coordinates, so they must be converted to the zone's client
        ' coordinates before the hit test.
        lCoordinates = drawingZoneBed.PointToClient(New Point(e.X, e.Y))
        lCell = getCellFromCoordinates(lCoordinates.X, lCoordinates.Y)

        If Not lCell Is Nothing Then
            'Which cell are we in
            If selectedCell Is Nothing Then
                ' With no cell stored yet the comparison uses 0, so the first hovered cell with a
                ' non-zero number triggers a draw.
                lDestinationCellNumber = 0
            Else
                lDestinationCellNumber = selectedCell.Number
            End If

            'if it has changed
            If lCell.Number <> lDestinationCellNumber Then
                ' Refresh clears the previous outline before the new one is drawn, and updating
                ' selectedCell here is what the drop handler later reads.
                drawingZoneBed.Refresh()
                selectedCell = lCell

                'compute zoom ratio
                Dim lZoomRatio As Decimal = selectedBed.BitmapZoomRatio

                'draw
                gBedDrawing.DrawRectangle(Pens.Green,
                    CInt(selectedCell.X * lZoomRatio),
                    CInt(selectedCell.Y * lZoomRatio),
                    CInt(selectedCell.Length * lZoomRatio),
                    CInt(selectedCell.Width * lZoomRatio))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts a pixel position on the bed bitmap to bed units by dividing by the zoom ratio. For
    ''' example, pixel (100, 40) at ratio 2.5 becomes (40, 16). CInt rounds to the nearest integer,
    ''' and exact halves go to the even number.
    ''' </summary>
    Private Function getCellFromCoordinates(pX As Integer, pY As Integer) As BedCell
        Dim oResult As BedCell
        Dim lCellX As Integer
        Dim lCellY As Integer

        'compute zoom ratio
        Dim lZoomRatio As Decimal = selectedBed.BitmapZoomRatio

        lCellX = CInt(pX / lZoomRatio)
        lCellY = CInt(pY / lZoomRatio)
        oResult = selectedBed.GetCell(lCellX, lCellY)

        Return oResult
    End Function

    ''' <summary>
    ''' Leaving the zone clears any outline drawn during the drag.
    ''' </summary>
    Private Sub drawingZoneBed_DragLeave(sender As Object, e As EventArgs) Handles drawingZoneBed.DragLeave
        drawingZoneBed.Refresh()
    End Sub

#End Region

#Region "Area zone"
    ''' <summary>
    ''' Drop onto the area drawing zone. The selected cultivations move into selectedBed, always at
    ''' cell 1, with both move flags False whatever keys are held.
    ''' </summary>
    Private Sub drawingZoneArea_DragDrop(sender As Object, e As DragEventArgs) Handles drawingZoneArea.DragDrop
        Dim lNewBed As Integer

        drawingZoneArea.Refresh()

        'in case something is being dragged
        If e.Data.GetDataPresent(DataFormats.Text) = True Then
            Select Case e.Data.GetData(DataFormats.Text)
                Case "cultivation_from_lvCultivations" 'bed is dragged from the layout list to another bed

                    If selectedBed Is Nothing = False Then
                        ' Collects the destination bed and every source bed once each, so all of
                        ' them are highlighted by the list refresh.
                        Dim lDestinations As New List(Of Integer)
                        lDestinations.Add(selectedBed.ID)

                        'so, let's read through the selected layout items and move them one after another
                        For iCultivationsCounter As Integer = 0 To lvCultivations.SelectedItems.Count - 1
                            ' Rows whose column-31 value is not positive are skipped and not
                            ' moved.
                            If lvCultivations.SelectedItems(iCultivationsCounter).SubItems(31).Text > 0 Then
                                Dim lCultivationID As Integer = lvCultivations.SelectedItems(iCultivationsCounter).SubItems(31).Text
                                Dim lBedID As Integer = getFieldValue("tblCultivations", "fCultivationID", lCultivationID, "fBedID")
                                If lDestinations.Contains(lBedID) = False Then
                                    lDestinations.Add(lBedID)
                                End If

                                selectedBed.MoveCultivation(lCultivationID, 1, 1, False, False)
                            End If
                        Next

                        ' selectedArea and the drawings are rebuilt only when selectedBed exists,
                        ' because all the moves above need it.
                        selectedArea.Populate()
                        drawArea()
                        drawBed(Nothing)
                        refreshCultivationsListview(New List(Of Integer) From {lNewBed}, lDestinations)
                        highlightBedInListView(selectedBed.ID)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unlike the bed zone, this redraws the outline on every drag-over event while the pointer is
    ''' over a bed, not only when the hovered bed changes.
    ''' </summary>
    Private Sub drawingZoneArea_DragOver(sender As Object, e As DragEventArgs) Handles drawingZoneArea.DragOver
        If selectedArea Is Nothing Then Exit Sub

        Dim lBed As Bed
        Dim lCoordinates As Point
        e.Effect = DragDropEffects.Copy
        lCoordinates = drawingZoneArea.PointToClient(New Point(e.X, e.Y))
        lBed = getBedFromCoordinates(lCoordinates.X, lCoordinates.Y)

        If Not lBed Is Nothing Then
            drawingZoneArea.Refresh()

            'compute zoom ratio
            Dim lZoomRatio As Decimal = selectedArea.BitmapZoomRatio

            'draw
            gAreaDrawing.DrawRectangle(Pens.Green,
                CInt(lBed.X * lZoomRatio),
                CInt(lBed.Y * lZoomRatio),
                CInt(lBed.Length * lZoomRatio),
                CInt(lBed.Width * lZoomRatio))
            ' The hovered bed is also selected in the cbBeds combo, so the selection follows the
            ' pointer during the drag.
            cbBeds.ComboBox.SelectedValue = lBed.ID
        End If
    End Sub

    ''' <summary>
    ''' Same pixel-to-unit conversion as getCellFromCoordinates, applied with the area's zoom ratio
    ''' to find the bed under the pointer.
    ''' </summary>
    Private Function getBedFromCoordinates(pX As Integer, pY As Integer) As Bed
        Dim lZoomRatio As Decimal = selectedArea.BitmapZoomRatio
        Dim lBedX As Integer = CInt(pX / lZoomRatio)
        Dim lBedY As Integer = CInt(pY / lZoomRatio)
        Return selectedArea.GetBed(lBedX, lBedY)
    End Function

#End Region

#End Region


    ''' <summary>
    ''' The Graphics objects from CreateGraphics are tied to the control's current surface, so they
    ''' are rebuilt on each form paint. The old ones are disposed first so their handles are not
    ''' leaked.
    ''' </summary>
    Private Sub frmBoard_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        If Me.gBedDrawing IsNot Nothing Then Me.gBedDrawing.Dispose()
        Me.gBedDrawing = Me.drawingZoneBed.CreateGraphics()
        If Me.gAreaDrawing IsNot Nothing Then Me.gAreaDrawing.Dispose()
        Me.gAreaDrawing = Me.drawingZoneArea.CreateGraphics()
    End Sub

    ''' <summary>
    ''' After a resize the area is redrawn, and so is the bed. When a list row is selected, its
    ''' column-31 ID is passed to drawBed as the list of items to mark.
    ''' </summary>
    Private Sub frmBoard_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        drawArea()

        'refesh currently displayed vegetables beds
        If lvCultivations.SelectedItems.Count > 0 Then
            Dim lBedID As Integer
            lBedID = lvCultivations.SelectedItems(0).SubItems(31).Text
            drawBed(New List(Of Integer) From {lBedID})
        Else
            drawBed(Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Loads one cultivation joined to its plant, plant type and timeline, and opens a prefilled,
    ''' non-modal frmTimeline for editing it. If no row matches, nothing is shown.
    ''' </summary>
    Private Sub showCultivationDetails(pCultivationID As Integer)

        Using lConn As New OleDbConnection(localDBConnectionString)
            lConn.Open()
            Dim lCmd As OleDbCommand
            Dim lReader As OleDbDataReader
            Dim lSQLQuery As String

            lSQLQuery = "SELECT tblCultivations.fCultivationID, tblCultivations.fCultivationStatusID, tblCultivations.fTimelineID, tblCultivations.fPlantID, tblCultivations.fQuantity, tblCultivations.fBackup, tblCultivations.fBedID, tblCultivations.fSpaceBetweenRows, tblCultivations.fSpaceBetweenPlants, tblPlants.fLabel_fr, tblPlantsTypes.fRecurrenceID, tblTimelines.fClimateID, tblTimelines.fAreaTypeID, tblTimelines.fSeedingProcessID " &
                " FROM ((tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID) INNER JOIN tblPlantsTypes ON tblPlants.fPlantTypeID = tblPlantsTypes.fPlantTypeID) INNER JOIN tblTimelines ON tblCultivations.fTimelineID = tblTimelines.fTimelineID " &
                " WHERE tblCultivations.fCultivationID=" & pCultivationID & ";"

            lCmd = New OleDbCommand(lSQLQuery, lConn)
            lReader = lCmd.ExecuteReader

            If lReader.Read = True Then

                ' This looks up the layout chosen for the cultivation's bed in the current season,
                ' and that layout decides whether the quantity box is editable.
                Dim lCultivationLayoutID As Integer = getValueFromQuery("SELECT fCultivationLayoutID FROM tblSeasonsBeds WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & lReader.GetValue("fBedID") & ";", "fCultivationLayoutID", Nothing)

                Dim lFrmTimeline As New frmTimeline
                ' For layout IDs below 4 the quantity box is disabled, so the quantity can only be
                ' changed for layouts 4 and above.
                If lCultivationLayoutID < 4 Then
                    lFrmTimeline.txtQuantity.Enabled = False
                End If

                lFrmTimeline.txtID.Text = lReader.GetValue("fPlantID")
                lFrmTimeline.txtRecurrenceID.Text = lReader.GetValue("fRecurrenceID")
                lFrmTimeline.txtCultivationID.Text = lReader.GetValue("fCultivationID")
                lFrmTimeline.txtRecordType.Text = "cultivation"
                lFrmTimeline.txtLabel.Text = lReader.GetValue("fLabel_fr")
                lFrmTimeline.lblNote.Text = "Modification culture"
                lFrmTimeline.txtQuantity.Text = lReader.GetValue("fQuantity")
                lFrmTimeline.txtBackup.Text = lReader.GetValue("fBackup")
                lFrmTimeline.txtSpaceBetweenPlants.Text = lReader.GetValue("fSpaceBetweenPlants")
                lFrmTimeline.txtSpaceBetweenRows.Text = lReader.GetValue("fSpaceBetweenRows")
                lFrmTimeline.txtTimelineID.Text = lReader.GetValue("fTimelineID")
                lFrmTimeline.cbAreaType.SelectedValue = lReader.GetValue("fAreaTypeID")
                lFrmTimeline.cbClimate.SelectedValue = lReader.GetValue("fClimateID")
                lFrmTimeline.cbSeedingProcess.SelectedValue = lReader.GetValue("fSeedingProcessID")


                ' formSender gives the timeline form a reference back to this board.
                lFrmTimeline.formSender = Me
                lFrmTimeline.Show()
                ' The status combo is filled when the form loads.
                lFrmTimeline.cbStatus.SelectedValue = lReader.GetValue("fCultivationStatusID")

                ' The timeline ID is read back from the text box filled above, so that box must be
                ' set before this call. Setting the variable to Nothing only drops the local
                ' reference, and the shown form stays open.
                lFrmTimeline.loadTimeline(lFrmTimeline.txtTimelineID.Text)
                lFrmTimeline = Nothing
            End If
            ' The reader is closed only after every value has been copied into the form, including
            ' the status read after Show.
            lReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Double-clicking reuses the show-bed menu item's handler, so both actions behave the same.
    ''' </summary>
    Private Sub lvCultivations_DoubleClick(sender As Object, e As EventArgs) Handles lvCultivations.DoubleClick
        'we simulate user clicks here (depending on users choice)
        Me.mnuCultivationLV_showBed.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the plant book only once: if a plant book form is already loaded it is focused and no
    ''' second copy is created.
    ''' </summary>
    Private Sub mnuPlantBook_Click(sender As Object, e As EventArgs) Handles mnuPlantBook.Click
        Dim lFrmPlantBook As frmPlantsBook
        lFrmPlantBook = isFormAlreadyLoaded(My.Forms.frmPlantsBook)
        If lFrmPlantBook Is Nothing = False Then
            lFrmPlantBook.Focus()
            Exit Sub
        End If

        lFrmPlantBook = New frmPlantsBook
        lFrmPlantBook.formSender = Me
        lFrmPlantBook.Show()

    End Sub

    ''' <summary>
    ''' Uses the same one-instance rule as the menu handler. For a new form the record is shown only
    ''' after Show, so the form has finished loading first.
    ''' </summary>
    Private Sub showPlantInPlantBook(pPlantID As Integer)
        Dim lFrmPlantBook As frmPlantsBook
        lFrmPlantBook = isFormAlreadyLoaded(My.Forms.frmPlantsBook)
        If lFrmPlantBook Is Nothing = False Then
            lFrmPlantBook.Focus()
            lFrmPlantBook.showPlantRecord(pPlantID)
            Exit Sub
        End If

        lFrmPlantBook = New frmPlantsBook
        lFrmPlantBook.formSender = Me
        lFrmPlantBook.Show()
        lFrmPlantBook.showPlantRecord(pPlantID)

    End Sub

    ''' <summary>
    ''' The backup count is rounded up from the quantity times cultivationBackupPercentage. For
    ''' example, 25 plants at 0.1 gives 2.5, which becomes 3. The list is refreshed with the bed
    ''' highlighted only when the update succeeds.
    ''' </summary>
    Private Sub updateLayoutQuantity(pNewQuantity As Integer, lvItemToUpdate As ListViewItem)
        Dim lCultivationID As Integer
        Dim lCultivationBackup As Integer

        lCultivationID = lvItemToUpdate.SubItems(31).Text
        lCultivationBackup = Math.Ceiling(pNewQuantity * cultivationBackupPercentage)

        If executeQuery("Mise à jour du nombre de plants", "UPDATE tblCultivations SET fQuantity =" & pNewQuantity & ", fBackup=" & lCultivationBackup & " WHERE fCultivationID=" & lCultivationID & ";", Nothing) = True Then
            Dim lBedID As Integer

            lBedID = getFieldValue("tblCultivations", "fCultivationID", lCultivationID, "fBedID")
            refreshCultivationsListview(Nothing, New List(Of Integer) From {lBedID})
        End If
    End Sub

    ''' <summary>
    ''' Saves the new rows count, then rebuilds the layout of the cultivation's bed in the current
    ''' season on a fresh Bed object. Only the stored cultivation properties are recalculated, and
    ''' neither drawing is refreshed here.
    ''' </summary>
    Private Sub updateLayoutByLinesRowsCount(pNewRowsCount As Integer, lvItemToUpdate As ListViewItem, pIncrement As Integer)
        Dim lCultivationID As Integer = lvItemToUpdate.SubItems(31).Text

        If executeQuery("Mise à jour nombre de lignes", "UPDATE tblCultivations SET fRowsCount=" & pNewRowsCount & " WHERE fCultivationID=" & lCultivationID & ";", Nothing) Then
            Dim lBedID As Integer = getFieldValue("tblCultivations", "fCultivationID", lCultivationID, "fBedID")
            Dim lBed As New Bed(lBedID)

            ' A positive increment calls SetLayout with -1. Otherwise SetLayout gets the row's
            ' column-31 ID.
            If pIncrement > 0 Then
                lBed.SetLayout(currentSeasonID, -1)
            Else
                lBed.SetLayout(currentSeasonID, CInt(lvItemToUpdate.SubItems(31).Text))
            End If

            lBed.Populate(currentSeasonID, False, False)
            lBed.UpdateCultivationsProperties()
        End If
    End Sub

    ''' <summary>
    ''' Moves each selected cultivation by pIncrement positions in its bed. A first pass checks
    ''' every selected row and cancels the whole operation if any one of them cannot be moved. A
    ''' second pass renumbers each row, and views are refreshed only when something actually moved.
    ''' </summary>
    Private Sub moveLayoutLine(pIncrement As Integer)
        Dim lTargetBedChanged As Boolean = False
        Dim lChanged As Boolean = False
        Dim lMovedCellNumbers As List(Of Integer)
        Dim lLayoutsToHighlight As List(Of Integer)

        If lvCultivations.SelectedItems.Count = 0 Then Exit Sub

        For Each lSelectedItem As ListViewItem In lvCultivations.SelectedItems
            'for beds that can be moved
            If isMoveCultivationPossible(lSelectedItem.SubItems(31).Text) = False Then
                MsgBox("Cette opération n'est pas possible pour certaines cultures de votre sélection compte tenu de la disposition choisie pour sa planche. Les déplacements ne sont possible que pour disposition en côte à côte ou carré potager.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        lMovedCellNumbers = New List(Of Integer)
        lLayoutsToHighlight = New List(Of Integer)

        For Each lSelectedItem As ListViewItem In lvCultivations.SelectedItems
            Dim lCultivationID As Integer
            Dim lCellNumber As Integer
            Dim lBedID As Integer
            Dim lDestinationCellNumber As Integer

            lCultivationID = lSelectedItem.SubItems(31).Text
            lCellNumber = lSelectedItem.SubItems(1).Text
            ' The target position is the current number from column 1 plus the increment. For
            ' example, cell 3 with +1 targets cell 4.
            lDestinationCellNumber = lCellNumber + pIncrement

            'unless we move the first cell up in the list
            If pIncrement <> -1 OrElse lCellNumber <> 1 Then
                lBedID = getFieldValue("tblCultivations", "fCultivationID", lCultivationID, "fBedID")

                lLayoutsToHighlight.Add(lBedID)

                'get last column's cell number
                Dim lLastCellNumber As Object
                Dim lLayoutType As Integer

                lLayoutType = getValueFromQuery("SELECT fCultivationLayoutID FROM tblSeasonsBeds WHERE fBedID=" & lBedID & " AND fSeasonID=" & currentSeasonID & ";", "fCultivationLayoutID", Nothing)
                ' For layout 3 the last cell is rows times columns, so 3 rows by 4 columns gives
                ' 12. Other layouts use the highest location number among the bed's cultivations
                ' this season. A non-numeric result, such as a bed with no rows, becomes 0, and
                ' then any positive target is rejected.
                If lLayoutType = 3 Then
                    lLastCellNumber = getValueFromQuery("SELECT fRowsCount*fColumnsCount AS fTotalCell FROM tblSeasonsBeds WHERE fBedID=" & lBedID & " AND fSeasonID=" & currentSeasonID & ";", "fTotalCell", Nothing)
                    If IsNumeric(lLastCellNumber) = False Then
                        lLastCellNumber = 0
                    End If
                Else
                    lLastCellNumber = getValueFromQuery("SELECT Max(fLocationNumber) AS fLastLocationNumber From tblCultivations WHERE tblCultivations.fSeasonID = " & currentSeasonID & " And tblCultivations.fBedID = " & lBedID & ";", "fLastLocationNumber", Nothing)
                    If IsNumeric(lLastCellNumber) = False Then
                        lLastCellNumber = 0
                    End If
                End If

                ' A target past the last cell is skipped without telling the user.
                If lDestinationCellNumber <= lLastCellNumber Then
                    Dim lNewBed As Bed

                    ' The bed is loaded fresh with its current-season layout and contents so that
                    ' Renumber works on up-to-date cell numbers.
                    lNewBed = New Bed(lBedID)
                    lNewBed.SetLayout(currentSeasonID, -1)
                    lNewBed.Populate(currentSeasonID, False, False)

                    lNewBed.Renumber(pIncrement, lDestinationCellNumber, lCultivationID)

                    If lNewBed.ID = selectedBed.ID Then lTargetBedChanged = True
                    lChanged = True
                    ' This list collects cultivation IDs, and drawBed and the list refresh both
                    ' use it to mark the moved items.
                    lMovedCellNumbers.Add(lCultivationID)
                End If
            End If
        Next

        ' selectedBed and the area are reloaded only when a moved cultivation belonged to the bed
        ' on display.
        If lTargetBedChanged = True Then
            selectedBed.SetLayout(currentSeasonID, -1)
            selectedBed.Populate(currentSeasonID, False, False)

            'area refresh is usefull for areas with beds having different layouts
            selectedArea.Populate()

            'we let the user know what cells have moved and refresh the drawing
            drawBed(lMovedCellNumbers)
            drawArea()
        End If


        If lChanged = True Then
            refreshCultivationsListview(lMovedCellNumbers, lLayoutsToHighlight)
        End If

    End Sub

    Private Sub mnuCultivationLV_Delete_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_Delete.Click
        lvCultivations_deleteCultivations()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes each selected cultivation with its timeline, then renumbers
    ''' the remaining cultivations in affected beds whose current-season layout is 1 or 2. The
    ''' affected bed IDs come from each row's group Tag and are kept once each.
    ''' </summary>
    Private Sub lvCultivations_deleteCultivations()

        If lvCultivations.SelectedItems.Count = 0 Then
            MsgBox("Aucune culture sélectionnée", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Confirmez-vous vouloir supprimer " & lvCultivations.SelectedItems.Count & " culture(s)?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim lBeds As List(Of Integer)
            Dim lSelectedCultivations As List(Of Integer)

            lSelectedCultivations = New List(Of Integer)

            lBeds = New List(Of Integer)

            For Each lSelectedItem As ListViewItem In lvCultivations.SelectedItems
                'read and delete cultivation
                Dim lCultivationID As Integer

                lCultivationID = lSelectedItem.SubItems(31).Text
                lSelectedCultivations.Add(lCultivationID)

                If lBeds.Contains(lSelectedItem.Group.Tag) = False Then
                    lBeds.Add(lSelectedItem.Group.Tag)
                End If

                deleteCultivation(lCultivationID)
            Next

            For Each lBedID As Integer In lBeds
                Dim lLayout As Integer

                lLayout = getValueFromQuery("SELECT fCultivationLayoutID FROM tblSeasonsBeds WHERE fBedID=" & lBedID & " AND fSeasonID=" & currentSeasonID & ";", "fCultivationLayoutID", Nothing)
                If lLayout = 1 Or lLayout = 2 Then
                    renumberBedCultivations(lBedID)
                End If
            Next

            ' Both the area and the selected bed are reloaded from the database before redrawing,
            ' so deleted items disappear from the drawings.
            selectedArea.Populate()

            selectedBed.SetLayout(currentSeasonID, -1)
            selectedBed.Populate(currentSeasonID, False, False)

            refreshCultivationsListview(Nothing, lBeds)
            drawArea()
            drawBed(Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Deletes the cultivation's timeline first, and deletes the cultivation row only if that
    ''' succeeded. The result is True only when both deletions report success.
    ''' </summary>
    Private Function deleteCultivation(pCultivationID As Integer) As Boolean
        Dim lTimelineID As Integer
        Dim lSuccess1 As Boolean
        Dim lSuccess2 As Boolean

        lTimelineID = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fTimelineID")
        lSuccess1 = executeQuery("Suppression calendrier", "DELETE FROM tblTimelines WHERE fTimelineID=" & lTimelineID, Nothing)
        If lSuccess1 = True Then
            lSuccess2 = executeQuery("Suppression culture", "DELETE FROM tblCultivations WHERE fCultivationID=" & pCultivationID & ";", Nothing)
        Else
            lSuccess2 = False
        End If
        Return lSuccess2
    End Function

    ''' <summary>
    ''' Showing or hiding distances only redraws both zones, with no reload from the database.
    ''' </summary>
    Private Sub mnuDisplayShowDistances_Click(sender As Object, e As EventArgs) Handles mnuDisplayShowDistances.Click
        drawArea()
        drawBed(Nothing)
    End Sub

End Class
