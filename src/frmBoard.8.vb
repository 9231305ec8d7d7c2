' Handles the board form's list, association, task and navigation events. A drag from the
' cultivations list view, or the wish-list menu item, adds cultivations to a list through
' addToList, after which the list views refresh and the bed and area are redrawn. The association
' colouring depends on the cbShowAssociation index: cbShowAssociation_SelectedIndexChanged first
' reloads selectedBed with the right association flags, then applyAssociationColors recolours from
' them or from the tblAssociations table. The task history of the selected bed is rebuilt from
' reqScheduleMerged into per-day groups, and butBedTaskDelete reads back the hidden columns that
' rebuild writes. Selecting a garden cascades to its areas and beds, and closing the form saves
' display options to My.Settings and ends the application.
Imports System.Data.OleDb

Partial Public Class frmBoard
    Inherits Form

    Private Sub lvListContent_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lvListContent.DragDrop

        ' Without a valid target list there is nowhere to add to, so the drop is ignored entirely.
        If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = False Then Exit Sub

        Dim updateLayoutMarker As Boolean = False

        If e.Data.GetDataPresent(DataFormats.Text) Then

            ' Only this marker text is acted on; any other text dropped here skips the adding loop
            ' but still refreshes the views below.
            If e.Data.GetData(DataFormats.Text) = "cultivation_from_lvCultivations" Then

                For i As Integer = 0 To lvCultivations.SelectedItems.Count - 1

                    '(effect) de mettre à jour le layout seulement si une plante de la parcelle en cours est copiée

                    If lvCultivations.SelectedItems(i).Group.Tag = selectedBed.ID Then
                        updateLayoutMarker = True
                    End If

                    ' The hidden columns 31, 32 and 33 of lvCultivations hold the cultivation,
                    ' timeline and plant IDs, read by position; reordering those columns breaks
                    ' every reader in this file.
                    Dim vCultivationID As Integer = CInt(lvCultivations.SelectedItems(i).SubItems(31).Text)
                    Dim vTimelineID As Integer = CInt(lvCultivations.SelectedItems(i).SubItems(32).Text)
                    Dim vPlantID As Integer = CInt(lvCultivations.SelectedItems(i).SubItems(33).Text)

                    ' DragEventArgs.KeyState is a bit mask (1 left button, 2 right, 4 Shift, 8
                    ' Ctrl, 32 Alt); when the drop happens the button is already released, so the
                    ' value is exactly 8 only when Ctrl alone is held, and only that case passes
                    ' True.
                    If e.KeyState <> 8 Then
                        addToList(CInt(cbLists.ComboBox.SelectedValue), vCultivationID, vTimelineID, vPlantID, False)
                    Else
                        addToList(CInt(cbLists.ComboBox.SelectedValue), vCultivationID, vTimelineID, vPlantID, True)
                    End If
                Next

            End If

            ' Both list views are refreshed after any text drop, whatever the keys, so the moved
            ' or copied rows show in their new places.
            refreshListContentListview()
            refreshCultivationsListview(Nothing, Nothing)

            'si ce d&D est un movement pas une creation de nouvelle plantation dans list content
            If e.KeyState <> 8 Then
                If updateLayoutMarker Then
                    ' The bed is re-laid, reloaded and redrawn in that order, so the drawing uses
                    ' the updated layout; this happens only when a dragged row belonged to the bed
                    ' currently shown.
                    selectedBed.SetLayout(currentSeasonID, -1)
                    selectedBed.Populate(currentSeasonID, False, False)
                    drawBed(Nothing)
                End If
                ' The area is always redrawn after a move, since a dragged cultivation may belong
                ' to any of its beds.
                selectedArea.Populate()
                drawArea()
            End If

        End If

    End Sub

    Private Sub lvListContent_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles lvListContent.ItemDrag
        'indique ce qu'on fera avec le drag and drop
        lvCultivations.DoDragDrop("plant_from_lvListContent", DragDropEffects.All)
    End Sub

    Private Sub mnuList_New_Click(sender As Object, e As EventArgs) Handles mnuList_New.Click

        If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = True Then

            ' tblList_New returns the new list's ID; a value of 0 or less is treated as a failure
            ' and leaves the combo untouched.
            Dim newID As Integer = tblList_New()

            If newID > 0 Then
                ' The combo is refilled before selecting the new ID, otherwise that value would
                ' not be among its items and the selection would not take.
                fillComboBoxWithDB(cbLists.ComboBox, "tblLists", "fListID", "fLabel", -1, "", "")
                cbLists.ComboBox.SelectedValue = newID
                refreshListContentListview()

            End If

        End If

    End Sub

    Private Sub mnuList_Delete_Click(sender As Object, e As EventArgs) Handles mnuList_Delete.Click

        If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = True Then

            ' Here success is a return of 0, unlike New and Rename, which return a positive ID.
            If tblList_Delete(CInt(cbLists.ComboBox.SelectedValue), cbLists.ComboBox.Text) = 0 Then
                fillComboBoxWithDB(cbLists.ComboBox, "tblLists", "fListID", "fLabel", -1, "", "")

                'choisir "Mes Petits Légumes" par defaut
                cbLists.ComboBox.SelectedValue = 1

            End If

        End If

    End Sub

    Private Sub mnuList_Rename_Click(sender As Object, e As EventArgs) Handles mnuList_Rename.Click
        If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = True Then

            ' The rename returns the list's ID; the combo is reloaded and reselected so the new
            ' label shows.
            Dim newID As Integer = tblList_Rename(CInt(cbLists.ComboBox.SelectedValue), cbLists.ComboBox.Text)

            If newID > 0 Then
                fillComboBoxWithDB(cbLists.ComboBox, "tblLists", "fListID", "fLabel", -1, "", "")
                cbLists.ComboBox.SelectedValue = newID
            End If

        End If
    End Sub

    Private Sub applyAssociationColors()

        ' Index 1 and 2 colour the same way; their difference comes from how
        ' cbShowAssociation_SelectedIndexChanged populated selectedBed. Index 3 colours both list
        ' views against one chosen plant type. Any other index rebuilds both list views instead of
        ' colouring them.
        Select Case cbShowAssociation.SelectedIndex
            Case 1
                Call applyAssociationColors_selectedBed_cultivationListView()
            Case 2
                Call applyAssociationColors_selectedBed_cultivationListView()
            Case 3
                Call applyAssociationColors_plantTypeIDGiven_cultivationListView()
                Call applyAssociationColors_plantTypeIDGiven_listsContentListView()
            Case Else
                refreshCultivationsListview(Nothing, Nothing)
                refreshListContentListview()
        End Select

    End Sub

    Private Sub applyAssociationColors_selectedBed_cultivationListView()

        'colorise les plantes de la liste selon leurs association avec la parcelle selectionnee.

        For Each vItem As ListViewItem In lvCultivations.Items
            ' Each row is reset to black first, so colours from a previous mode do not stay on
            ' rows outside the bed or on rows with no association.
            vItem.ForeColor = Color.Black
            If vItem.Group.Tag = selectedBed.ID Then

                Dim vCultivationID As Integer = CInt(vItem.SubItems(31).Text)
                ' Only rows grouped under the selected bed are looked up, since GetCultivation
                ' searches that bed alone; rows of other beds stay black.
                Dim vCultivation As Cultivation = selectedBed.GetCultivation(vCultivationID)

                If vCultivation IsNot Nothing Then

                    If vCultivation.PositivelyAssociated = True Then
                        vItem.ForeColor = Color.Green
                    End If
                    ' The red test comes after the green one, so a cultivation flagged both ways
                    ' ends up red.
                    If vCultivation.NegativelyAssociated = True Then
                        vItem.ForeColor = Color.Red
                    End If

                End If

            End If
        Next

    End Sub


    Private Sub applyAssociationColors_plantTypeIDGiven_cultivationListView()

        If IsSelectedValueValid(cbAssociationPlantTypeID.SelectedValue) = False Then Exit Sub

        Dim vASSOCIATION_WITH_PlantTypeID As Integer = cbAssociationPlantTypeID.SelectedValue
        Dim vItemPlantTypeID As Integer
        Dim vValue As Integer


        For Each vItem As ListViewItem In lvCultivations.Items

            ' The placeholder row of an empty bed has no plant type.
            If vItem.SubItems.Count <= 34 Then Continue For
            ' In lvCultivations the plant type ID sits at column 34; a row with 34 or fewer
            ' subitems has no index 34 and is skipped by the line above.
            vItemPlantTypeID = vItem.SubItems(34).Text

            ' The pair is matched in both orders, so a row stored as (A,B) also answers a query
            ' for (B,A). Example: chosen type 5 and row type 9 match a row stored as 5,9 or as
            ' 9,5.
            vValue = CInt(getValueFromQuery("SELECT fValue FROM tblAssociations WHERE (fPlantTypeID_1=" & vASSOCIATION_WITH_PlantTypeID & " AND fPlantTypeID_2=" & vItemPlantTypeID & ") OR (fPlantTypeID_1=" & vItemPlantTypeID & " AND fPlantTypeID_2=" & vASSOCIATION_WITH_PlantTypeID & ");", "fValue", Nothing))

            ' fValue 1 means green and 0 means red; any other value leaves the row black.
            If vValue = 1 Then
                vItem.ForeColor = Color.Green
            ElseIf vValue = 0 Then
                vItem.ForeColor = Color.Red
            Else
                vItem.ForeColor = Color.Black
            End If

        Next

    End Sub

    Private Sub applyAssociationColors_plantTypeIDGiven_listsContentListView()

        If IsSelectedValueValid(cbAssociationPlantTypeID.SelectedValue) = False Then Exit Sub

        Dim vASSOCIATION_WITH_PlantTypeID As Integer = cbAssociationPlantTypeID.SelectedValue
        Dim vItemPlantTypeID As Integer
        Dim vValue As Integer

        For Each vItem As ListViewItem In lvListContent.Items

            ' In lvListContent the plant type ID is column 31, not 34 as in lvCultivations. No
            ' placeholder check is made here, so every row must have that column.
            vItemPlantTypeID = vItem.SubItems(31).Text

            vValue = CInt(getValueFromQuery("SELECT fValue FROM tblAssociations WHERE (fPlantTypeID_1=" & vASSOCIATION_WITH_PlantTypeID & " AND fPlantTypeID_2=" & vItemPlantTypeID & ") OR (fPlantTypeID_1=" & vItemPlantTypeID & " AND fPlantTypeID_2=" & vASSOCIATION_WITH_PlantTypeID & ");", "fValue", Nothing))

            If vValue = 1 Then
                vItem.ForeColor = Color.Green
            ElseIf vValue = 0 Then
                vItem.ForeColor = Color.Red
            Else
                vItem.ForeColor = Color.Black
            End If

        Next

    End Sub

    Private Sub mnuListsContentLV_Remove_Click(sender As Object, e As EventArgs) Handles mnuListsContentLV_Remove.Click
        ' A search result belongs to no list
        If lvListContent.SelectedItems.Count > 0 And cmsListsContentListview.SourceControl IsNot lvSearchContent Then

            For i As Integer = 0 To lvListContent.SelectedItems.Count - 1

                ' Column 27 holds the list-to-plant relation ID and column 30 the timeline ID;
                ' both the relation row and its timeline row are deleted for each selected item.
                Dim vRelationID As Integer = CInt(lvListContent.SelectedItems(i).SubItems(27).Text)
                Dim vTimelineID As Integer = CInt(lvListContent.SelectedItems(i).SubItems(30).Text)

                executeQuery("Retrait d'une plante d'une liste", "DELETE FROM tblListsPlants WHERE fListPlantID=" & vRelationID & ";", Nothing)
                executeQuery("Suppression d'une timeline", "DELETE FROM tblTimelines WHERE fTimelineID=" & vTimelineID & ";", Nothing)

            Next

            ' The list view is rebuilt only once, after all deletions.
            refreshListContentListview()

        Else

            MsgBox("Aucun élément sélectionné", vbExclamation)

        End If
    End Sub

    Private Sub cbShowAssociation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbShowAssociation.SelectedIndexChanged

        ' The plant type picker is hidden first and shown again only for index 3, so it never
        ' stays visible after leaving that mode.
        cbAssociationPlantTypeID.Visible = False

        If cbShowAssociation.SelectedIndex = 3 Then
            cbAssociationPlantTypeID.Visible = True
        End If

        ' Index 1 reloads the bed with the associations of the whole bed, index 2 with those of
        ' the cultivations in contact.
        If cbShowAssociation.SelectedIndex = 1 Then
            selectedBed.Populate(currentSeasonID, True, False)
        ElseIf cbShowAssociation.SelectedIndex = 2 Then
            selectedBed.Populate(currentSeasonID, False, True)
        End If

        ' Colouring runs after the reload above, so the association flags read by
        ' applyAssociationColors_selectedBed_cultivationListView match the new mode.
        applyAssociationColors()

    End Sub

    Private Sub mnuPlanning_Click(sender As Object, e As EventArgs) Handles mnuPlanning.Click

        ' An already open planning form is brought to the front instead of opening a second one;
        ' otherwise the default instance is shown.
        Dim vForm As frmPlanning = CType(isFormAlreadyLoaded(frmPlanning), frmPlanning)

        If vForm IsNot Nothing Then
            vForm.Focus()
        Else
            Dim newForm As New frmPlanning()
            frmPlanning.Show()
        End If

    End Sub

    Private Sub cbCultivationsLayouts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCultivationsLayouts.SelectedIndexChanged

        If IsSelectedValueValid(cbCultivationsLayouts.SelectedValue) = True Then

            ' Only layout value 3 shows the row and column count inputs; every other layout hides
            ' them.
            If cbCultivationsLayouts.SelectedValue = 3 Then

                txtLayoutColCount.Visible = True
                txtLayoutRowsCount.Visible = True
                lblLayoutRowsColCount.Visible = True

            Else

                txtLayoutColCount.Visible = False
                txtLayoutRowsCount.Visible = False
                lblLayoutRowsColCount.Visible = False

            End If

            ' Any valid layout choice shows the save warning, since the change is not stored until
            ' the season bed is saved.
            Me.tslWarningSave_seasonBed.Visible = True
        End If
    End Sub

    Private Sub mnuCultivationLV_editCultivation_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_editCultivation.Click
        ' Delegates to the edit button so the menu and the button share one code path.
        butEditPlant.PerformClick()
    End Sub

    Private Sub mnuCultivationLV_showPlantDetail_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_showPlantDetail.Click
        If lvCultivations.SelectedItems.Count > 0 Then
            ' Column 33 holds the plant ID; only the first selected row is shown.
            Call showPlantInPlantBook(CInt(lvCultivations.SelectedItems(0).SubItems(33).Text))
        End If
    End Sub

    Private Sub mnuCultivationLV_showBed_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_showBed.Click
        ' With no selected item nothing is shown. Group.Tag holds the bed ID.
        If lvCultivations.SelectedItems.Count > 0 Then cbBeds.ComboBox.SelectedValue = lvCultivations.SelectedItems(0).Group.Tag
    End Sub

    Private Sub mnuCultivationLV_addCultivation_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_addCultivation.Click
        ' When the clicked row belongs to another bed, that bed is selected first, then the same
        ' action as the add button runs.
        If lvCultivations.SelectedItems.Count > 0 AndAlso selectedBed.ID <> lvCultivations.SelectedItems(0).Group.Tag Then selectBed(CInt(lvCultivations.SelectedItems(0).Group.Tag))
        butAddPlant.PerformClick()
    End Sub

    Private Sub mnuCultivationLV_backLWishList_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_backLWishList.Click

        Dim updateLayoutMarker As Boolean = False

        ' SelectedItems(0) is read without a count check, so this handler expects a selected row.
        If lvCultivations.SelectedItems(0).Group.Tag = selectedBed.ID Then
            updateLayoutMarker = True
        End If

        Dim vCultivationID As Integer = CInt(lvCultivations.SelectedItems(0).SubItems(31).Text)
        Dim vTimelineID As Integer = CInt(lvCultivations.SelectedItems(0).SubItems(32).Text)
        Dim vPlantID As Integer = CInt(lvCultivations.SelectedItems(0).SubItems(33).Text)

        ' The cultivation always goes to list 1, whatever list the combo shows, as a move (False).
        addToList(1, vCultivationID, vTimelineID, vPlantID, False)

        ' The list view is refreshed only when it is currently showing list 1, the list that just
        ' changed.
        If cbLists.ComboBox.SelectedValue = 1 Then
            refreshListContentListview()
        End If

        refreshCultivationsListview(Nothing, Nothing)

        If updateLayoutMarker = True Then
            ' Same layout refresh as in the drag-drop handler: only when the row was in the shown
            ' bed; the area is redrawn in every case.
            selectedBed.SetLayout(currentSeasonID, -1)
            selectedBed.Populate(currentSeasonID, False, False)
            drawBed(Nothing)
        End If

        selectedArea.Populate()
        drawArea()

    End Sub

    Private Sub mnuListSearch_Click(sender As Object, e As EventArgs) Handles mnuListSearch.Click

        ' afficher l'onglet search
        tcBottom.SelectedIndex = 6
        ' The search tab is shown, then a search form is opened with this form as its sender,
        ' preset to search within the currently selected list.
        Dim newForm As New frmSearch()
        newForm.formSender = Me
        newForm.Show()
        newForm.cbOnList.SelectedValue = cbLists.ComboBox.SelectedValue

        newForm.chkOnList.CheckState = CheckState.Checked

    End Sub

    Private Sub mnuSearchCriteria_Click(sender As Object, e As EventArgs) Handles mnuSearchCriteria.Click
        Dim newForm As New frmSearch()
        newForm.formSender = Me
        newForm.Show()
    End Sub

    Private Sub mnuSearchRefresh_Click(sender As Object, e As EventArgs) Handles mnuSearchRefresh.Click
        refreshSearchContentListview()
    End Sub

    Private Sub mnuGroups_Click(sender As Object, e As EventArgs) Handles mnuGroups.Click
        ' Reuses an open groups form if there is one, otherwise opens a new one.
        Dim vForm As Form = isFormAlreadyLoaded(frmGroups)

        If vForm IsNot Nothing Then
            vForm.Focus()
        Else
            Dim newForm As New frmGroups()
            newForm.Show()
        End If
    End Sub

    Private Sub cbAssociationPlantTypeID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAssociationPlantTypeID.SelectedIndexChanged
        ' Recolours only when a real plant type is selected, so a cleared or transient selection
        ' does not trigger the per-row queries.
        If IsSelectedValueValid(cbAssociationPlantTypeID.SelectedValue) = True Then
            applyAssociationColors()
        End If
    End Sub

    Private Sub butBedTaskAdd_Click(sender As Object, e As EventArgs) Handles butBedTaskAdd.Click
        'vérifier qu'un bed a été sélectionné 
        If selectedArea IsNot Nothing And selectedBed IsNot Nothing Then

            'ouvrir le form de création de tâche
            Dim newform As New frmTask()
            newform.formSender = Me
            newform.Show()
            'spécifier dans le nouveau formulaire le bed courant
            newform.dtpDate.Value = Now
            newform.rbToDo.Enabled = False
            newform.rbScheduled.Checked = True

            For Each vControl As Label In newform.colTimelineItems
                vControl.Enabled = False
            Next

            newform.cbArea.SelectedValue = selectedArea.ID
            newform.cbBed.SelectedValue = selectedBed.ID

            newform = Nothing

        End If
    End Sub

    Private Sub butBedTaskDelete_Click(sender As Object, e As EventArgs) Handles butBedTaskDelete.Click
        'verif qu un item de bedTaskHistory est sélectionné
        If lvBedTaskHistory.SelectedItems.Count > 0 Then

            ' The count in the prompt is the whole selection, including tasks that will be refused
            ' below.
            If MsgBox("Confirmez-vous vouloir supprimer " & lvBedTaskHistory.SelectedItems.Count & " tâche(s) sélectionnée(s)?", vbQuestion + vbYesNo) = vbYes Then

                Dim ignoreAllActionType As Boolean = False
                ' Column 3 holds the raw task label and column 2 the task ID;
                ' refreshBedTasksHistory fills them in that order.
                For Each vItem As ListViewItem In lvBedTaskHistory.SelectedItems
                    ' A sowing or planting holds a cultivation's ID: it stays, as in the planning.
                    If vItem.SubItems(3).Text = "#SOWING" Or vItem.SubItems(3).Text = "#PLANTING" Then
                        ' The warning is shown once per deletion, however many linked tasks are
                        ' selected, while the other tasks are still deleted.
                        If ignoreAllActionType = False Then
                            MsgBox("Impossible de supprimer certaines tâches sélectionnées car elles sont liées à des cultures. Vous devez supprimer les cultures concernées ou changer leur mode de culture.", 48)
                            ignoreAllActionType = True
                        End If
                    Else
                        ' Val returns 0 for text that is not numeric, so such a row deletes no
                        ' task rather than raising an error.
                        executeQuery("Suppression tâche", "DELETE FROM tblTasks WHERE fTaskID=" & CLng(Val(vItem.SubItems(2).Text)) & ";", Nothing)
                    End If
                Next

                refreshBedTasksHistory()

            End If

        Else
            MsgBox("Aucune tâche sélectionnée", vbExclamation)
        End If

    End Sub

    Sub refreshBedTasksHistory()

        ' Needs both a selected bed and a valid season; otherwise the history is left as it is.
        If selectedBed IsNot Nothing And IsSelectedValueValid(cbSeason.ComboBox.SelectedValue) = True Then

            lvBedTaskHistory.Items.Clear()

            Using vConnection As New OleDbConnection(localDBConnectionString)

                vConnection.Open()

                ' Three kinds of rows are kept: tasks of this bed, tasks with fAreaID=0, and tasks
                ' of this area with fBedID=0, which apply to the whole area.
                Dim vSQL_requestString As String = "SELECT * FROM reqScheduleMerged WHERE fBedID=" & selectedBed.ID & " OR fAreaID=0 OR (fAreaID=" & selectedArea.ID & " AND fBedID=0);"

                Dim vOleDbCommand As New OleDbCommand(vSQL_requestString, vConnection)
                vOleDbCommand.Parameters.AddWithValue("@pSeasonID", cbSeason.ComboBox.SelectedValue)

                Dim vResultSet As OleDbDataReader = vOleDbCommand.ExecuteReader()

                Dim vItemDate As Date
                ' The 1900-01-01 start value differs from any real task date, so the first dated
                ' row always opens a group.
                Dim vCultivationDate As New Date(1900, 1, 1)
                Dim vBedTaskHistoryGroup As ListViewGroup = Nothing

                While vResultSet.Read
                    If Not IsDBNull(vResultSet.GetValue("fDate")) Then

                        ' The date is rebuilt from year, month and day to drop the time, so tasks
                        ' at 09:00 and 14:30 on the same day compare equal and share a group.
                        vItemDate = New Date(CDate(vResultSet.GetDateTime("fDate")).Year, CDate(vResultSet.GetDateTime("fDate")).Month, CDate(vResultSet.GetDateTime("fDate")).Day)

                        ' A new group opens whenever a row's day differs from the previous row's,
                        ' so one group per day needs the rows to come in date order.
                        If vItemDate <> vCultivationDate Then

                            'ajouter 1 group pour chaque date
                            Dim vDayName As String = currentCulture.DateTimeFormat.GetDayName(vItemDate.DayOfWeek)
                            vBedTaskHistoryGroup = New ListViewGroup()
                            vBedTaskHistoryGroup.Tag = vItemDate
                            vBedTaskHistoryGroup.Header = vDayName & " " & vItemDate
                            lvBedTaskHistory.Groups.Add(vBedTaskHistoryGroup)

                            vCultivationDate = vItemDate

                        End If

                        'ajouter les cultivations dans leur groupe
                        Dim vItem As New ListViewItem()
                        With vItem
                            .UseItemStyleForSubItems = False
                            .Group = vBedTaskHistoryGroup

                            If vResultSet.GetValue("fTaskLabel") = "#SOWING" Then
                                ' Only seeding processes 1 to 4 get a label; any other value
                                ' leaves the row text empty.
                                Select Case vResultSet.GetValue("fSeedingProcessID")
                                    Case 1
                                        .Text = "Semi en intérieur pour repiquage"
                                    Case 2
                                        .Text = "Semi en serre pour repiquage"
                                    Case 3
                                        .Text = "Semi en place sous abris"
                                    Case 4
                                        .Text = "Semi en place en pleine terre"
                                End Select
                            ElseIf vResultSet.GetValue("fTaskLabel") = "#PLANTING" Then
                                .Text = "Repiquage en pleine terre"
                            Else
                                .Text = vResultSet.GetValue("fTaskLabel")
                            End If

                            ' The plant label column is always added, empty when there is none, so
                            ' the ID and raw label land at columns 2 and 3 as the delete handler
                            ' expects.
                            If vResultSet.GetValue("fPlantLabel").ToString = "" Then
                                .SubItems.Add("")
                            Else
                                .SubItems.Add(vResultSet.GetValue("fPlantLabel"))
                            End If

                            'ajouter le taskID
                            .SubItems.Add(vResultSet.GetValue("fID"))
                            ' The raw label is kept in column 3 because the visible text of
                            ' sowings and plantings is replaced above.
                            .SubItems.Add(vResultSet.GetValue("fTaskLabel"))

                        End With
                        lvBedTaskHistory.Items.Add(vItem)
                    End If
                End While
                vResultSet.Close()

            End Using

        End If

    End Sub

    Private Sub cbGarden_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGarden.SelectedIndexChanged
        'jardin
        If IsSelectedValueValid(cbGarden.ComboBox.SelectedValue) = True Then
            ' The garden is loaded only for a valid selection, so placeholder or transient values
            ' are ignored.
            selectGarden(cbGarden.ComboBox.SelectedValue)
        End If
    End Sub

    Private Sub selectGarden(pGardenID As Integer)
        ' The form is cleared before currentGardenID changes and before the areas are refilled
        ' with the garden's areas only.
        clearForm()
        currentGardenID = pGardenID

        ' pour le garden selectionne , filtrer les zones
        fillComboBoxWithDB(cbAreas.ComboBox, "tblAreas", "fAreaID", "fLabel", -1, "fGardenID=" & currentGardenID, "")

        ' With no area in this garden no area or bed is selected, but the cultivations list view
        ' is still refreshed below.
        If IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = True Then
            selectArea(cbAreas.ComboBox.SelectedValue)

            If selectedBed IsNot Nothing Then
                highlightBedInListView(selectedBed.ID)
            End If
        End If

        refreshCultivationsListview(Nothing, Nothing)

    End Sub


    Private Sub frmBoard_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Display menu states are saved on close so they can be restored on the next start.
        My.Settings.frmBoard_mnuDisplayBedLabel_Checked = mnuDisplayBedLabel.Checked
        My.Settings.frmBoard_mnuDisplayDrawAllCultivations_Checked = mnuDisplayDrawAllCultivations.Checked
        My.Settings.frmBoard_mnuDisplayPlannedOptions_Checked = mnuDisplayPlannedOptions.Checked
        My.Settings.frmBoard_mnuDisplayShowDistances_Checked = mnuDisplayShowDistances.Checked
        My.Settings.frmBoard_mnuDisplayPlannedOptionsStatus_Checked = mnuDisplayPlannedOptionsStatus.Checked

        If IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = True Then
            ' The area is saved only when the selection is valid, so an empty or invalid selection
            ' keeps the last stored area.
            My.Settings.lastSetting_AreaID = cbAreas.ComboBox.SelectedValue

        End If

        ' Closing the board ends the whole application, including any other forms still open.
        Application.Exit()
    End Sub


    Private Sub butBedPlanning_Click(sender As Object, e As EventArgs) Handles butBedPlanning.Click
        Dim vForm As frmPlanning = CType(isFormAlreadyLoaded(frmPlanning), frmPlanning)

        If vForm IsNot Nothing Then
            'activer la section si elle est deja ouverte
            vForm.Focus()
        Else
            'Ouvrir le form si il nest pas visible        
            Dim vNewForm As New frmPlanning()

            ' envoyer les infos de la parcelle selectionee dans le planning
            If selectedArea IsNot Nothing Then frmPlanning.showAreaID = selectedArea.ID
            ' The area and bed IDs are set on the default planning instance before it is shown, so
            ' it opens on the current selection; none are set when the form is already open and
            ' only focused.
            If selectedBed IsNot Nothing Then frmPlanning.showBedID = selectedBed.ID

            frmPlanning.Show()

        End If

    End Sub

End Class
