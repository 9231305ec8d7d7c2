' Handles the board form's menu and button events. It saves a bed's per-season layout and planning
' options, exports and imports the database file, and opens the design, task, settings and table
' editors prefilled from the current selection. It also moves list entries into the selected bed
' and shows bed statistics. The handlers share form state such as selectedBed, selectedArea,
' currentSeasonID and currentGardenID, and after each write they redraw through drawArea, drawBed
' and the listview refresh routines so that the screen matches the database. Edits to the layout
' and planning controls only raise a save warning, and nothing is written until the update button
' is clicked. Several handlers read IDs from fixed listview sub-item positions, so those positions
' must stay in step with the code that fills the lists.
Imports System.Data.OleDb
Imports system.io
Imports System.Text.RegularExpressions

Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the selected bed's layout and planning option for the current season, then relocates
    ''' its cultivations when the layout or grid size changed. Every count check runs before any
    ''' write, so a rejected value leaves the database untouched. The planned-types rewrite runs
    ''' before the layout UPDATE.
    ''' </summary>
    Private Sub butUpdateBedLayout_Click(sender As Object, e As EventArgs) Handles butUpdateBedLayout.Click

        If selectedBed IsNot Nothing Then
            ' These values are captured before any write so that the comparison further down can
            ' tell whether cultivations need relocating.
            Dim oldLayoutID As Integer = selectedBed.LayoutID
            Dim newLayoutID As Integer = cbCultivationsLayouts.SelectedValue
            Dim oldRowsCount As Integer = selectedBed.Rows.Count
            Dim oldColsCount As Integer = selectedBed.Columns.Count
            Dim refreshNeeded As Boolean = False
            ' Only layout 3 takes its row and column counts from the text boxes, so the other
            ' layouts skip this validation.
            If newLayoutID = 3 Then
                If IsNumeric(txtLayoutColCount.Text) = False Then
                    MsgBox("Le nombre de colonnes n'est pas au format numérique correct", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If IsNumeric(txtLayoutRowsCount.Text) = False Then
                    MsgBox("Le nombre de lignes n'est pas au format numérique correct", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' CDbl is used because IsNumeric accepts decimals such as "2.5", which the integer
                ' check below then rejects. The checks run in order: not numeric, below 1, above
                ' 9, not whole. For example, "10" passes the first two and fails the maximum.
                If CDbl(txtLayoutColCount.Text) < 1 Then
                    MsgBox("Le nombre de colonnes doit être suppérieur ou égal à 1", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If CDbl(txtLayoutRowsCount.Text) < 1 Then
                    MsgBox("Le nombre de lignes doit être suppérieur ou égal à 1", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If CDbl(txtLayoutColCount.Text) > 9 Or CDbl(txtLayoutRowsCount.Text) > 9 Then
                    MsgBox("Le nombre maximum est 9", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' Int truncates, so "3.5" gives 3.5 <> 3 and is rejected while "4" passes. After
                ' this check, the CInt calls below never round.
                If CDbl(txtLayoutColCount.Text) <> Int(CDbl(txtLayoutColCount.Text)) Or CDbl(txtLayoutRowsCount.Text) <> Int(CDbl(txtLayoutRowsCount.Text)) Then
                    MsgBox("Le nombre de lignes et de colonnes doit être un nombre entier", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            ' This is the default clause for when neither planned radio button is checked, and it
            ' is appended to the layout UPDATE below.
            Dim options As String = ", fPlannedOption=0"
            If rbPlantsTypesPlanned.Checked = True Then
                'Update the list of planned plants types
                executeQuery("Mise à jour espèce planifiée", "DELETE * FROM tblBedsPlantsTypes WHERE fBedID=" & selectedBed.ID & " AND fSeasonID=" & currentSeasonID & ";", Nothing)
                ' The bed's planned types for this season were just deleted. Each checked item is
                ' re-inserted, with sub-item 1 holding its plant type ID, so unchecked types drop
                ' out.
                For Each currentItem As ListViewItem In lvBedsPlantsTypesPlanned.Items
                    If currentItem.Checked Then
                        executeQuery("Mise à jour espèce planifiée", "INSERT INTO tblBedsPlantsTypes(fBedID, fSeasonID, fPlantTypeID) VALUES(" & selectedBed.ID & ", " & currentSeasonID & ", " & currentItem.SubItems(1).Text & ");", Nothing)
                    End If
                Next
                options = ", fPlannedOption=1 "
            ElseIf rbGroupPlanned.Checked = True Then
                ' This branch writes nothing before the check, so rejecting here leaves the
                ' database as it was.
                If IsSelectedValueValid(cbGroupPlanned.SelectedValue) = False Then
                    MsgBox("Aucun groupe sélectionné", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' Option 2 also stores the group ID. Options 0 and 1 leave fPlannedGroupID as it
                ' was, because their clauses do not set it.
                options = ", fPlannedOption=2, fPlannedGroupID=" & cbGroupPlanned.SelectedValue
            End If
            ' Relocation is needed when the layout changes, or when layout 3 stays but its grid
            ' size differs. For example, going from 3x2 to 3x3 counts as a change, while equal
            ' counts do not.
            If oldLayoutID <> newLayoutID Then
                refreshNeeded = True
            Else
                If newLayoutID = 3 Then
                    If CInt(txtLayoutColCount.Text) <> oldColsCount Or CInt(txtLayoutRowsCount.Text) <> oldRowsCount Then
                        refreshNeeded = True
                    End If
                End If
            End If
            Dim query As String = "UPDATE tblSeasonsBeds SET fCultivationLayoutID=" & cbCultivationsLayouts.SelectedValue & options & " WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & selectedBed.ID & ";"
            ' executeQuery returns False on failure, and stopping here skips the grid counts, the
            ' relocation and the redraw.
            If executeQuery("Mise à jour de la disposition d'une planche", query, Nothing) = False Then
                MsgBox("Impossible de mettre à jour la disposition", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If newLayoutID = 3 Then
                ' Grid counts are stored only for layout 3, so other layouts keep whatever counts
                ' the row already had.
                executeQuery("Mise à jour disposition planche", "UPDATE tblSeasonsBeds SET fRowsCount=" & CInt(txtLayoutRowsCount.Text) & ", fColumnsCount=" & CInt(txtLayoutColCount.Text) & " WHERE fBedID=" & selectedBed.ID & " AND fSeasonID=" & currentSeasonID & ";", Nothing)
            End If
            If refreshNeeded = True Then
                'Update cultivations locations
                Using cnx As New OleDbConnection(localDBConnectionString)
                    ' Reads every cultivation of the bed for this season so that each can be given
                    ' a location that fits the new layout.
                    Dim queryToRead As String = "SELECT fCultivationID, fLocationNumber FROM tblCultivations WHERE fBedID=" & selectedBed.ID & " AND fSeasonID=" & currentSeasonID & ";"
                    Dim cmd As New OleDbCommand(queryToRead, cnx)
                    cnx.Open()
                    Dim reader As OleDbDataReader = cmd.ExecuteReader
                    Do While reader.Read
                        selectedBed.LayoutID = newLayoutID
                        ' Layouts 1 and 2 move every cultivation to location 1 before the layout
                        ' is rebuilt.
                        If newLayoutID = 1 Or newLayoutID = 2 Then
                            selectedBed.MoveCultivation(CInt(reader.GetValue("fCultivationID")), CInt(reader.GetValue("fLocationNumber")), 1, False, False)
                            selectedBed.SetLayout(currentSeasonID, -1)
                        ElseIf newLayoutID = 3 Then
                            selectedBed.SetLayout(currentSeasonID, -1)
                            ' Positions run up to rows × columns, and a cultivation beyond the
                            ' grid goes to the last position. For example, a 2x3 grid gives 6
                            ' positions, so location 8 moves to 6 while location 4 stays at 4.
                            Dim availablePositions As Integer = CInt(txtLayoutRowsCount.Text) * CInt(txtLayoutColCount.Text)
                            If reader.GetValue("fLocationNumber") > availablePositions Then
                                selectedBed.MoveCultivation(CInt(reader.GetValue("fCultivationID")), availablePositions, 1, False, False)
                            Else
                                selectedBed.MoveCultivation(CInt(reader.GetValue("fCultivationID")), CInt(reader.GetValue("fLocationNumber")), 1, False, False)
                            End If
                        Else
                            ' Any other layout rebuilds the layout first and then places every
                            ' cultivation at location 1.
                            selectedBed.SetLayout(currentSeasonID, -1)
                            selectedBed.MoveCultivation(CInt(reader.GetValue("fCultivationID")), 1, 1, False, False)
                        End If
                    Loop
                    reader.Close()
                End Using
            End If
            ' The save succeeded, so the pending-change warning raised by the layout controls is
            ' cleared.
            tslWarningSave_seasonBed.Visible = False
            ' LayoutID is set again here because the loop sets it only when the bed has at least
            ' one cultivation. The layout is then rebuilt and the cells repopulated before the
            ' redraws read them.
            selectedBed.LayoutID = newLayoutID
            selectedBed.SetLayout(currentSeasonID, -1)
            selectedBed.Populate(currentSeasonID, False, False)
            refreshLayoutControls()
            refreshCultivationsListview(Nothing, Nothing)
            drawArea()
            drawBed(Nothing)
        Else
            MsgBox("Aucune planche sélectionnée", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

    End Sub
    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click

        ' formSender gives the settings form a reference back to this board.
        Dim newFrmSettings As New frmSettings() With {.formSender = Me}
        newFrmSettings.Show()

    End Sub

    ''' <summary>
    ''' Copies the database file at dbPath &amp; dbName to the path chosen in the save dialog.
    ''' Cancelling does nothing, and any copy error is shown with its message instead of being
    ''' raised.
    ''' </summary>
    Private Sub mnuDBExport_Click(sender As Object, e As EventArgs) Handles mnuDBExport.Click
        Dim strDBSourcePath As String = dbPath & dbName
        If sfdExportDB.ShowDialog = DialogResult.OK Then
            Dim strChosenPath As String = sfdExportDB.FileName
            Try
                ' The save dialog has already asked whether to replace an existing file.
                System.IO.File.Copy(strDBSourcePath, strChosenPath, True)
                MsgBox("Copie effectuée", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Impossible d'exporter la base de données : " & ex.Message, MsgBoxStyle.ApplicationModal)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Replaces the working database with a chosen file after confirmation. The file must have a
    ''' DBVersion row in tblSettings. The current database is then backed up and overwritten, the
    ''' schema is upgraded if older, and the form is cleared and reloaded. Any exception, including
    ''' an unreadable file, ends in the same rejection message.
    ''' </summary>
    Private Sub mnuDBImport_Click(sender As Object, e As EventArgs) Handles mnuDBImport.Click

        If ofdImportDB.ShowDialog = DialogResult.OK Then
            Dim filePath As String = ofdImportDB.FileName
            Try
                If MsgBox("Confirmez-vous vouloir importer cette base de données? ATTENTION : la base de données actuellement utilisée va être écrasée et toutes les données seront remplacées par celles de la base de données que vous êtes en train d'importer.", MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' dbVersion is declared outside the Using block so that the version check
                    ' after the copy can still read it.
                    Dim dbVersion As Integer
                    Using cnx As New OleDbConnection(getCnxString(filePath))
                        'Test the DB before copying it
                        Dim query As String = "SELECT fKeyNumericValue FROM tblSettings WHERE fKeyName='DBVersion';"
                        Dim cmd As New OleDbCommand(query, cnx)
                        cnx.Open()
                        Dim reader As OleDbDataReader = cmd.ExecuteReader
                        If reader.Read Then
                            dbVersion = reader.GetValue("fKeyNumericValue")
                            If dbVersion.ToString = "" Then
                                MsgBox("Cette base de données ne semble pas convenir. L'opération a été arrêtée.", MsgBoxStyle.Critical)
                                Exit Sub
                            Else
                                'Correct DB
                                Dim DBBackupSuccess As Object = backupDB()
                                ' The backup runs before the overwrite, so a failed backup aborts
                                ' while the working database is still intact.
                                If DBBackupSuccess = False Then
                                    MsgBox("Le backup de la base de données actuel a échoué. L'opération a été arrêtée", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End If
                        Else
                            MsgBox("Cette base de données ne semble par convenir. L'opération a été arrêtée.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                        reader.Close()
                    End Using
                    ' The copy happens after the Using block has closed the connection to the
                    ' imported file.
                    System.IO.File.Copy(filePath, dbPath & dbName, True)
                    ' An imported file older than minimalDBVersion is upgraded from its own
                    ' version. A file at or above that version is used as it is.
                    If dbVersion < minimalDBVersion Then
                        dbUpdate(dbVersion, minimalDBVersion)
                    End If
                    ' Clearing and reloading everything makes the board show the imported data
                    ' instead of what was loaded before.
                    clearForm()
                    loadAllData()
                    MsgBox("Opération effectuée", MsgBoxStyle.Information)
                End If
            Catch ex As Exception
                MsgBox("Cette base de données ne semble par convenir. L'opération a été arrêtée.", MsgBoxStyle.Critical)
                Exit Sub
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens the area designer and hides this board. It requires a current garden, whose ID must be
    ''' positive.
    ''' </summary>
    Private Sub butEdit_Click(sender As Object, e As EventArgs) Handles butEdit.Click

        If currentGardenID > 0 Then
            Dim newFrmAreaDesign As New frmAreaDesign()
            newFrmAreaDesign.Show()
            newFrmAreaDesign.butZoomAdjust.PerformClick()
            newFrmAreaDesign.formSender = Me
            Me.Hide()
        Else
            MsgBox("Aucun plan valide en cours. Créez ou sélectionnez d'abord un plan.", MsgBoxStyle.Exclamation)
        End If

    End Sub


    ''' <summary>
    ''' Works like the edit button but opens on the selected bed. The area and bed are passed only
    ''' when the board's area selection is valid, while showBed is called in every case.
    ''' </summary>
    Private Sub butEditBed_Click(sender As Object, e As EventArgs) Handles butEditBed.Click

        If currentGardenID > 0 Then
            If selectedBed IsNot Nothing Then
                Dim newFrmAreaDesign As New frmAreaDesign()
                newFrmAreaDesign.Show()
                If IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = True Then
                    newFrmAreaDesign.cbArea.ComboBox.SelectedValue = cbAreas.ComboBox.SelectedValue
                    newFrmAreaDesign.currentBed = selectedBed
                End If
                newFrmAreaDesign.butZoomAdjust.PerformClick()
                newFrmAreaDesign.showBed()
                newFrmAreaDesign.formSender = Me
                ' Clearing the local variable does not close the designer: it stays open while
                ' this board is hidden.
                newFrmAreaDesign = Nothing
                Me.Hide()
            Else
                MsgBox("Aucune planche sélectionnée", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Else
            MsgBox("Aucun plan valide en cours. Créez ou sélectionnez d'abord un plan.", MsgBoxStyle.Exclamation)
        End If


    End Sub

    Private Sub butAddHarvest_Click(sender As Object, e As EventArgs) Handles butAddHarvest.Click
        ' Passes no IDs, so the task form falls back to the selected area and bed and leaves the
        ' cultivation unset.
        addHarvest(-1, -1, -1)
    End Sub

    ''' <summary>
    ''' Opens a task form as a scheduled task of type 1, dated now, with the to-do option and
    ''' timeline items disabled. IDs of 0 or less fall back to selectedArea and selectedBed. A
    ''' positive cultivation ID is preselected and focus goes to the quantity; otherwise focus goes
    ''' to the cultivation combo. Nothing opens unless both an area and a bed are selected, even
    ''' when IDs are passed.
    ''' </summary>
    Private Sub addHarvest(Optional pAreaID As Integer = -1, Optional pBedID As Integer = -1, Optional pCultivationID As Integer = -1)

        'Open the task frm prefilled
        If selectedArea IsNot Nothing And selectedBed IsNot Nothing Then
            Dim newFrmTask As New frmTask() With {.formSender = Me}
            newFrmTask.Show()
            newFrmTask.butAddTaskType.Visible = False
            newFrmTask.butDeleteTaskType.Visible = False
            newFrmTask.dtpDate.Value = Now
            newFrmTask.rbToDo.Enabled = False
            newFrmTask.rbScheduled.Checked = True
            For Each currentTimeLineItem As Label In newFrmTask.colTimelineItems
                currentTimeLineItem.Enabled = False
            Next
            If pAreaID > 0 Then
                newFrmTask.cbArea.SelectedValue = pAreaID
            Else
                newFrmTask.cbArea.SelectedValue = selectedArea.ID
            End If
            If pBedID > 0 Then
                newFrmTask.cbBed.SelectedValue = pBedID
            Else
                newFrmTask.cbBed.SelectedValue = selectedBed.ID
            End If
            If pCultivationID > 0 Then
                newFrmTask.cbCultivation.SelectedValue = pCultivationID
            End If
            newFrmTask.cbTaskType.SelectedValue = 1
            If pCultivationID > 0 Then
                newFrmTask.txtQuantity.Focus()
            Else
                newFrmTask.cbCultivation.Focus()
            End If
            newFrmTask = Nothing
        End If

    End Sub

    Private Sub mnuCultivationLV_addHarvest_Click(sender As Object, e As EventArgs) Handles mnuCultivationLV_addHarvest.Click
        ' The context menu reuses the harvest button's handler, so both go through the same
        ' selection check.
        butPlantHarvest.PerformClick()
    End Sub

    Private Sub mnuPlantsClasses_Click(sender As Object, e As EventArgs) Handles mnuPlantsClasses.Click
        ' Opens the generic table editor on tblPlantsClasses. The three sub-table lists are filled
        ' in step at matching indexes, linking classes to tblPlantsTypes through fPlantClassiD.
        Dim newFrmEditTable As New frmEditTable()
        newFrmEditTable.lblTableName.Text = "Catégories d'espèces"
        newFrmEditTable.pTable = "tblPlantsClasses"
        newFrmEditTable.pField_ID_Name = "fPlantClassID"
        newFrmEditTable.pField_Label_Name = "fLabel_fr"
        newFrmEditTable.pField_Label_Text = "Nom de la catégorie :"
        newFrmEditTable.pSubTables_Name.Add("tblPlantsTypes")
        newFrmEditTable.pSubTables_ID.Add("fPlantClassiD")
        newFrmEditTable.pSubTables_Text.Add("Espèce de plantes")
        newFrmEditTable.Show()
    End Sub

    ''' <summary>
    ''' Fills lvStats for the selected bed and leaves it empty when no bed is selected. Length and
    ''' width are divided by 100 for metres and their product by 10000 for square metres. For
    ''' example, 500 × 120 gives "5 m x 1.2 m" and a surface of 6.00 m², with separators following
    ''' the current culture.
    ''' </summary>
    Private Sub refreshStats()
        lvStats.Items.Clear()
        If selectedBed IsNot Nothing Then
            Dim newLVItem As New ListViewItem
            newLVItem.Text = "Dimensions"
            newLVItem.SubItems.Add(selectedBed.Length / 100 & " m x " & selectedBed.Width / 100 & " m")
            lvStats.Items.Add(newLVItem)
            newLVItem = New ListViewItem
            newLVItem.Text = "Surface"
            newLVItem.SubItems.Add(Format(selectedBed.Length * selectedBed.Width / 10000, "###,##0.00") & " m²")
            lvStats.Items.Add(newLVItem)
            Dim plantsCount As Integer = 0
            Dim cultivationscount As Integer = 0
            ' Counts cultivations and sums their plant quantities over all cells, so a cultivation
            ' listed in more than one cell counts once per cell.
            For Each currentCell As BedCell In selectedBed.Cells
                For Each currentCult As Cultivation In currentCell.Cultivations
                    cultivationscount += 1
                    plantsCount += currentCult.PlantsQuantity
                Next
            Next
            newLVItem = New ListViewItem
            newLVItem.Text = "Nb de cultures"
            newLVItem.SubItems.Add(cultivationscount)
            lvStats.Items.Add(newLVItem)
            newLVItem = New ListViewItem
            newLVItem.Text = "Nb de plants"
            newLVItem.SubItems.Add(plantsCount)
            lvStats.Items.Add(newLVItem)
        End If
    End Sub

    ''' <summary>
    ''' The display options are read by the drawing routines, so these handlers only redraw: the bed
    ''' for this option and the whole area for the others.
    ''' </summary>
    Private Sub mnuDisplayDrawAllCultivations_Click(sender As Object, e As EventArgs) Handles mnuDisplayDrawAllCultivations.Click
        drawBed(Nothing)
    End Sub

    Private Sub mnuDisplayPlannedOptions_Click(sender As Object, e As EventArgs) Handles mnuDisplayPlannedOptions.Click
        drawArea()
    End Sub

    Private Sub mnuDisplayBedLabel_Click(sender As Object, e As EventArgs) Handles mnuDisplayBedLabel.Click
        drawArea()
    End Sub

    Private Sub mnuDisplayPlannedOptionsStatus_Click(sender As Object, e As EventArgs) Handles mnuDisplayPlannedOptionsStatus.Click
        drawArea()
    End Sub
    ''' <summary>
    ''' Sets lblNote's text and colours it by type: "Info" gives lavender and "Error" gives peach,
    ''' while "Hide" hides it. Any other type still shows the text with the label's current colour,
    ''' because the label is made visible before the Select.
    ''' </summary>
    Public Sub showNote(ByVal pNoteType As String, Optional ByVal pNoteText As String = "")
        lblNote.Text = pNoteText
        lblNote.Visible = True
        Select Case pNoteType
            Case "Info"
                lblNote.BackColor = Color.Lavender
                lblNote.Visible = True
            Case "Error"
                lblNote.BackColor = Color.PeachPuff
                lblNote.Visible = True
            Case "Hide"
                lblNote.Visible = False
        End Select
    End Sub

    Private Sub mnuListsContentLV_moveToSelectedBed_Click(sender As Object, e As EventArgs) Handles mnuListsContentLV_moveToSelectedBed.Click
        moveFromListToSelectedBed(False)
    End Sub

    Private Sub mnuListsContentLV_copyToSelectedBed_Click(sender As Object, e As EventArgs) Handles mnuListsContentLV_copyToSelectedBed.Click
        moveFromListToSelectedBed(True)
    End Sub

    ''' <summary>
    ''' Adds each selected row's cultivation to the selected bed, passing 1, 1 as the last
    ''' arguments. A move from a list also deletes the list entry and its timeline. Copies, and
    ''' every row from the search view, keep them. The list, area, drawings and bed-filtered
    ''' cultivation list are refreshed once after the loop.
    ''' </summary>
    Private Sub moveFromListToSelectedBed(ByVal makeCopy As Boolean)
        If selectedBed IsNot Nothing Then
            ' The menu also serves the search results, whose rows belong to no list
            Dim fromSearch As Boolean = cmsListsContentListview.SourceControl Is lvSearchContent
            Dim source As ListView = If(fromSearch, lvSearchContent, lvListContent)
            For i As Integer = 0 To source.SelectedItems.Count - 1
                ' Sub-items 27, 29 and 30 hold the list entry, cultivation and timeline IDs; these
                ' positions must match how lvListContent is filled. Search rows hold the plant
                ' and timeline IDs at 27 and 28.
                Dim currentListContentID As Integer = source.SelectedItems(i).SubItems(27).Text
                ' For search rows the value read at 27 above is the plant ID, but it is used only
                ' for deletion, which search rows skip.
                Dim currentCultivationID As Integer = source.SelectedItems(i).SubItems(If(fromSearch, 27, 29)).Text
                Dim currentTimeLineID As Integer = source.SelectedItems(i).SubItems(If(fromSearch, 28, 30)).Text
                'Add the cultivation to the bed
                selectedBed.AddCultivation(currentCultivationID, currentTimeLineID, 1, 1)
                If makeCopy = False And Not fromSearch Then
                    'Delete the association to the list and the timeline of the table
                    executeQuery("Retrait d'une plante d'une liste", "DELETE FROM tblListsPlants WHERE fListPlantID=" & currentListContentID & ";", Nothing)
                    executeQuery("Suppression d'une timeline", "DELETE FROM tblTimelines WHERE fTimelineID=" & currentTimeLineID & ";", Nothing)
                End If
            Next
            ' Refreshing after the loop, instead of once per row, redraws the board only once for
            ' a multi-row selection.
            refreshListContentListview()
            selectedArea.Populate()
            drawArea()
            drawBed(Nothing)
            refreshCultivationsListview(Nothing, New List(Of Integer) From {selectedBed.ID})
            highlightBedInListView(selectedBed.ID)
        Else
            MsgBox("Aucune planche sélectionée", MsgBoxStyle.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Opens the plant book for the first selected row only. The ID comes from sub-item 27 for
    ''' search rows and from 29 for list rows, and nothing happens without a selection.
    ''' </summary>
    Private Sub mnuListsContentLV_ShowPlantDetail_Click(sender As Object, e As EventArgs) Handles mnuListsContentLV_ShowPlantDetail.Click
        If cmsListsContentListview.SourceControl Is lvSearchContent Then
            If lvSearchContent.SelectedItems.Count > 0 Then showPlantInPlantBook(CInt(lvSearchContent.SelectedItems(0).SubItems(27).Text))
        ElseIf lvListContent.SelectedItems.Count > 0 Then
            showPlantInPlantBook(CInt(lvListContent.SelectedItems(0).SubItems(29).Text))
        End If
    End Sub

    Private Sub butDeletePlant_Click(sender As Object, e As EventArgs) Handles butDeletePlant.Click
        lvCultivations_deleteCultivations()
    End Sub

    ''' <summary>
    ''' Harvests the first selected cultivation only. Its group Tag holds the bed ID, the area is
    ''' looked up in tblBeds, and sub-item 31 gives the cultivation ID.
    ''' </summary>
    Private Sub butPlantHarvest_Click(sender As Object, e As EventArgs) Handles butPlantHarvest.Click
        If lvCultivations.SelectedItems.Count > 0 Then
            Dim currentBedID As Integer = lvCultivations.SelectedItems(0).Group.Tag
            Dim currentAreaID As Integer = getFieldValue("tblBeds", "fBedID", currentBedID, "fAreaID")
            addHarvest(currentAreaID, currentBedID, CInt(lvCultivations.SelectedItems(0).SubItems(31).Text))
        End If
    End Sub

    ''' <summary>
    ''' Opens one details form per selected cultivation, taking each ID from sub-item 31.
    ''' </summary>
    Private Sub butEditPlant_Click(sender As Object, e As EventArgs) Handles butEditPlant.Click

        For i As Integer = 0 To lvCultivations.SelectedItems.Count - 1
            showCultivationDetails(CInt(lvCultivations.SelectedItems(i).SubItems(31).Text))
        Next

    End Sub

    ''' <summary>
    ''' Like the handlers below, this only marks the season-bed settings as unsaved. A radio change
    ''' fires for both the unchecked and the checked button, and the update button clears the
    ''' warning after saving.
    ''' </summary>
    Private Sub txtLayoutRowsCount_TextChanged(sender As Object, e As EventArgs) Handles txtLayoutRowsCount.TextChanged
        tslWarningSave_seasonBed.Visible = True
    End Sub

    Private Sub txtLayoutColCount_TextChanged(sender As Object, e As EventArgs) Handles txtLayoutColCount.TextChanged
        tslWarningSave_seasonBed.Visible = True
    End Sub

    Private Sub rbNoPlanification_CheckedChanged(sender As Object, e As EventArgs) Handles rbNoPlanification.CheckedChanged
        tslWarningSave_seasonBed.Visible = True
    End Sub

    Private Sub rbGroupPlanned_CheckedChanged(sender As Object, e As EventArgs) Handles rbGroupPlanned.CheckedChanged
        tslWarningSave_seasonBed.Visible = True
    End Sub

    Private Sub rbPlantsTypesPlanned_CheckedChanged(sender As Object, e As EventArgs) Handles rbPlantsTypesPlanned.CheckedChanged
        tslWarningSave_seasonBed.Visible = True
    End Sub

    ''' <summary>
    ''' The note has its own warning, separate from the layout one, and the layout update does not
    ''' clear it.
    ''' </summary>
    Private Sub txtSeasonBedNote_TextChanged(sender As Object, e As EventArgs) Handles txtSeasonBedNote.TextChanged
        tslWarningSave_bedNote.Visible = True
    End Sub

    Private Sub mnuInfo_Click(sender As Object, e As EventArgs) Handles mnuInfo.Click
        Dim newInfo As New frmAppInfo()
        frmAppInfo.Show()
    End Sub

    ''' <summary>
    ''' Highlights the selected cultivations in the bed drawing, taking IDs from sub-item 31 and
    ''' each row's bed ID from its group Tag. A selection lying entirely in other beds still
    ''' redraws, with an empty list.
    ''' </summary>
    Private Sub lvCultivations_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lvCultivations.ItemSelectionChanged
        If lvCultivations.SelectedItems.Count > 0 Then
            Dim cultivationids As New List(Of Integer)
            For Each currentItem As ListViewItem In lvCultivations.SelectedItems
                ' Only selected cultivations of the selected bed are highlighted, none when no bed
                ' is selected. An empty selection triggers no redraw.
                If selectedBed IsNot Nothing AndAlso currentItem.Group.Tag = selectedBed.ID Then
                    cultivationids.Add(CInt(currentItem.SubItems(31).Text))
                End If
            Next
            drawBed(cultivationids)
        End If
    End Sub
End Class
