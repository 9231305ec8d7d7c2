' Maintains named groups of plant types in the local OleDb database: the user creates, renames and
' deletes groups, and adds plant types to or removes them from the selected group. The group combo
' box drives everything, since its selected value keys both the member list (lvGroupItems) and the
' colouring of the full plant-type list (lvPlantsTypes). Each handler writes through executeQuery
' or getValueFromQuery and then calls refreshGroupListView and refreshListColors. Both refreshes
' do nothing to the lists unless that selection is valid.
Imports System.Data.OleDb

Public Class frmGroups
    Private Sub frmGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both list views share modStartup.ilPlantsTypes, and every row sets ImageKey to its plant
        ' type ID, so icons are looked up by that ID.
        lvGroupItems.SmallImageList = modStartup.ilPlantsTypes
        lvGroupItems.LargeImageList = modStartup.ilPlantsTypes
        lvPlantsTypes.SmallImageList = modStartup.ilPlantsTypes
        lvPlantsTypes.LargeImageList = modStartup.ilPlantsTypes
        lvGroupItems.Sorting = Windows.Forms.SortOrder.Ascending
        lvPlantsTypes.Sorting = Windows.Forms.SortOrder.Ascending
        ' The group selector must be filled before the two refreshes below, because both read its
        ' selected value.
        fillComboBoxWithDB(cbGroup.ComboBox, "tblGroups", "fGroupID", "fLabel", -1, "", "")
        refreshPlantsTypesListView()
        refreshGroupListView()
        refreshListColors()
    End Sub

    Private Sub butAddGroup_Click(sender As Object, e As EventArgs)

    End Sub




    ''' <summary>
    ''' Lists every plant type by its French label. Sub-item 1 holds fPlantTypeID, which
    ''' butAddPlantType_Click inserts and refreshListColors compares against.
    ''' </summary>
    Private Sub refreshPlantsTypesListView()
        Using conn = New OleDbConnection(localDBConnectionString)
            lvPlantsTypes.Items.Clear()
            Dim sqlQuery As String = "SELECT fPlantTypeID, fLabel_fr FROM tblPlantsTypes ORDER BY fLabel_fr;"
            Dim cmd As New OleDbCommand(sqlQuery, conn)
            conn.Open()
            Dim rdr As OleDbDataReader = cmd.ExecuteReader()
            Do While (rdr.Read())
                Dim lvi = New ListViewItem
                With lvi
                    .UseItemStyleForSubItems = False
                    .Text = rdr.GetValue("fLabel_fr")
                    .SubItems.Add(rdr.GetValue("fPlantTypeID"))
                    .ImageKey = rdr.GetValue("fPlantTypeID")
                End With
                lvPlantsTypes.Items.Add(lvi)
            Loop
            rdr.Close()
        End Using
    End Sub

    Private Sub refreshGroupListView()
        ' With no valid group the existing items are left in place rather than cleared, so callers
        ' that can end up with no valid selection clear lvGroupItems themselves.
        If IsSelectedValueValid(cbGroup.ComboBox.SelectedValue) Then
            lvGroupItems.Items.Clear()
            Using conn = New OleDbConnection(localDBConnectionString)
                Dim sqlQuery As String = "SELECT tblGroupsPlantsTypes.fGroupPlantTypeID, tblGroupsPlantsTypes.fPlantTypeID, tblPlantsTypes.fLabel_fr FROM tblGroupsPlantsTypes INNER JOIN tblPlantsTypes ON tblGroupsPlantsTypes.fPlantTypeID = tblPlantsTypes.fPlantTypeID WHERE tblGroupsPlantsTypes.fGroupID=?;"
                Dim cmd As New OleDbCommand(sqlQuery, conn)
                ' OleDb binds "?" placeholders by position, so the parameter name is only a label.
                cmd.Parameters.AddWithValue("@fGroupID", cbGroup.ComboBox.SelectedValue)
                conn.Open()
                Dim rdr As OleDbDataReader = cmd.ExecuteReader()
                Do While (rdr.Read())
                    Dim lvi = New ListViewItem
                    With lvi
                        .UseItemStyleForSubItems = False
                        .Text = rdr.GetValue("fLabel_fr")
                        ' Unlike lvPlantsTypes, sub-item 1 here is the link row ID
                        ' fGroupPlantTypeID, which butRemovePlantType_Click deletes by.
                        .SubItems.Add(rdr.GetValue("fGroupPlantTypeID"))
                        .ImageKey = rdr.GetValue("fPlantTypeID")
                    End With
                    lvGroupItems.Items.Add(lvi)
                Loop
                rdr.Close()
            End Using
        End If
    End Sub

    Private Sub butAddPlantType_Click(sender As Object, e As EventArgs) Handles butAddPlantType.Click
        If lvPlantsTypes.SelectedItems.Count > 0 Then
            If IsSelectedValueValid(cbGroup.ComboBox.SelectedValue) = True Then
                For Each lvi As ListViewItem In lvPlantsTypes.SelectedItems
                    ' A link row is inserted only when the COUNT for this group and type is 0, so
                    ' pairs already in the group are skipped. For example, selecting three types
                    ' of which one is already a member inserts two rows.
                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblGroupsPlantsTypes WHERE fGroupID=? AND fPlantTypeID=?;", "fTotal", _
                        New List(Of Object)({cbGroup.ComboBox.SelectedValue, CInt(lvi.SubItems(1).Text)}))) = 0 Then
                        executeQuery("Ajout d'une espèce à un groupe", "INSERT INTO tblGroupsPlantsTypes(fGroupID, fPlantTypeID) VALUES(?, ?);", New List(Of Object)({cbGroup.ComboBox.SelectedValue, CInt(lvi.SubItems(1).Text)}))
                    End If
                Next
                ' The refresh runs once, after all inserts.
                refreshGroupListView()
                refreshListColors()
            Else
                MsgBox("Aucun groupe sélectionné ou créé", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Vous n'avez sélectionné aucune espèce", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub cbGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGroup.SelectedIndexChanged
        refreshGroupListView()
        refreshListColors()
    End Sub

    Private Sub lvPlantsTypes_DoubleClick(sender As Object, e As EventArgs) Handles lvPlantsTypes.DoubleClick
        ' Double-clicking a plant type goes through the same checks and inserts as the add button.
        butAddPlantType.PerformClick()
    End Sub
    ''' <summary>
    ''' Colours each plant type by the associations it has with the selected group's members, read
    ''' from tblAssociations.
    ''' </summary>
    Private Sub refreshListColors()
        If IsSelectedValueValid(cbGroup.ComboBox.SelectedValue) = True Then
            Dim plantTypesID As New List(Of Integer)
            Dim plantTypesID_2 As New List(Of Integer)
            Dim CFFCGR As New List(Of Integer)
            Using conn = New OleDbConnection(localDBConnectionString)
                Dim sqlQuery As String = "SELECT tblGroupsPlantsTypes.fPlantTypeID, tblAssociations.fPlantTypeID_1, tblAssociations.fPlantTypeID_2, tblAssociations.fValue FROM tblGroupsPlantsTypes" _
                    & " INNER JOIN tblAssociations ON tblGroupsPlantsTypes.fPlantTypeID = tblAssociations.fPlantTypeID_1 OR tblGroupsPlantsTypes.fPlantTypeID = tblAssociations.fPlantTypeID_2" _
                    & " WHERE tblGroupsPlantsTypes.fGroupID=?;"
                Dim cmd As New OleDbCommand(sqlQuery, conn)
                cmd.Parameters.AddWithValue("@fGroupID", cbGroup.ComboBox.SelectedValue)
                conn.Open()
                Dim rdr As OleDbDataReader = cmd.ExecuteReader()
                Do While (rdr.Read())
                    ' Normalises each row so plantTypesID holds the group member and
                    ' plantTypesID_2 the other type. CFFCGR holds the fValue at the same index.
                    If rdr.GetValue("fPlantTypeID") = rdr.GetValue("fPlantTypeID_1") Then
                        plantTypesID.Add(rdr.GetValue("fPlantTypeID_1"))
                        plantTypesID_2.Add(rdr.GetValue("fPlantTypeID_2"))
                    Else
                        plantTypesID.Add(rdr.GetValue("fPlantTypeID_2"))
                        plantTypesID_2.Add(rdr.GetValue("fPlantTypeID_1"))
                    End If
                    CFFCGR.Add(rdr.GetValue("fValue"))
                Loop
                rdr.Close()
            End Using
            For Each lvi As ListViewItem In lvPlantsTypes.Items
                lvi.ForeColor = Color.Black
                ' Colours by the association rows whose other type is this item. Rows with fValue
                ' 1 turn it green, and the first row with any other value turns it red and stops
                ' the scan, so red wins. For example, values 1 then 2 give green then red, ending
                ' red. Values 2 then 1 end red at once. Items with no matching row stay black.
                For i As Integer = 0 To plantTypesID.Count - 1
                    If lvi.SubItems(1).Text = plantTypesID_2(i) Then
                        If CFFCGR(i) = 1 Then
                            lvi.ForeColor = Color.Green
                        Else
                            lvi.ForeColor = Color.Red
                            Exit For
                        End If
                    End If
                Next
            Next
        Else
            ' Without a valid group every item is reset to black so no colours from a previous
            ' group remain.
            For Each lvi As ListViewItem In lvPlantsTypes.Items
                lvi.ForeColor = Color.Black
            Next
        End If
    End Sub

    Private Sub butAddGroup_Click_1(sender As Object, e As EventArgs) Handles butAddGroup.Click
        Dim labelX As String = InputBox("Nom du groupe d'espèces : ", "Nouveau groupe d'espèce", "")
        ' An empty result, which includes cancelling the InputBox, creates nothing.
        If labelX <> "" Then
            If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblGroups WHERE fLabel=?;", "fTotal", New List(Of Object)({labelX}))) > 0 Then
                MsgBox("Ce nom existe déjà", MsgBoxStyle.Exclamation)
            Else
                If executeQuery("Ajout d'un groupe", "INSERT INTO tblGroups(fLabel) VALUES(?);", New List(Of Object)({labelX})) Then
                    ' The new group's ID is taken as the highest fGroupID right after the insert.
                    Dim newGroupID As Integer = getValueFromQuery("SELECT MAX(fGroupID) AS fNewID FROM tblGroups", "fNewID", Nothing)
                    fillComboBoxWithDB(cbGroup.ComboBox, "tblGroups", "fGroupID", "fLabel", -1, "", "")
                    cbGroup.ComboBox.SelectedValue = newGroupID
                    ' A new group has no members yet, so the list is cleared directly instead of
                    ' queried.
                    lvGroupItems.Items.Clear()
                    refreshListColors()
                End If
            End If
        End If
    End Sub

    Private Sub butDeleteGroup_Click(sender As Object, e As EventArgs) Handles butDeleteGroup.Click
        If IsSelectedValueValid(cbGroup.ComboBox.SelectedValue) = True Then
            ' Deletion is refused while any tblSeasonsBeds row has fPlannedOption 2 and
            ' fPlannedGroupID equal to this group. The ID is concatenated into the filter text.
            If CInt(getRowsCount("tblSeasonsBeds", "fPlannedOption=2 AND fPlannedGroupID=" & cbGroup.ComboBox.SelectedValue)) > 0 Then
                MsgBox("Impossilbe de supprimer ce groupe car il est utilisé pour des planches", MsgBoxStyle.Exclamation)
            ElseIf MsgBox("Confirmez-vous vouloir supprimer le groupe " & cbGroup.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If executeQuery("Suppresion groupe", "DELETE FROM tblGroups WHERE fGroupID=?;", New List(Of Object)({cbGroup.ComboBox.SelectedValue})) Then
                    ' This is cleared first because, after the combo box is refilled,
                    ' refreshGroupListView leaves old items in place if no valid group is
                    ' selected.
                    lvGroupItems.Items.Clear()
                    fillComboBoxWithDB(cbGroup.ComboBox, "tblGroups", "fGroupID", "fLabel", -1, "", "")
                    refreshGroupListView()
                    refreshListColors()
                End If
            End If
        End If
    End Sub

    Private Sub butRenameGroup_Click_1(sender As Object, e As EventArgs) Handles butRenameGroup.Click
        If IsSelectedValueValid(cbGroup.ComboBox.SelectedValue) = True Then
            Dim labelx As String = InputBox("Renommer un groupe", "Nouveau nom : ", cbGroup.Text)

            ' The ID is captured before the combo box is refilled, so the same group can be
            ' reselected afterwards.
            Dim selectedID As Integer = cbGroup.ComboBox.SelectedValue
            If Not String.IsNullOrEmpty(labelX) Then
                ' The duplicate check excludes this group's own row, so confirming the unchanged
                ' name is allowed.
                If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblGroups WHERE fLabel=? AND fGroupID<>" & selectedID & ";", "fTotal", New List(Of Object)({labelx}))) >= 1 Then
                    MsgBox("Ce nom existe déjà", MsgBoxStyle.Exclamation)
                Else
                    If executeQuery("Mise à jour groupe", "UPDATE tblGroups SET fLabel=? WHERE fGroupID=?;", New List(Of Object)({labelx, cbGroup.ComboBox.SelectedValue})) Then
                        fillComboBoxWithDB(cbGroup.ComboBox, "tblGroups", "fGroupID", "fLabel", -1, "", "")
                        cbGroup.ComboBox.SelectedValue = selectedID
                        refreshListColors()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub butRemovePlantType_Click(sender As Object, e As EventArgs) Handles butRemovePlantType.Click
        If lvGroupItems.SelectedItems.Count > 0 Then
            If MsgBox("Confirmez-vous vouloir retirer " & lvGroupItems.SelectedItems.Count & " espèce(s) de la liste?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For Each lvi As ListViewItem In lvGroupItems.SelectedItems
                    ' Each selected row is deleted by its link row ID from sub-item 1, which
                    ' leaves the plant type itself and other groups untouched.
                    executeQuery("Retrait d'une espèce d'une liste", "DELETE FROM tblGroupsPlantsTypes WHERE fGroupPlantTypeID=?;", New List(Of Object)({CInt(lvi.SubItems(1).Text)}))
                Next
                refreshGroupListView()
                refreshListColors()
            End If
        End If
    End Sub



End Class
