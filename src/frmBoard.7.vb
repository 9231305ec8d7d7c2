' Handles the board form's cultivations list view, its drawing-zone hover feedback and its
' plant-list drag targets. Cut and copy fill the shared cultivationsClipboard list, whose first
' element is the operation code (1 cut, 2 copy) and whose other elements are cultivation IDs;
' paste reads that list and moves or copies each cultivation into the selected bed slot. Drag and
' drop takes a parallel path, told apart by a text marker and the Ctrl/Alt key state. After each
' change the affected beds are gathered and the list view, the area drawing and the selected bed
' drawing are refreshed.
Partial Public Class frmBoard
   Inherits System.Windows.Forms.Form

#Region "RIGHT_CLICK_MENUS"

#Region "CULTIVATIONS_LISTVIEW"

   ''' <summary>
   ''' Enables context-menu items from the clipboard and the selection. List-view rows keep the
   ''' cultivation ID in sub-item 31 ("0" for a row with no cultivation), the location number in
   ''' sub-item 1, and the bed ID in the group Tag.
   ''' </summary>
   Private Sub cmsCultivationsListview_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsCultivationsListview.Opening

      mnuCultivationLV_Paste_Insert.Enabled = False
      mnuCultivationLV_Paste_Superpose.Enabled = False

      If cultivationsClipboard.Count = 0 Or lvCultivations.Items.Count = 0 Or lvCultivations.SelectedItems.Count = 0 Then
         mnuCultivationLV_Paste_Insert.Enabled = False
         mnuCultivationLV_Paste_Superpose.Enabled = False
      Else
         ' An empty slot can always take an inserted paste; superposing needs an existing
         ' cultivation to lie on.
         If lvCultivations.SelectedItems(0).SubItems(31).Text = "0" Then
            mnuCultivationLV_Paste_Insert.Enabled = True
         Else
            'si la disposition de la culture choisie est horizontale ou verticale alors insérer est possible, sinon non 
            Dim lResult As Integer = getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblCultivations WHERE fBedID=" & lvCultivations.SelectedItems(0).Group.Tag & " AND fSeasonID=" & currentSeasonID & " AND fLocationNumber=" & lvCultivations.SelectedItems(0).SubItems(1).Text & ";", "fTotal", Nothing)
            ' When the slot is occupied, superpose is allowed, and insert is allowed only for bed
            ' layouts 1 and 2. A count of 0 means the row's slot has nothing in the database, so
            ' it behaves like an empty slot.
            If lResult > 0 Then
               mnuCultivationLV_Paste_Superpose.Enabled = True
               Dim lLayoutID As Integer = getValueFromQuery("SELECT fCultivationLayoutID FROM tblSeasonsBeds WHERE fBedID=" & lvCultivations.SelectedItems(0).Group.Tag & " AND fSeasonID=" & currentSeasonID & ";", "fCultivationLayoutID", Nothing)
               If lLayoutID = 1 Or lLayoutID = 2 Then
                  mnuCultivationLV_Paste_Insert.Enabled = True
               End If
            Else
               mnuCultivationLV_Paste_Insert.Enabled = True
            End If

         End If

      End If

      mnuCultivationLV_Copy.Enabled = False
      mnuCultivationLV_Cut.Enabled = False
      mnuCultivationLV_backLWishList.Enabled = False
      mnuCultivationLV_Delete.Enabled = False
      ' Copy, cut, back-to-wish-list and delete are enabled as soon as one selected row holds a
      ' real cultivation (ID > 0); rows with ID 0 alone leave them disabled.
      If lvCultivations.SelectedItems.Count > 0 Then
         For Each lSelectedLine As ListViewItem In lvCultivations.SelectedItems
            If CInt(lSelectedLine.SubItems(31).Text) > 0 Then
               mnuCultivationLV_Copy.Enabled = True
               mnuCultivationLV_Cut.Enabled = True
               mnuCultivationLV_backLWishList.Enabled = True
               mnuCultivationLV_Delete.Enabled = True
               Exit For
            End If
         Next
      End If

      ' Only the first selected row decides whether edit and plant detail apply. These two items
      ' are left unchanged when nothing is selected.
      If lvCultivations.SelectedItems.Count > 0 Then
         If lvCultivations.SelectedItems(0).SubItems(31).Text = "0" Then
            mnuCultivationLV_editCultivation.Enabled = False
            mnuCultivationLV_showPlantDetail.Enabled = False
         Else
            mnuCultivationLV_editCultivation.Enabled = True
            mnuCultivationLV_showPlantDetail.Enabled = True
         End If
      End If

   End Sub

   Private Sub mnuCultivationLV_Cut_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_Cut.Click
      lvCultivationCutCopy(1)
   End Sub

   Private Sub mnuCultivationLV_Copy_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_Copy.Click
      lvCultivationCutCopy(2)
   End Sub

   ''' <summary>
   ''' Rebuilds the clipboard as [opcode, id1, id2, …] from the selected rows, skipping rows whose
   ''' ID is 0. Rows taken are greyed to show they are pending.
   ''' </summary>
   Private Sub lvCultivationCutCopy(pOpCode As Integer)

      cultivationsClipboard.Clear()
      cultivationsClipboard.Add(pOpCode)
      For Each lSelectedLine As ListViewItem In lvCultivations.SelectedItems
         Dim lCultivationID As Integer = lSelectedLine.SubItems(31).Text
         If lCultivationID > 0 Then
            cultivationsClipboard.Add(lCultivationID)
            lSelectedLine.SubItems(0).ForeColor = Color.Gray
         End If
      Next

   End Sub

   ''' <summary>
   ''' Pastes every clipboard ID into the slot of the first selected row. pSuperpose picks the
   ''' fourth MoveCultivation argument, and the clipboard opcode picks the fifth (cut or copy).
   ''' </summary>
   Private Sub lvCultivationPaste(pSuperpose As Boolean)
      If lvCultivations.SelectedItems.Count > 0 Then
         Dim lNewBedID As Integer = lvCultivations.SelectedItems(0).Group.Tag
         Dim lBedID As Integer
         ' Collects the target bed plus every source bed, so the refresh covers rows that leave
         ' their old bed on a cut.
         Dim lEffectedBeds As New List(Of Integer) From {lNewBedID}
         Dim lNumberReference As String = lvCultivations.SelectedItems(0).SubItems(1).Text
         ' A row with no location number pastes into slot 1.
         If lNumberReference = "" Then lNumberReference = 1
         Dim lNewBed As New Bed(lNewBedID)
         lNewBed.SetLayout(currentSeasonID, -1)
         For i = 1 To cultivationsClipboard.Count - 1
            ' The source bed is read before MoveCultivation runs, which keeps the original bed of
            ' a cut cultivation in the refresh list.
            lBedID = getFieldValue("tblCultivations", "fCultivationID", cultivationsClipboard(i), "fBedID")
            If Not lEffectedBeds.Contains(lBedID) Then lEffectedBeds.Add(lBedID)
            If pSuperpose Then
               ' The last MoveCultivation argument is False for cut and True for copy. Superpose
               ' and insert both target the selected row's slot.
               If cultivationsClipboard(0) = 1 Then '1 = CUT
                  lNewBed.MoveCultivation(cultivationsClipboard(i), CInt(lNumberReference), 1, True, False)
               Else
                  lNewBed.MoveCultivation(cultivationsClipboard(i), CInt(lNumberReference), 1, True, True)
               End If
            Else
               If cultivationsClipboard(0) = 1 Then '1 = CUT
                  lNewBed.MoveCultivation(cultivationsClipboard(i), CInt(lNumberReference), 1, False, False)
               Else
                  lNewBed.MoveCultivation(cultivationsClipboard(i), CInt(lNumberReference), 1, False, True)
               End If
            End If
         Next
         ' The clipboard is emptied after any paste, copies included, so a second paste needs a
         ' new cut or copy.
         cultivationsClipboard.Clear()
         refreshCultivationsListview(Nothing, lEffectedBeds)

         ' The selected bed is re-laid-out and repopulated from the database before drawing,
         ' because MoveCultivation acted on a separate Bed instance.
         If Not selectedBed Is Nothing Then
            selectedBed.SetLayout(currentSeasonID, -1)
            selectedBed.Populate(currentSeasonID, False, False)
            drawArea()
            drawBed(Nothing)
         End If
      End If
   End Sub

   Private Sub mnuCultivationLV_Paste_Superpose_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_Paste_Superpose.Click
      lvCultivationPaste(True)
   End Sub

   ''' <summary>
   ''' The three display filters (all, area only, bed only) are kept mutually exclusive. Clicking an
   ''' unchecked item only checks it here; the list is refreshed here only when the item was already
   ''' checked.
   ''' </summary>
   Private Sub mnuLVCult_ShowOnlyBed_Click(sender As Object, e As EventArgs) Handles mnuLVCult_ShowOnlyBed.Click
      mnuLVCult_ShowAll.Checked = False
      mnuLVCult_ShowOnlyArea.Checked = False
      If Not mnuLVCult_ShowOnlyBed.Checked Then
         mnuLVCult_ShowOnlyBed.Checked = True
      Else
         refreshCultivationsListview(Nothing, Nothing)
      End If
   End Sub

   Private Sub mnuLVCult_ShowOnlyArea_Click(sender As Object, e As EventArgs) Handles mnuLVCult_ShowOnlyArea.Click
      mnuLVCult_ShowAll.Checked = False
      If Not mnuLVCult_ShowOnlyArea.Checked Then
         mnuLVCult_ShowOnlyArea.Checked = True
      Else
         refreshCultivationsListview(Nothing, Nothing)
      End If
      mnuLVCult_ShowOnlyBed.Checked = False
   End Sub

   Private Sub mnuLVCult_ShowAll_Click(sender As Object, e As EventArgs) Handles mnuLVCult_ShowAll.Click
      If Not mnuLVCult_ShowAll.Checked Then
         mnuLVCult_ShowAll.Checked = True
      Else
         refreshCultivationsListview(Nothing, Nothing)
      End If
      mnuLVCult_ShowOnlyArea.Checked = False
      mnuLVCult_ShowOnlyBed.Checked = False
   End Sub

   ''' <summary>
   ''' Adds one growing line to each selected cultivation. Every row is validated before any change,
   ''' so a single row on an unsuitable layout cancels the whole batch.
   ''' </summary>
   Private Sub butLVCult_addLine_Click(sender As Object, e As EventArgs) Handles butLVCult_addLine.Click
      If lvCultivations.SelectedItems.Count > 0 Then
         Dim lEffectedBeds As New List(Of Integer)
         'empécher l'ajout de ligne sur une culture plantée directement dans un tertre
         For Each lCultivationLine As ListViewItem In lvCultivations.SelectedItems
            If Not isChangeInLinePossible(lCultivationLine.SubItems(31).Text) Then
               MsgBox("Cette opération n'est pas possible pour certaines cultures de votre sélection compte tenu de la disposition choisie pour sa planche. L'ajout de ligne de culture n'est possible que pour les dispositions côte à côte sur la largeur ou sur la longeur. Pour modifier les quantités de plantes sur les autres type de disposition, vous devez cliquez sur la culture avec le bouton droit et sélectionner Editer la culture, puis modifier les espacements ou quantité.", MsgBoxStyle.Exclamation)
               Exit Sub
            End If
         Next

         Dim lEffectedCultivations As New List(Of Integer)
         For Each lCultivationLine As ListViewItem In lvCultivations.SelectedItems
            ' The new total is the shown line count in sub-item 2 plus one, e.g. 3 lines become 4.
            ' updateLayoutByLinesRowsCount gets the new total and the direction +1.
            Dim lNewTotal As Integer = CDbl(lCultivationLine.SubItems(2).Text) + 1
            updateLayoutByLinesRowsCount(lNewTotal, lCultivationLine, 1)
            lEffectedCultivations.Add(lCultivationLine.SubItems(31).Text)
            If Not lEffectedBeds.Contains(lCultivationLine.Group.Tag) Then lEffectedBeds.Add(lCultivationLine.Group.Tag)
         Next
         selectedBed.SetLayout(currentSeasonID, -1)
         selectedBed.Populate(currentSeasonID, False, False)
         drawBed(lEffectedCultivations)
         drawArea()
         refreshCultivationsListview(lEffectedCultivations, lEffectedBeds)
      Else
         MsgBox("Veuillez sélectioner au moins une ligne", MsgBoxStyle.Information)
      End If


   End Sub

   ''' <summary>
   ''' Removes one growing line from each selected cultivation, using the same all-or-nothing layout
   ''' check as the add button.
   ''' </summary>
   Private Sub butLVCult_removeLine_Click(sender As Object, e As EventArgs) Handles butLVCult_removeLine.Click
      If lvCultivations.SelectedItems.Count > 0 Then
         Dim lEffectedBeds As New List(Of Integer)
         'empécher le retrait de ligne sur une culture plantée directement dans un tertre
         For Each lCultivationLine As ListViewItem In lvCultivations.SelectedItems
            If Not isChangeInLinePossible(lCultivationLine.SubItems(31).Text) Then
               MsgBox("Cette opération n'est pas possible pour certaines cultures de votre sélection compte tenu de la disposition choisie pour sa planche. L'ajout de ligne de culture n'est possible que pour les dispositions côte à côte sur la largeur ou sur la longeur. Pour modifier les quantités de plantes sur les autres type de disposition, vous devez cliquez sur la culture avec le bouton droit et sélectionner Editer la culture, puis modifier les espacements ou quantité.", MsgBoxStyle.Exclamation)
               Exit Sub
            End If
         Next

         Dim lEffectedCultivations As New List(Of Integer)
         For Each lCultivationLine As ListViewItem In lvCultivations.SelectedItems
            Dim lNewtotal As Integer = CDbl(lCultivationLine.SubItems(2).Text) - 1
            ' A cultivation is never brought below one line. A row showing 1 would become 0, so it
            ' is skipped, while a row showing 3 becomes 2.
            If lNewtotal > 0 Then
               updateLayoutByLinesRowsCount(lNewtotal, lCultivationLine, -1)
               lEffectedCultivations.Add(lCultivationLine.SubItems(31).Text)
               If Not lEffectedBeds.Contains(lCultivationLine.Group.Tag) Then lEffectedBeds.Add(lCultivationLine.Group.Tag)
            End If
         Next
         ' If every selected row was already at one line, nothing changed and the redraw is
         ' skipped.
         If lEffectedCultivations.Count = 0 Then Exit Sub
         selectedBed.SetLayout(currentSeasonID, -1)
         selectedBed.Populate(currentSeasonID, False, False)
         drawBed(lEffectedCultivations)
         drawArea()
         refreshCultivationsListview(lEffectedCultivations, lEffectedBeds)
      Else
         MsgBox("Veuillez sélectioner au moins une ligne", MsgBoxStyle.Information)
      End If
   End Sub

   ''' <summary>
   ''' Looks up the layout of the cultivation's bed for the current season through the join. Only
   ''' layouts 1 and 2 allow line changes, which matches the warning shown by the add and remove
   ''' buttons.
   ''' </summary>
   Private Function isChangeInLinePossible(pCultivationID As Integer) As Boolean
      Dim lLayout As Integer = getValueFromQuery("SELECT tblSeasonsBeds.fCultivationLayoutID FROM tblCultivations INNER JOIN tblSeasonsBeds ON tblCultivations.fBedID = tblSeasonsBeds.fBedID WHERE tblCultivations.fCultivationID=" & pCultivationID & " AND tblSeasonsBeds.fSeasonID=" & currentSeasonID & ";", "fCultivationLayoutID", Nothing)
      If lLayout = 1 Or lLayout = 2 Then
         Return True
      Else
         Return False
      End If

   End Function

   ''' <summary>
   ''' Same lookup as isChangeInLinePossible, but a move is also allowed on layout 3.
   ''' </summary>
   Private Function isMoveCultivationPossible(pCultivationID As Integer) As Boolean
      Dim lLayout As Integer = getValueFromQuery("SELECT tblSeasonsBeds.fCultivationLayoutID FROM tblCultivations INNER JOIN tblSeasonsBeds ON tblCultivations.fBedID = tblSeasonsBeds.fBedID WHERE tblCultivations.fCultivationID=" & pCultivationID & " AND tblSeasonsBeds.fSeasonID=" & currentSeasonID & ";", "fCultivationLayoutID", Nothing)
      If lLayout = 1 Or lLayout = 2 Or lLayout = 3 Then
         Return True
      Else
         Return False
      End If

   End Function

   Private Sub butLVCult_moveUp_Click(sender As Object, e As EventArgs) Handles butLVCult_moveUp.Click
      moveLayoutLine(-1)
   End Sub

   Private Sub butLVCult_moveDown_Click(sender As Object, e As EventArgs) Handles butLVCult_moveDown.Click
      moveLayoutLine(1)
   End Sub

   Private Sub mnuCultivationLV_Paste_Insert_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_Paste_Insert.Click
      lvCultivationPaste(False)
   End Sub

   ''' <summary>
   ''' Drag-over feedback applies only when the pointer is over a row. KeyState 9 is Ctrl plus the
   ''' left mouse button, which shows Copy; Alt (33) and every other state show Move.
   ''' </summary>
   Private Sub lvCultivations_DragOver(sender As Object, e As DragEventArgs) Handles lvCultivations.DragOver
      Dim l As ListViewItem = lvCultivations.HitTest(lvCultivations.PointToClient(New Point(e.X, e.Y))).Item
      If Not l Is Nothing Then
         Dim lTarget As ListViewGroup = l.Group
         Select Case e.KeyState
            Case 9 'CTRL
               e.Effect = DragDropEffects.Copy
            Case 33 'ALT
               e.Effect = DragDropEffects.Move
            Case Else
               e.Effect = DragDropEffects.Move
         End Select
      End If
   End Sub

   Private Sub lvCultivations_DragDrop(sender As Object, e As DragEventArgs) Handles lvCultivations.DragDrop
      'Find out if we are on a row or in the group, then obtain the respective objects
      Dim l As ListViewItem = lvCultivations.HitTest(lvCultivations.PointToClient(New Point(e.X, e.Y))).Item
      ' Set when a dragged row comes from the currently selected bed, so that bed is redrawn even
      ' if it is not the drop target.
      Dim lBedAffectedByCopy As Boolean = False
      Dim lNewSelectionID As Integer
      If Not l Is Nothing AndAlso e.Data.GetDataPresent(DataFormats.Text) Then
         ' The drop target bed is built from the group of the row under the pointer and loaded for
         ' the current season before cultivations are added to it.
         Dim lTarget As Bed = New Bed(l.Group.Tag)
         lTarget.SetLayout(currentSeasonID, -1)
         lTarget.Populate(currentSeasonID, False, False)

         Dim lEffectedBeds As New List(Of Integer) From {lTarget.ID}

         Dim lDataTypeAuthorised As Object = e.Data.GetData(DataFormats.Text)
         ' The drag payload is a text marker naming its source, either the cultivations list or
         ' the list-content view.
         If lDataTypeAuthorised = "cultivation_from_lvCultivations" Then
            For i = 0 To lvCultivations.SelectedItems.Count - 1
               If Not selectedBed Is Nothing AndAlso lvCultivations.SelectedItems(i).Group.Tag = selectedBed.ID Then lBedAffectedByCopy = True
               If Not lEffectedBeds.Contains(lvCultivations.SelectedItems(i).Group.Tag) Then lEffectedBeds.Add(lvCultivations.SelectedItems(i).Group.Tag)
               Dim lCultivationID As Integer = lvCultivations.SelectedItems(i).SubItems(31).Text
               Dim lNumber As Integer = 1
               ' The target row's location number is used when numeric; otherwise the drop goes to
               ' slot 1.
               If IsNumeric(l.SubItems(1).Text) Then lNumber = l.SubItems(1).Text
               ' KeyState on drop is read as 8 = Ctrl (insert, copy), 32 = Alt (superpose, move),
               ' 40 = Ctrl+Alt (superpose, copy), and anything else = insert, move. The two flags
               ' match the clipboard paste.
               Select Case e.KeyState
                  Case 8
                     lTarget.MoveCultivation(lCultivationID, lNumber, 1, False, True)
                  Case 32
                     lTarget.MoveCultivation(lCultivationID, lNumber, 1, True, False)
                  Case 40
                     lTarget.MoveCultivation(lCultivationID, lNumber, 1, True, True)
                  Case Else
                     lTarget.MoveCultivation(lCultivationID, lNumber, 1, False, False)
               End Select

            Next


         ElseIf lDataTypeAuthorised = "plant_from_lvListContent" Then
            'copier une plante d'une liste et l'ajouter à une planche de cultures
            For i = 0 To lvListContent.SelectedItems.Count - 1
               ' List-content rows keep the list-plant ID in sub-item 27, the plant ID in 29 and
               ' the timeline ID in 30.
               Dim lListPlantID As Integer = lvListContent.SelectedItems(i).SubItems(27).Text
               Dim lPlantID As Integer = lvListContent.SelectedItems(i).SubItems(29).Text
               Dim lTimelineID As Integer = lvListContent.SelectedItems(i).SubItems(30).Text
               Dim lNumber As Integer = 1
               If IsNumeric(l.SubItems(1).Text) Then lNumber = l.SubItems(1).Text

               'alors copy ou bien ALT+copy
               If Not e.KeyState = 32 And Not e.KeyState = 40 Then
                  ' Without Alt the plant is appended after the bed's last slot. For example, a
                  ' highest location of 4 gives slot 5, and an empty bed, where MAX returns a
                  ' non-numeric value, gives slot 1. With Alt or Ctrl+Alt it keeps the target
                  ' row's slot number.
                  Dim lMaxLocationNumberInBed As Object = getValueFromQuery("SELECT MAX(fLocationNumber) As fMaxLocationNumber FROM tblCultivations WHERE fBedID= " & lTarget.ID & " And fSeasonID = " & currentSeasonID & ";", "fMaxLocationNumber", Nothing)
                  If Not IsNumeric(lMaxLocationNumberInBed) Then lMaxLocationNumberInBed = 0
                  lNumber = lMaxLocationNumberInBed + 1
               End If
               lTarget.AddCultivation(lPlantID, lTimelineID, 1, lNumber)
               ' Without Ctrl the drop is a move, so the list entry and its timeline are deleted
               ' after the cultivation is created.
               If Not e.KeyState = 8 And Not e.KeyState = 40 Then 'ce n'est pas une copie, donc on supprime la ligne plante de la liste
                  executeQuery("Retrait d'une plante d'une liste", "DELETE FROM tblListsPlants WHERE fListPlantID=" & lListPlantID & ";", Nothing)
                  executeQuery("Suppression d'une timeline", "DELETE FROM tblTimelines WHERE fTimelineID=" & lTimelineID & ";", Nothing)
               End If
            Next
            refreshListContentListview()
         End If


         ' The area is repopulated and redrawn after either kind of drop, since bed contents shown
         ' on the area may have changed.
         selectedArea.Populate()
         drawArea()

         'if selectedBed has been affected, draaw it
         If lBedAffectedByCopy Or (Not selectedBed Is Nothing AndAlso lTarget.ID = selectedBed.ID) Then
            selectedBed.SetLayout(currentSeasonID, -1)
            selectedBed.Populate(currentSeasonID, False, False)
            drawBed(Nothing)
         End If
         refreshCultivationsListview(New List(Of Integer) From {lNewSelectionID}, lEffectedBeds)

      End If


   End Sub


#End Region


#End Region

#Region "DrawingZone mouse over tooltips"
   ''' <summary>
   ''' Converts the pointer from screen pixels to bed units by dividing by the zoom ratio. For
   ''' example, with a ratio of 0.5 and e.X = 100, the cell is looked up at x = 200.
   ''' </summary>
   Private Sub drawingZoneBed_MouseMove(sender As Object, e As MouseEventArgs) Handles drawingZoneBed.MouseMove
      If Not selectedBed Is Nothing Then

         Dim lRatio As Decimal = selectedBed.BitmapZoomRatio
         Dim lRealX As Integer = Convert.ToInt32(e.X / lRatio)
         Dim lRealY As Integer = Convert.ToInt32(e.Y / lRatio)

         Dim lCell As BedCell = selectedBed.GetCell(lRealX, lRealY)

         If Not lCell Is Nothing Then
            ' tslLocalInfo.Tag holds the number last displayed, so the label is rebuilt only when
            ' the pointer enters a different cell. The Tag is shared with the area handler, which
            ' stores bed IDs in it.
            If tslLocalInfo.Tag <> lCell.Number Then
               Dim lCellArea As Decimal
               ' Dimensions are divided by 100 to show metres. For bed type 2 the cell area is
               ' taken as an ellipse, π·(L/2)·(W/2). For example, 100 × 60 gives 0.5 × 0.3 × π ≈
               ' 0.47 m²; other beds use L × W.
               If selectedBed.BedType = 2 Then
                  lCellArea = lCell.Length / 2 / 100 * lCell.Width / 2 / 100 * Math.PI
               Else
                  lCellArea = lCell.Length / 100 * lCell.Width / 100
               End If
               tslLocalInfo.Visible = True
               tslLocalInfo.Text = "Emplacement " & lCell.Number & " : " & (lCell.Length / 100) & "m x " & (lCell.Width / 100) & "m (" & lCellArea & "m²)"
               tslLocalInfo.Tag = lCell.Number
            End If
         Else
            tslLocalInfo.Visible = False
         End If

         ' GetBoxHelper receives the raw, unscaled pointer position, unlike GetCell. A tooltip is
         ' shown only when it returns text.
         Dim lBoxInfo As String = selectedBed.GetBoxHelper(e.X, e.Y)
         If Not lBoxInfo Is Nothing Then
            currentBedToolTipShowed.ToolTipIcon = ToolTipIcon.Info
            currentBedToolTipShowed.Show(lBoxInfo, drawingZoneBed)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Disposing the tooltip and creating a new one removes any balloon still on screen when the
   ''' pointer leaves, and leaves a fresh instance for the next hover.
   ''' </summary>
   Private Sub drawingZoneBed_MouseLeave(sender As Object, e As EventArgs) Handles drawingZoneBed.MouseLeave
      tslLocalInfo.Visible = False
      currentBedToolTipShowed.Dispose()
      currentBedToolTipShowed = New ToolTip
   End Sub

   ''' <summary>
   ''' Does the same as the bed hover, at area level: it scales the pointer by the area zoom ratio,
   ''' finds the bed under it, and shows its size in metres and its rectangular area.
   ''' </summary>
   Private Sub drawingZoneArea_MouseMove(sender As Object, e As MouseEventArgs) Handles drawingZoneArea.MouseMove
      If Not selectedArea Is Nothing Then

         Dim lRatio As Decimal = selectedArea.BitmapZoomRatio
         Dim lRealX As Integer = Convert.ToInt32(e.X / lRatio)
         Dim lRealY As Integer = Convert.ToInt32(e.Y / lRatio)
         Dim lBed As Bed = selectedArea.GetBed(lRealX, lRealY)
         If Not lBed Is Nothing Then
            If tslLocalInfo.Tag <> lBed.ID Then
               Dim lBedArea As Decimal = lBed.Length / 100 * lBed.Width / 100
               tslLocalInfo.Visible = True
               tslLocalInfo.Text = "Planche " & lBed.Label & " : " & (lBed.Length / 100) & "m x " & (lBed.Width / 100) & "m (" & lBedArea & "m²)"
               tslLocalInfo.Tag = lBed.ID
            End If
         Else

            tslLocalInfo.Visible = False
         End If
         Dim lBoxInfo As String = selectedArea.GetBoxHelper(e.X, e.Y)
         If Not lBoxInfo Is Nothing Then
            currentAreaToolTipShowed.ToolTipIcon = ToolTipIcon.Info
            currentAreaToolTipShowed.Show(lBoxInfo, drawingZoneArea)
         End If
      End If

   End Sub

   Private Sub drawingZoneArea_MouseLeave(sender As Object, e As EventArgs) Handles drawingZoneArea.MouseLeave
      tslLocalInfo.Visible = False
      currentAreaToolTipShowed.Dispose()
      currentAreaToolTipShowed = New ToolTip
   End Sub
#End Region

   ''' <summary>
   ''' Reloads the list-content view only when IsSelectedValueValid accepts the combo's value.
   ''' </summary>
   Private Sub cbLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbLists.SelectedIndexChanged
      If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = True Then
         refreshListContentListview()
      End If
   End Sub

   ''' <summary>
   ''' Drops on the list view are refused (None) while no valid list is selected. Otherwise Ctrl
   ''' plus the left button shows Copy, and every other state shows Move.
   ''' </summary>
   Private Sub lvListContent_DragOver(sender As Object, e As DragEventArgs) Handles lvListContent.DragOver
      If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = True Then
         Select Case e.KeyState
            Case 9 'CTRL
               e.Effect = DragDropEffects.Copy
            Case Else
               e.Effect = DragDropEffects.Move
         End Select
      Else
         e.Effect = DragDropEffects.None
      End If
   End Sub

   ''' <summary>
   ''' Adds a plant to a list with its own copy of the timeline, so the list row never shares a
   ''' timeline ID with the cultivation. The cultivation is deleted only when the insert succeeded
   ''' and pCreateCopy is False, so a failed insert never loses the cultivation.
   ''' </summary>
   Private Sub addToList(pListID As Integer, pCultivationID As Integer, pTimelineID As Integer, pPlantID As Integer, Optional pCreateCopy As Boolean = False)
      Dim lDuplicatedTimelineID As Integer = DuplicateTimeline(pTimelineID)
      Dim lQuery As String = "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) VALUES(" & pListID & ", " & pPlantID & ", " & lDuplicatedTimelineID & ")"
      If executeQuery("Ajout dans une liste", lQuery, Nothing) Then
         If Not pCreateCopy Then
            executeQuery("Suppression culture", "DELETE FROM tblCultivations WHERE fCultivationID=" & pCultivationID & ";", Nothing)
         End If
      End If
   End Sub

End Class
