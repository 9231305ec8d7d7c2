' Keeps a plant catalogue form's secondary panels in step with its Access-style database:
' companion associations between species, the user's lists tree, a record's cultivation history, a
' species picture, and unit-conversion fields. Most methods start from txtID and txtRecordType: a
' "Plant" record is a variety, and its species comes from cbPlantType, while any other record type
' is itself the species. Each change follows the same path: a button handler calls a helper, the
' helper writes with executeQuery, and then a refresh method rebuilds its view from a new query.
' The lists tree encodes node kinds in Tag prefixes, and every list change is also pushed to
' formSender's list combo and content view.
Imports System.Data.OleDb
Imports System.Windows.Forms.ListView


Partial Public Class frmPlantsBook
    Inherits Form


    ''' <summary>
    ''' pValue is written unchanged into fValue. The buttons pass 1 for a good companion and 0 for a
    ''' bad one, and refreshAssociationsListView sorts rows by that same value.
    ''' </summary>
    Private Sub addAssociation(ByVal cbToUse As ComboBox, ByVal pValue As Integer)

        ' txtID.Text is compared through implicit numeric conversion, so a new, unsaved record (ID
        ' 0) cannot take associations.
        If txtID.Text > 0 Then

            ' The association is always stored from the current species' side. For a variety, that
            ' is the species chosen in cbPlantType, not the variety's own ID.
            Dim vPlantTypeID1 As Integer
            ' La seconde espèce est soit sélectionnée dans cbPlantType soit en cours
            If txtRecordType.Text = "Plant" Then
                vPlantTypeID1 = cbPlantType.SelectedValue
            Else
                vPlantTypeID1 = txtID.Text
            End If

            ' This stops a species from being associated with itself. For example, species 5 with
            ' 5 selected in the combo is refused before any query runs.
            If vPlantTypeID1 = cbToUse.SelectedValue Then
                MsgBox("L'espèce que vous voulez associée est identique à l'espèce en cours", MsgBoxStyle.Exclamation)
                Exit Sub
            End If


            ' Vérifie si l'association entre les 2 espèces n'existe pas déjà (indépendamment de l'ordre)
            Dim vExist As Integer = getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblAssociations " &
                                            " WHERE (fPlantTypeID_1=" & vPlantTypeID1 & " AND fPlantTypeID_2=" & CInt(cbToUse.SelectedValue) & ") OR (fPlantTypeID_1=" & CInt(cbToUse.SelectedValue) & " AND fPlantTypeID_2=" & vPlantTypeID1 & ");", "fTotal", Nothing)

            ' The count covers both column orders, so an existing row (5, 9) also blocks adding
            ' (9, 5). This keeps at most one row per pair, which is what the symmetric lookup in
            ' refreshAssociationsListView expects.
            If vExist > 0 Then
                MsgBox("Il existe déjà une association entre ces espèces", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            executeQuery("Ajout d'une association",
                            "INSERT INTO tblAssociations(fPlantTypeID_1, fPlantTypeID_2, fValue) " &
                            " VALUES(" & vPlantTypeID1 & "," & CInt(cbToUse.SelectedValue) & ", " & pValue & ");", Nothing)

            ' Passing the newly associated species makes the refresh scroll its row into view.
            refreshAssociationsListView(cbToUse.SelectedValue)
        Else
            MsgBox("Aucune espèce ou variété en cours", MsgBoxStyle.Exclamation)
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds both association list views from scratch. pEnsureVisiblePlantTypeID names the
    ''' partner species to scroll to, and the default 0 scrolls nothing.
    ''' </summary>
    Private Sub refreshAssociationsListView(Optional pEnsureVisiblePlantTypeID As Integer = 0)

        If txtID.Text > 0 Then

            Dim vPlantTypeID As Integer
            If txtRecordType.Text = "Plant" Then
                vPlantTypeID = cbPlantType.SelectedValue
            Else
                vPlantTypeID = txtID.Text
            End If

            ' Both views are cleared together because a single query fills both of them.
            lvPositiveAssociation.Items.Clear()
            lvNegativeAssociation.Items.Clear()

            Using localDBConnection As New OleDbConnection(modParam.localDBConnectionString)

                ' Récupère les associations
                Dim vSQLQuery As String = "SELECT * FROM tblAssociations WHERE fPlantTypeID_1=" & vPlantTypeID & " OR fPlantTypeID_2=" & vPlantTypeID & ";"
                Dim vSQLCurrentCommand As OleDbCommand = New OleDbCommand(vSQLQuery, localDBConnection)

                localDBConnection.Open()
                Dim vreader As OleDbDataReader
                vreader = vSQLCurrentCommand.ExecuteReader()

                Dim vSelectedItem As ListViewItem

                Dim vOtherPlantType As Integer
                ' Each row links the current species to one partner. Whichever column does not
                ' hold the current ID is the partner. For example, with current species 5, row (5,
                ' 9) yields 9 and row (3, 5) yields 3.
                While vreader.Read()

                    If vreader.GetValue("fPlantTypeID_1") = vPlantTypeID Then
                        vOtherPlantType = vreader.GetValue("fPlantTypeID_2")
                    Else
                        vOtherPlantType = vreader.GetValue("fPlantTypeID_1")
                    End If


                    Dim item As New ListViewItem    'Déclaration et instanciation.
                    With item

                        .UseItemStyleForSubItems = False    'Pour changer la couleur de la 2è colonne.
                        ' The visible text is the partner's French label, looked up row by row in
                        ' tblPlantsTypes.
                        .Text = getFieldValue("tblPlantsTypes", "fPlantTypeID", vOtherPlantType, "fLabel_fr") 'Ajout de la "colonne item"(se place toujours à la première colonne).
                        ' The association ID is kept in the second column because
                        ' deleteAssociation reads SubItems(1) to know which row to delete.
                        .SubItems.Add(vreader.GetValue("fAssociationID")) 'Ajout de la première "SubItems"(deuxième colonne).

                        ' The image key is the partner's plant type ID, so the list view's image
                        ' list must be keyed by plant type ID.
                        .ImageKey = vOtherPlantType
                    End With

                    ' Only fValue "1" goes to the positive view. Every other value, including 0,
                    ' goes to the negative view.
                    If vreader.GetValue("fValue") = "1" Then
                        lvPositiveAssociation.Items.Add(item)     'Ajout de l'item et ses subitems.
                    Else
                        lvNegativeAssociation.Items.Add(item)     'Ajout de l'item et ses subitems.
                    End If

                    ' If several rows match, the last one read wins, though only one row per pair
                    ' can be added through addAssociation.
                    If vOtherPlantType = pEnsureVisiblePlantTypeID Then
                        vSelectedItem = item
                    End If


                End While

                vreader.Close()

                ' The row is scrolled into view once the whole list is built, so later additions
                ' cannot push it out of sight again.
                If Not vSelectedItem Is Nothing Then vSelectedItem.EnsureVisible()

            End Using

        End If

    End Sub

    ''' <summary>
    ''' Deletes every selected row of the given view after a single confirmation that states how
    ''' many rows are selected.
    ''' </summary>
    Private Sub deleteAssociation(ByVal lvToUse As ListView)

        If lvToUse.SelectedItems.Count > 0 Then
            If MsgBox("Confirmez-vous vouloir supprimer " & lvToUse.SelectedItems.Count & " association(s) sélectionnée(s)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ' Supprime les associations sélectionnés
                Dim vAssociationID As Integer
                For i = 0 To lvToUse.SelectedItems.Count - 1
                    ' SubItems(1) holds the fAssociationID written by refreshAssociationsListView.
                    vAssociationID = lvToUse.SelectedItems(i).SubItems(1).Text
                    ' Each row is deleted in its own query, and a failure in one call does not
                    ' stop the loop.
                    executeQuery("Suppression d'une association", "DELETE FROM tblAssociations WHERE fAssociationID=" & vAssociationID & ";", Nothing)
                Next

                ' refresh
                refreshAssociationsListView()

            End If
        Else
            MsgBox("Vous n'avez sélectionné aucune espèce associée", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' A unit change shows or hides the conversion fields and flags the form as having unsaved
    ''' changes.
    ''' </summary>
    Private Sub cbUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbUnit.SelectedIndexChanged
        activateUnitConversionControls()
        tslWarningSave_info.Visible = True
    End Sub

    ''' <summary>
    ''' The conversion controls start hidden on every call, so switching back to Kg or to no valid
    ''' unit hides them again.
    ''' </summary>
    Private Sub activateUnitConversionControls()

        lblConversionToWeight_1.Visible = False
        lblConversionToWeight_2.Visible = False
        txtConversionToWeight.Visible = False

        ' Si on a choisi une unité mais ce n'est pas le Kg, alors il va falloir renseigner le poids pour la conversion
        If IsSelectedValueValid(cbUnit.SelectedValue) = True AndAlso cbUnit.SelectedValue <> 1 Then ' 1=Kg
            lblConversionToWeight_1.Visible = True
            lblConversionToWeight_2.Visible = True
            ' Each time a non-Kg unit is chosen, the conversion weight is reset to 1, which
            ' overwrites any value typed earlier.
            txtConversionToWeight.Text = "1"
            txtConversionToWeight.Visible = True
        End If

    End Sub

    Private Sub butPositiveAssociationAdd_Click(sender As Object, e As EventArgs) Handles butPositiveAssociationAdd.Click
        If IsSelectedValueValid(cbPositiveAssociationAdd.ComboBox.SelectedValue) = True Then
            addAssociation(cbPositiveAssociationAdd.ComboBox, 1)
        End If
    End Sub

    Private Sub butPositiveAssociationDelete_Click(sender As Object, e As EventArgs) Handles butPositiveAssociationDelete.Click
        deleteAssociation(lvPositiveAssociation)
    End Sub


    Private Sub butNegativeAssociationAdd_Click(sender As Object, e As EventArgs) Handles butNegativeAssociationAdd.Click
        If IsSelectedValueValid(cbNegativeAssociationAdd.ComboBox.SelectedValue) = True Then
            addAssociation(cbNegativeAssociationAdd.ComboBox, 0)
        End If
    End Sub

    Private Sub butNegativeAssociationDelete_Click(sender As Object, e As EventArgs) Handles butNegativeAssociationDelete.Click
        deleteAssociation(lvNegativeAssociation)
    End Sub

    ''' <summary>
    ''' Search rebuilds the plant tree with -1, and focus returns to the search box so the user can
    ''' keep typing.
    ''' </summary>
    Private Sub butSearch_Click(sender As Object, e As EventArgs) Handles butSearch.Click
        refreshPlantsTreeView(-1)
        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the search box takes the same path as clicking the search button.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If e.KeyCode = Keys.Enter Then
            butSearch.PerformClick()
        End If
    End Sub

#Region "listes"

    ''' <summary>
    ''' Rebuilds the whole lists tree from one joined query. pSelectedListID, when it matches a
    ''' list, marks the list to expand and scroll to.
    ''' </summary>
    Private Sub refreshListListview(Optional ByVal pSelectedListID As Integer = -1)

        tvLists.Nodes.Clear()

        Using localDBConnection As New OleDbConnection(modParam.localDBConnectionString)

            localDBConnection.Open()

            ' The LEFT JOIN from tblLists yields one row with null plant columns for an empty
            ' list, so empty lists still get a node.
            Dim vSQLQuery As String = "SELECT tblLists.fListID, tblListsPlants.fListPlantID, tblListsPlants.fPlantID, tblPlants.fSpaceBetweenRows, tblPlants.fSpaceBetweenPlants, tblPlants.fLabel_fr AS fPlantLabel, tblPlants.fPlantTypeID, tblSuppliers.fLabel AS fSupplierLabel, tblListsPlants.fTimelineID, tblLists.fLabel AS fListLabel " &
                                      "  FROM tblLists LEFT JOIN ((tblListsPlants LEFT JOIN tblPlants ON tblListsPlants.fPlantID = tblPlants.fPlantID) LEFT JOIN tblSuppliers ON tblPlants.fSupplierID = tblSuppliers.fSupplierID) ON tblLists.fListID = tblListsPlants.fListID " &
                                      " ORDER BY tblLists.fLabel, tblPlants.fLabel_fr;"

            Dim vSQLCurrentCommand As OleDbCommand = New OleDbCommand(vSQLQuery, localDBConnection)

            Dim vreader As OleDbDataReader
            vreader = vSQLCurrentCommand.ExecuteReader()

            Dim vtnlists As TreeNode
            Dim vSelectedListNode As TreeNode
            ' The starting value -1 makes the first row always open a list node. After that, a new
            ' node opens only when fListID changes, which relies on each list's rows arriving
            ' together in the label ordering.
            Dim vPreviousListID As Integer = -1
            While vreader.Read()

                'Ajoute les Listes
                If vreader.GetValue("fListID") <> vPreviousListID Then
                    vtnlists = New TreeNode
                    With vtnlists
                        .Text = vreader.GetValue("fListLabel")
                        ' Tags are "L" plus the list ID for lists and "P" plus the fListPlantID
                        ' for entries. The handlers below branch on the first character and parse
                        ' the rest.
                        .Tag = "L" & vreader.GetValue("fListID")
                        ' Lists 1 and 2 get their own icons, and every other list gets the generic
                        ' one.
                        If vreader.GetValue("fListID") = "1" Then
                            .ImageKey = "good" ' Good seed
                            .SelectedImageKey = "good"
                        ElseIf vreader.GetValue("fListID") = "2" Then
                            .ImageKey = "favorite"
                            .SelectedImageKey = "favorite"
                        Else
                            .ImageKey = "list"
                            .SelectedImageKey = "list"
                        End If
                    End With
                    tvLists.Nodes.Add(vtnlists)

                    vPreviousListID = vreader.GetValue("fListID")

                    ' Cas particulier de la sélection d'une liste spécifique
                    If vPreviousListID = pSelectedListID Then
                        vSelectedListNode = vtnlists
                    End If

                End If

                ' Ajoute les variétés dans les listes
                If vreader.GetValue("fListPlantID").ToString <> "" Then
                    Dim vtn As New TreeNode
                    With vtn
                        .Text = vreader.GetValue("fPlantLabel")
                        .Tag = "P" & vreader.GetValue("fListPlantID")
                        ' Entry icons use the plant type ID as their key, the same keying as the
                        ' association views.
                        .ImageKey = vreader.GetValue("fPlantTypeID")
                        .SelectedImageKey = vreader.GetValue("fPlantTypeID")
                    End With
                    vtnlists.Nodes.Add(vtn)
                End If

            End While

            vreader.Close()

            If Not vSelectedListNode Is Nothing Then
                vSelectedListNode.Expand()
                vSelectedListNode.EnsureVisible()
            End If

        End Using

    End Sub

    ''' <summary>The catalogue's and the board's list combos offer the lists as they now are.</summary>
    Private Sub refreshListsComboBoxes()
        fillComboBoxWithDB(cbAddToList, "tblLists", "fListID", "fLabel", -1, "", "")
        ' The board combo's current list is kept across the refill. It falls back to -1 when
        ' nothing valid is selected.
        Dim boardListID As Integer = If(IsSelectedValueValid(formSender.cbLists.ComboBox.SelectedValue), formSender.cbLists.ComboBox.SelectedValue, -1)
        fillComboBoxWithDB(formSender.cbLists.ComboBox, "tblLists", "fListID", "fLabel", boardListID, "", "")
        formSender.refreshListContentListview()
    End Sub

    Private Sub butAddList_Click(sender As Object, e As EventArgs) Handles butAddList.Click

        ' A positive return from tblList_New is treated as the new list's ID. In a single-line If,
        ' both statements after the colon run only when that test passes.
        Dim vNewListID As Integer = tblList_New()

        If vNewListID > 0 Then refreshListListview(vNewListID) : refreshListsComboBoxes()

    End Sub

    Private Sub butDeleteList_Click(sender As Object, e As EventArgs) Handles butDeleteList.Click

        If Not tvLists.SelectedNode Is Nothing Then

            If tvLists.SelectedNode.Tag.ToString.Substring(0, 1) = "L" Then
                ' A return value of 0 from tblList_Delete is the only case that triggers the
                ' refresh. The ID is taken from the Tag after its "L" prefix.
                If tblList_Delete(tvLists.SelectedNode.Tag.ToString.Substring(1), tvLists.SelectedNode.Text) = 0 Then refreshListListview() : refreshListsComboBoxes()
            Else
                MsgBox("Veuillez sélectionner une liste", MsgBoxStyle.Exclamation)
            End If
        End If

    End Sub

    Private Sub butRenameList_Click(sender As Object, e As EventArgs) Handles butRenameList.Click

        If Not tvLists.SelectedNode Is Nothing Then

            If tvLists.SelectedNode.Tag.ToString.Substring(0, 1) = "L" Then
                ' After a rename, the tree is rebuilt with the same list selected and expanded,
                ' and a positive return is required before anything refreshes.
                If tblList_Rename(tvLists.SelectedNode.Tag.ToString.Substring(1), tvLists.SelectedNode.Text) > 0 Then refreshListListview(tvLists.SelectedNode.Tag.ToString.Substring(1)) : refreshListsComboBoxes()
            Else
                MsgBox("Veuillez sélectionner une liste", MsgBoxStyle.Exclamation)
            End If
        End If

    End Sub

    Private Sub butRemoveItem_Click(sender As Object, e As EventArgs) Handles butRemoveItem.Click

        If Not tvLists.SelectedNode Is Nothing Then
            If tvLists.SelectedNode.Tag.ToString.Substring(0, 1) = "P" Then
                ' Only the entry node is removed from the tree, with no full rebuild, and only
                ' when executeQuery returns True. The board's content view is then refreshed.
                If executeQuery("Retrait d'une variété d'une liste", "DELETE FROM tblListsPlants WHERE fListPlantID=" & CInt(tvLists.SelectedNode.Tag.ToString.Substring(1)) & ";", Nothing) = True Then tvLists.SelectedNode.Remove() : formSender.refreshListContentListview()
            Else
                MsgBox("Veuillez sélectionner une variété", MsgBoxStyle.Exclamation)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Clicking any node points cbAddToList at the list it belongs to. Clicking an entry also opens
    ''' that entry's plant record.
    ''' </summary>
    Private Sub tvLists_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvLists.NodeMouseClick

        Dim vListID As Integer
        If e.Node.Tag.ToString.Substring(0, 1) = "L" Then
            vListID = e.Node.Tag.ToString.Substring(1)
        ElseIf e.Node.Tag.ToString.Substring(0, 1) = "P" Then
            ' For an entry node, the list ID comes from its parent's "L" tag.
            vListID = e.Node.Parent.Tag.ToString.Substring(1)

            ' Sélectionne l'espèce dans l'onglet Espèces
            Dim vPlantID As Integer = getFieldValue("tblListsPlants", "fListPlantID", e.Node.Tag.ToString.Substring(1), "fPlantID")
            showPlantRecord(vPlantID)
        End If


        ' vListID stays 0 only for a tag without an L or P prefix, and refreshListListview never
        ' builds one.
        cbAddToList.SelectedValue = vListID

    End Sub

#End Region

#Region "Historique"

    ''' <summary>
    ''' Lists every cultivation of the current record. For a variety, that means its own rows. For a
    ''' species, it means rows for all of its varieties.
    ''' </summary>
    Private Sub refreshHistoryListview()

        ' The sown indicator is hidden first and shown again only if a row belongs to
        ' currentSeasonID.
        pbSowed.Visible = False

        If txtID.Text > 0 Then

            lvHistory.Items.Clear()

            Using localDBConnection As New OleDbConnection(modParam.localDBConnectionString)

                Dim vSQLCriteria As String
                If txtRecordType.Text = "Plant" Then
                    vSQLCriteria = "tblPlants.fPlantID=" & CInt(txtID.Text)
                Else
                    vSQLCriteria = "tblPlants.fPlantTypeID=" & CInt(txtID.Text)
                End If

                ' The harvest totals are LEFT JOINed, so cultivations with no harvest still
                ' appear, with a null fTotalWeight.
                Dim vSQLQuery As String = "SELECT tblCultivations.fSeasonID, tblCultivations.fCultivationID, tblCultivations.fLocationNumber, tblSeasons.fLabel AS fSeasonLabel, tblPlants.fLabel_fr AS fPlantLabel, tblBeds.fLabel AS fBedLabel, tblAreas.fLabel AS fAreaLabel, reqHarvestByCultivationID.fTotalWeight " &
                                          " FROM ((((tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID) INNER JOIN tblBeds ON tblCultivations.fBedID = tblBeds.fBedID) INNER JOIN tblAreas ON tblBeds.fAreaID = tblAreas.fAreaID) LEFT JOIN reqHarvestByCultivationID ON tblCultivations.fCultivationID = reqHarvestByCultivationID.fCultivationID) INNER JOIN tblSeasons ON tblCultivations.fSeasonID = tblSeasons.fSeasonID " &
                                            " WHERE " & vSQLCriteria & " ORDER BY tblCultivations.fSeasonID DESC, tblAreas.fLabel, tblBeds.fLabel;"
                Dim vSQLCurrentCommand As OleDbCommand = New OleDbCommand(vSQLQuery, localDBConnection)

                localDBConnection.Open()
                Dim vreader As OleDbDataReader
                vreader = vSQLCurrentCommand.ExecuteReader()

                While vreader.Read()

                    Dim item As New ListViewItem    'Déclaration et instanciation.
                    With item

                        .UseItemStyleForSubItems = False    'Pour changer la couleur de la 2è colonne.
                        .Text = vreader.GetValue("fSeasonLabel") 'Ajout de la "colonne item"(se place toujours à la première colonne).
                        .SubItems.Add(vreader.GetValue("fPlantLabel")) 'Ajout de la première "SubItems"(deuxième colonne).
                        .SubItems.Add(vreader.GetValue("fAreaLabel") & " > " & vreader.GetValue("fBedLabel") & " > " & vreader.GetValue("fLocationNumber"))

                        ' The weight column is added only when a total exists. For example, 1234.5
                        ' shows as "1,234.50 Kg" under an English culture.
                        If Not IsDBNull(vreader.GetValue("fTotalWeight")) Then .SubItems.Add(Format(vreader.GetValue("fTotalWeight"), "###,##0.00") & " Kg")

                    End With

                    lvHistory.Items.Add(item)     'Ajout de l'item et ses subitems.

                    ' Affiche l'indication que l'espèce est en culture pour la saison sélectionnée
                    If vreader.GetValue("fSeasonID") = currentSeasonID Then
                        pbSowed.Visible = True
                    End If

                End While

                vreader.Close()

            End Using

        End If

    End Sub

    ''' <summary>
    ''' Reapplies the current filter: the search runs again if there is search text, and the full
    ''' list is shown otherwise.
    ''' </summary>
    Private Sub butShowInStockOnly_Click(sender As Object, e As EventArgs)

        If txtSearch.Text = "" Then
            butSeeAll.PerformClick()
        Else
            butSearch.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Either climate radio button rebuilds the timeline view when its checked state changes.
    ''' </summary>
    Private Sub rbOnlyCurrentClimate_CheckedChanged(sender As Object, e As EventArgs) Handles rbOnlyCurrentClimate.CheckedChanged
        refreshTimelineListView()
    End Sub

    Private Sub rbAllClimate_CheckedChanged(sender As Object, e As EventArgs) Handles rbAllClimate.CheckedChanged
        refreshTimelineListView()
    End Sub

#End Region


    ''' <summary>
    ''' Replaces the current species' picture file. Varieties are refused, and so are unsaved
    ''' records (ID 0).
    ''' </summary>
    Private Sub importPlantTypePicture()

        If txtRecordType.Text = "PlantType" Then

            If txtID.Text > 0 Then

                If ofdImportPicture.ShowDialog() = DialogResult.OK Then

                    Dim vFullPathFilename As String = ofdImportPicture.FileName

                    If IsValidImage(vFullPathFilename) = True Then

                        If MsgBox("Confirmez-vous vouloir importer cette image? L'image existante éventuelle sera remplacée. Cette opération est irréversible.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Try

                                ' Libère le fichier image
                                pbPlantType.Image.Dispose()
                                ' Image.FromFile keeps its source file locked until the image is
                                ' disposed. Disposing the picture and the image list, then forcing
                                ' a collection, frees the target file so File.Copy can overwrite
                                ' it.
                                ilPlantsTypes.Dispose()
                                System.GC.Collect()


                                ' Copy file
                                Dim vDestinationFile As String = My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & modParam.currentCultivationImageTemplate & "/" & txtID.Text & ".png"
                                ' The copy overwrites any file at the target path, which is named
                                ' after the species ID inside the current image template folder.
                                System.IO.File.Copy(vFullPathFilename, vDestinationFile, True)

                            Catch ex As Exception
                                MsgBox("Une erreur est survenue (" & ex.Message & ") . L'opération a été arrêtée.", MsgBoxStyle.Critical)
                                Exit Sub
                            Finally
                                ' Finally runs even after the Exit Sub in Catch. This matters
                                ' because the image list and picture were already disposed and
                                ' must be rebuilt either way.
                                reloadImageList()
                                showPicture()
                            End Try

                        End If

                    Else
                        MsgBox("L'image que vous avez sélectionnée n'est pas au bon format", MsgBoxStyle.Exclamation)
                    End If

                End If
            End If

        Else
            MsgBox("Vous pouvez modifier les images seulement pour les espèces.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' The disposed image list is replaced with a new one before it is refilled. formSender's image
    ''' lists are reloaded as well.
    ''' </summary>
    Private Sub reloadImageList()

        ilPlantsTypes = New ImageList
        createImageListWithProductsTypesIco()
        loadImageLists()

        formSender.loadImageLists()

    End Sub


    ''' <summary>
    ''' pPlantTypeID defaults to -1, which means the current record's txtID.
    ''' </summary>
    Private Sub showPicture(Optional ByVal pPlantTypeID As Integer = -1)

        ' Par défaut, utilise la valeur en cours
        If pPlantTypeID = -1 Then pPlantTypeID = txtID.Text

        Try
            pbPlantType.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & modParam.currentCultivationImageTemplate & "/" & pPlantTypeID & ".png")
        Catch ex As Exception
            ' A missing or unreadable file shows the "unfound" resource instead of raising an
            ' error.
            pbPlantType.Image = My.Resources.unfound.ToBitmap
        End Try


    End Sub

    Private Sub pbPlantType_Click(sender As Object, e As EventArgs) Handles pbPlantType.Click
        importPlantTypePicture()
    End Sub

    Private Sub mnuPlantsUnselectedInGrey_Click(sender As Object, e As EventArgs) Handles mnuPlantsUnselectedInGrey.Click
        refreshPlantsTreeView(-1)
    End Sub

    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        saveForm()
    End Sub

    ''' <summary>
    ''' The checked state of each tree view option is copied into My.Settings when the form closes.
    ''' </summary>
    Private Sub frmPlantsBook_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed

        ' Enregistre les préférences utilisateur
        My.Settings.frmPlantsBook_mnuTreeViewSortByPlantsClasses_Checked = mnuTreeViewSortByPlantsClasses.Checked
        My.Settings.frmPlantsBook_mnuTreeViewSortByPlantsTypes_Checked = mnuTreeViewSortByPlantsTypes.Checked
        My.Settings.frmPlantsBook_mnuTreeViewSortBySupplier_Checked = mnuTreeViewSortBySupplier.Checked
        My.Settings.frmPlantsBook_mnuShowInStockOnly_Checked = mnuShowInStockOnly.Checked
        My.Settings.frmPlantsBook_mnuPlantsUnselectedInGrey_Checked = mnuPlantsUnselectedInGrey.Checked
        My.Settings.frmPlantsBook_mnuShowNotArchivedOnly_Checked = mnuShowNotArchivedOnly.Checked

    End Sub


    ''' <summary>
    ''' Toggling the in-stock filter reapplies the current search, or shows all records when the
    ''' search box is empty.
    ''' </summary>
    Private Sub mnuShowInStockOnly_Click(sender As Object, e As EventArgs) Handles mnuShowInStockOnly.Click

        If txtSearch.Text = "" Then
            butSeeAll.PerformClick()
        Else
            butSearch.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Runs on every activation, so the add-to-bed combos follow the area, bed and cell selected
    ''' elsewhere in the program.
    ''' </summary>
    Private Sub frmPlantsBook_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        refreshAddToBedControls()

        ' Optimise l'interface d'utilisation : se placer par défaut dans les zones et bacs de la culture qui est en train d'etre vue

        If Not selectedArea Is Nothing Then
            cbAddToArea.SelectedValue = selectedArea.ID
        End If
        If Not selectedBed Is Nothing Then
            cbAddToBed.SelectedValue = selectedBed.ID
        End If

        ' Ne sélectionne la case que selon la disposition du bac
        If Not selectedCell Is Nothing AndAlso selectedBed.LayoutID = 3 Then

            cbAddToBedCell.SelectedIndex = selectedCell.Number - 1

        End If

    End Sub

End Class
