' Creates task records from a form whose area, bed and cultivation lists cascade: picking an area
' refills the beds, and picking a bed refills that bed's cultivations for the current season. Task
' type 1 is handled as a harvest: it shows quantity and unit controls, requires a numeric quantity
' and a cultivation, and stores a quantity, a unit and a computed weight. On OK the form inserts
' either one scheduled task with a date, or one to-do task per highlighted fortnight label.
' Afterwards it refreshes and re-shows the calling form held in formSender, then closes.
Imports System.Data.OleDb

Public Class frmTask

    ''' <summary>
    ''' Set by the opener before showing this form; after a save, a frmPlanning or frmBoard sender
    ''' has its matching lists refreshed, and any non-Nothing sender is shown again on OK or Cancel.
    ''' </summary>
    Public formSender As Form
    ''' <summary>
    ''' The 24 fortnight labels, filled in Load; butOK reads each label's BackColor to find the
    ''' selected periods, so it must not be used before Load runs.
    ''' </summary>
    Public colTimelineItems As List(Of Label)

    Private Sub frmTask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Areas are those of the current garden plus rows with fGardenID=0; beds and cultivations
        ' start limited to their zero rows until an area or bed is chosen.
        fillComboBoxWithDB(cbArea, "reqAreasWithAllItems", "fAreaID", "fLabel", 0, "fGardenID=" & currentGardenID & " OR fGardenID=0", "")
        fillComboBoxWithDB(cbTaskType, "tblTasksTypes", "fTaskTypeID", "fLabel_fr", -1, "", "")
        fillComboBoxWithDB(cbBed, "reqBedsWithAllItems", "fBedID", "fLabel", -1, "fAreaID=0", "")
        fillComboBoxWithDB(cbCultivation, "reqCultivationsWithAllItems", "fCultivationID", "fLabel_fr", -1, "(fBedID=0 AND fSeasonID=0)", "")

        ' Run at load so the quantity controls match whatever task type the freshly filled list
        ' selects.
        showHarvestControlsIfNeeded()

        'Create a list of timeline labels
        colTimelineItems = New List(Of Label)
        ' Inserts in to-do mode follow this list order, but each task's fortnight number comes
        ' from the label's Tag, not its position here.
        colTimelineItems.Add(lblJan1)
        colTimelineItems.Add(lblJan2)
        colTimelineItems.Add(lblFeb1)
        colTimelineItems.Add(lblFeb2)
        colTimelineItems.Add(lblMar1)
        colTimelineItems.Add(lblMar2)
        colTimelineItems.Add(lblApr1)
        colTimelineItems.Add(lblApr2)
        colTimelineItems.Add(lblMay1)
        colTimelineItems.Add(lblMay2)
        colTimelineItems.Add(lblJun1)
        colTimelineItems.Add(lblJun2)
        colTimelineItems.Add(lblJul1)
        colTimelineItems.Add(lblJul2)
        colTimelineItems.Add(lblAug1)
        colTimelineItems.Add(lblAug2)
        colTimelineItems.Add(lblSep1)
        colTimelineItems.Add(lblSep2)
        colTimelineItems.Add(lblOct1)
        colTimelineItems.Add(lblOct2)
        colTimelineItems.Add(lblNov1)
        colTimelineItems.Add(lblNov2)
        colTimelineItems.Add(lblDec1)
        colTimelineItems.Add(lblDec2)

    End Sub

    Private Sub cbTaskType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTaskType.SelectedIndexChanged

        showHarvestControlsIfNeeded()

    End Sub

    ''' <summary>
    ''' Both controls are hidden first, so a missing or invalid selection leaves them hidden; only a
    ''' valid value equal to 1 shows them.
    ''' </summary>
    Private Sub showHarvestControlsIfNeeded()
        'Specific control for harvest task
        txtQuantity.Visible = False
        lblUnit.Visible = False
        If IsSelectedValueValid(cbTaskType.SelectedValue) = True Then
            If cbTaskType.SelectedValue = 1 Then
                txtQuantity.Visible = True
                lblUnit.Visible = True
            End If
        End If
    End Sub

    Private Sub cbArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbArea.SelectedIndexChanged

        If IsSelectedValueValid(cbArea.SelectedValue) = True Then
            ' Example: area 5 gives the filter "fAreaID=5 OR fAreaID=0", so the zero rows stay
            ' available alongside that area's beds.
            fillComboBoxWithDB(cbBed, "reqBedsWithAllItems", "fBedID", "fLabel", -1, "fAreaID=" & cbArea.SelectedValue & " OR fAreaID=0", "")
        End If

    End Sub

    Private Sub cbBed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBed.SelectedIndexChanged

        If IsSelectedValueValid(cbBed.SelectedValue) = True Then
            ' Example: bed 7 in season 3 gives "(fBedID=7 AND fSeasonID=3) OR (fBedID=0 AND
            ' fSeasonID=0)".
            fillComboBoxWithDB(cbCultivation, "reqCultivationsWithAllItems", "fCultivationID", "fLabel_fr", -1, "(fBedID=" & cbBed.SelectedValue & " AND fSeasonID=" & currentSeasonID & ") OR (fBedID=0 AND fSeasonID=0)", "")
        End If

    End Sub

    ''' <summary>
    ''' Selection state lives only in the label colour: White becomes PaleGreen, and any other
    ''' colour becomes White.
    ''' </summary>
    Private Sub lblTimelineItem_click(sender As Object, e As EventArgs) Handles lblJan1.Click, lblFeb1.Click, lblMar1.Click, lblApr1.Click, lblMay1.Click, lblJun1.Click, lblJul1.Click, lblAug1.Click, lblSep1.Click, lblOct1.Click, lblNov1.Click, lblDec1.Click, lblJan2.Click, lblFeb2.Click, lblMar2.Click, lblApr2.Click, lblMay2.Click, lblJun2.Click, lblJul2.Click, lblAug2.Click, lblSep2.Click, lblOct2.Click, lblNov2.Click, lblDec2.Click

        Dim objTimelineItem As Label
        objTimelineItem = DirectCast(sender, Label)

        If objTimelineItem.BackColor = Color.White Then
            objTimelineItem.BackColor = Color.PaleGreen
        Else
            objTimelineItem.BackColor = Color.White
        End If

        ' Picking a period switches to to-do mode, mirroring dtpDate_ValueChanged, which switches
        ' to scheduled mode.
        rbToDo.Checked = True

    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click

        ' The period count is checked only in to-do mode; scheduled mode ignores the timeline.
        ' Example: three green labels ask to confirm three tasks, and No cancels the save.
        If rbToDo.Checked Then
            Dim numSelected As Integer = 0
            For Each objTimelineItem As Label In colTimelineItems
                If objTimelineItem.BackColor = Color.PaleGreen Then
                    numSelected += 1
                End If
            Next
            If numSelected = 0 Then
                MsgBox("Vous n'avez sélectionné aucune période", MsgBoxStyle.Exclamation)
                Exit Sub

            ElseIf numSelected > 1 Then
                If MsgBox("Confirmez-vous vouloir créer " & numSelected & " tâches correspondant aux périodes sélectionnées?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If
        End If

        'Specific control for harvest task
        If cbTaskType.SelectedValue = 1 Then
            If Not IsNumeric(txtQuantity.Text) Then
                MsgBox("Le format utilisé pour les quantités est incorrect", MsgBoxStyle.Exclamation)
                txtQuantity.Focus()
                Exit Sub
            End If

            ' A cultivation of 0 is the zero row, which has no plant, and the harvest weight below
            ' needs a real plant lookup.
            If cbCultivation.SelectedValue = 0 Then
                MsgBox("Vous devez sélectionner une culture pour la récolte", MsgBoxStyle.Exclamation)
                cbCultivation.Focus()
                Exit Sub
            End If

        End If

        'Construct fields and Values for the insert query
        Dim fields As String = "fTaskTypeID, fSeasonID, fNote"
        ' Fields and values grow in parallel. Only the note is a "?" parameter, bound from
        ' txtNote.Text; the IDs are concatenated directly. Example: type 4 in season 2 starts as
        ' "4, 2, ?".
        Dim Values As String = cbTaskType.SelectedValue & ", " & currentSeasonID & ", ?"

        'Add area only if selected and greater than 0
        If IsSelectedValueValid(cbArea.SelectedValue) = True Then
            ' A zero ID is left out of the insert entirely, so the column keeps its database
            ' default rather than storing 0.
            If cbArea.SelectedValue > 0 Then
                fields = fields & ", fAreaID"
                Values = Values & ", " & cbArea.SelectedValue
            End If
        End If

        'Add bed only if selected and greater than 0
        If IsSelectedValueValid(cbBed.SelectedValue) = True Then
            If cbBed.SelectedValue > 0 Then
                fields = fields & ", fBedID"
                Values = Values & ", " & cbBed.SelectedValue
            End If
        End If

        'Add cultivation only if selected and greater than 0
        If IsSelectedValueValid(cbCultivation.SelectedValue) = True Then
            If cbCultivation.SelectedValue > 0 Then
                fields = fields & ", fCultivationID"
                Values = Values & ", " & cbCultivation.SelectedValue
            End If
        End If


        ' The weight stored depends on the unit shown. In the default weight unit, the quantity is
        ' stored as the weight. Otherwise the weight is quantity times the plant's
        ' fConversionToWeight; for example, 10 with a factor of 0.2 stores 2.
        If cbTaskType.SelectedValue = 1 Then    'Harvest specific additional fields to populate
            Dim plantID As Integer = getFieldValue("tblCultivations", "fCultivationID", cbCultivation.SelectedValue, "fPlantID")
            fields = fields & ", fHarvestQuantity, fUnitID, fWeight"
            ' lblUnitID holds the unit ID as text; it is set by cbCultivation_SelectedIndexChanged
            ' and toggled by lblUnit_Click.
            If lblUnitID.Text = defaultWeightUnitID Then
                'if kg then conversion = 1
                Values = Values & ", " & sqlConvertToDecimal(txtQuantity.Text) & ", " & defaultWeightUnitID & ", " & sqlConvertToDecimal(txtQuantity.Text)
            Else
                Dim plantUnitID As Integer = getFieldValue("tblPlants", "fPlantID", plantID, "fUnitID")
                Dim weightConversion As Decimal = getFieldValue("tblPlants", "fPlantID", plantID, "fConversionToWeight")
                Values = Values & ", " & sqlConvertToDecimal(txtQuantity.Text) & ", " & plantUnitID & ", " & sqlConvertToDecimal(CDec(txtQuantity.Text) * weightConversion)
            End If
        End If

        'Add on date if scheduled
        If rbScheduled.Checked Then

            'Add date value
            fields = fields & ", fDate"
            Values = Values & ", '" & dtpDate.Value & "'"

            ' Scheduled mode inserts a single row with fStatus 1.
            Dim sql As String = "INSERT INTO tblTasks(" & fields & ", fStatus) VALUES(" & Values & ", 1);"
            If executeQuery("Ajout d'une tâche", sql, New List(Of Object) From {txtNote.Text}) = False Then
                Exit Sub
            End If
        Else
            For Each objTimelineItem As Label In colTimelineItems
                If objTimelineItem.BackColor = Color.PaleGreen Then
                    ' Each green label gets its own row with fStatus 0, using the same fields and
                    ' values plus that label's Tag. If an insert fails, the loop stops; rows
                    ' already inserted stay, and the form stays open.
                    Dim sql As String = "INSERT INTO tblTasks(" & fields & ", fStatus, fFortnightNumber) VALUES(" & Values & ", 0, " & objTimelineItem.Tag & ");"
                    If executeQuery("Ajout d'une tâche", sql, New List(Of Object) From {txtNote.Text}) = False Then
                        Exit Sub
                    End If
                End If
            Next
        End If

        'Reload planning or board
        If formSender Is Nothing = False Then
            ' Only the list matching the chosen mode is refreshed on the planning form.
            If TypeOf formSender Is frmPlanning Then
                Dim objPlanning As frmPlanning = formSender
                If rbScheduled.Checked Then
                    objPlanning.refreshScheduledTasksListview(Date.MinValue)
                Else
                    objPlanning.refreshToDoListView()
                End If
            ElseIf TypeOf formSender Is frmBoard Then
                Dim objBoard As frmBoard = formSender
                objBoard.refreshBedTasksHistory()
                ' The board's harvest list changes only for harvest tasks, so it is refreshed only
                ' for type 1.
                If cbTaskType.SelectedValue = 1 Then
                    objBoard.refreshHarvestListview()
                End If
            End If
            formSender.Show()
        End If

        Me.Close()

    End Sub

    Private Sub dtpDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpDate.ValueChanged
        ' Editing the date implies a scheduled task.
        rbScheduled.Checked = True
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        ' Cancel saves nothing; it closes and re-shows the caller when one was set.
        Me.Close()
        If formSender Is Nothing = False Then
            formSender.Show()
        End If
    End Sub

    Private Sub butAddTaskType_Click(sender As Object, e As EventArgs) Handles butAddTaskType.Click

        Dim label As String = InputBox("Nom du nouveau type de tâche :", "Ajouter un type de tâche")
        ' InputBox returns an empty string when cancelled, so cancelling and entering no text are
        ' both ignored.
        If label <> "" Then
            ' The duplicate check compares the French label exactly, using a bound parameter.
            If getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTasksTypes WHERE fLabel_fr=?;", "fTotal", New List(Of Object) From {label}) > 0 Then
                MsgBox("Ce type de tâche existe déjà", MsgBoxStyle.Exclamation)
            Else
                If executeQuery("Ajout d'un type de tâche", "INSERT INTO tblTasksTypes(fLabel_fr) VALUES(?);", New List(Of Object) From {label}) Then
                    ' The new type is taken to be the highest ID; the list is then reloaded and
                    ' that ID selected, which fires cbTaskType_SelectedIndexChanged and updates
                    ' the harvest controls.
                    Dim mostRecentID As Integer = getValueFromQuery("SELECT MAX(fTaskTypeID) AS fNewID FROM tblTasksTypes", "fNewID", Nothing)
                    fillComboBoxWithDB(cbTaskType, "tblTasksTypes", "fTaskTypeID", "fLabel_fr", -1, "", "")
                    cbTaskType.SelectedValue = mostRecentID
                End If
            End If
        End If

    End Sub

    Private Sub butDeleteTaskType_Click(sender As Object, e As EventArgs) Handles butDeleteTaskType.Click

        If IsSelectedValueValid(cbTaskType.SelectedValue) = True Then
            ' Types flagged fLocked and types still used by any task cannot be deleted.
            If getFieldValue("tblTasksTypes", "fTaskTypeID", cbTaskType.SelectedValue, "fLocked") = True Then
                MsgBox("Impossible de supprimer ce type de tâche", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTasks WHERE fTaskTypeID=" & cbTaskType.SelectedValue & ";", "fTotal", Nothing) > 0 Then
                MsgBox("Impossible de supprimer ce type de tâche car il existe déjà des tâches de ce type. Supprimez d'abord ces tâches.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            executeQuery("Suppression d'un type de tâche", "DELETE FROM tblTasksTypes WHERE fTaskTypeID=" & cbTaskType.SelectedValue & ";", Nothing)
            ' The list is reloaded after the delete attempt whether or not the delete succeeded.
            fillComboBoxWithDB(cbTaskType, "tblTasksTypes", "fTaskTypeID", "fLabel_fr", -1, "", "")
        End If

    End Sub

    Private Sub cbCultivation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCultivation.SelectedIndexChanged

        ' Follows cultivation to plant to unit, and shows the plant's own unit, replacing any
        ' earlier switch to the default weight unit.
        If IsSelectedValueValid(cbCultivation.SelectedValue) = True Then
            If cbCultivation.SelectedValue > 0 Then
                Dim plantID As Integer = getFieldValue("tblCultivations", "fCultivationID", cbCultivation.SelectedValue, "fPlantID")
                Dim plantUnitID As Integer = getFieldValue("tblPlants", "fPlantID", plantID, "fUnitID")
                Dim plantUnitLabel As String = getFieldValue("tblUnits", "fUnitID", plantUnitID, "fLabel_fr")

                lblUnitID.Text = plantUnitID
                lblUnit.Text = plantUnitLabel
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches between the default weight unit and the plant's unit, repeating the same lookup
    ''' chain; the label shown decides how butOK computes fWeight.
    ''' </summary>
    Private Sub lblUnit_Click(sender As Object, e As EventArgs) Handles lblUnit.Click

        If IsSelectedValueValid(cbCultivation.SelectedValue) = True Then
            If cbCultivation.SelectedValue > 0 Then
                Dim plantID As Integer = getFieldValue("tblCultivations", "fCultivationID", cbCultivation.SelectedValue, "fPlantID")
                Dim plantUnitID As Integer = getFieldValue("tblPlants", "fPlantID", plantID, "fUnitID")
                Dim plantUnitLabel As String = getFieldValue("tblUnits", "fUnitID", plantUnitID, "fLabel_fr")

                'Toggle between kg and the plant unit
                If lblUnitID.Text = defaultWeightUnitID Then
                    lblUnitID.Text = plantUnitID
                    lblUnit.Text = plantUnitLabel
                Else
                    lblUnitID.Text = defaultWeightUnitID
                    lblUnit.Text = getFieldValue("tblUnits", "fUnitID", CInt(defaultWeightUnitID), "fLabel_fr")
                End If
            End If
        End If

    End Sub

End Class
