' Drives the garden planning window, which has a to-do list (lvTodo), a list of scheduled tasks
' grouped by day (lvScheduled) and a month calendar (calTasks). Both lists are rebuilt from stored
' queries with the same area/bed filter and the season chosen in cbSeason. Scheduling,
' rescheduling, returning items to to-do and deleting all write straight to tblTasks or
' tblCultivations and then rebuild the affected lists. Those steps read values back from fixed
' subitem positions, so the column order built by the two refresh methods must stay in step with
' the indexes used in the handlers. A button, the context menu or drag-and-drop onto the calendar
' or the to-do list starts these actions, and the calendar date kept in selectedDate is their
' default target.
Imports System.Data.OleDb
Public Class frmPlanning
    ''' <summary>
    ''' Target date for the schedule button and the reschedule menu. It is set to Now on load and
    ''' then follows the calendar selection.
    ''' </summary>
    Private selectedDate As Date
    ''' <summary>
    ''' Area to preselect in cbArea when the form loads. Set it before Show. The value -1 is passed
    ''' through as the selection.
    ''' </summary>
    Public showAreaID As Integer = -1
    Public showBedID As Integer = -1

    ''' <summary>
    ''' Builds the WHERE clause shared by both list queries. Rows whose area or bed ID is 0 match
    ''' any filter, so items that apply everywhere stay visible. With area 3 and bed 7 the result is
    ''' " WHERE (fAreaID=3 OR fAreaID=0) AND (fBedID=7 OR fBedID=0)". With no area above 0 the
    ''' result is empty and no filter is applied.
    ''' </summary>
    Private Function getFilterWhereAreaBed() As String
        Dim whereAreaBed As String = ""

        If cbArea.ComboBox.SelectedValue > 0 Then
            whereAreaBed = "(fAreaID=" & cbArea.ComboBox.SelectedValue & " OR fAreaID=0)"
            ' The bed is only filtered inside a chosen area. A bed chosen while the area is 0 or
            ' less is ignored.
            If cbBed.ComboBox.SelectedValue > 0 Then
                whereAreaBed = whereAreaBed & " AND (fBedID=" & cbBed.ComboBox.SelectedValue & " OR fBedID=0)"
            End If
        End If

        If whereAreaBed <> "" Then
            whereAreaBed = " WHERE " & whereAreaBed
        End If

        Return whereAreaBed

    End Function

    ''' <summary>
    ''' Rebuilds lvTodo with one row per pending item and a strip of 24 fortnight columns coloured
    ''' against the current fortnight. The layout is Text = action, 1 = area&gt;bed, 2 = plant,
    ''' 3..26 = fortnights, 27 = fMinFN, 28 = fID, 29 = action code, 30 = status, 31 = note.
    ''' scheduleTask reads indexes 28 to 30.
    ''' </summary>
    Public Sub refreshToDoListView()

        lvTodo.Items.Clear()

        '  nombre de quinzaines écoulées dans l'année

        Dim fortnightNumber As Integer = getCurrentFortnightNumber()
        ' The season's year decides whether past and current fortnights are tinted. Seasons of
        ' another year get only the grey range.
        Dim selectedSeasonYear As Integer = getFieldValue("tblSeasons", "fSeasonID", cbSeason.ComboBox.SelectedValue, "fYear")


        Using cn As New OleDbConnection(localDBConnectionString)

            ' Ouvrir la connexion. La fermer automatiquement à la fin de l'utilisation
            cn.Open()

            Dim sqlSelect As String = "SELECT * FROM reqPlanningMerged " & getFilterWhereAreaBed() & ";"
            Dim cmd As New OleDbCommand(sqlSelect, cn)
            ' OleDb binds parameters by position, not by name, so this season value fills the
            ' first parameter the query text asks for.
            cmd.Parameters.AddWithValue("@pSeasonID", cbSeason.ComboBox.SelectedValue)

            Dim dr As OleDbDataReader = cmd.ExecuteReader
            Dim actionString As String = ""
            Do While dr.Read()
                ' Cultivation rows become sowing or planting actions. Every other label is a plain
                ' task, handled in the Else branch.
                If dr.GetValue("fTaskLabel") = "#CULTIVATION" Then
                    If dr.GetValue("fHarvest") = False Then
                        Dim tlMaxFn As Integer = dr.GetValue("fMaxFN")
                        ' Hides sowing rows once the status is above 1 and planting rows once it
                        ' is above 2, so each step disappears after it has been scheduled. For
                        ' example, a planting row with status 2 stays, and with status 3 it is
                        ' hidden.
                        If Not (((dr.GetValue("fSowingInside") = True) Or (dr.GetValue("fSowingOutside") = True)) And (dr.GetValue("fStatusID") > 1)) AndAlso Not ((dr.GetValue("fPlanting") = True) And (dr.GetValue("fStatusID") > 2)) Then
                            Dim item As New ListViewItem
                            With item
                                ' Needed so the per-cell BackColor set below is shown, instead of
                                ' the whole row using the item style.
                                .UseItemStyleForSubItems = False
                                If dr.GetValue("fSowingInside") = True Then
                                    .Text = "A semer en intérieur"
                                    actionString = "#SOWING"
                                ElseIf dr.GetValue("fSowingOutside") = True Then
                                    .Text = "A semer en extérieur"
                                    actionString = "#SOWING"
                                    ' For outdoor sowing, the window is extended to the largest
                                    ' fMaxFN of any merged row with the same fID, so the coloured
                                    ' range covers all of them.
                                    Dim scMaxFN As Integer = getValueFromQuery("SELECT MAX(fMaxFN) AS fMax FROM reqPlanningMerged WHERE fID=" & dr.GetValue("fID") & ";", "fMax", New List(Of Object) From {cbSeason.ComboBox.SelectedValue})
                                    If scMaxFN > tlMaxFn Then
                                        tlMaxFn = scMaxFN
                                    End If
                                ElseIf dr.GetValue("fPlanting") = True Then
                                    .Text = "A planter"
                                    actionString = "#PLANTING"
                                End If
                                .SubItems.Add(dr.GetValue("fArealabel") & ">" & dr.GetValue("fBedLabel"))
                                .SubItems.Add(dr.GetValue("fPlantLabel"))

                                ' SubItems(0) is the item text, and two subitems precede the loop,
                                ' so the subitem added at step i has index i+2. With i = 1 the new
                                ' cell is index 3.
                                For i As Integer = 1 To 24
                                    .SubItems.Add("")
                                    ' Inside the range from fMinFN to tlMaxFn: fortnights before
                                    ' now are pink and the current one is blue, but only for a
                                    ' current-year season. Everything else in the range is grey.
                                    ' Outside the range, only the current fortnight gets a faint
                                    ' blue marker.
                                    If i >= dr.GetValue("fMinFN") And i <= tlMaxFn Then
                                        If i < fortnightNumber Then
                                            If Now.Year = selectedSeasonYear Then
                                                .SubItems(i + 2).BackColor = Color.MistyRose
                                            Else
                                                .SubItems(i + 2).BackColor = Color.Gainsboro
                                            End If
                                        ElseIf i = fortnightNumber Then

                                            If Now.Year = selectedSeasonYear Then
                                                .SubItems(i + 2).BackColor = Color.LightSkyBlue
                                            Else
                                                .SubItems(i + 2).BackColor = Color.Gainsboro
                                            End If
                                        Else
                                            .SubItems(i + 2).BackColor = Color.Gainsboro
                                        End If
                                    Else
                                        If i = fortnightNumber And Now.Year = selectedSeasonYear Then .SubItems(i + 2).BackColor = Color.AliceBlue
                                    End If
                                Next
                                ' These hidden trailing values are read back by index in
                                ' scheduleTask and in the delete handler, so their order matters.
                                .SubItems.Add(dr.GetValue("fMinFN"))
                                .SubItems.Add(dr.GetValue("fID"))
                                .SubItems.Add(actionString)
                                .SubItems.Add(dr.GetValue("fStatusID"))
                                .SubItems.Add(dr.GetValue("fNote"))
                            End With
                            lvTodo.Items.Add(item)
                        End If
                    End If
                Else
                    ' Plain tasks colour a single cell, their fMinFN fortnight. Unlike
                    ' cultivations, the past and current colours here do not depend on the season
                    ' year.
                    Dim item As New ListViewItem
                    With item
                        .UseItemStyleForSubItems = False
                        .Text = dr.GetValue("fTaskLabel")
                        ' An empty area label means the task is not tied to an area, shown as
                        ' "Partout".
                        If dr.GetValue("fArealabel").ToString = "" Then
                            .SubItems.Add("Partout")
                        Else
                            .SubItems.Add(dr.GetValue("fArealabel") & ">" & dr.GetValue("fBedLabel"))
                        End If

                        If dr.GetValue("fPlantLabel").ToString = "" Then
                            .SubItems.Add("")
                        Else
                            .SubItems.Add(dr.GetValue("fPlantLabel"))
                        End If

                        For i As Integer = 1 To 24
                            .SubItems.Add("")
                            If i = dr.GetValue("fMinFN") Then
                                If i < fortnightNumber Then
                                    .SubItems(i + 2).BackColor = Color.MistyRose
                                ElseIf i = fortnightNumber Then
                                    .SubItems(i + 2).BackColor = Color.LightSkyBlue
                                Else
                                    .SubItems(i + 2).BackColor = Color.Gainsboro
                                End If
                            Else
                                If i = fortnightNumber Then .SubItems(i + 2).BackColor = Color.AliceBlue
                            End If

                        Next
                        .SubItems.Add(dr.GetValue("fMinFN"))
                        .SubItems.Add(dr.GetValue("fID"))
                        ' "#TASK" in index 29 makes scheduleTask update tblTasks instead of
                        ' tblCultivations.
                        .SubItems.Add("#TASK")
                        .SubItems.Add(dr.GetValue("fStatusID"))
                        .SubItems.Add(dr.GetValue("fNote"))
                    End With

                    lvTodo.Items.Add(item)
                End If

            Loop

            dr.Close()
        End Using
        ' The tab caption shows the number of rows built above.
        TabPage2.Text = "Tâches restant à faire (" & lvTodo.Items.Count & ")"
    End Sub

    ''' <summary>
    ''' Fills the filters before the first refresh, because both list queries read cbSeason, cbArea
    ''' and cbBed.
    ''' </summary>
    Private Sub frmPlanning_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        fillComboBoxWithDB(cbSeason.ComboBox, "tblSeasons", "fSeasonID", "fLabel", currentSeasonID, "", "")
        fillComboBoxWithDB(cbArea.ComboBox, "reqAreasWithAllItems", "fAreaID", "fLabel", showAreaID, "fGardenID=" & currentGardenID & " OR fGardenID=0", "")
        If IsSelectedValueValid(cbArea.ComboBox.SelectedValue) = True Then
            ' Beds are only loaded when the preselected area is valid. Here the bed list also
            ' includes beds with fAreaID=0.
            fillComboBoxWithDB(cbBed.ComboBox, "reqBedsWithAllItems", "fBedID", "fLabel", showBedID, "fAreaID=" & cbArea.ComboBox.SelectedValue & " OR fAreaID=0", "")
        End If

        refreshToDoListView()
        refreshScheduledTasksListview()
        ' selectedDate is set after the refreshes and before refreshScheduleButton, which formats
        ' it into the button caption.
        selectedDate = Now
        refreshScheduleButton()

    End Sub

    ''' <summary>
    ''' The day name comes from currentCulture. Day and month have no zero padding, so day 5 of
    ''' month 3 gives "5/3" followed by the year.
    ''' </summary>
    Private Sub refreshScheduleButton()
        Dim weekDay As String = currentCulture.DateTimeFormat.GetDayName(selectedDate.DayOfWeek)
        butSchedule.Text = "Programmer au " & weekDay & " " & selectedDate.Day & "/" & selectedDate.Month & "/" & selectedDate.Year
    End Sub

    ''' <summary>
    ''' Opens the task editor in to-do mode, not modally. The current area and bed filters are
    ''' copied into it after Show.
    ''' </summary>
    Private Sub butTodoTaskAdd_Click(sender As Object, e As EventArgs) Handles butTodoTaskAdd.Click
        Dim frmtask As New frmTask
        frmtask.rbToDo.Checked = True
        frmtask.formSender = Me
        frmtask.Show()
        If IsSelectedValueValid(cbArea.ComboBox.SelectedValue) = True Then
            frmtask.cbArea.SelectedValue = cbArea.ComboBox.SelectedValue
        End If

        If IsSelectedValueValid(cbBed.ComboBox.SelectedValue) = True Then
            frmtask.cbBed.SelectedValue = cbBed.ComboBox.SelectedValue
        End If

        frmtask = Nothing

    End Sub

    ''' <summary>
    ''' Keeps selectedDate and the button caption in step with the calendar, without reloading the
    ''' lists.
    ''' </summary>
    Private Sub calTasks_DateChanged(sender As Object, e As DateRangeEventArgs) Handles calTasks.DateChanged
        selectedDate = calTasks.SelectionStart.Date
        refreshScheduleButton()
    End Sub

    ''' <summary>
    ''' Scrolls lvScheduled to the first item whose day group, from the DateTime kept in the group
    ''' Tag, matches the selected day. Nothing happens if that day has no group.
    ''' </summary>
    Private Sub calTasks_DateSelected(sender As Object, e As DateRangeEventArgs) Handles calTasks.DateSelected

        For Each item As ListViewItem In lvScheduled.Items

            If (CDate(item.Group.Tag).Year = calTasks.SelectionStart.Date.Year) And (CDate(item.Group.Tag).Month = calTasks.SelectionStart.Date.Month) And (CDate(item.Group.Tag).Day = calTasks.SelectionStart.Date.Day) Then
                item.EnsureVisible()
                Return
            End If
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds lvScheduled grouped by day and bolds those days in calTasks. When ensureVisibleDate
    ''' is given, the first item on that day is scrolled into view. The layout is Text = action, 1 =
    ''' area&gt;bed, 2 = plant, 3 = date, 4 = fID, 5 = task label or #SOWING/#PLANTING, 6 = note.
    ''' </summary>
    Public Sub refreshScheduledTasksListview(Optional ensureVisibleDate As Date = Nothing)
        lvScheduled.Items.Clear()
        ' Bolded dates are cleared first because each rebuild adds them again, one per new group.
        calTasks.RemoveAllBoldedDates()
        ' Remembers only the first item on ensureVisibleDate. It is scrolled to after the bolded
        ' dates are applied.
        Dim ensureVisibleItem As ListViewItem = Nothing
        Using cn As New OleDbConnection(localDBConnectionString)

            ' Ouvrir la connexion. La fermer automatiquement à la fin de l'utilisation
            cn.Open()

            Dim sqlSelect As String = "SELECT * FROM reqScheduleMerged " & getFilterWhereAreaBed() & ";"
            Dim cmd As New OleDbCommand(sqlSelect, cn)
            cmd.Parameters.AddWithValue("@pSeasonID", cbSeason.ComboBox.SelectedValue)

            Dim dr As OleDbDataReader = cmd.ExecuteReader
            ' A date that no real row has, so the first dated row always opens a group.
            Dim previousDate As Date = New Date(1900, 1, 1)
            Dim currentDate As Date
            Dim currentGroup As ListViewGroup = Nothing
            Do While dr.Read()
                ' Rows without a usable date are skipped entirely and get no group, no bold date
                ' and no item.
                If IsDate(dr.GetValue("fDate")) Then
                    ' The time of day is dropped so that all entries on the same day compare
                    ' equal.
                    currentDate = New Date(dr.GetDateTime("fDate").Year, dr.GetDateTime("fDate").Month, dr.GetDateTime("fDate").Day)
                    ' A new group starts each time the date changes between consecutive rows. A
                    ' day gets a single group only when rows arrive sorted by date.
                    If (currentDate <> previousDate) Then
                        Dim weekDay As String = currentCulture.DateTimeFormat.GetDayName(currentDate.DayOfWeek)
                        currentGroup = New ListViewGroup
                        ' The date kept in Tag is what calTasks_DateSelected compares against.
                        currentGroup.Tag = currentDate
                        currentGroup.Header = weekDay & " " & currentDate
                        lvScheduled.Groups.Add(currentGroup)
                        previousDate = currentDate
                        calTasks.AddBoldedDate(currentDate)
                    End If
                    Dim item As New ListViewItem
                    With item
                        .UseItemStyleForSubItems = False
                        .Group = currentGroup
                        If dr.GetValue("fTaskLabel") = "#SOWING" Then
                            ' Sowing entries are labelled by seeding process 1 to 4. Any other
                            ' process ID leaves the text empty.
                            Select Case dr.GetValue("fSeedingProcessID")
                                Case 1
                                    .Text = "Semi en intérieur pour repiquage"
                                Case 2
                                    .Text = "Semi en serre pour repiquage"
                                Case 3
                                    .Text = "Semi en place sous abris"
                                Case 4
                                    .Text = "Semi en place en pleine terre"
                            End Select
                        ElseIf dr.GetValue("fTaskLabel") = "#PLANTING" Then
                            .Text = "Repiquage en pleine terre"
                        Else
                            .Text = dr.GetValue("fTaskLabel")
                        End If

                        If dr.GetValue("fArealabel").ToString = "" Then
                            .SubItems.Add("Partout")
                        Else
                            .SubItems.Add(dr.GetValue("fArealabel") & ">" & dr.GetValue("fBedLabel"))
                        End If

                        If dr.GetValue("fPlantLabel").ToString = "" Then
                            .SubItems.Add("")
                        Else
                            .SubItems.Add(dr.GetValue("fPlantLabel"))
                        End If

                        .SubItems.Add(Format(dr.GetValue("fDate"), "dd/MM/yyyy"))
                        .SubItems.Add(dr.GetValue("fID"))
                        ' The raw label, including #SOWING and #PLANTING, is kept at index 5.
                        ' Delete, reschedule and backToToDo use it to tell cultivation steps from
                        ' tasks.
                        .SubItems.Add(dr.GetValue("fTaskLabel"))
                        .SubItems.Add(dr.GetValue("fNote"))

                    End With
                    lvScheduled.Items.Add(item)
                    ' An unset Optional Date equals Nothing (the minimum date), so this check only
                    ' runs when a target day was passed.
                    If (ensureVisibleDate <> Nothing And ensureVisibleItem Is Nothing) Then
                        If (currentDate.Year = ensureVisibleDate.Year And currentDate.Month = ensureVisibleDate.Month And currentDate.Day = ensureVisibleDate.Day) Then
                            ensureVisibleItem = item
                        End If
                    End If
                End If
            Loop
            dr.Close()

        End Using
        ' Bolded dates added one by one only appear on the calendar after this call.
        calTasks.UpdateBoldedDates()
        If (ensureVisibleItem IsNot Nothing) Then
            ensureVisibleItem.EnsureVisible()
        End If

        ' The drag-and-drop hint is shown only while there is nothing scheduled.
        If lvScheduled.Items.Count = 0 Then
            infoDragDrop.Visible = True
        Else
            infoDragDrop.Visible = False
        End If

        TabPage1.Text = "Mes tâches programmées (" & lvScheduled.Items.Count & ")"
    End Sub

    Private Sub butSchedule_Click(sender As Object, e As EventArgs) Handles butSchedule.Click
        scheduleTask(selectedDate)
    End Sub

    ''' <summary>
    ''' Schedules every selected to-do item on newDate. A "#TASK" item gets fStatus=1 and the date.
    ''' A cultivation advances one step: status 1 stores the sowing date and becomes 2, or 3 for
    ''' seeding process IDs other than 1 and 2; status 2 stores the planting date and becomes 3.
    ''' </summary>
    Private Sub scheduleTask(newDate As Date)

        Dim taskID As Integer
        Dim actionTypeCode As String = ""
        Dim statusID As Integer
        Dim TimelineID As Integer
        Dim SeedingProcessID As Integer
        Dim SeedingCode As String
        Dim cultivationDateCheck As Date
        If lvTodo.SelectedItems.Count > 0 Then
            For Each selectedItem As ListViewItem In lvTodo.SelectedItems
                ' Indexes 28, 29 and 30 are fID, the action code and the status, as laid out by
                ' refreshToDoListView.
                taskID = CInt(selectedItem.SubItems(28).Text)
                If selectedItem.SubItems(29).Text = "#TASK" Then
                    executeQuery("Planification d'une tâche", "UPDATE tblTasks SET fStatus=1, fDate='" & CStr(newDate) & "' WHERE fTaskID=" & CStr(taskID) & ";", Nothing)
                Else
                    actionTypeCode = selectedItem.SubItems(29).Text
                    statusID = CInt(selectedItem.SubItems(30).Text)
                    ' Follows cultivation, then timeline, then seeding process to get the seeding
                    ' code. The ordering checks below only apply when that code is "SEEDING".
                    TimelineID = getFieldValue("tblCultivations", "fCultivationID", taskID, "fTimelineID")
                    SeedingProcessID = getFieldValue("tblTimelines", "fTimelineID", TimelineID, "fSeedingProcessID")
                    SeedingCode = getFieldValue("tblSeedingProcesses", "fSeedingProcessID", SeedingProcessID, "fSeedingCode")

                    If SeedingCode = "SEEDING" Then
                        ' Exit Sub stops the whole batch. Items before this one have already been
                        ' written, and the refresh at the end is skipped.
                        If (actionTypeCode = "#PLANTING" And statusID = 1) Then
                            MsgBox("Vous devez d'abord planifier un semi avant la plantation.", 48)
                            Exit Sub
                        End If

                        If actionTypeCode = "#PLANTING" Then
                            cultivationDateCheck = getFieldValue("tblCultivations", "fCultivationID", taskID, "fSowingDate")

                            ' A planting date earlier than the stored sowing date is refused,
                            ' again ending the batch.
                            If newDate < cultivationDateCheck Then
                                MsgBox("Vous avez programmé une date de plantation antérieure à la date semis", 48)
                                Exit Sub
                            End If

                        End If

                    End If
                    Dim newStatus As Integer
                    If statusID = 1 Then
                        ' Processes 1 and 2 move to status 2, so a planting step remains. Other
                        ' processes jump straight to 3.
                        If SeedingProcessID = 1 Or SeedingProcessID = 2 Then
                            newStatus = 2
                        Else
                            newStatus = 3
                        End If
                        executeQuery("Planification d'une tâche", "UPDATE tblCultivations SET fCultivationStatusID=" & newStatus & ", fSowingDate='" & CStr(newDate) & "' WHERE fCultivationID=" & CStr(taskID) & ";", Nothing)
                    ElseIf statusID = 2 Then
                        executeQuery("Planification d'une tâche", "UPDATE tblCultivations SET fCultivationStatusID=" & statusID + 1 & ", fPlantingDate='" & CStr(newDate) & "' WHERE fCultivationID=" & CStr(taskID) & ";", Nothing)
                    End If
                End If

            Next
            ' Both lists are rebuilt because items move from to-do to scheduled. The scheduled
            ' list is scrolled to newDate.
            refreshToDoListView()
            refreshScheduledTasksListview(newDate)
        Else
            MsgBox("Aucune tâche sélectionnée", 48)
        End If
    End Sub

    Private Sub butScheduledTaskAdd_Click(sender As Object, e As EventArgs) Handles butScheduledTaskAdd.Click
        Dim frmtask As New frmTask
        frmtask.dtpDate.Value = selectedDate
        frmtask.formSender = Me
        frmtask.Show()
        If IsSelectedValueValid(cbArea.ComboBox.SelectedValue) = True Then
            frmtask.cbArea.SelectedValue = cbArea.ComboBox.SelectedValue
        End If

        If IsSelectedValueValid(cbBed.ComboBox.SelectedValue) = True Then
            frmtask.cbBed.SelectedValue = cbBed.ComboBox.SelectedValue
        End If

        frmtask = Nothing

    End Sub

    ''' <summary>
    ''' Deletes selected plain tasks from tblTasks. Sowing and planting rows are skipped, and the
    ''' warning about them is shown once per batch.
    ''' </summary>
    Private Sub butToDoTaskDelete_Click(sender As Object, e As EventArgs) Handles butToDoTaskDelete.Click
        If lvTodo.SelectedItems.Count > 0 Then
            ' Style 36 is Yes/No with a question icon, so the reply is compared with vbYes.
            Dim rep As Integer = MsgBox("Confirmez-vous vouloir supprimer " & lvTodo.SelectedItems.Count & " tâche(s) sélectionnée(s)?", 36)
            If rep = vbYes Then
                Dim ignoreAllActionType As Boolean = False
                For Each selectedItem As ListViewItem In lvTodo.SelectedItems
                    Dim actionTypeCode As String = selectedItem.SubItems(29).Text
                    ' Index 29 is the action code and index 28 is the row ID, as laid out by
                    ' refreshToDoListView.
                    Dim taskID As String = selectedItem.SubItems(28).Text
                    If actionTypeCode = "#SOWING" Or actionTypeCode = "#PLANTING" Then
                        If ignoreAllActionType = False Then
                            MsgBox("Impossible de supprimer certaines tâches sélectionnées car elles sont liées à des cultures. Vous devez supprimer les cultures concernées ou changer leur mode de culture.", 48)
                            ignoreAllActionType = True
                        End If
                    Else
                        executeQuery("Suppression de tâches", "DELETE FROM tblTasks WHERE fTaskID=" & taskID & ";", Nothing)
                    End If
                Next
                refreshToDoListView()
            End If

        Else
            MsgBox("Aucune tâche sélectionnée", 48)
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the to-do delete, but it reads the ID at index 4 and the label at index 5 of
    ''' lvScheduled.
    ''' </summary>
    Private Sub mnuScheduledTaskDelete_Click(sender As Object, e As EventArgs) Handles mnuScheduledTaskDelete.Click
        If lvScheduled.SelectedItems.Count > 0 Then
            Dim rep As Integer = MsgBox("Confirmez-vous vouloir supprimer " & lvScheduled.SelectedItems.Count & " tâche(s) sélectionnée(s)?", 36)
            If rep = vbYes Then
                Dim ignoreAllActionType As Boolean = False
                For Each selectedItem As ListViewItem In lvScheduled.SelectedItems
                    Dim taskID As String = selectedItem.SubItems(4).Text
                    Dim actionTypeCode As String = selectedItem.SubItems(5).Text

                    If actionTypeCode = "#SOWING" Or actionTypeCode = "#PLANTING" Then
                        If ignoreAllActionType = False Then
                            MsgBox("Impossible de supprimer certaines tâches sélectionnées car elles sont liées à des cultures. Vous devez supprimer les cultures concernées ou changer leur mode de culture.", 48)
                            ignoreAllActionType = True
                        End If
                    Else
                        executeQuery("Suppression de tâches", "DELETE FROM tblTasks WHERE fTaskID=" & taskID & ";", Nothing)
                    End If
                Next
                refreshScheduledTasksListview()
            End If
        Else
            MsgBox("Aucune tâche sélectionnée", 48)
        End If
    End Sub

    Private Sub mnuReschedule_Click(sender As Object, e As EventArgs) Handles mnuReschedule.Click
        rescheduleTask(selectedDate)
    End Sub

    ''' <summary>
    ''' Moves each selected scheduled entry to newDate. Sowing and planting entries write
    ''' fSowingDate or fPlantingDate in tblCultivations, and other entries write fDate in tblTasks.
    ''' An entry that fails a date check shows a message and is skipped, while the rest of the batch
    ''' goes on.
    ''' </summary>
    Private Sub rescheduleTask(newDate As Date)
        If lvScheduled.SelectedItems.Count > 0 Then
            For Each selectedItem As ListViewItem In lvScheduled.SelectedItems
                ' Index 2 holds the plant label, and it only serves to name the cultivation in the
                ' messages.
                Dim taskString As String = selectedItem.SubItems(2).Text
                Dim taskID As String = selectedItem.SubItems(4).Text
                Dim actionTypeCode As String = selectedItem.SubItems(5).Text
                If actionTypeCode = "#PLANTING" Or actionTypeCode = "#SOWING" Then
                    Dim timelineID As Integer
                    Dim statusID As Integer
                    Dim cultivationDateCheck As Date
                    timelineID = getFieldValue("tblCultivations", "fCultivationID", CInt(taskID), "fTimelineID")
                    ' The status is read from the database, not from the list, because lvScheduled
                    ' has no status column.
                    statusID = getFieldValue("tblCultivations", "fCultivationID", CInt(taskID), "fCultivationStatusID")

                    Dim SeedingProcessID As Integer
                    Dim SeedingCode As String
                    SeedingProcessID = getFieldValue("tblTimelines", "fTimelineID", timelineID, "fSeedingProcessID")
                    SeedingCode = getFieldValue("tblSeedingProcesses", "fSeedingProcessID", SeedingProcessID, "fSeedingCode")
                    If SeedingCode = "SEEDING" Then
                        If actionTypeCode = "#PLANTING" Then
                            cultivationDateCheck = getFieldValue("tblCultivations", "fCultivationID", CInt(taskID), "fSowingDate")

                            ' A planting moved before the stored sowing date is refused for this
                            ' entry only.
                            If newDate < cultivationDateCheck Then
                                MsgBox("Vous avez sélectionné une date de plantation avant la date de semi pour la cutlure de " & taskString & ". Impossible de mettre à jour la date de la tâche.", 48)
                                Continue For
                            End If
                        End If

                        ' A sowing is only checked against a planting date once the status is
                        ' above 2. A null fPlantingDate skips the check.
                        If actionTypeCode = "#SOWING" And statusID > 2 Then
                            Dim plantingDate As Object = getFieldValue("tblCultivations", "fCultivationID", CInt(taskID), "fPlantingDate")
                            If IsDBNull(plantingDate) = False Then       ' si date de plantation renseignée, on la vérifie.
                                If newDate > CDate(plantingDate) Then
                                    MsgBox("Vous avez sélectionné une date de semis après la date de plantation pour la cutlure de " & taskString & ". Impossible de mettre à jour la date de la tâche.", 48)
                                    Continue For
                                End If
                            End If
                        End If
                    End If

                End If

                If actionTypeCode = "#SOWING" Then
                    executeQuery("Mise à jour de la date d'une tâche", "UPDATE tblCultivations SET fSowingDate='" & newDate & "' WHERE fCultivationID=" & taskID & ";", Nothing)
                ElseIf actionTypeCode = "#PLANTING" Then
                    executeQuery("Mise à jour de la date d'une tâche", "UPDATE tblCultivations SET fPlantingDate='" & newDate & "' WHERE fCultivationID=" & taskID & ";", Nothing)
                Else

                    executeQuery("Mise à jour de la date d'une tâche", "UPDATE tblTasks SET fDate='" & newDate & "' WHERE fTaskID=" & taskID & ";", Nothing)
                End If


            Next
            ' Only lvScheduled is rebuilt. Changing a date does not move anything into or out of
            ' lvTodo.
            refreshScheduledTasksListview()
        Else
            MsgBox("Aucune tâche sélectionnée", 48)
        End If

    End Sub

    Private Sub mnuBackToToDo_Click(sender As Object, e As EventArgs) Handles mnuBackToToDo.Click
        backToToDo()
    End Sub

    ''' <summary>
    ''' Sends each selected scheduled entry back to the to-do list. A planting returns the
    ''' cultivation to status 2 so only the planting shows again, a sowing returns it to status 1,
    ''' and a plain task gets fStatus=0. The stored dates are left as they are.
    ''' </summary>
    Private Sub backToToDo()
        If lvScheduled.SelectedItems.Count > 0 Then
            For Each selectedItem As ListViewItem In lvScheduled.SelectedItems
                Dim taskID As String = selectedItem.SubItems(4).Text
                Dim actionTypeCode As String = selectedItem.SubItems(5).Text
                If actionTypeCode = "#PLANTING" Or actionTypeCode = "#SOWING" Then
                    Dim cultivationStatusID As Integer
                    If actionTypeCode = "#PLANTING" Then
                        cultivationStatusID = 2
                    Else
                        cultivationStatusID = 1
                    End If
                    executeQuery("Mise à jour culture", "UPDATE tblCultivations SET fCultivationStatusID=" & cultivationStatusID & " WHERE fCultivationID=" & taskID & ";", Nothing)
                Else
                    executeQuery("Mise à jour tâche", "UPDATE tblTasks SET fStatus=0 WHERE fTaskID=" & taskID & ";", Nothing)
                End If
            Next
            refreshScheduledTasksListview()
            refreshToDoListView()
        Else
            MsgBox("Aucune tâche sélectionnée", 48)
        End If

    End Sub
    Private Sub lvTodo_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lvTodo.ItemDrag
        ' The payload is only a marker string naming the source list. The items acted on are taken
        ' from SelectedItems when the drop happens.
        lvTodo.DoDragDrop("task_from_todo", DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Scroll)
    End Sub
    Private Sub lvScheduled_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lvScheduled.ItemDrag
        lvTodo.DoDragDrop("task_from_scheduled", DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Scroll)
    End Sub

    Private Sub calTasks_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles calTasks.DragOver
        ' HitTestInfo.Time is DateTime.MinValue (year 1) when the pointer is not over a day, so a
        ' move is only offered above a real date.
        If (calTasks.HitTest(calTasks.PointToClient(New Point(e.X, e.Y))).Time.Year <> 1) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub calTasks_DragDrop(sender As Object, e As DragEventArgs) Handles calTasks.DragDrop
        Dim ht As MonthCalendar.HitTestInfo
        ht = calTasks.HitTest(calTasks.PointToClient(New Point(e.X, e.Y)))

        If (ht.Time.Year <> 1) Then
            ' The marker decides the action. A drop from the to-do list schedules the selected
            ' to-do items, and any other payload reschedules the selected scheduled entries on the
            ' date dropped on.
            If e.Data.GetData(DataFormats.StringFormat) = "task_from_todo" Then
                scheduleTask(ht.Time)
                refreshScheduledTasksListview(ht.Time)
                refreshToDoListView()
            Else
                rescheduleTask(ht.Time)
                refreshScheduledTasksListview()
            End If

        End If

    End Sub

    Private Sub lvTodo_DragDrop(sender As Object, e As DragEventArgs) Handles lvTodo.DragDrop
        ' Only drops from the scheduled list are acted on here. They send the selected scheduled
        ' entries back to to-do.
        If e.Data.GetData(DataFormats.StringFormat) = "task_from_scheduled" Then
            backToToDo()
        End If
    End Sub

    Private Sub lvTodo_DragOver(sender As Object, e As DragEventArgs) Handles lvTodo.DragOver
        ' Other payloads leave Effect unchanged, so they get no move cursor here.
        If e.Data.GetData(DataFormats.StringFormat) = "task_from_scheduled" Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub cbSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeason.SelectedIndexChanged
        ' Both lists are rebuilt only when the new season value is valid, because both queries
        ' take it as a parameter.
        If IsSelectedValueValid(cbSeason.ComboBox.SelectedValue) = True Then
            refreshScheduledTasksListview()
            refreshToDoListView()
        End If
    End Sub

    Private Sub butReport_Click(sender As Object, e As EventArgs) Handles butReport.Click
        Dim planningReportForm As New frmRptTasks
        planningReportForm.Show()

    End Sub

    ''' <summary>
    ''' Reloads both lists with the current filters, for example after changes made in the task
    ''' editor.
    ''' </summary>
    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        refreshToDoListView()
        refreshScheduledTasksListview()
    End Sub

    ''' <summary>
    ''' Reloads the bed list for the new area with no preselection. Unlike on load, beds with
    ''' fAreaID=0 are not included. Changing the area alone does not rebuild the lists.
    ''' </summary>
    Private Sub cbArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbArea.SelectedIndexChanged

        If IsSelectedValueValid(cbArea.ComboBox.SelectedValue) = True Then
            fillComboBoxWithDB(cbBed.ComboBox, "reqBedsWithAllItems", "fBedID", "fLabel", -1, "fAreaID=" & cbArea.ComboBox.SelectedValue, "")
        End If
    End Sub
End Class
