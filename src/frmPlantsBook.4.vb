' Manages the growing calendars (timelines) of the variety or species open in the plants form. It
' also places a variety into a garden bed or a list, deletes records, and keeps the dependent
' controls in step. The open record is identified by txtID and txtRecordType: "Plant" is a
' variety, "PlantType" a species, "0" means nothing is chosen, and an ID that is not positive is
' treated as not yet saved. Each row of lvTimeline carries its fTimelineID in subitem 27, which
' the edit, delete and insert handlers all read. Results go back to the calling window through
' formSender, and the handlers rely on the shared currentSeasonID and currentClimateID.
Imports System.Data.OleDb

Partial Public Class frmPlantsBook
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens an empty frmTimeline for the current record. A variety's recurrence is found in two
    ''' lookups: tblPlants gives its fPlantTypeID, then tblPlantsTypes gives that species'
    ''' fRecurrenceID. Any other record type takes the recurrence from cbRecurrence instead.
    ''' </summary>
    Private Sub butTimelineNew_Click(sender As Object, e As EventArgs) Handles butTimelineNew.Click
        ' This is a text comparison, so only the exact "0" lands here; negative IDs fall through
        ' to the "save first" message below.
        If Me.txtID.Text = "0" Then
            MsgBox("Aucune plante ou espace sélectionnée.", vbExclamation)
        Else
            If CDbl(Me.txtID.Text) > 0 Then
                Dim myRolePlantTypeID As Integer
                Dim myRoleRecurrenceID As Integer
                Select Case Me.txtRecordType.Text
                    Case "Plant"
                        myRolePlantTypeID = getFieldValue("tblPlants", "fPlantID", CInt(Me.txtID.Text), "fPlantTypeID")
                        myRoleRecurrenceID = getFieldValue("tblPlantsTypes", "fPlantTypeID", myRolePlantTypeID, "fRecurrenceID")
                    Case Else
                        myRoleRecurrenceID = CInt(Me.cbRecurrence.SelectedValue)
                End Select

                Dim newTimeline As New frmTimeline
                newTimeline.txtID.Text = Me.txtID.Text
                newTimeline.txtRecordType.Text = Me.txtRecordType.Text
                newTimeline.txtRecurrenceID.Text = CStr(myRoleRecurrenceID)
                newTimeline.txtLabel.Text = Me.txtLabel.Text
                newTimeline.lblNote.Text = "Nouveau calendrier de culture"
                ' Passes "-1" as the calendar ID, whereas the edit path hands a real stored ID to
                ' loadTimeline.
                newTimeline.txtTimelineID.Text = "-1"
                ' Removes the first tab page of the child form; the edit path does the same.
                newTimeline.tcMain.Controls.RemoveAt(0)
                ' Gives the child window a reference back to this form.
                newTimeline.formSender = Me
                newTimeline.Show()
                ' Assigned after Show(), which raises the child's Load event, so the climate is
                ' applied to the combo as it stands once loading has run.
                newTimeline.cbClimate.SelectedValue = currentClimateID
            Else
                MsgBox("Veuillez d'abord enregistrer la fiche signalétique", vbExclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row goes through the edit button, so both gestures share one path.
    ''' </summary>
    Private Sub lvTimeline_DoubleClick(sender As Object, e As EventArgs) Handles lvTimeline.DoubleClick
        Me.butTimelineEdit.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens one frmTimeline per selected row; selecting three calendars opens three windows. The
    ''' recurrence is worked out once, with the same two-step lookup as the new-calendar handler,
    ''' and reused for every window.
    ''' </summary>
    Private Sub butTimelineEdit_Click(sender As Object, e As EventArgs) Handles butTimelineEdit.Click
        If Me.lvTimeline.SelectedItems.Count > 0 Then
            ' The record is saved before any lookup runs or any child window opens.
            saveForm()
            Dim myRolePlantTypeID As Integer
            Dim myRoleRecurrenceID As Integer
            Select Case Me.txtRecordType.Text
                Case "Plant"
                    myRolePlantTypeID = getFieldValue("tblPlants", "fPlantID", CInt(Me.txtID.Text), "fPlantTypeID")
                    myRoleRecurrenceID = getFieldValue("tblPlantsTypes", "fPlantTypeID", myRolePlantTypeID, "fRecurrenceID")
                Case Else
                    myRoleRecurrenceID = CInt(Me.cbRecurrence.SelectedValue)
            End Select

            For i As Integer = 0 To Me.lvTimeline.SelectedItems.Count - 1
                Dim newTimeline As New frmTimeline
                Dim aLVT As ListViewItem = Me.lvTimeline.SelectedItems(i)

                newTimeline.txtID.Text = Me.txtID.Text
                newTimeline.txtRecordType.Text = Me.txtRecordType.Text
                newTimeline.txtLabel.Text = Me.txtLabel.Text
                newTimeline.txtRecurrenceID.Text = CStr(myRoleRecurrenceID)
                newTimeline.lblNote.Text = "Modification d'un calendrier de culture"
                newTimeline.tcMain.Controls.RemoveAt(0)
                newTimeline.formSender = Me
                newTimeline.Show()
                ' Loads the calendar after Show(), using the ID held in the row's subitem 27.
                newTimeline.loadTimeline(CInt(aLVT.SubItems(27).Text))
            Next
        Else
            MsgBox("Sélectionnez les calendriers à modifier dans la liste.", vbExclamation)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every selected calendar after a single confirmation whose text includes how many
    ''' rows are selected.
    ''' </summary>
    Private Sub butTimelineDelete_Click(sender As Object, e As EventArgs) Handles butTimelineDelete.Click
        If Me.lvTimeline.SelectedItems.Count > 0 Then
            Dim myResponse As MsgBoxResult = MsgBox("Confirmez-vous vouloir supprimer " & Me.lvTimeline.SelectedItems.Count & " calendrier(s) sélectionné(s) ?", vbQuestion + vbYesNo)
            If myResponse = MsgBoxResult.Yes Then
                For i As Integer = 0 To Me.lvTimeline.SelectedItems.Count - 1
                    ' The IDs are read while the selection is still intact, since the list is
                    ' refreshed only after the loop ends.
                    Dim selectedTimelineID As Integer = CInt(Me.lvTimeline.SelectedItems(i).SubItems(27).Text)
                    ' "DELETE *" is the Access SQL form used through OleDb; the return value of
                    ' each delete is not checked.
                    executeQuery("Suppression calendrier", "DELETE * FROM tblTimelines WHERE fTimelineID=" & selectedTimelineID & ";")
                Next
                Me.refreshTimelineListView()
            End If
        Else
            MsgBox("Sélectionnez les calendriers à supprimer dans la liste.", vbExclamation)
        End If
    End Sub

    ''' <summary>
    ''' Places the current variety into a bed or a list, using one chosen calendar. The two
    ''' radio-button checks are separate If blocks, and the whole path needs a saved record of type
    ''' "Plant".
    ''' </summary>
    Private Sub butInsert_Click(sender As Object, e As EventArgs) Handles butInsert.Click
        If CDbl(Me.txtID.Text) > 0 Then
            If Me.txtRecordType.Text = "Plant" And CDbl(Me.txtID.Text) > 0 Then
                ' The quantity box is only validated when it is visible; refreshAddToBedControls
                ' decides visibility from the bed layout.
                If Me.txtAddToQuantities.Visible Then
                    If Not IsNumeric(Me.txtAddToQuantities.Text) Then
                        MsgBox("Le nombre entré n'est pas au format numérique correct", vbExclamation)
                        Me.txtAddToQuantities.Focus()
                        Exit Sub
                    End If
                End If

                Dim selectedTimelineID As Integer
                ' Calendar choice: with nothing selected and exactly one row, that row is used;
                ' with nothing selected and 0 or 2+ rows the user is asked to pick; with 2+
                ' selected the user is told only one is allowed.
                If Me.lvTimeline.SelectedItems.Count = 0 Then
                    If Me.lvTimeline.Items.Count = 1 Then
                        selectedTimelineID = CInt(Me.lvTimeline.Items(0).SubItems(27).Text)
                    Else
                        MsgBox("Vous n'avez pas sélectionné de calendrier. Cliquez dans la liste sur le calendrier souhaité.", vbExclamation)
                        Exit Sub
                    End If
                Else
                    If Me.lvTimeline.SelectedItems.Count > 1 Then
                        MsgBox("Vous avez sélectionné plusieurs calendrier. Seul un calendrier doit être sélectionné.", vbExclamation)
                        Exit Sub
                    Else
                        selectedTimelineID = CInt(Me.lvTimeline.SelectedItems(0).SubItems(27).Text)
                    End If
                End If

                ' Adding to a bed needs a current season, because the bed's layout is resolved per
                ' season before the cultivation is added.
                If Me.rbAddToBed.Checked Then
                    If currentSeasonID > 0 Then
                        Dim addToBed As New Bed(CInt(Me.cbAddToBed.SelectedValue))
                        addToBed.SetLayout(currentSeasonID)
                        Dim newCultivationID As Integer
                        ' A hidden quantity box is not checked above, so a blank one counts as 0.
                        Dim quantity As Integer = If(IsNumeric(Me.txtAddToQuantities.Text), CInt(Me.txtAddToQuantities.Text), 0)
                        ' The cell picker is only filled for layout 3; when no cell is chosen,
                        ' cell 1 is passed.
                        If Not Me.cbAddToBedCell.SelectedItem Is Nothing Then
                            newCultivationID = addToBed.AddCultivation(CInt(Me.txtID.Text), selectedTimelineID, quantity, CInt(Me.cbAddToBedCell.SelectedItem))
                        Else
                            newCultivationID = addToBed.AddCultivation(CInt(Me.txtID.Text), selectedTimelineID, quantity, 1)
                        End If
                        ' A positive ID signals that the cultivation was created; otherwise
                        ' nothing is refreshed and no message is shown here.
                        If newCultivationID > 0 Then
                            'Update currently selected area and/or bed
                            If Me.cbAddToArea.SelectedValue = selectedArea.ID Then
                                selectedArea.Populate()
                                formSender.drawArea()
                                If selectedBed.ID = addToBed.ID Then
                                    selectedBed.SetLayout(currentSeasonID)
                                    selectedBed.Populate(currentSeasonID)
                                    formSender.showBed(newCultivationID)
                                End If
                            End If

                            ' The cultivations list is refreshed, given the new cultivation ID and
                            ' its bed ID as one-item lists.
                            formSender.refreshCultivationsListview(New List(Of Integer) From {newCultivationID}, New List(Of Integer) From {addToBed.ID})
                            ' Walks the whole tree from its root so the nodes for this species and
                            ' variety are shown in black.
                            ungrayRecursive(Me.tvPlants.Nodes(0))
                            MsgBox("La variété a été ajoutée à la planche.", vbInformation)
                        End If
                    Else
                        MsgBox("Aucune saison en cours. Créez ou sélectionnez d'abord une saison.", vbExclamation)
                    End If
                End If

                ' The list row stores the ID returned by DuplicateTimeline, not the selected
                ' calendar's own ID.
                If Me.rbAddToList.Checked Then
                    If IsSelectedValueValid(Me.cbAddToList.SelectedValue) = True Then
                        Dim newTimelineID As Integer = DuplicateTimeline(selectedTimelineID)
                        Dim sql As String = "INSERT INTO tblListsPlants(fListID, fPlantID, fTimelineID) " _
                        & "VALUES(" & CInt(Me.cbAddToList.SelectedValue) & ", " & CInt(Me.txtID.Text) & ", " & newTimelineID & ")"

                        If executeQuery("Ajout d'une culture à une liste", sql) Then
                            ' Points the calling window's list combo at this list before
                            ' refreshing its contents, so the new entry is visible there.
                            Me.formSender.cbLists.ComboBox.SelectedValue = Me.cbAddToList.SelectedValue
                            Me.formSender.refreshListContentListview()
                            refreshListListview(CInt(Me.cbAddToList.SelectedValue))
                            MsgBox("La vaiété a été ajoutée à votre liste.", vbInformation)
                        Else
                            MsgBox("Erreur dans la requête", vbCritical)
                        End If
                    Else
                        MsgBox("Aucune liste sélectionnée", vbExclamation)
                    End If
                End If

            Else
                ' Reached for a saved record that is not a variety: species get their own message,
                ' and a blank type gets the generic one.
                If Me.txtRecordType.Text = "PlantType" Then
                    MsgBox("Vous ne pouvez pas insérer une espèce. Vous devez créer ou sélectionner une variété de cette espèce.", vbExclamation)
                ElseIf Me.txtRecordType.Text = "" Or CDbl(Me.txtID.Text) <= 0 Then
                    MsgBox("Aucune variété sélectionnée", vbExclamation)
                End If
            End If
        Else
            MsgBox("Pas d'enregistrement valide en cours ou vous n'avez pas encore sauver", vbExclamation)
        End If
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first. Node tags are a letter followed by an ID: "T" for a species, "P"
    ''' for a variety. Gray nodes matching the current species (cbPlantType) or variety (txtID) turn
    ''' black. Example: with species 5 and variety 42, gray nodes tagged "T5" and "P42" become black
    ''' and all others keep their colour. Every node needs a tag of at least one character.
    ''' </summary>
    Private Sub ungrayRecursive(pNodes As TreeNode)
        For Each myNode As TreeNode In pNodes.Nodes
            If myNode.Tag.ToString.Substring(0, 1) = "T" AndAlso myNode.Tag.ToString.Substring(1) = Me.cbPlantType.SelectedValue.ToString Then
                If myNode.ForeColor = Color.Gray Then
                    myNode.ForeColor = Color.Black
                End If
            End If

            If myNode.Tag.ToString.Substring(0, 1) = "P" AndAlso myNode.Tag.ToString.Substring(1) = Me.txtID.Text Then
                If myNode.ForeColor = Color.Gray Then
                    myNode.ForeColor = Color.Black
                End If
            End If
            ungrayRecursive(myNode)
        Next
    End Sub

    ''' <summary>
    ''' Default distances are only applied to a new, unsaved variety (ID "-1"); the unsaved-changes
    ''' warning shows for any change.
    ''' </summary>
    Private Sub cbPlantType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPlantType.SelectedIndexChanged
        If Me.txtRecordType.Text = "Plant" And Me.txtID.Text = "-1" Then
            setDefaultDistances()
        End If
        Me.tslWarningSave_info.Visible = True
    End Sub

    ''' <summary>
    ''' Copies each calendar of the selected species for the current climate into a new calendar
    ''' owned by this variety, then copies its fortnight periods.
    ''' </summary>
    Private Sub butImportTimelineFromPlantType_Click(sender As Object, e As EventArgs) Handles butImportTimelineFromPlantType.Click
        If Me.txtID.Text = "0" Then
            MsgBox("Pas de plante sélectionnée", vbExclamation)
        Else
            If CDbl(Me.txtID.Text) > 0 Then
                ' Despite its name, this variable holds the new timeline ID of each copy.
                Dim myNewPlantID As Integer
                Dim Response As MsgBoxResult = MsgBox("Les calendriers de l'espèce " & Me.cbPlantType.Text & " vont être importées pour le climat en cours. Confirmez-vous l'opération?", vbYesNo + vbQuestion)
                If Response = MsgBoxResult.Yes Then
                    Using connection As OleDb.OleDbConnection = New OleDbConnection(localDBConnectionString)
                        connection.Open()

                        Dim sql As String = "SELECT * FROM tblTimelines WHERE fPlantTypeID=? AND fClimateID=?;"
                        Dim command As OleDbCommand = New OleDbCommand(sql, connection)
                        ' OleDb parameters are positional ("?"), so the order of these two
                        ' AddWithValue calls must match the placeholders; the names do not matter.
                        command.Parameters.AddWithValue("@PlantTypeID", Me.cbPlantType.SelectedValue)
                        command.Parameters.AddWithValue("@ClimateID", currentClimateID)
                        Dim reader As OleDbDataReader
                        reader = command.ExecuteReader()
                        Do While reader.Read()

                            'First the timeline record
                            myNewPlantID = getNewID("tblTimelines", "fTimelineID")
                            ' INSERT…SELECT takes climate, area type and seeding process from the
                            ' source row, sets fTemplate to 1 and assigns the calendar to this
                            ' variety.
                            sql = "INSERT INTO tblTimelines (fTimelineID, fPlantID, fTemplate, fClimateID, fAreaTypeID, fSeedingProcessID) " _
                                & " SELECT " & myNewPlantID & ", " & CInt(Me.txtID.Text) & ", 1, fClimateID, fAreaTypeID, fSeedingProcessID FROM tblTimelines WHERE fTimelineID=" & reader.GetValue("fTimelineID") & ";"
                            ' Periods are only copied when the calendar row was inserted; the
                            ' result of the period copy is not checked.
                            If executeQuery("Création du calendrier de culture", sql) Then

                                'Then the related periods
                                sql = "INSERT INTO tblTimelinesPeriods (fTimelineID, fFortnightNumber, fSowingInside, fSowingOutside, fPlanting, fHarvest) " _
                                & " SELECT " & myNewPlantID & ", fFortnightNumber, fSowingInside, fSowingOutside, fPlanting, fHarvest FROM tblTimelinesPeriods WHERE fTimelineID=" & reader.GetValue("fTimelineID") & ";"
                                executeQuery("Création des périodes du calendrier de culture", sql)
                            End If
                        Loop

                        ' The reader is closed before the Using block disposes the connection.
                        reader.Close()
                    End Using
                    Me.refreshTimelineListView()
                End If
            Else
                MsgBox("Veuillez d'abord enregistrer la fiche signalétique", vbExclamation)
            End If

        End If
    End Sub

    Private Sub cbAddToArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAddToArea.SelectedIndexChanged
        refreshCbAddToBedComboBox()
    End Sub

    ''' <summary>
    ''' Refills the bed combo with the beds of the chosen area. It runs only when the area's
    ''' SelectedValue is numeric, for example not while the combo is empty.
    ''' </summary>
    Sub refreshCbAddToBedComboBox()
        Dim valid As Boolean = True
        If Not IsNumeric(Me.cbAddToArea.SelectedValue) Then
            valid = False
        End If

        If valid Then
            fillComboBoxWithDB(Me.cbAddToBed, "tblBeds", "fBedID", "fLabel", -1, "fAreaID=" & CInt(Me.cbAddToArea.SelectedValue))
        End If
    End Sub

    Private Sub cbAddToBed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAddToBed.SelectedIndexChanged
        refreshAddToBedControls()
    End Sub

    ''' <summary>
    ''' Hides all three placement controls, then shows the right ones for the bed's layout in the
    ''' current season: layouts 1 and 2 ask for a row count, 3 offers a cell number, 4 shows
    ''' nothing, and any other layout asks for a plant count.
    ''' </summary>
    Sub refreshAddToBedControls()
        Dim valid As Boolean = True
        If Not IsNumeric(Me.cbAddToBed.SelectedValue) Then
            valid = False
        End If

        If valid Then
            Dim currentBed As New Bed(CInt(Me.cbAddToBed.SelectedValue))
            currentBed.SetLayout(currentSeasonID)
            Me.txtAddToQuantities.Visible = False
            Me.cbAddToBedCell.Visible = False
            Me.lblAddToLocation.Visible = False
            Select Case currentBed.LayoutID
                Case 1
                    Me.lblAddToLocation.Text = "Nombre de lignes :"
                    Me.lblAddToLocation.Visible = True
                    Me.txtAddToQuantities.Visible = True
                Case 2
                    Me.lblAddToLocation.Text = "Nombre de lignes :"
                    Me.lblAddToLocation.Visible = True
                    Me.txtAddToQuantities.Visible = True
                Case 3
                    Me.lblAddToLocation.Text = "Emplacement :"
                    Me.lblAddToLocation.Visible = True
                    Me.cbAddToBedCell.Visible = True
                    ' The list is cleared first so choosing beds one after another does not pile
                    ' up numbers. Example: a bed with 6 cells offers 1 to 6.
                    Me.cbAddToBedCell.Items.Clear()
                    For i As Integer = 1 To currentBed.Cells.Count
                        Me.cbAddToBedCell.Items.Add(i)
                    Next
                Case 4
                    'Nothing to do there
                Case Else
                    Me.lblAddToLocation.Text = "Nombre de plants :"
                    Me.lblAddToLocation.Visible = True
                    Me.txtAddToQuantities.Visible = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Choosing a list also selects the list option, so the insert button takes the list path.
    ''' </summary>
    Private Sub cbAddToList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAddToList.SelectedIndexChanged
        Me.rbAddToList.Checked = True
    End Sub

    ''' <summary>
    ''' Deletes the open variety or species once nothing refers to it. Each delete runs only if the
    ''' previous one succeeded: calendars first, then the record itself.
    ''' </summary>
    Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click
        If CDbl(Me.txtID.Text) > 0 Then
            If Me.txtRecordType.Text = "Plant" Then
                ' A variety used in any cultivation is refused.
                Dim usedInCultivationCount As Object = getRowsCount("tblCultivations", "fPlantID= " & CInt(Me.txtID.Text))
                If usedInCultivationCount > 0 Then
                    MsgBox("Impossible de supprimer cette variété. Elle a été utilisée pour des plantations", vbExclamation)
                Else
                    Dim myResponse As MsgBoxResult = MsgBox("Confirmez-vous vouloir supprimer la variété " & txtLabel.Text & " ? ATTENTION : cette opération est irréversible.", vbYesNo + vbQuestion)
                    If myResponse = MsgBoxResult.Yes Then
                        If executeQuery("Suppression variété", "DELETE * FROM tblTimelines WHERE fPlantID=" & CInt(Me.txtID.Text) & ";") Then
                            If executeQuery("Suppression variété", "DELETE * FROM tblPlants WHERE fPlantID=" & CInt(Me.txtID.Text) & ";") Then
                                refreshPlantsTreeView()
                                Me.initForm()
                            End If
                        End If
                    End If
                End If
            Else
                ' Reference counts from three tables are summed. Example: 2 varieties + 0 beds + 1
                ' group = 3, so the delete is refused.
                Dim usedInPlantCount As Integer = getRowsCount("tblPlants", "fPlantTypeID=" & CInt(Me.txtID.Text))
                usedInPlantCount = usedInPlantCount + getRowsCount("tblBedsPlantsTypes", "fPlantTypeID=" & CInt(Me.txtID.Text))
                usedInPlantCount = usedInPlantCount + getRowsCount("tblGroupsPlantsTypes", "fPlantTypeID=" & CInt(Me.txtID.Text))
                If usedInPlantCount > 0 Then
                    MsgBox("Impossible de supprimer cette espèce car elle utilisée ailleurs. Supprimer d'abord tous les enregistrements mentionnant cette espèce (variétés et listes).", vbExclamation)
                Else
                    Dim myResponse As MsgBoxResult = MsgBox("Confirmez-vous vouloir supprimer l'espèce " & txtLabel.Text & " ? ATTENTION : cette opération est irréversible.", vbYesNo + vbQuestion)
                    If myResponse = MsgBoxResult.Yes Then
                        If executeQuery("Suppression espèce", "DELETE * FROM tblTimelines WHERE fPlantTypeID=" & CInt(Me.txtID.Text) & ";") Then
                            ' Associations are removed whether the species sits on either side of
                            ' the pair.
                            If executeQuery("Suppression espèce", "DELETE * FROM tblAssociations WHERE fPlantTypeID_1=" & CInt(Me.txtID.Text) & " OR fPlantTypeID_2=" & CInt(Me.txtID.Text) & ";") Then
                                If executeQuery("Suppression espèce", "DELETE * FROM tblPlantsTypes WHERE fPlantTypeID=" & CInt(Me.txtID.Text) & ";") Then
                                    ' Releases the displayed image and the image list, then forces
                                    ' a collection, so handles that may hold the PNG open are
                                    ' freed before the file is deleted.
                                    Me.pbPlantType.Image.Dispose()
                                    ilPlantsTypes.Dispose()
                                    GC.Collect()
                                    ' Example: with ID 12 the path is <app
                                    ' folder>/Images/PlantsTypes/<currentCultivationImageTemplate>/12.png.
                                    Dim fileName As String = My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/" & Me.txtID.Text & ".png"
                                    If IO.File.Exists(fileName) Then
                                        Try
                                            ' Failing to delete the file is reported, but the
                                            ' clean-up continues.
                                            Kill(fileName)
                                        Catch ex As Exception
                                            MsgBox("Erreur lors de la suppression de l'image de l'espèce : " & ex.Message & ". La procédure va continuer.", vbCritical)
                                        End Try
                                    End If
                                    ' Reloads the images, the tree and the form, then refills the
                                    ' species combo so the deleted species no longer appears.
                                    reloadImageList()
                                    refreshPlantsTreeView()
                                    Me.initForm()
                                    fillComboBoxWithDB(Me.cbPlantType, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            MsgBox("Aucune espèce ou variété sélectionnée", vbExclamation)
        End If
    End Sub

    ''' <summary>
    ''' Any edit to the label shows the unsaved warning. The header mirrors the label, adding "
    ''' (archivé)" only for an archived variety.
    ''' </summary>
    Private Sub txtLabel_TextChanged(sender As Object, e As EventArgs) Handles txtLabel.TextChanged
        Me.tslWarningSave_info.Visible = True
        If Me.butArchived.Checked And Me.txtRecordType.Text = "Plant" Then
            Me.lblLabel.Text = Me.txtLabel.Text & " (archivé)"
        Else
            Me.lblLabel.Text = Me.txtLabel.Text
        End If
    End Sub

End Class
