' Restores the board's display options, fills its combo boxes from database tables and draws the
' selected area and bed. It also keeps per-season bed settings in step with an OLE DB database.
' Startup runs in a fixed order: saved menu states, form reset, shared image lists, then
' loadAllData. loadAllData selects the garden, season and area and guides the user with a blinking
' button when no garden or area exists. A click on the area drawing is turned into area
' coordinates and selects a bed through the bed combo box. showBed redraws both views, reads or
' creates the tblSeasonsBeds row for the current season and bed, and refreshes the dependent
' lists.
Imports System.Data.OleDb

Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu check states are restored before clearForm and loadAllData, so any drawing
    ''' triggered while loading already reads the saved display options.
    ''' </summary>
    Private Sub frmBoard_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        mnuDisplayBedLabel.Checked = My.Settings.frmBoard_mnuDisplayBedLabel_Checked
        mnuDisplayDrawAllCultivations.Checked = My.Settings.frmBoard_mnuDisplayDrawAllCultivations_Checked
        mnuDisplayPlannedOptions.Checked = My.Settings.frmBoard_mnuDisplayPlannedOptions_Checked
        mnuDisplayPlannedOptionsStatus.Checked = My.Settings.frmBoard_mnuDisplayPlannedOptionsStatus_Checked
        mnuDisplayShowDistances.Checked = My.Settings.frmBoard_mnuDisplayShowDistances_Checked
        clearForm()
        loadImageLists()
        loadAllData()
    End Sub

    ''' <summary>
    ''' All four list views share ilPlantsTypes, so an item's image index shows the same plant-type
    ''' icon in every view, in both small and large icon modes.
    ''' </summary>
    Public Sub loadImageLists()

        lvCultivations.SmallImageList = ilPlantsTypes
        lvCultivations.LargeImageList = ilPlantsTypes

        lvListContent.SmallImageList = ilPlantsTypes
        lvListContent.LargeImageList = ilPlantsTypes

        lvSearchContent.SmallImageList = ilPlantsTypes
        lvSearchContent.LargeImageList = ilPlantsTypes

        lvBedsPlantsTypesPlanned.SmallImageList = ilPlantsTypes
        lvBedsPlantsTypesPlanned.LargeImageList = ilPlantsTypes

    End Sub

    Public Sub loadAllData()

        fillBedPlantsTypesListview()

        ' The garden combo excludes archived gardens and tries to preselect currentGardenID; the
        ' area combo below is filtered to that same garden.
        Call fillComboBoxWithDB(cbGarden.ComboBox, "tblGardens", "fGardenID", "fLabel", currentGardenID, "fArchived<>True", "")
        ' The area preselection prefers the area already selected in this session and falls back
        ' to the area ID stored in the settings.
        If selectedArea IsNot Nothing Then
            Call fillComboBoxWithDB(cbAreas.ComboBox, "tblAreas", "fAreaID", "fLabel", selectedArea.ID, "fGardenID=" & currentGardenID, "")
        Else
            Call fillComboBoxWithDB(cbAreas.ComboBox, "tblAreas", "fAreaID", "fLabel", My.Settings.lastSetting_AreaID, "fGardenID=" & currentGardenID, "")
        End If
        Call fillComboBoxWithDB(cbSeason.ComboBox, "tblSeasons", "fSeasonID", "fLabel", currentSeasonID, "", "")
        Call fillComboBoxWithDB(cbCultivationsLayouts, "tblCultivationsLayouts", "fCultivationLayoutID", "fLabel_fr", -1, "", "")
        Call fillComboBoxWithDB(cbLists.ComboBox, "tblLists", "fListID", "fLabel", -1, "", "")
        Call fillComboBoxWithDB(cbAssociationPlantTypeID, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")
        Call fillComboBoxWithDB(cbGroupPlanned, "tblGroups", "fGroupID", "fLabel", -1, "", "")
        cbGarden.ComboBox.SelectedValue = currentGardenID
        ' Each value is checked with IsSelectedValueValid before CInt, because an empty combo's
        ' SelectedValue cannot be converted; the season is set before selectArea runs.
        If (IsSelectedValueValid(cbSeason.ComboBox.SelectedValue) = True) Then currentSeasonID = CInt(cbSeason.ComboBox.SelectedValue)
        If (IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = True) Then selectArea(CInt(cbAreas.ComboBox.SelectedValue))
        refreshListContentListview()

        drawingZoneBed.AllowDrop = True
        drawingZoneArea.AllowDrop = True
        lvCultivations.AllowDrop = True
        ' The cultivations clipboard starts as a new empty list on every call, so a reload
        ' discards anything copied before.
        cultivationsClipboard = New List(Of Integer)

        'select master list
        cbLists.ComboBox.SelectedValue = 1

        'no garden disposed: highlight the button for adding one
        If (cbGarden.Items.Count = 0) Then
            ' Returning here keeps the area hint from also appearing: only one blinking button and
            ' one note are shown at a time.
            Call blinkToolStripButton(butAddGarden)
            showNote("Info", "Commencer par ajouter un plan en cliquat sur le bouton qui clignote.")
            Exit Sub
        End If

        'no area in the garden: highlight the button for adding one
        If (cbAreas.Items.Count = 0) Then
            ' This is the last check, so no early exit is needed after showing the area note.
            Call blinkToolStripButton(butEditArea)
            showNote("Info", "Si vous disposez d'un grand potager, d'une serre ou d'un potager morcelé, vous pouvez créer plusieurs zones. Cliquez sur le bouton qui clignote pour commencer à dessiner votre potager. Vous devrez ensuite y ajouter des planches pour pouvoir y placer des cultures.")
        End If

    End Sub


    Private Sub butEditGarden_Click(sender As System.Object, e As EventArgs) Handles butEditGarden.Click
        ' The garden design form is shown modelessly and the board stays visible, unlike the area
        ' editor.
        Dim f As Form = New frmGardenDesign
        f.Show()
    End Sub

    Private Sub butEditArea_Click(sender As System.Object, e As EventArgs) Handles butEditArea.Click
        'test if a garden is selected or if a new one must be created and selection request.
        If currentGardenID > 0 Then
            ' Marks the button so it stops blinking, the same way butAddPlant does once the guided
            ' step has been taken.
            butEditArea.Tag = "BLINK_STOP"
            Call showNote("Hide", "") 'close pop up note
            Dim f As New frmAreaDesign
            f.Show()
            'select current area
            If (IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = True) Then
                ' The area is preselected only after Show, so the design form's controls already
                ' exist; with no valid area, the design form's area group is disabled instead.
                f.cbArea.ComboBox.SelectedValue = cbAreas.ComboBox.SelectedValue
            Else
                f.gbArea.Enabled = False
            End If
            'resize the drawing zone area
            f.butZoomAdjust.PerformClick()
            'specify which form sent the signal for reload in callback
            f.formSender = Me
            ' Clearing the local variable does not close the design form; the form stays reachable
            ' only through its own window and its formSender back-reference.
            f = Nothing
            ' The board is hidden while the area is being edited and is brought back through the
            ' formSender reference set above.
            Me.Hide()
        Else
            MsgBox("Aucun plan valide en cours. Créez ou sélectionnez d'abord un plan.", MsgBoxStyle.Exclamation + vbOKOnly)
        End If
    End Sub

    Public Sub drawArea()
        'get the bed ID selected.
        Dim bID As Integer
        ' -1 is passed to GetBitmap when no bed is selected.
        If selectedBed IsNot Nothing Then bID = selectedBed.ID Else bID = -1

        'we draw the area.
        If selectedArea IsNot Nothing Then
            ' The zoom is recomputed from the control's current size before every render, so the
            ' bitmap follows window resizes.
            selectedArea.BitmapZoomAdjust(drawingZoneArea.Width, drawingZoneArea.Height)
            Dim tmpBitMap As Bitmap = selectedArea.GetBitmap(0, 0, bID, False, 0, False, 0, 0, False, mnuDisplayShowDistances.Checked, True, mnuDisplayBedLabel.Checked, mnuDisplayPlannedOptions.Checked, mnuDisplayPlannedOptionsStatus.Checked)
            drawingZoneArea.BackgroundImage = tmpBitMap
        End If
    End Sub

    Private Sub drawBed(Optional pCultivationIDToDraw As List(Of Integer) = Nothing)

        'we draw the bed
        If selectedBed IsNot Nothing Then
            ' The bed bitmap is rescaled to the bed drawing zone each time; a Nothing list is
            ' passed straight through to GetBitmap.
            selectedBed.BitmapZoomAdjust(drawingZoneBed.Width, drawingZoneBed.Height)
            Dim bitMap As Bitmap = selectedBed.GetBitmap(pCultivationIDToDraw, mnuDisplayDrawAllCultivations.Checked, mnuDisplayShowDistances.Checked, True)
            drawingZoneBed.BackgroundImage = bitMap
        End If

    End Sub

    Private Sub drawingZoneArea_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles drawingZoneArea.MouseClick
        If selectedArea IsNot Nothing Then
            Dim f As Decimal = selectedArea.BitmapZoomRatio
            ' Dividing by the zoom ratio converts control pixels to area coordinates: with a ratio
            ' of 2.5, a click at (101, 50) gives 40.4 and 20, which Convert.ToInt32 rounds to (40,
            ' 20).
            Dim x As Integer = Convert.ToInt32(e.X / f)
            Dim y As Integer = Convert.ToInt32(e.Y / f)
            Dim b As Bed
            ' A click outside every bed returns Nothing and leaves the current selection
            ' unchanged.
            b = selectedArea.GetBed(x, y)
            If b IsNot Nothing Then
                'select the bed in combo box
                cbBeds.ComboBox.SelectedValue = b.ID 'this change event calls showBed(b.ID) with the ID of the selected bed.
                highlightBedInListView(b.ID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The parameter is used only when the "only this bed" menu option is checked, and it is
    ''' wrapped in a one-element list, so the default produces a list containing -1.
    ''' </summary>
    Public Sub showBed(Optional pCultivationIDtoShow As Integer = -1)

        'verify that bed id is valid
        If selectedBed Is Nothing Then Exit Sub
        If selectedBed.ID <= 0 Then Exit Sub

        'reset controls
        drawingZoneArea.Refresh()

        'redraw area
        drawArea()

        'redraw bed
        drawBed()

        lblCurrentBedLabel.Text = selectedArea.Label & " > Planche " & selectedBed.Label & " pour la saison " + cbSeason.Text


        Using conn As OleDbConnection = New OleDbConnection(localDBConnectionString)
            'first select the list control with the config for this season & bed in the database (if no info is saved in database we fill it in with default settings)
            conn.Open()
            Dim r As OleDbDataReader = Nothing
            ' The query is built by concatenating the integer season and bed IDs, and only the
            ' first matching row is read.
            Dim sql As String = "SELECT * FROM tblSeasonsBeds  WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & selectedBed.ID & ";"
            r = New OleDbCommand(sql, conn).ExecuteReader
            If r.Read Then
                cbCultivationsLayouts.SelectedValue = r.GetValue("fCultivationLayoutID")
                txtSeasonBedNote.Text = r.GetValue("fNote").ToString
                If Not IsDBNull(r.GetValue("fColumnsCount")) Then txtLayoutColCount.Text = r.GetValue("fColumnsCount")
                If Not IsDBNull(r.GetValue("fRowsCount")) Then txtLayoutRowsCount.Text = r.GetValue("fRowsCount")
                'select appropriate planification radio button
                Select Case r.GetValue("fPlannedOption")
                    Case 0
                        rbNoPlanification.Checked = True
                    Case 1
                        rbPlantsTypesPlanned.Checked = True
                    Case 2
                        rbGroupPlanned.Checked = True
                        cbGroupPlanned.SelectedValue = r.GetValue("fPlannedGroupID")
                End Select
            Else 'no info is saved in database: save preset values.
                ' With no row for this season and bed, a default row is inserted (default layout,
                ' option 0) so the next visit reads it, and the controls are set to the same
                ' values.
                executeQuery("Ajout des informations d'une planche pour la saison", "INSERT INTO tblSeasonsBeds(fSeasonID, fBedID, fCultivationLayoutID, fPlannedOption) VALUES(" & currentSeasonID & ", " & selectedBed.ID & ", " & defaultCultivationLayoutID & ", 0);", Nothing)
                cbCultivationsLayouts.SelectedValue = defaultCultivationLayoutID
                txtSeasonBedNote.Text = ""
                txtLayoutColCount.Text = ""
                txtLayoutRowsCount.Text = ""
                rbNoPlanification.Checked = True
                cbGroupPlanned.SelectedIndex = -1
            End If
            r.Close()
        End Using

        'refresh the layout controls (the row and column amount)
        refreshLayoutControls()

        'enable control
        cbCultivationsLayouts.Enabled = True

        'refresh listview only if menu points for show ONLY bed cultivation is checked (to save computer effort).
        If mnuLVCult_ShowOnlyBed.Checked Then refreshCultivationsListview(New List(Of Integer) From {pCultivationIDtoShow}, Nothing)

        'scroll to current bed in listview
        For i As Integer = 0 To lvCultivations.Groups.Count - 1
            If lvCultivations.Groups(i).Tag = selectedBed.ID Then         'we check the group corresponding to the bed
                If lvCultivations.Groups(i).Items.Count > 0 Then
                    lvCultivations.Groups(i).Items(0).EnsureVisible()                     'we make sure the first item in the group is visible
                    lvCultivations.Groups(i).Items(lvCultivations.Groups(i).Items.Count - 1).EnsureVisible()                     'we make sure the last item in the group is visible
                End If
            End If
        Next

        'refresh selection
        highlightBedInListView(selectedBed.ID)

        ' These refreshes run after the season and bed are settled, since they depend on both.
        refreshBedTasksHistory()
        refreshHarvestListview()
        refreshBedPlantsTypesListview()
        refreshStats()

        ' The unsaved-change warnings are hidden because the controls now match what is stored in
        ' the database.
        tslWarningSave_seasonBed.Visible = False
        tslWarningSave_bedNote.Visible = False

    End Sub

    Private Sub butAddSeason_Click(sender As System.Object, e As EventArgs) Handles butAddSeason.Click
        If (getRowsCount("tblSeasons", "") > 0) Then
            Dim lastSeasonYear As Object
            ' The next season continues from the highest stored year: if MAX(fYear) is N, the
            ' confirmation, the insert and the label all use N + 1.
            lastSeasonYear = getValueFromQuery("SELECT MAX(fYear) AS fLastYear FROM tblSeasons", "fLastYear", Nothing)
            ' A non-numeric MAX result or a failed insert falls through to the error message at
            ' the end; declining the confirmation exits silently.
            If (IsNumeric(lastSeasonYear) = True AndAlso lastSeasonYear > -1) Then
                If (MsgBox("Confirmez-vous vouloir créer la saison " & lastSeasonYear + 1 & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                    If (executeQuery("Ajout d'une saison", "INSERT INTO tblSeasons(fYear, fLabel) VALUES(" & lastSeasonYear + 1 & ", '" & lastSeasonYear + 1 & "')", Nothing) = True) Then
                        MsgBox("Saison " & lastSeasonYear + 1 & " créée", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                        Call fillComboBoxWithDB(cbSeason.ComboBox, "tblSeasons", "fSeasonID", "fLabel", currentSeasonID, "", "")
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If
        Else
            'create first season
            If (executeQuery("Ajout d'une saison", "INSERT INTO tblSeasons(fYear, fLabel) VALUES(" & Now.Year & ", '" & Now.Year & "')", Nothing) = True) Then
                MsgBox("Saison " & Now.Year & " créée", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                Call fillComboBoxWithDB(cbSeason.ComboBox, "tblSeasons", "fSeasonID", "fLabel", -1, "", "")
                ' The selection handler is called directly so the board reacts to the newly
                ' created first season in the same way as when the user picks one.
                cbSeason_SelectedIndexChanged(cbSeason, EventArgs.Empty)
                Exit Sub
            End If

        End If
        ' Reached only when no branch above exited, meaning an insert failed or the highest year
        ' could not be read.
        MsgBox("Erreur dans la création de la saison", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
    End Sub

    Private Sub butAddPlant_Click(sender As System.Object, e As EventArgs) Handles butAddPlant.Click
        'first verify that a season have been disposed.
        If (cbSeason.ComboBox.Items.Count > 0) Then
            ' currentSeasonID is synced from the combo box before the plants book opens, so
            ' additions go to the season shown.
            currentSeasonID = cbSeason.ComboBox.SelectedValue
            If selectedBed IsNot Nothing Then
                If (selectedBed.ID > 0) Then
                    Dim pPlantsTypes As New List(Of Integer)
                    ' The bed's planned plant types are handed to the plants book as the list of
                    ' types to highlight.
                    pPlantsTypes = GetPlannedPlantsTypes(selectedBed.ID, True)

                    ' An already open plants book is reused and brought forward on its first tab;
                    ' otherwise a new one is shown. Either way, it is set to add to this board's
                    ' bed.
                    Dim fpb As frmPlantsBook = isFormAlreadyLoaded(My.Forms.frmPlantsBook)
                    If fpb IsNot Nothing Then
                        fpb.formSender = Me
                        fpb.listPlantsTypeToHighlight = pPlantsTypes
                        With fpb
                            .Focus()
                            .tcDetails.SelectedIndex = 0
                            .gbInsert.Enabled = True
                            .rbAddToBed.Checked = True
                            .refreshAddToBedControls()
                        End With
                    Else
                        Dim newPlantBook As New frmPlantsBook
                        newPlantBook.formSender = Me
                        newPlantBook.listPlantsTypeToHighlight = pPlantsTypes
                        newPlantBook.Show()
                        newPlantBook.gbInsert.Enabled = True
                        newPlantBook.rbAddToBed.Checked = True
                    End If

                    butAddPlant.Tag = "BLINK_STOP" 'don't blink the button
                    Call showNote("Hide", "") 'remove popup
                Else
                    MsgBox("Aucune planche sélectionnée. Choisissez une planche dans la liste ou cliquez sur celle-ci dans la plan", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                End If

            Else
                MsgBox("Sélectionnez d'abord une planche sur le plan ou dans la liste.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        Else
            MsgBox("Aucune saison créée. Créer d'abord une saison.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End If
    End Sub


End Class
