''' <summary>
''' Edits a yearly calendar of 24 fortnight labels, each carrying letter codes for inside sowing
''' (I), outside sowing (O), planting (P) and harvest (H), and saves it either for a cultivation or
''' as a calendar tied to a plant or plant type. Load builds the ordered label list and fills the
''' combo boxes, after which a caller may run loadTimeline to fill the labels from a Timeline
''' object. The user picks a code with one of the selector labels, which sets
''' timelineItemTypeSelected, then clicks calendar labels to add that code to their Tag, Text and
''' colour. The label Tags are the state that checkTimeline and saveTimeline read. The save button
''' validates, updates the database, rewrites the period rows, refreshes the calling form held in
''' formSender and closes.
''' </summary>
Public Class frmTimeline

    ''' <summary>
    ''' The list order is the calendar order, so index i matches currentTimeline.Periods(i) in
    ''' loadTimeline and index i + 1 is the fortnight number written by saveTimeline; every handler
    ''' that touches the calendar walks this list, so it must be built in Load first.
    ''' </summary>
    Private colTimelineItems As List(Of Label)                                                               'Liste des étiquettes sur le calendrier
    ''' <summary>
    ''' Holds one of the codes "I", "O", "P", "H" or "B" set by the selector labels; Nothing or ""
    ''' means no tool is chosen, and the calendar click handler then only shows a message.
    ''' </summary>
    Private timelineItemTypeSelected As String                                                               'Type de gabarit sélectionné
    ''' <summary>
    ''' The save handler refreshes and shows this form again only when it is a frmPlantsBook or a
    ''' frmBoard; any other sender is left as it is.
    ''' </summary>
    Public formSender As Form                                                                                'Formulaire ayant ouvert cette fiche
    ''' <summary>
    ''' Set only by loadTimeline; a calendar started from an empty form never assigns it.
    ''' </summary>
    Private currentTimeline As Timeline
    'Charger la listbox et l'arbre
    Private Sub frmTimeline_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Paramétrer la collection d'étiquettes
        colTimelineItems = New List(Of Label)                                'Paramétrage de la collection d'étiquettes composant le calendrier
        ' lblJan1 is fortnight 1 and lblDec2 is fortnight 24, two labels per month.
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

        ' Combo boxes are filled before setItemAvailableToUpdateTimeline runs, because that method
        ' calls ToString on cbSeedingProcess.SelectedValue and needs a selected value.
        fillComboBoxWithDB(cbAreaType, "tblAreasTypes", "fAreaTypeID", "fLabel_fr", -1, "", "")
        fillComboBoxWithDB(cbClimate, "tblClimates", "fClimateID", "fLabel_fr", -1, "", "")
        fillComboBoxWithDB(cbSeedingProcess, "tblSeedingProcesses", "fSeedingProcessID", "fLabel_fr", -1, "", "fSeedingProcessID")
        fillComboBoxWithDB(cbStatus, "tblCultivationsStatus", "fCultivationStatusID", "fLabel_fr", -1, "", "")

        ' Gives every label an empty-string Tag so later Tag.ToString.Contains checks have a
        ' string to read.
        initEditTimeline()                                                                                  'Réinitialiser le calendrier
        ' Shows or hides the sowing and planting selectors to match the seeding process now
        ' selected.
        setItemAvailableToUpdateTimeline()

    End Sub
    'Charger les données de base
    Private Sub initEditTimeline()

        ' Each label goes back to white, no text, empty Tag and a flat border; the database is not
        ' touched.
        For Each newLabel In colTimelineItems
            newLabel.BackColor = Color.White
            newLabel.Text = ""
            newLabel.Tag = ""
            newLabel.BorderStyle = BorderStyle.FixedSingle
        Next

    End Sub
    'Charger la fiche
    Public Sub loadTimeline(pTimelineID As Integer)

        ' A value of -1 here is what the save handler treats as a calendar still to be inserted.
        txtTimelineID.Text = pTimelineID
        ' Setting cbSeedingProcess below raises its SelectedIndexChanged handler, which clears the
        ' labels; the combos are therefore set before the labels are filled, not after.
        cbAreaType.SelectedValue = getFieldValue("tblTimelines", "fTimelineID", txtTimelineID.Text, "fAreaTypeID")                               'Type d'espace
        cbClimate.SelectedValue = getFieldValue("tblTimelines", "fTimelineID", txtTimelineID.Text, "fClimateID")                                'Climat
        cbSeedingProcess.SelectedValue = getFieldValue("tblTimelines", "fTimelineID", txtTimelineID.Text, "fSeedingProcessID")                  'Moyen de semis

        ' The Periods list is read by position and needs at least 24 entries, one per label.
        currentTimeline = New Timeline(pTimelineID)
        currentTimeline.Populate()

        Dim i As Integer = 0
        ' Copies Tag, Text and colour of each period onto the label at the same index, so the grid
        ' looks as it was saved and click checks see the saved codes.
        For Each newLabel In colTimelineItems
            newLabel.Tag = currentTimeline.Periods(i).Tag
            newLabel.Text = currentTimeline.Periods(i).Content
            newLabel.BackColor = currentTimeline.Periods(i).Backcolor
            i += 1
        Next

        ' Runs again because the seeding process was just changed from the record.
        setItemAvailableToUpdateTimeline()
    End Sub
    'Sauver le calendrier
    Private Sub butSaveTimeline_Click(sender As Object, e As EventArgs) Handles butSaveTimeline.Click

        ' Becomes True when the spacing typed for a cultivation differs from the stored one; it
        ' decides at the end whether the bed is rebuilt.
        Dim refreshCultivationsProperties = False

        'Vérifier l'intégrité du calendrier
        If checkTimeline() = False Then Exit Sub                                                                                           'S'assurer que le données soient au bon format

        ' A cultivation record updates tblCultivations and its periods; any other record type
        ' works on tblTimelines for a plant or a plant type.
        If txtRecordType.Text = "cultivation" Then                                                                                        'Cas où ajoute la culture dans un planning

            ' Each field is checked with IsNumeric before CInt is used in the query; a decimal
            ' entry such as 12.6 passes and CInt stores it as 13.
            If Not IsNumeric(txtQuantity.Text) Then
                MsgBox("La quantité n'est pas au format numérique correct", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If Not IsNumeric(txtBackup.Text) Then
                MsgBox("La réserve n'est pas au format numérique correct", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If Not IsNumeric(txtSpaceBetweenPlants.Text) Then
                MsgBox("La distance entre les plants n'est pas au format numérique correct", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If Not IsNumeric(txtSpaceBetweenRows.Text) Then
                MsgBox("La distance entre les lignes n'est pas au format numérique correct", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' Stored spacing is read before the update so it can be compared with the new values.
            Dim spaceBetweenRows As Integer = getFieldValue("tblCultivations", "fCultivationID", CInt(txtCultivationID.Text), "fSpaceBetweenRows")
            Dim spaceBetweenPlants As Integer = getFieldValue("tblCultivations", "fCultivationID", CInt(txtCultivationID.Text), "fSpaceBetweenPlants")
            ' For example, stored rows 30 and form rows 40 sets the flag, even if the plant
            ' spacing is unchanged.
            If CInt(txtSpaceBetweenPlants.Text) <> spaceBetweenPlants Or CInt(txtSpaceBetweenRows.Text) <> spaceBetweenRows Then refreshCultivationsProperties = True

            Dim strQuery = "UPDATE tblCultivations SET fCultivationStatusID=" & cbStatus.SelectedValue &
                ", fQuantity=" & CInt(txtQuantity.Text) &
                ", fBackup=" & CInt(txtBackup.Text) &
                ", fSpaceBetweenRows=" & CInt(txtSpaceBetweenRows.Text) &
                ", fSpaceBetweenPlants=" & CInt(txtSpaceBetweenPlants.Text) &
                " WHERE fCultivationID=" & txtCultivationID.Text & ";"

            ' On failure the handler stops before saveTimeline, so the period rows stay as they
            ' were and the form stays open.
            If Not executeQuery("Mise à jour culture", strQuery, Nothing) Then
                MsgBox("Erreur dans la mise à jour de la culture", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The cultivation keeps the calendar ID already in txtTimelineID; no calendar row is
            ' inserted in this branch.
            saveTimeline()

        ElseIf txtRecordType.Text <> "cultivation" Then                                                                                     'Cas où opère depuis le livre des plante ou variétés de plantes

            ' Column name used in the INSERT to link the new calendar to either the plant or the
            ' plant type given by txtID.
            Dim myCriteria As String

            ' Only "Plant" selects the plant column; any other record type is handled as a plant
            ' type.
            If txtRecordType.Text = "Plant" Then
                ' Counts other calendars with the same climate, area type and seeding process for
                ' this plant; excluding txtTimelineID keeps the record being edited from matching
                ' itself. The plant-type count below does not filter on fTemplate.
                If getRowsCount("tblTimelines", "fClimateID=" & cbClimate.SelectedValue & " AND fAreaTypeID=" & cbAreaType.SelectedValue & " AND fSeedingProcessID=" & cbSeedingProcess.SelectedValue & " AND fPlantID=" & txtID.Text &
                                " AND fTemplate=True AND fTimelineID<>" & txtTimelineID.Text & "") > 0 Then

                    ' Any answer other than Yes leaves the handler before anything is written.
                    If MsgBox("Un calendrier avec cette configuration existe déjà pour cette variété. Souhaitez-vous tout de même ajouter un second calendrier du même type?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> vbYes Then

                        Exit Sub

                    End If
                End If

                ' Stored as a column name, not a value, and concatenated straight into the INSERT.
                myCriteria = "fPlantID"

            Else
                ' Same duplicate check as for a plant, keyed on the plant type ID.
                If getRowsCount("tblTimelines", "fClimateID=" & cbClimate.SelectedValue & " AND fAreaTypeID=" & cbAreaType.SelectedValue & " AND fSeedingProcessID=" & cbSeedingProcess.SelectedValue & " AND fPlantTypeID=" & txtID.Text &
                                 " AND fTimelineID<>" & txtTimelineID.Text & "") > 0 Then

                    If MsgBox("Un calendrier avec cette configuration existe déjà pour cette espèce. Souhaitez-vous tout de même ajouter un second calendrier du même type?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> vbYes Then
                        Exit Sub
                    End If

                End If

                ' Same role as fPlantID above, for a plant type.
                myCriteria = "fPlantTypeID"

            End If

            ' "-1" marks a calendar not yet in tblTimelines: a new ID is taken, the row inserted,
            ' then the periods saved under that ID.
            If txtTimelineID.Text = "-1" Then
                'Préparer le calendrier
                Dim newID = getNewID("tblTimelines", "fTimelineID", 1, 1)

                Dim strQuery As String = "INSERT INTO tblTimelines(fTimelineID, " & myCriteria & ", fClimateID, fAreaTypeID, fSeedingProcessID) " &
                " VALUES(" & newID & ", " & txtID.Text & ", " & cbClimate.SelectedValue & ", " & cbAreaType.SelectedValue & ", " & cbSeedingProcess.SelectedValue & ");"

                If executeQuery("Ajout d'un calendrier", strQuery, Nothing) Then
                    ' From here on txtTimelineID is positive, so the update block below also runs
                    ' for the new calendar and calls saveTimeline a second time; saveTimeline
                    ' deletes before inserting, so the period rows end up the same.
                    txtTimelineID.Text = newID
                    'Sauver le calendrier
                    saveTimeline()
                Else
                    MsgBox("Erreur dans l'ajout du calendrier", MsgBoxStyle.Critical)
                    Exit Sub
                End If


            End If

            ' Covers both an existing calendar and one inserted just above.
            If CDbl(txtTimelineID.Text) > 0 Then                    'Modification du calendrier existant

                ' Rewrites climate, area type and seeding process; the link to the plant or plant
                ' type set at insert time is not changed here.
                Dim strQuery As String = "UPDATE tblTimelines SET fClimateID=" & cbClimate.SelectedValue &
                ", fAreaTypeID=" & cbAreaType.SelectedValue &
                ", fSeedingProcessID=" & cbSeedingProcess.SelectedValue &
                " " &
                " WHERE fTimelineID=" & txtTimelineID.Text & ";"

                ' The periods are saved only when this update succeeds; a failed update shows no
                ' message and the form still closes.
                If executeQuery("Modification d'un calendrier", strQuery, Nothing) Then
                    'Sauver le calendrier
                    saveTimeline()
                End If

            End If

        End If

        'Rafraichir le calendrier
        If TypeOf formSender Is frmPlantsBook Then
            ' The plant book list is reloaded so it shows the saved calendar, then the form is
            ' shown again.
            With CType(formSender, frmPlantsBook)
                .refreshTimelineListView()
                .Show()
            End With
        End If
        If TypeOf formSender Is frmBoard Then
            ' The board refreshes only the row of the edited cultivation, passed as a one-item ID
            ' list.
            Dim myBoard As frmBoard = CType(formSender, frmBoard)

            ' The ID text is turned into an Integer when placed in the List(Of Integer).
            myBoard.refreshCultivationsListview(New List(Of Integer) From {txtCultivationID.Text}, Nothing)

            ' Rebuilding beds only happens when the row or plant spacing changed, since the
            ' spacing feeds the cultivation properties recomputed here.
            If refreshCultivationsProperties = True Then
                ' The bed is found through the cultivation's fBedID, laid out and populated for
                ' currentSeasonID before UpdateCultivationsProperties, so the recomputation works
                ' on the current season.
                Dim cultivationBed As New Bed(getFieldValue("tblCultivations", "fCultivationID", CInt(txtCultivationID.Text), "fBedID"))
                cultivationBed.SetLayout(currentSeasonID, -1)
                cultivationBed.Populate(currentSeasonID, False, False)
                cultivationBed.UpdateCultivationsProperties()
                ' selectedBed is reloaded after the cultivation's bed, so it reflects the updated
                ' properties when the list is refreshed again and the board redraws.
                selectedBed.SetLayout(currentSeasonID, -1)
                selectedBed.Populate(currentSeasonID, False, False)
                myBoard.refreshCultivationsListview(New List(Of Integer) From {txtCultivationID.Text}, Nothing)
                myBoard.showBed(-1)
            End If

            ' The board is shown again whether or not the beds were rebuilt.
            myBoard.Show()
        End If

        'Fermer la fenêtre
        Me.Close()
    End Sub
    'Annuler toutes les étiquettes de calendrier
    Private Sub unselectAllEditTimelineButtons()

        ' Fixed3D marks the chosen tool; all five selectors are set flat so the click handler can
        ' raise only its own.
        lblSelBlank.BorderStyle = BorderStyle.FixedSingle                                                  'Annuler la sélection
        lblSelHarvest.BorderStyle = BorderStyle.FixedSingle                                               'Annuler la sélection
        lblSelPlant.BorderStyle = BorderStyle.FixedSingle                                                  'Annuler la sélection
        lblSelSowingInside.BorderStyle = BorderStyle.FixedSingle                                           'Annuler la sélection
        lblSelSowingOutside.BorderStyle = BorderStyle.FixedSingle                                          'Annuler la sélection

    End Sub
    'Sélectionner un semis en intérieur
    Private Sub lblSelSowingInside_Click(sender As Object, e As EventArgs) Handles lblSelSowingInside.Click

        unselectAllEditTimelineButtons()
        lblSelSowingInside.BorderStyle = BorderStyle.Fixed3D
        ' "I" is the inside sowing code that saveTimeline stores as fSowingInside.
        timelineItemTypeSelected = "I"

    End Sub
    'Sélectionner un semis en extérieur
    Private Sub lblSelSowingOutside_Click(sender As Object, e As EventArgs) Handles lblSelSowingOutside.Click

        unselectAllEditTimelineButtons()
        lblSelSowingOutside.BorderStyle = BorderStyle.Fixed3D
        ' "O" is the outside sowing code, stored as fSowingOutside.
        timelineItemTypeSelected = "O"

    End Sub
    'Sélectionner une plantation
    Private Sub lblSelPlant_Click(sender As Object, e As EventArgs) Handles lblSelPlant.Click

        unselectAllEditTimelineButtons()
        lblSelPlant.BorderStyle = BorderStyle.Fixed3D
        ' "P" is the planting code, stored as fPlanting.
        timelineItemTypeSelected = "P"

    End Sub
    'Sélectionner une récolte
    Private Sub lblSelHarvest_Click(sender As Object, e As EventArgs) Handles lblSelHarvest.Click

        unselectAllEditTimelineButtons()
        lblSelHarvest.BorderStyle = BorderStyle.Fixed3D
        ' "H" is the harvest code, stored as fHarvest.
        timelineItemTypeSelected = "H"

    End Sub
    'Sélectionner le blanc
    Private Sub lblSelBlank_Click(sender As Object, e As EventArgs) Handles lblSelBlank.Click

        unselectAllEditTimelineButtons()
        lblSelBlank.BorderStyle = BorderStyle.Fixed3D
        ' "B" clears the clicked label instead of adding a letter.
        timelineItemTypeSelected = "B"

    End Sub
    'Surbrillance lorsque la souris passe sur une étiquette de calendrier
    Private Sub lblTimelineItem_MouseHover(sender As Object, e As EventArgs) Handles lblJan1.MouseHover, lblJan2.MouseHover, lblFeb1.MouseHover, lblFeb2.MouseHover, lblMar1.MouseHover, lblMar2.MouseHover,
            lblApr1.MouseHover, lblApr2.MouseHover, lblMay1.MouseHover, lblMay2.MouseHover, lblJun1.MouseHover, lblJun2.MouseHover,
            lblJul1.MouseHover, lblJul2.MouseHover, lblAug1.MouseHover, lblAug2.MouseHover, lblSep1.MouseHover, lblSep2.MouseHover,
            lblOct1.MouseHover, lblOct2.MouseHover, lblNov1.MouseHover, lblNov2.MouseHover, lblDec1.MouseHover, lblDec2.MouseHover
        ' Only the hovered label gets the raised border; the form's MouseMove handler flattens all
        ' of them again.
        Dim myTimelineItem As Label = CType(sender, Label)

        ' Compared by reference, so exactly one label is raised at a time.
        For Each newLabel In colTimelineItems
            If newLabel Is myTimelineItem Then newLabel.BorderStyle = BorderStyle.Fixed3D Else newLabel.BorderStyle = BorderStyle.FixedSingle
        Next

    End Sub
    'Rafraichir la liste des tags du calendrier
    Private Sub resetTimelineBorders()

        ' Only borders change; Tag, Text and colour stay as set.
        For Each newLabel In colTimelineItems
            newLabel.BorderStyle = BorderStyle.FixedSingle
        Next

    End Sub
    'Clic sur une étiquette de calendrier
    Private Sub lblTimelineItem_click(sender As Object, e As EventArgs) Handles lblJan1.Click, lblJan2.Click, lblFeb1.Click, lblFeb2.Click, lblMar1.Click, lblMar2.Click,
            lblApr1.Click, lblApr2.Click, lblMay1.Click, lblMay2.Click, lblJun1.Click, lblJun2.Click,
            lblJul1.Click, lblJul2.Click, lblAug1.Click, lblAug2.Click, lblSep1.Click, lblSep2.Click,
            lblOct1.Click, lblOct2.Click, lblNov1.Click, lblNov2.Click, lblDec1.Click, lblDec2.Click

        'Vérifier qu'une planche soit sélectionnée
        If timelineItemTypeSelected = "" Then
            ' Also reached after a seeding process change, which sets the selection to Nothing; in
            ' Visual Basic Nothing equals "" for strings.
            MsgBox("Sélectioner un des carrés ci-dessous pour le recopier dans le calendrier annuel.", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Charger les données de base
        Dim myRecurrenceID As Integer = txtRecurrenceID.Text                                                                       'Identification de culture annuelle / bisannuelle

        ' The sender is one of the 24 calendar labels listed in the Handles clause.
        Dim myLabel As Label = CType(sender, Label)                                                                                'Label cliqué

        'Vérifier et ajouter la nouvelle configuration
        Dim beenSowed = False                                                                                                      'Daté avant de sélectionner la plantation s'est-elle fait au semis préalablement?
        ' The flags are updated for each label before it is compared with the clicked one, and the
        ' loop returns at the clicked label, so they cover only earlier fortnights and the clicked
        ' one.
        Dim beenPlanted = False                                                                                                    'Daté avant de sélectionner la récolte s'est-elle faite à la plantation préalablement?
        Dim beenHarvest = False                                                                                                    'Vérification de si la récolte a déjà été faite

        For Each newLabel In colTimelineItems

            If newLabel.Tag.ToString.Contains("I") Or newLabel.Tag.ToString.Contains("O") Then beenSowed = True                    'Vérification si semé
            If newLabel.Tag.ToString.Contains("P") Then beenPlanted = True                                                         'Vérification si plantée
            If newLabel.Tag.ToString.Contains("H") Then beenHarvest = True                                                         'Vérification si récolté

            If newLabel Is myLabel Then
                Select Case timelineItemTypeSelected
                    Case "I"                                                                                                           'Cas pour un semis en intérieur
                        'Vérifier si déjà une plantation eu lieu préalablement
                        If myRecurrenceID = "1" Then
                            ' With recurrence 1, sowing is refused once any fortnight up to the
                            ' clicked one holds P or H; other recurrence values skip this check.
                            If beenPlanted Or beenHarvest Then
                                MsgBox("Impossible de semer à cette date. Vous avez déjà replanté ou récolté précédemment.", MsgBoxStyle.Exclamation)
                                Return
                            End If
                        End If
                        timelineItemAddLetter(newLabel, "I")
                        Return
                    Case "O"                                                                                                           'Cas pour un semis en extérieur ou usage annuel du semis
                        ' LightSkyBlue is the colour timelineItemAddLetter gives an inside sowing;
                        ' on such a label nothing is added and no message is shown.
                        If newLabel.BackColor <> Color.LightSkyBlue Then
                            If myRecurrenceID = "1" Then
                                If beenPlanted Or beenHarvest Then
                                    MsgBox("Impossible de semer à cette date. Vous avez déjà replanté ou récolté précédemment.", MsgBoxStyle.Exclamation)
                                    Return
                                End If
                            End If

                            timelineItemAddLetter(newLabel, "O")
                            Return
                        End If
                    Case "P"                                                                                                           'Cas pour une plantation
                        ' Planting follows the same colour rule as outside sowing.
                        If newLabel.BackColor <> Color.LightSkyBlue Then
                            timelineItemAddLetter(newLabel, "P")
                            Return
                        End If
                    Case "H"                                                                                                           'Cas pour une récolte
                        ' A harvest is never added to a fortnight whose Tag holds I.
                        If Not newLabel.Tag.ToString.Contains("I") Then
                            If myRecurrenceID = "1" Then                                                                               'Si cas une multi-annuelle
                                ' beenSowed includes an O on the clicked label itself, so sowing
                                ' outside and harvesting in the same fortnight is accepted.
                                If beenPlanted Or beenSowed Then
                                    timelineItemAddLetter(newLabel, "H")
                                    Return
                                Else
                                    MsgBox("Impossible de récolter à cette date. Vous n'avez pas semé ou planté au préalable.", MsgBoxStyle.Exclamation)
                                    Return
                                End If
                            Else
                                ' Other recurrence values add the harvest with no earlier sowing
                                ' or planting required.
                                timelineItemAddLetter(newLabel, "H")
                            End If
                        End If
                    ' Blank resets the label to the same state initEditTimeline gives it, so
                    ' saveTimeline writes no row for it.
                    Case "B"
                        'Supprimer la configuration enregistrée
                        newLabel.Text = ""
                        newLabel.Tag = ""
                        newLabel.BackColor = Color.White
                        Return
                End Select

            End If

        Next

    End Sub
    'Vérifier l'intégrité des données
    Private Function checkTimeline() As Boolean
        'Si c'est une culture vivante, s'assurer que les bonnes choses ait été ajoutés sur le calendriers
        'S'assurer que si la culture est une multi-annuelles, qu'elle ait été recensée comme mise en godets et ensuite qu'elle ait été récoltée
        Dim myRecurrence As Integer = txtRecurrenceID.Text

        ' Only recurrence 1 is checked; any other value returns True without looking at the
        ' labels.
        If myRecurrence = 1 Then
            ' All four flags are set over the whole year, unlike the click handler, which looks
            ' only up to the clicked fortnight.
            Dim hasPicking As Boolean = False
            Dim wasHarvested As Boolean = False
            Dim areInsideSowings As Boolean = False
            Dim wasModifiedPlanted = False
            For Each newLabel In colTimelineItems

                If newLabel.Tag.ToString.Contains("I") Then areInsideSowings = True
                If newLabel.Tag.ToString.Contains("P") Then wasModifiedPlanted = True
                ' Any sowing, inside or outside, or any planting satisfies the first check.
                If newLabel.Tag.ToString.Contains("I") Or newLabel.Tag.ToString.Contains("O") Or newLabel.Tag.ToString.Contains("P") Then hasPicking = True
                If newLabel.Tag.ToString.Contains("H") Then wasHarvested = True

            Next

            ' The checks run in this order and the first failure shows its message and stops the
            ' save.
            If hasPicking = False Then
                MsgBox("Aucun semi ou plantation prévu. Veuillez définir au moins une période de semi ou de plantation.", MsgBoxStyle.Exclamation)
                Return False
            End If
            If wasHarvested = False Then
                MsgBox("Aucun récolte prévue. Veuillez définir au moins une période de récolte.", MsgBoxStyle.Exclamation)
                Return False
            End If
            ' Seeding process 1 also needs at least one inside sowing and at least one planting
            ' somewhere in the year.
            If cbSeedingProcess.SelectedValue = 1 Then                                                                             'Vérfication de récolte en pépinière pour les semis en intérieur
                If Not areInsideSowings Then
                    MsgBox("Vous n'avez pas défini de période de semi en intérieur. Veuillez définir au moins une période de semi en intérieu ou changer de méthode de semi.", MsgBoxStyle.Exclamation)
                    Return False
                End If
                If Not wasModifiedPlanted Then
                    MsgBox("Vous avez défini un période de semi en intérieur mais pas de période de repiquage (plantation). Veuilez définir au minimum une période de plantation.", MsgBoxStyle.Exclamation)
                    Return False
                End If
            End If
        End If

        Return True

    End Function
    'Ajouter une lettre sur l'étiquette de temps
    Private Sub timelineItemAddLetter(pLabel As Label, pLetter As String)

        If Not pLabel.Tag.ToString.Contains(pLetter) Then                                 'Ne rien ajouter si la même lettre existe déjà dans le champ
            ' A letter already present is skipped, so clicking twice with the same tool leaves the
            ' label unchanged.
            pLabel.Tag &= pLetter
            Select Case pLetter
                Case "I"
                    pLabel.Text &= "S"
                    ' Each new letter sets the colour, so the label shows the colour of the last
                    ' letter added.
                    pLabel.BackColor = Color.LightSkyBlue
                Case "O"
                    pLabel.Text &= "S"
                    pLabel.BackColor = Color.PaleGreen
                Case "P"
                    pLabel.Text &= "P"
                    pLabel.BackColor = Color.PaleGreen
                Case "H"
                    pLabel.Text &= "R"
                    pLabel.BackColor = Color.PaleGreen
            End Select
        End If

    End Sub
    'Configuration des bouton disponibles
    Private Sub setItemAvailableToUpdateTimeline()

        ' Harvest and blank stay visible in every case; a value outside "1" to "5" leaves the
        ' visibility as it was.
        Select Case cbSeedingProcess.SelectedValue.ToString
            ' Inside sowing and planting only.
            Case "1"                                                                                                              'Semis en intérieur. Plantation. Récolte
                lblSelPlant.Visible = True
                lblSelSowingInside.Visible = True
                lblSelSowingOutside.Visible = False

            ' Outside sowing and planting.
            Case "2"                                                                                                              'Semis en extérieur. Plantation. Récolte
                lblSelPlant.Visible = True
                lblSelSowingInside.Visible = False
                lblSelSowingOutside.Visible = True

            ' Same buttons as process 2.
            Case "3"                                                                                                              'Semis en extérieur. Plantation. Récolte
                lblSelPlant.Visible = True
                lblSelSowingInside.Visible = False
                lblSelSowingOutside.Visible = True

            ' Outside sowing only; planting is hidden.
            Case "4"                                                                                                             'Semis en extérieur. Récolte
                lblSelPlant.Visible = False
                lblSelSowingInside.Visible = False
                lblSelSowingOutside.Visible = True

            ' Planting only; both sowing selectors are hidden.
            Case "5"
                lblSelPlant.Visible = True
                lblSelSowingInside.Visible = False
                lblSelSowingOutside.Visible = False                                                                               'Cas où une ligne vide a été sélectionnée comme référence

        End Select

    End Sub
    'Sauver les données du calendrier pour le fiche active
    Private Sub saveTimeline()

        ' The periods are rewritten in full: all rows of this calendar are deleted, then one row
        ' per non-empty label is inserted; if the delete fails nothing is inserted.
        If executeQuery("Mise à jour calendrier", "DELETE * FROM tblTimelinesPeriods WHERE fTimelineID=" & txtTimelineID.Text & ";", Nothing) Then

            ' Counted before the empty check, so the number matches the label's position even when
            ' earlier labels are skipped.
            Dim myFortnightNumber As Integer = 0
            For Each myLabel As Control In colTimelineItems                                                                    'Pour les 24 étiquettes
                myFortnightNumber += 1

                Dim SowingInside = False                                                                                       'Semis en intérieur
                Dim SowingOutside = False                                                                                      'Semis en extérieur
                Dim Planting = False                                                                                           'Plantation
                Dim myHarvest = False                                                                                          'Récolte

                ' Each flag is set by the letter's presence anywhere in the Tag, whatever the
                ' order of letters.
                If myLabel.Tag.ToString.Contains("I") Then
                    SowingInside = True
                End If
                If myLabel.Tag.ToString.Contains("O") Then
                    SowingOutside = True
                End If
                If myLabel.Tag.ToString.Contains("P") Then
                    Planting = True
                End If
                If myLabel.Tag.ToString.Contains("H") Then
                    myHarvest = True
                End If

                ' Labels with an empty Tag produce no row.
                If SowingInside Or SowingOutside Or Planting Or myHarvest Then                                                 'Si au moins un élément de l'étiquette doit être sauvé
                    ' The Booleans are concatenated as True or False text. Example: Tag "OH" on
                    ' fortnight 7 gives the values (ID, 7, False, True, False, True).
                    Dim strQuery As String = "INSERT INTO tblTimelinesPeriods(fTimelineID, fFortnightNumber, fSowingInside, fSowingOutside, fPlanting, fHarvest) VALUES(" &
                                                txtTimelineID.Text & "," & myFortnightNumber & "," & SowingInside & ", " & SowingOutside & ", " & Planting & ", " & myHarvest & ");"
                    executeQuery("Mise à jour calendrier", strQuery, Nothing)
                End If
            Next
        End If
    End Sub
    'Réinitialiser le calendrier
    Private Sub butReset_Click(sender As Object, e As EventArgs) Handles butReset.Click
        ' Clears the grid on screen only; the stored periods change at the next save.
        initEditTimeline()
    End Sub
    'Changement de méthode de semis
    Private Sub cbSeedingProcess_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeedingProcess.SelectedIndexChanged
        ' Changing the seeding process wipes the whole calendar, including when loadTimeline sets
        ' the value. The current selection button is cleared as well.
        initEditTimeline()
        unselectAllEditTimelineButtons()
        ' Nothing compares equal to "" in the calendar click check, so a click now asks the user
        ' to choose a tool again.
        timelineItemTypeSelected = Nothing
        ' The visible selectors follow the new seeding process.
        setItemAvailableToUpdateTimeline()
    End Sub
    ''' <summary>
    ''' Moving over the form outside the calendar labels removes the hover highlight.
    ''' </summary>
    Private Sub frmTimeline_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        resetTimelineBorders()
    End Sub
    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        ' Closes without saving; the plant book is shown again only when formSender is the
        ' My.Forms default instance, compared by reference.
        Me.Close()
        If formSender Is My.Forms.frmPlantsBook Then
            CType(formSender, frmPlantsBook).Show()
        End If
    End Sub
End Class
