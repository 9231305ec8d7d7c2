' Manages garden plans and the detail panels of the selected bed. Shared state (selectedBed,
' currentSeasonID, currentGardenID) drives the SQL that fills the harvest list and the plant-type
' planning list. The planning list gets rotation warnings from the two previous years. clearForm
' resets that state to Nothing, so later refreshes skip their bed-specific work. Garden buttons
' add, rename, archive and duplicate rows in tblGardens, then reload cbGarden. Menu handlers set
' up frmEditTable for reference tables, and Deactivate writes the current ids into My.Settings.
Imports System.Data.OleDb

Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form

    Private Sub frmBoard_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Ferme les formulaires de type Palette à outils
        Dim l As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If f.FormBorderStyle = FormBorderStyle.SizableToolWindow Or f.FormBorderStyle = FormBorderStyle.FixedToolWindow Then
                l.Add(f)
            End If
        Next
        If l.Count > 0 Then
            For Each f As Form In l
                f.Close()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no bed is selected, so the list keeps whatever it showed before. Harvest
    ''' tasks (fTaskTypeID=1) of the current season on the bed are grouped by unit label, plant
    ''' label and cultivation. A cultivation harvested in two different units therefore produces two
    ''' rows.
    ''' </summary>
    Public Sub refreshHarvestListview()
        If selectedBed IsNot Nothing Then
            Using localConnection As New OleDbConnection(localDBConnectionString)
                localConnection.Open()
                'Ajout de la liste des variétés récoltées
                Dim query As String = "SELECT Sum(tblTasks.fWeight) AS fTotalWeight, Sum(tblTasks.fHarvestQuantity) AS fTotalQuantity, tblUnits.fLabel_fr AS fUnitLabel, tblPlants.fLabel_fr AS fPlantLabel, tblTasks.fCultivationID "
                query &= " FROM ((tblTasks INNER JOIN tblCultivations ON tblTasks.fCultivationID = tblCultivations.fCultivationID) INNER JOIN tblUnits ON tblTasks.fUnitID = tblUnits.fUnitID) INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID "
                query &= " WHERE tblTasks.fTaskTypeID=1 AND tblCultivations.fSeasonID= " & currentSeasonID & " AND tblTasks.fBedID=" & selectedBed.ID & "  GROUP BY tblUnits.fLabel_fr, tblPlants.fLabel_fr, tblTasks.fCultivationID ORDER BY tblPlants.fLabel_fr; "
                Dim c As OleDbCommand = New OleDbCommand(query, localConnection)
                Dim r As OleDbDataReader
                r = c.ExecuteReader
                Dim tw As Decimal = 0
                lvHarvest.Items.Clear()
                ' Every weight cell and the total use this one default weight unit label, whatever
                ' unit the row's quantity column shows.
                Dim defaultWeightUnit As String = getFieldValue("tblUnits", "fUnitID", CInt(defaultWeightUnitID), "fLabel_fr")
                ' For each grouped row, two extra queries fetch the earliest and latest fDate over
                ' all tasks of that cultivation, of any task type. The dates shown therefore span
                ' the whole cultivation, not only its harvests.
                While r.Read
                    'On récupère la date la plus ancienne de la culture
                    Dim minDate As Date = getValueFromQuery("SELECT MIN(fDate) AS fMinDate FROM tblTasks WHERE fCultivationID=" & r.GetValue("fCultivationID") & ";", "fMinDate", Nothing)
                    'on récupère la date maximale de la culture
                    Dim maxDate As Date = getValueFromQuery("SELECT MAX(fDate) AS fMaxDate FROM tblTasks WHERE fCultivationID=" & r.GetValue("fCultivationID") & ";", "fMaxDate", Nothing)
                    ' Harvests recorded with no weight sum to a database null, counted as 0.
                    Dim totalWeight As Decimal = If(IsDBNull(r.GetValue("fTotalWeight")), 0, r.GetValue("fTotalWeight"))

                    Dim i As New ListViewItem
                    With i
                        .UseItemStyleForSubItems = False
                        .Text = r.GetValue("fPlantLabel")
                        ' The quantity keeps its own per-row unit, so quantities in different
                        ' units are never added together; only weights feed the total.
                        .SubItems.Add(Format(r.GetValue("fTotalQuantity"), "###,##0.00") & " " & r.GetValue("fUnitLabel"))
                        .SubItems.Add(Format(totalWeight, "###,##0.00") & " " & defaultWeightUnit)
                        .SubItems.Add(Format(minDate, "dd/MM/yyyy"))
                        .SubItems.Add(Format(maxDate, "dd/MM/yyyy"))
                        ' The cultivation id is kept as the last column (sub-item index 5) of each
                        ' row.
                        .SubItems.Add(r.GetValue("fCultivationID"))

                        lvHarvest.Items.Add(i)
                    End With
                    ' Running total of weights, null sums counted as 0. For example, rows of
                    ' 1200.5 and 300 give 1500.5, shown with two decimals and the current
                    ' culture's separators.
                    tw += totalWeight
                End While
                ' The reader is closed before the Using block disposes the connection it reads
                ' from.
                r.Close()
                lblTotalHarvest.Text = Format(tw, "###,##0.00") & " " & defaultWeightUnit
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Builds one unchecked row per plant type, ordered by label. Column 1 holds the type id, which
    ''' refreshBedPlantsTypesListview reads back as a SQL filter. Columns 2 and 3 start empty and
    ''' are later filled with rotation warnings. The image key is the type id, so an icon shows only
    ''' if the list's image list uses those ids as keys.
    ''' </summary>
    Private Sub fillBedPlantsTypesListview()
        lvBedsPlantsTypesPlanned.Items.Clear()
        Using c As New OleDbConnection(localDBConnectionString)
            Dim q As String = "SELECT tblPlantsTypes.fPlantTypeID, tblPlantsTypes.fLabel_fr FROM tblPlantsTypes ORDER BY tblPlantsTypes.fLabel_fr;"
            lvBedsPlantsTypesPlanned.Items.Clear()
            Dim l As OleDbCommand = New OleDbCommand(q, c)
            c.Open()
            Dim r As OleDbDataReader
            r = l.ExecuteReader()
            While r.Read
                Dim i As New ListViewItem
                With i
                    .UseItemStyleForSubItems = False
                    .Text = r.GetValue("fLabel_fr")
                    .SubItems.Add(r.GetValue("fPlantTypeID"))
                    .SubItems.Add("")
                    .SubItems.Add("")
                    .ImageKey = r.GetValue("fPlantTypeID")
                End With

                lvBedsPlantsTypesPlanned.Items.Add(i)
            End While
            r.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Only marks the group option as chosen and shows the unsaved-changes label; nothing is
    ''' written to the database here.
    ''' </summary>
    Private Sub cbGroupPlanned_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGroupPlanned.SelectedIndexChanged
        If IsSelectedValueValid(cbGroupPlanned.SelectedValue) = True Then
            rbGroupPlanned.Checked = True
            tslWarningSave_seasonBed.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checking a type switches the planning mode to plant types and flags unsaved changes;
    ''' unchecking leaves both as they are.
    ''' </summary>
    Private Sub lvBedsPlantsTypesPlanned_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvBedsPlantsTypesPlanned.ItemChecked
        If e.Item.Checked = True Then
            rbPlantsTypesPlanned.Checked = True
            tslWarningSave_seasonBed.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps a single shop window: when the lookup returns an open form it is focused instead of
    ''' opening a second one.
    ''' </summary>
    Private Sub mnuShopList_Click(sender As Object, e As EventArgs) Handles mnuShopList.Click
        Dim f As Form = isFormAlreadyLoaded(frmShop)
        If f IsNot Nothing Then
            f.Focus()
            Exit Sub
        End If
        Dim fShop As New frmShop
        fShop.formSender = Me
        fShop.Show()
    End Sub

    ''' <summary>
    ''' A cancelled or empty InputBox returns an empty string, which ends the handler. The
    ''' duplicate-name count runs over every tblGardens row, including archived plans.
    ''' </summary>
    Private Sub butAddGarden_Click(sender As Object, e As EventArgs) Handles butAddGarden.Click
        Dim name As String = InputBox("Entrez le nom du plan :", "", "")
        If Not String.IsNullOrEmpty(name) Then
            If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblGardens WHERE fLabel=?;", "fTotal", New List(Of Object) From {name})) > 0 Then
                MsgBox("Ce nom existe déjà", MsgBoxStyle.Exclamation)
            Else
                Dim newID As Integer = getNewID("tblGardens", "fGardenID", 1, 1)
                ' The id is concatenated into the SQL while the user-typed name goes through a
                ' parameter.
                Dim query As String = "INSERT INTO tblGardens(fGardenID, fLabel) VALUES (" & newID & ", ?);"
                If executeQuery("Ajout d'un plan", query, New List(Of Object) From {name}) = True Then
                    'Sélectionne le nouveau jardin
                    currentGardenID = newID
                    clearForm()
                    fillComboBoxWithDB(cbGarden.ComboBox, "tblGardens", "fGardenID", "fLabel", newID, "fArchived<>True", "")
                    Me.butAddGarden.Tag = "BLINK_STOP"
                    Call showNote("Hide", "")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the selection to Nothing, which makes the bed-dependent refreshes skip their queries,
    ''' and redraws both drawing zones with placeholder text.
    ''' </summary>
    Public Sub clearForm()
        'Init
        selectedArea = Nothing
        selectedBed = Nothing
        selectedCell = Nothing

        'Zone area
        Dim fontSize As Integer = 12
        Dim f As Font = New Font(SystemFonts.DefaultFont.Name, CType(fontSize, Single))
        Dim brush As New SolidBrush(Color.Gray)
        ' The placeholder text is drawn into 300x50 bitmaps used as background images; text longer
        ' than that is clipped.
        Dim bmpT As Bitmap = New Bitmap(300, 50)
        Dim gT As Graphics = Graphics.FromImage(bmpT)
        gT.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        gT.DrawString("Aucune zone sélectionnée.", f, brush, 0, 0)
        drawingZoneArea.BackgroundImage = bmpT

        'Zone bed
        Dim bmp As Bitmap = New Bitmap(300, 50)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        g.DrawString("Aucune planche sélectionnée.", f, brush, 0, 0)
        drawingZoneBed.BackgroundImage = bmp


        cbAreas.ComboBox.DataSource = Nothing

        cbBeds.ComboBox.DataSource = Nothing
        ' Filtering on id -1 leaves both combos empty unless a record with that id exists.
        fillComboBoxWithDB(cbAreas.ComboBox, "tblAreas", "fAreaID", "fLabel", -1, "fGardenID=-1", "")
        fillComboBoxWithDB(cbBeds.ComboBox, "tblBeds", "fBedID", "fLabel", -1, "fBedID=-1", "")

        lvCultivations.Items.Clear()
        ' Rebuilding the plant-type list gives fresh unchecked rows with blank warning columns.
        fillBedPlantsTypesListview()
        lvBedTaskHistory.Items.Clear()
        lvHarvest.Items.Clear()
        lvStats.Items.Clear()
        lblCurrentBedLabel.Text = "(aucune planche sélectionnée)"
        txtSeasonBedNote.Text = ""
        lblTotalHarvest.Text = "0 Kg"
        cbShowAssociation.SelectedIndex = 0
        ttHelper.SetToolTip(TabPage1, "Définissez la disposition des cultures sur la planche et quelle(s) espèce(s) vous comptez y planter cette saison." & Environment.NewLine & "Ajoutez ensuite les variétés correspondant aux espèces choisies via le bouton Ajout culture.")
    End Sub

    ''' <summary>
    ''' Unchecks every type, then, with a bed selected, re-checks the types stored for this bed and
    ''' season when the saved planned option is 1. It also fills the previous-year warning columns.
    ''' </summary>
    Private Sub refreshBedPlantsTypesListview()
        'lvTypesPlanned
        Dim plannedOption As Integer = -1 'Init at a non existent value to force its assignment
        For Each i As ListViewItem In lvBedsPlantsTypesPlanned.Items
            i.Checked = False
            'If no bed is selected, nothing more to do here for this item
            If selectedBed IsNot Nothing Then


                ' plannedOption stays -1 until the first pass with a bed selected loads it, so
                ' tblSeasonsBeds is queried once per call unless the stored value is itself -1.
                If plannedOption = -1 Then 'At this sub beginning only
                    'Get the database previous value only in the first loop
                    plannedOption = getValueFromQuery("SELECT fPlannedOption FROM tblSeasonsBeds WHERE fBedID=" & selectedBed.ID & " AND fSeasonID=" & currentSeasonID & ";", "fPlannedOption", Nothing)
                End If


                ' Declared without a type; the IsNumeric guard below turns a null or non-numeric
                ' count into 0 before the comparison.
                Dim total
                'Select the checkbox 
                If plannedOption = 1 Then
                    ' Relies on column 1 holding the plant type id, as set by
                    ' fillBedPlantsTypesListview.
                    total = getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblBedsPlantsTypes WHERE fBedID=" & selectedBed.ID & " AND fSeasonID=" & currentSeasonID & " AND fPlantTypeID=" & i.SubItems(1).Text & ";", "fTotal", Nothing)
                    If Not IsNumeric(total) Then total = 0
                    If total > 0 Then
                        i.Checked = True
                    End If
                End If
            End If
            'Warn years
            i.SubItems(2).Text = "" : i.SubItems(3).Text = ""
            ' For a season whose fYear is Y, column 2 gets "Oui" when the bed had a cultivation of
            ' this plant type in a season of year Y-1, and column 3 does the same for Y-2. This
            ' adds two queries per row on top of the planning count.
            If currentSeasonID > 0 AndAlso selectedBed IsNot Nothing Then
                Dim cy As Integer = getFieldValue("tblSeasons", "fSeasonID", currentSeasonID, "fYear")

                Dim queryTotalWarning1 As String = "SELECT Count(*) AS fTotal FROM (tblCultivations INNER JOIN tblSeasons ON tblCultivations.fSeasonID = tblSeasons.fSeasonID) INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID WHERE tblCultivations.fBedID=" & selectedBed.ID & " AND tblSeasons.fYear=" & cy - 1 & " AND tblPlants.fPlantTypeID=" & i.SubItems(1).Text & ";"
                Dim queryTotalWarning2 As String = "SELECT Count(*) AS fTotal FROM (tblCultivations INNER JOIN tblSeasons ON tblCultivations.fSeasonID = tblSeasons.fSeasonID) INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID WHERE tblCultivations.fBedID=" & selectedBed.ID & " AND tblSeasons.fYear=" & cy - 2 & " AND tblPlants.fPlantTypeID=" & i.SubItems(1).Text & ";"
                Dim totalWarning1 As Integer = getValueFromQuery(queryTotalWarning1, "fTotal", Nothing)
                Dim totalWarning2 As Integer = getValueFromQuery(queryTotalWarning2, "fTotal", Nothing)
                If totalWarning1 > 0 Then i.SubItems(2).Text = "Oui"
                If totalWarning2 > 0 Then i.SubItems(3).Text = "Oui"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Archives rather than deletes: the row is kept with fArchived and a timestamp. The reload
    ''' filters archived plans out and passes 0 as the selected id.
    ''' </summary>
    Private Sub butDeleteGarden_Click(sender As Object, e As EventArgs) Handles butDeleteGarden.Click
        If IsSelectedValueValid(cbGarden.ComboBox.SelectedValue) = True Then
            If MsgBox("Confirmez-vous vouloir supprimer le plan sélectionné?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                If executeQuery("Suppression d'un plan", "UPDATE tblGardens SET fArchived=True, fArchivedDate=Now() WHERE fGardenID=" & cbGarden.ComboBox.SelectedValue & ";", Nothing) Then
                    currentGardenID = 0
                    clearForm()
                    fillComboBoxWithDB(cbGarden.ComboBox, "tblGardens", "fGardenID", "fLabel", currentGardenID, "fArchived<>True", "")
                End If
            End If
        End If
    End Sub

    Private Sub butRenameGarden_Click(sender As Object, e As EventArgs) Handles butRenameGarden.Click
        If IsSelectedValueValid(cbGarden.ComboBox.SelectedValue) = True Then
            Dim name As String = InputBox("Renommer un plan", "Nouveau nom : ", cbGarden.ComboBox.Text)
            ' The id is captured before the combo is reloaded, since reloading changes
            ' SelectedValue.
            Dim currentID As Integer = cbGarden.ComboBox.SelectedValue
            If Not String.IsNullOrEmpty(name) Then
                ' The current plan is excluded from the duplicate check, so confirming the same
                ' name passes and simply rewrites it.
                If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblGardens WHERE fLabel=? AND fGardenID<> " & currentID & ";", "fTotal", New List(Of Object) From {name})) >= 1 Then
                    MsgBox("Ce nom existe déjà", MsgBoxStyle.Exclamation)
                Else
                    Dim query As String = "UPDATE tblGardens SET fLabel=? WHERE fGardenID=" & currentID & ";"
                    If executeQuery("Mise à jour groupe", query, New List(Of Object) From {name}) = True Then
                        'I have to reload the combobox with the new data.
                        fillComboBoxWithDB(cbGarden.ComboBox, "tblGardens", "fGardenID", "fLabel", currentID, "fArchived<>True", "")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a new plan under the typed name, then copies the areas of the plan still selected in
    ''' the combo, and each area's beds. Only area and bed layout is copied; no other table is
    ''' touched.
    ''' </summary>
    Private Sub butDuplicateGarden_Click(sender As Object, e As EventArgs) Handles butDuplicateGarden.Click
        If IsSelectedValueValid(cbGarden.ComboBox.SelectedValue) = True Then
            Dim gardenName As String = InputBox("Entrez le nom du plan :", "", "")
            If Not String.IsNullOrEmpty(gardenName) Then
                If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblGardens WHERE fLabel=?;", "fTotal", New List(Of Object) From {gardenName})) > 0 Then
                    MsgBox("Ce nom existe déjà", MsgBoxStyle.Exclamation)
                Else
                    Dim gardenID As Integer = getNewID("tblGardens", "fGardenID", 1, 1)
                    Dim query As String = "INSERT INTO tblGardens(fGardenID, fLabel) VALUES (" & gardenID & ", ?);"
                    If executeQuery("Ajout d'un plan", query, New List(Of Object) From {gardenName}) = True Then
                        'Sélectionne le nouveau jardin
                        currentGardenID = gardenID
                        Dim qGarden, q_t2 As String
                        ' Read before the combo reload further down, so it still holds the source
                        ' plan's id.
                        Dim lholdID As Integer = cbGarden.ComboBox.SelectedValue
                        Using cnx As New OleDbConnection(localDBConnectionString)
                            'Area
                            query = "SELECT fAreaID FROM tblAreas WHERE fGardenID=" & lholdID & ";"
                            Dim cmdAreas As OleDbCommand = New OleDbCommand(query, cnx)
                            cnx.Open()
                            Dim rdr___ As OleDbDataReader
                            Dim olfAreaID As Integer
                            Dim newfAreaID As Integer
                            rdr___ = cmdAreas.ExecuteReader()

                            While rdr___.Read
                                olfAreaID = rdr___.GetValue("fAreaID")
                                ' Each copied area gets its own new id, which the bed copy below
                                ' needs as its parent key.
                                newfAreaID = getNewID("tblAreas", "fAreaID", 1, 1)
                                qGarden = "INSERT INTO tblAreas (fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth, fX, fY ) " &
                                                        " SELECT " & newfAreaID & ", " & gardenID & ", tblAreas.fAreaTypeID, tblAreas.fLabel, tblAreas.fLength, tblAreas.fWidth, tblAreas.fX, tblAreas.fY " &
                                                        " FROM tblAreas WHERE tblAreas.fAreaID=" & olfAreaID & ";"

                                ' The beds of an area are copied only when that area's insert
                                ' succeeded. The bed insert leaves fBedID out of its column list,
                                ' so bed ids are not supplied here.
                                If executeQuery("Copie des zones", qGarden, Nothing) = True Then 'Duplicate beds
                                    'BEDS
                                    q_t2 = "INSERT INTO tblBeds ( fAreaID, fLabel, fLength, fWidth, fX, fY, fBedTypeID ) " &
                                    " SELECT " & newfAreaID & ", tblBeds.fLabel, tblBeds.fLength, tblBeds.fWidth, tblBeds.fX, tblBeds.fY, tblBeds.fBedTypeID " &
                                    " FROM tblBeds INNER JOIN tblAreas ON tblBeds.fAreaID = tblAreas.fAreaID WHERE tblAreas.fAreaID=" & olfAreaID & ";"
                                    executeQuery("Copie des planches", q_t2, Nothing)

                                End If
                            End While
                            rdr___.Close()


                        End Using
                        ' Order matters: clear the selection, reload the combo with the new plan
                        ' selected, then open it via selectGarden.
                        clearForm()

                        fillComboBoxWithDB(cbGarden.ComboBox, "tblGardens", "fGardenID", "fLabel", gardenID, "fArchived<>True", "")

                        selectGarden(gardenID)

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each click opens a new editor with no single-instance check. The editor receives the table
    ''' name, its id and label fields, and the tables that reference it.
    ''' </summary>
    Private Sub mnuSuppliersFile_Click(sender As Object, e As EventArgs) Handles mnuSuppliersFile.Click
        Dim f As New frmEditTable
        With f
            .lblTableName.Text = "Liste des fournisseurs"
            .pTable = "tblSuppliers"
            .pField_ID_Name = "fSupplierID"
            .pField_Label_Name = "fLabel"
            .pField_Label_Text = "Nom du fournisseur :"

            ' The other-fields lists are parallel: each field name needs its label at the same
            ' index.
            .pOtherStringTypeFields_Name.Add("fWebSite")
            .pOtherStringTypeFields_Text.Add("Site web :")

            ' The three sub-table lists are filled in lockstep; the table, its foreign-key field
            ' and its caption must share an index.
            .pSubTables_Name.Add("tblPlants")
            .pSubTables_ID.Add("fSupplierID")
            .pSubTables_Text.Add("Variétés")
            .Show()
        End With
    End Sub

    Private Sub mnuClimates_Click(sender As Object, e As EventArgs) Handles mnuClimates.Click
        Dim f As New frmEditTable
        With f
            .lblTableName.Text = "Liste des climats"
            .pTable = "tblClimates"
            .pField_ID_Name = "fClimateID"
            .pField_Label_Name = "fLabel_fr"
            .pField_Label_Text = "Nom du climat :"

            'Sub table (one-to-many)
            .pSubTables_Name.Add("tblTimelines")
            .pSubTables_ID.Add("fClimateID")
            .pSubTables_Text.Add("Calendrier de culture")

            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Units are referenced from two tables, so two entries are added to each of the three
    ''' sub-table lists, in the same order.
    ''' </summary>
    Private Sub mnuUnits_Click(sender As Object, e As EventArgs) Handles mnuUnits.Click
        Dim f As New frmEditTable
        With f
            .lblTableName.Text = "Liste des unités"
            .pTable = "tblUnits"
            .pField_ID_Name = "fUnitID"
            .pField_Label_Name = "fLabel_fr"
            .pField_Label_Text = "Nom de l'unité :"

            .pSubTables_Name.Add("tblTasks")
            .pSubTables_ID.Add("fUnitID")
            .pSubTables_Text.Add("Tâche/Récolte")

            .pSubTables_Name.Add("tblPlants")
            .pSubTables_ID.Add("fUnitID")
            .pSubTables_Text.Add("Culture")

            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only assigns the ids to My.Settings; they reach disk when the settings are saved.
    ''' </summary>
    Private Sub frmBoard_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        My.Settings.lastSetting_GardenID = currentGardenID
        My.Settings.lastSetting_SeasonID = currentSeasonID
        My.Settings.lastSetting_ClimateID = currentClimateID
    End Sub

    Private Sub butRefreshStats_Click(sender As Object, e As EventArgs) Handles butRefreshStats.Click
        refreshStats()
    End Sub

    ''' <summary>
    ''' Updates the existing tblSeasonsBeds row for the bed and season; when no such row exists,
    ''' nothing is written. The warning label is hidden whatever executeQuery returns.
    ''' </summary>
    Private Sub butUpdateBedSeasonNote_Click(sender As Object, e As EventArgs) Handles butUpdateBedSeasonNote.Click
        If selectedBed IsNot Nothing Then
            Dim query As String = "UPDATE tblSeasonsBeds SET fNote=? WHERE fBedID=" & selectedBed.ID & " AND fSeasonID=" & currentSeasonID & ";"
            executeQuery("Mise à jour note", query, New List(Of Object) From {txtSeasonBedNote.Text})
            tslWarningSave_bedNote.Visible = False
        End If
    End Sub
End Class
