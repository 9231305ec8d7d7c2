' A partial form that edits two kinds of record: varieties in tblPlants and species in
' tblPlantsTypes. The hidden text boxes txtID and txtRecordType hold the loaded record's key and
' kind, with "-1" meaning a new record and "0" meaning none. A tree click reads the node tag and
' calls showPlantRecord or showPlantTypeRecord, which fill the controls from the database and then
' rebuild the timeline, association and history lists. saveForm validates the controls, chooses
' INSERT or UPDATE from txtRecordType and txtID, and then reloads the tree and record.
' refreshTimelineListView reads txtID and txtRecordType, so the show methods set both before
' calling it.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmPlantsBook
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when executeQuery reports success. Each failed check shows a message,
    ''' focuses the offending control and returns False, switching to tab 1 for the numeric fields.
    ''' </summary>
    Private Function saveForm() As Boolean

        ' "0" means nothing is loaded, so this check comes before any field validation.
        If txtID.Text = "0" Then
            MsgBox("Aucue variété ou espèce en cours", vbExclamation)
            Return False
        End If

        If txtLabel.Text = "" Then
            MsgBox("Veuillez entrer un nom", vbExclamation)
            txtLabel.Focus()
            Return False
        End If

        ' A fractional value passes IsNumeric, but CInt rounds it below with round-half-to-even,
        ' so 2.5 is stored as 2 and 3.5 as 4.
        If Not IsNumeric(txtSpaceBetweenRows.Text) Then
            MsgBox("Format numérique incorrect pour l'espace entre les lignes. Veuillez corriger.", vbExclamation)
            tcDetails.SelectTab(1)
            txtSpaceBetweenRows.Focus()
            Return False
        End If

        If Not IsNumeric(txtSpaceBetweenPlants.Text) Then
            MsgBox("Format numérique incorrect pour l'espace entre les plants. Veuillez corriger.", vbExclamation)
            tcDetails.SelectTab(1)
            txtSpaceBetweenPlants.Focus()
            Return False
        End If

        ' This box is only shown when the variety's unit is not 1 (see showPlantRecord). Dots are
        ' rewritten to commas in the box itself, so "0.25" becomes "0,25" before the IsNumeric
        ' check and the later CDec.
        If txtConversionToWeight.Visible Then
            txtConversionToWeight.Text = txtConversionToWeight.Text.ToString.Replace(".", ",")
            If Not IsNumeric(txtConversionToWeight.Text) Then
                MsgBox("Format numérique incorrect pour la conversion en poids. Veuillez corriger.", vbExclamation)
                tcDetails.SelectTab(1)
                txtConversionToWeight.Focus()
                Return False
            End If
        End If

        ' showPlantRecord sets "Plant". Any other value, including the "PlantType" set by
        ' showPlantTypeRecord, is saved as a species.
        If txtRecordType.Text = "Plant" Then

            'NEW PLANT
            If txtID.Text = "-1" Then
                ' The key is taken before the insert so the same value can be written into the
                ' SQL, txtID and the reload calls.
                Dim newID = getNewID("tblPlants", "fPlantID", 1, 1)
                ' The IDs and the check box state are concatenated into the text, while the three
                ' ? markers take rows, plants and label. fUnitID is fixed at 1 and
                ' fConversionToWeight is not written, so a new variety starts without a weight
                ' conversion.
                Dim sqlQuery As String = "INSERT INTO tblPlants(fPlantID, fPlantTypeID, fSupplierID, fInStock, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr, fUnitID) " &
                    "VALUES(" & newID & ", " & cbPlantType.SelectedValue & ", " & cbSuppliers.SelectedValue & ", " & chkInStock.Checked & ", ?, ?, ?, 1);"

                ' OleDb binds ? markers by position, so the list order must match the marker order
                ' in the SQL.
                If executeQuery("Ajout d'une variété", sqlQuery, New List(Of Object) From {CInt(txtSpaceBetweenRows.Text), CInt(txtSpaceBetweenPlants.Text), txtLabel.Text}) Then

                    ' txtID is set before the refreshes so the form leaves the "-1" new-record
                    ' state, and showPlantRecord then reloads everything from the database.
                    txtID.Text = newID
                    refreshPlantsTreeView(newID)
                    showPlantRecord(newID)
                    tcDetails.SelectTab(0)
                    tslWarningSave_info.Visible = False
                    Return True
                End If

                Return False

                'UPDATE PLANT
            Else
                ' The clause is added only when the box is visible, so for unit 1 the stored
                ' conversion value is left as it was. CDec parses the comma form produced during
                ' validation.
                Dim conversionToWeight As String = ""
                If Me.txtConversionToWeight.Visible Then
                    conversionToWeight = ", fConversionToWeight=" & sqlConvertToDecimal(CDec(Me.txtConversionToWeight.Text))
                End If
                ' The fourth list item, txtID, binds the ? in the WHERE clause after the three SET
                ' markers.
                Dim sqlQuery As String = "UPDATE tblPlants SET fPlantTypeID=" & cbPlantType.SelectedValue & ", fSupplierID=" & cbSuppliers.SelectedValue &
                            ", fInStock=" & chkInStock.Checked &
                            ", fSpaceBetweenRows=?, fSpaceBetweenPlants=?, fLabel_fr=?, fUnitID=" & cbUnit.SelectedValue & " " & conversionToWeight & " WHERE fPlantID=?;"
                If executeQuery("Mise à jour d'une variété", sqlQuery, New List(Of Object) From {CInt(txtSpaceBetweenRows.Text), CInt(txtSpaceBetweenPlants.Text), txtLabel.Text, txtID.Text}) Then
                    refreshPlantsTreeView(txtID.Text)
                    ' The record is not reloaded after an update, so the stock icons are switched
                    ' here the same way showPlantRecord sets them.
                    If chkInStock.Checked Then
                        pbInstock.Visible = True
                        pbSoldOut.Visible = False
                    Else
                        pbInstock.Visible = False
                        pbSoldOut.Visible = True
                    End If
                    tslWarningSave_info.Visible = False
                    Return True
                End If

                Return False
            End If
        Else
            'NEW PLANT TYPE
            If txtID.Text = "-1" Then
                Dim newID = getNewID("tblPlantsTypes", "fPlantTypeID", 1, 1)
                ' Class and recurrence come from the combo boxes. Spacing and label are bound as
                ' parameters in the same order as for varieties.
                Dim sqlQuery As String = "INSERT INTO tblPlantsTypes(fPlantTypeID, fSpaceBetweenRows, fSpaceBetweenPlants, fLabel_fr, fPlantClassID, fRecurrenceID) " &
                    "VALUES(" & newID & ", ?, ?, ?, " & cbPlantClass.SelectedValue & ", " & cbRecurrence.SelectedValue & ");"
                If executeQuery("Ajout d'une espèce", sqlQuery, New List(Of Object) From {CInt(txtSpaceBetweenRows.Text), CInt(txtSpaceBetweenPlants.Text), txtLabel.Text}) Then

                    'copy plant.png icon from /common/ folder to corresponding directory
                    Try
                        ' The shown picture and the image list are disposed before the copy. The
                        ' Finally block rebuilds them with reloadImageList and showPicture whether
                        ' or not the copy succeeds.
                        pbPlantType.Image.Dispose()
                        ilPlantsTypes.Dispose()
                        GC.Collect()
                        ' The template's Common/plant.png is copied to <newID>.png in the same
                        ' template folder. Overwrite is on, so an existing file with that name is
                        ' replaced.
                        Dim sourcePath As String = My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/plant.png"
                        Dim destinationPath As String = My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/" & newID & ".png"
                        File.Copy(sourcePath, destinationPath, True)
                    Catch ex As Exception
                        ' The species row is already inserted at this point, so a copy failure
                        ' only warns and the save still returns True.
                        MsgBox("Une erreur est survenue (" & ex.Message & ") lors de la copie de l'icône. L'espèce a été enregistrée sans icône.", vbCritical)
                    Finally
                        reloadImageList()
                        showPicture(-1)
                    End Try


                    Me.txtID.Text = newID
                    refreshPlantsTreeView(-1)
                    ' The plant type combo is refilled so a new or renamed species can be chosen
                    ' for varieties straight away.
                    fillComboBoxWithDB(cbPlantType, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")
                    showPlantTypeRecord(newID)
                    tslWarningSave_info.Visible = False
                    Return True
                End If
                Return False

                'UPDATE PLANT TYPE
            Else
                ' Only database fields change on a species update. The icon file is left
                ' untouched.
                Dim sqlQuery As String = "UPDATE tblPlantsTypes SET fSpaceBetweenRows=?, fSpaceBetweenPlants=?, fLabel_fr=?, fPlantClassID=" & cbPlantClass.SelectedValue & ", fRecurrenceID=" & cbRecurrence.SelectedValue & " WHERE fPlantTypeID=?;"
                If executeQuery("Mise à jour d'une espèce", sqlQuery, New List(Of Object) From {CInt(txtSpaceBetweenRows.Text), CInt(txtSpaceBetweenPlants.Text), txtLabel.Text, txtID.Text}) Then
                    refreshPlantsTreeView(-1)
                    fillComboBoxWithDB(cbPlantType, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")
                    tslWarningSave_info.Visible = False
                    Return True
                End If
                Return False
            End If

        End If

    End Function


    Private Sub tvPlants_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvPlants.NodeMouseClick
        Dim selectedNode As TreeNode = e.Node
        ' Tags are a type letter followed by the ID, so "P42" opens variety 42 and "T7" opens
        ' species 7. Other letters do nothing.
        Dim type As String = selectedNode.Tag.ToString.Substring(0, 1)
        Select Case type
            Case "P"
                showPlantRecord(selectedNode.Tag.ToString.Substring(1))
            Case "T"
                showPlantTypeRecord(selectedNode.Tag.ToString.Substring(1))
        End Select
        selectedNode = Nothing
    End Sub

    ''' <summary>
    ''' Loads one species by key. txtID and txtRecordType are filled before the list refreshes,
    ''' because those refreshes read them.
    ''' </summary>
    Private Sub showPlantTypeRecord(pPlantTypeID As Integer)
        Using connection As New OleDbConnection(localDBConnectionString)
            Dim sqlQuery As String = "SELECT * FROM tblPlantsTypes WHERE fPlantTypeID=" & pPlantTypeID & ";"
            Dim command As New OleDbCommand(sqlQuery, connection)
            connection.Open()
            Dim row As OleDbDataReader = command.ExecuteReader

            If row.Read Then
                txtID.Text = row.GetValue("fPlantTypeID")
                txtRecordType.Text = "PlantType"
                txtLabel.Text = row.GetValue("fLabel_fr").ToString
                txtSpaceBetweenPlants.Text = row.GetValue("fSpaceBetweenPlants").ToString
                txtSpaceBetweenRows.Text = row.GetValue("fSpaceBetweenRows").ToString
                cbPlantClass.SelectedValue = row.GetValue("fPlantClassID")
                cbRecurrence.SelectedValue = row.GetValue("fRecurrenceID")
                ' The recurrence ID is read again through getFieldValue. Its label, lowercased,
                ' follows "Espèce " in the note.
                Dim recurrenceID = getFieldValue("tblPlantsTypes", "fPlantTypeID", CInt(row.GetValue("fPlantTypeID")), "fRecurrenceID")
                lblNote.Text = "Espèce " & getFieldValue("tblRecurrences", "fRecurrenceID", CInt(recurrenceID), "fLabel_fr").ToString.ToLower
                showPicture(-1)
                ' Species have no stock state, so both stock icons are hidden.
                pbSoldOut.Visible = False
                pbInstock.Visible = False
                setControlsVisible()
                refreshTimelineListView()
                refreshAssociationsListView(0)
                refreshHistoryListview()
                tslWarningSave_info.Visible = False
            Else
                MsgBox("Impossible de retrouver l'enregistrement", MsgBoxStyle.Critical)
            End If
            ' The reader is closed explicitly. The Using block then disposes the connection.
            row.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Loads one variety by key and mirrors its stored flags into the archive button, the stock
    ''' check box and icons, and the unit controls.
    ''' </summary>
    Public Sub showPlantRecord(pPlantID As Integer)
        Using connection As New OleDbConnection(localDBConnectionString)
            Dim sqlQuery As String = "SELECT * FROM tblPlants WHERE fPlantID=" & pPlantID & ";"
            Dim command As New OleDbCommand(sqlQuery, connection)
            connection.Open()
            Dim row As OleDbDataReader = command.ExecuteReader

            If row.Read Then
                If row.GetValue("fArchived") = True Then
                    butArchived.Checked = True
                Else
                    butArchived.Checked = False
                End If
                txtID.Text = row.GetValue("fPlantID")
                txtRecordType.Text = "Plant"
                txtLabel.Text = row.GetValue("fLabel_fr").ToString
                txtSpaceBetweenPlants.Text = row.GetValue("fSpaceBetweenPlants").ToString
                txtSpaceBetweenRows.Text = row.GetValue("fSpaceBetweenRows").ToString
                cbPlantType.SelectedValue = row.GetValue("fPlantTypeID")
                cbSuppliers.SelectedValue = row.GetValue("fSupplierID")
                chkInStock.Checked = CBool(row.GetValue("fInStock"))
                If row.GetValue("fInStock") = True Then
                    pbInstock.Visible = True
                    pbSoldOut.Visible = False
                Else
                    pbInstock.Visible = False
                    pbSoldOut.Visible = True
                End If
                Dim recurrenceID = getFieldValue("tblPlantsTypes", "fPlantTypeID", CInt(row.GetValue("fPlantTypeID")), "fRecurrenceID")
                Dim plantLabel = getFieldValue("tblPlantsTypes", "fPlantTypeID", CInt(row.GetValue("fPlantTypeID")), "fLabel_fr")
                ' Supplier 1 gets no "de chez" suffix. Any other supplier ID appends that
                ' supplier's fLabel to the note.
                If row.GetValue("fSupplierID") <> 1 Then
                    lblNote.Text = "Variété " & getFieldValue("tblRecurrences", "fRecurrenceID", CInt(recurrenceID), "fLabel_fr").ToString.ToLower & " de l'espèce " & plantLabel & " de chez " & getFieldValue("tblSuppliers", "fSupplierID", CInt(row.GetValue("fSupplierID")), "fLabel")
                Else
                    lblNote.Text = "Variété " & getFieldValue("tblRecurrences", "fRecurrenceID", CInt(recurrenceID), "fLabel_fr").ToString.ToLower & " de l'espèce " & plantLabel
                End If

                cbUnit.SelectedValue = row.GetValue("fUnitID")
                ' For any unit other than 1, the conversion label and box are shown and filled.
                ' saveForm uses that visibility to decide whether to validate and write
                ' fConversionToWeight.
                If row.GetValue("fUnitID") <> "1" Then
                    lblConversionToWeight_1.Visible = True
                    lblConversionToWeight_2.Visible = True
                    txtConversionToWeight.Visible = True
                    txtConversionToWeight.Text = row.GetValue("fConversionToWeight")
                Else
                    lblConversionToWeight_1.Visible = False
                    lblConversionToWeight_2.Visible = False
                    txtConversionToWeight.Visible = False
                End If

                ' The picture is chosen by the variety's plant type ID, whereas species records
                ' pass -1.
                showPicture(CInt(row.GetValue("fPlantTypeID")))
                setControlsVisible()
                refreshTimelineListView()
                refreshAssociationsListView(0)
                refreshHistoryListview()
                tslWarningSave_info.Visible = False
            Else
                MsgBox("Impossible de retrouver l'enregistrement", MsgBoxStyle.Critical)
            End If
            row.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds the template timelines of the loaded record. An empty or non-numeric ID exits, but
    ''' "-1" passes and is used in the query.
    ''' </summary>
    Public Sub refreshTimelineListView()
        If txtID.Text = "" Or Not IsNumeric(txtID.Text) Then
            Exit Sub
        End If

        Dim onlyCurrentClimateCondition As String = ""
        ' With the radio button checked, only rows for currentClimateID are listed.
        If rbOnlyCurrentClimate.Checked = True Then
            onlyCurrentClimateCondition = "AND fClimateID=" & currentClimateID
        End If

        ' The list is cleared first, so every call rebuilds it from scratch.
        lvTimeline.Items.Clear()
        Using connection As New OleDbConnection(localDBConnectionString)

            Dim sqlQuery As String
            ' Varieties match on fPlantID and species on fPlantTypeID. In both cases only rows
            ' with fTemplate=True are read.
            If txtRecordType.Text = "Plant" Then
                sqlQuery = "SELECT * FROM tblTimelines WHERE fPlantID=" & txtID.Text & " AND fTemplate=True " & onlyCurrentClimateCondition & ";"
            Else
                sqlQuery = "SELECT * FROM tblTimelines WHERE fPlantTypeID=" & txtID.Text & " AND fTemplate=True " & onlyCurrentClimateCondition & ";"
            End If

            Dim command As New OleDbCommand(sqlQuery, connection)
            connection.Open()
            Dim rows As OleDbDataReader = command.ExecuteReader
            Do While rows.Read
                ' Each timeline row needs three extra lookups to turn its foreign keys into
                ' labels.
                Dim seedingProcess = getFieldValue("tblSeedingProcesses", "fSeedingProcessID", CInt(rows.GetValue("fSeedingProcessID")), "fLabel_fr")
                Dim areaType = getFieldValue("tblAreasTypes", "fAreaTypeID", CInt(rows.GetValue("fAreaTypeID")), "fLabel_fr")
                Dim climate = getFieldValue("tblClimates", "fClimateID", CInt(rows.GetValue("fClimateID")), "fLabel_fr")
                Dim itm As New ListViewItem
                With itm
                    ' Without this, the per-subitem BackColor set below would be ignored in favour
                    ' of the item's style.
                    .UseItemStyleForSubItems = False
                    .Text = seedingProcess
                    .SubItems.Add(areaType)
                    .SubItems.Add(climate)
                    Dim weeklyTimeline = New Timeline(CInt(rows.GetValue("fTimelineID")))
                    weeklyTimeline.Populate()
                    For i = 1 To 24
                        .SubItems.Add(weeklyTimeline.Periods(i - 1).Content)
                        ' SubItems index 0 is the item text and 1–2 are area type and climate, so
                        ' period i lands at index i+2. For example, i=1 is index 3 and i=24 is
                        ' index 26.
                        .SubItems(i + 2).BackColor = weeklyTimeline.Periods(i - 1).Backcolor
                    Next i
                    ' The timeline ID is added last, at subitem index 27.
                    .SubItems.Add(rows.GetValue("fTimelineID"))
                End With
                Me.lvTimeline.Items.Add(itm)
            Loop
            rows.Close()
        End Using
    End Sub

End Class
