' Fills the cultivations ListView for the current garden and season, and keeps it in step with the
' area and bed combo boxes and the bed drawing. refreshCultivationsListview first queries beds
' (all of them, one area's, or one bed, depending on the checked menu item) and makes one group
' per bed, tagged with the bed ID. It then runs a second query per bed and adds one item per
' cultivation, with location, rows, quantity, spacing, status, supplier, 24 planning columns and
' four trailing ID columns. The selection handlers set the shared selectedArea, selectedBed and
' selectedCell, which the highlight and drawing methods then read. Clicking the bed drawing maps
' pixels back to bed coordinates through BitmapZoomRatio, then highlights the matching cell both
' in the list and on the drawing.
Imports System.Data.OleDb

Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form


    '---------------------------------------------------------
    '   REFRESH CULTIVATIONS LISTVIEW
    '---------------------------------------------------------
    Public Sub refreshCultivationsListview(Optional ensureVisibleCultivationID As List(Of Integer) = Nothing, Optional pRefreshOnlyBedID As List(Of Integer) = Nothing)

        ' lvItemSelected holds the last item whose cultivation ID was asked to be made visible,
        ' and selectedGroup holds the group of selectedBed; both are only used after the bed loop
        ' to decide where to scroll.
        Dim lvItemSelected As ListViewItem = Nothing
        Dim selectedGroup As ListViewGroup = Nothing

        ' While the season combo is empty nothing happens, and the list keeps whatever it showed
        ' before.
        If cbSeason.ComboBox.Items.Count > 0 Then

            Dim whereClause As String = ""

            ' Reinit la listview
            If pRefreshOnlyBedID Is Nothing Then
                ' On a full refresh every item goes; on a partial refresh items of beds not listed
                ' in pRefreshOnlyBedID are kept and only the listed beds are rebuilt.
                lvCultivations.Items.Clear()
            Else
                ' Builds an OR filter over the given bed IDs. For example {3, 7} gives " AND
                ' (tblBeds.fBedID=3 OR tblBeds.fBedID=7 )"; comparing against the opening text
                ' puts OR only between terms.
                whereClause = " AND ("
                For Each bedID As Integer In pRefreshOnlyBedID
                    If whereClause <> " AND (" Then whereClause += " OR "
                    whereClause += "tblBeds.fBedID=" & bedID & " "
                Next
                whereClause += ")"
            End If


            ' Boucle sur les planches
            Using conn As New OleDbConnection(localDBConnectionString)
                conn.Open()

                Dim strSQL As String
                ' All three queries are sorted by area label, then bed label, so groups are added
                ' in that order; they differ only by the extra area or bed filter.
                If mnuLVCult_ShowAll.Checked Then
                    strSQL = "Select tblBeds.fBedID, tblBeds.fAreaID, tblBeds.fLabel As fBedLabel, tblBeds.fLength As fBedLength, tblBeds.fWidth As fBedWidth, tblAreas.fLabel As fAreaLabel, tblAreas.fLength As fAreaLength, tblAreas.fWidth As fAreaWidth " &
                        " FROM tblBeds INNER JOIN tblAreas On tblBeds.fAreaID = tblAreas.fAreaID WHERE tblAreas.fGardenID=" & currentGardenID & whereClause &
                        "  ORDER BY tblAreas.fLabel, tblBeds.fLabel;"

                ElseIf mnuLVCult_ShowOnlyArea.Checked Then
                    ' Without a valid area the method returns here; on a full refresh the items
                    ' were already cleared above, so the list is left empty. The Using block still
                    ' closes the connection.
                    If IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = False Then
                        Exit Sub
                    Else
                        strSQL = "Select tblBeds.fBedID, tblBeds.fAreaID, tblBeds.fLabel As fBedLabel, tblBeds.fLength As fBedLength, tblBeds.fWidth As fBedWidth, tblAreas.fLabel As fAreaLabel, tblAreas.fLength As fAreaLength, tblAreas.fWidth As fAreaWidth " &
                       " FROM tblBeds INNER JOIN tblAreas On tblBeds.fAreaID = tblAreas.fAreaID WHERE tblAreas.fGardenID=" & currentGardenID & whereClause & " And tblBeds.fAreaID=" & CInt(cbAreas.ComboBox.SelectedValue) & " " &
                       " ORDER BY tblAreas.fLabel, tblBeds.fLabel;"
                    End If
                Else
                    If IsSelectedValueValid(cbBeds.ComboBox.SelectedValue) = False Then
                        Exit Sub
                    Else
                        strSQL = "Select tblBeds.fBedID, tblBeds.fAreaID, tblBeds.fLabel As fBedLabel, tblBeds.fLength As fBedLength, tblBeds.fWidth As fBedWidth, tblAreas.fLabel As fAreaLabel, tblAreas.fLength As fAreaLength, tblAreas.fWidth As fAreaWidth " &
                  " FROM tblBeds INNER JOIN tblAreas On tblBeds.fAreaID = tblAreas.fAreaID WHERE tblAreas.fGardenID=" & currentGardenID & whereClause & " And tblBeds.fBedID=" & CInt(cbBeds.ComboBox.SelectedValue) & " " &
                  " ORDER BY tblAreas.fLabel, tblBeds.fLabel;"
                    End If

                End If

                ' This reader stays open while a second reader is run for each bed on the same
                ' connection.
                Dim CmdBeds As New OleDbCommand(strSQL, conn)
                Dim ReaderBeds As OleDbDataReader = CmdBeds.ExecuteReader()
                Do While ReaderBeds.Read()

                    ' Initialisation des types de plantes spécifiés pour la planche cette année
                    Dim lstPlantTypesIDs As New List(Of Integer)
                    Dim newListViewGroup As New System.Windows.Forms.ListViewGroup

                    ' Header reads like "Area > Planche B1"; the Tag holds the bed ID that partial
                    ' refresh, selection and highlighting all compare against.
                    newListViewGroup.Header = ReaderBeds.GetValue("fAreaLabel") & " > Planche " & ReaderBeds.GetValue("fBedLabel")
                    newListViewGroup.Tag = ReaderBeds.GetValue("fBedID")

                    ' Affiche la ligne de séparation en gras si c'est la planche sélectionnée
                    If selectedBed IsNot Nothing Then
                        ' Remembers the group of the selected bed so the list can be scrolled to
                        ' it at the end when no cultivation was asked for.
                        If ReaderBeds.GetValue("fBedID") = selectedBed.ID Then selectedGroup = newListViewGroup
                    End If

                    ' Cas où on rafraichit toute la listview
                    If pRefreshOnlyBedID Is Nothing Then

                        ' Ajout du groupe
                        lvCultivations.Groups.Add(newListViewGroup)

                    Else

                        ' On va tenter de replacer au bon endroit. On récupère le numéro de l'emplacement dans la liste du groupe qui est modifié
                        Dim gIndex As Integer = 0
                        ' gIndex counts the groups before the match, so the rebuilt group is
                        ' inserted at the position of the one it replaces.
                        Dim groupReplaced As Boolean = False

                        ' Boucle sur les groupes.
                        For Each g As ListViewGroup In lvCultivations.Groups

                            ' Si le Tag fait partie de la liste des tags fournis en paramètres et que c'est justement celui-ci
                            ' alors on le supprime pour mieux le replacer.
                            If pRefreshOnlyBedID.Contains(g.Tag) And g.Tag = newListViewGroup.Tag Then

                                ' Suppression des items du listview liés à ce groupe
                                For Each anItem As ListViewItem In lvCultivations.Items.Cast(Of ListViewItem).ToList()
                                    ' The loop runs over a ToList snapshot, because removing items
                                    ' from the live collection while enumerating it would fail.
                                    If anItem.Group.Tag = newListViewGroup.Tag Then anItem.Remove()
                                Next

                                ' Suppression du groupe de la listview
                                lvCultivations.Groups.Remove(g)

                                ' Replace le groupe au bon endroit
                                lvCultivations.Groups.Insert(gIndex, newListViewGroup)

                                groupReplaced = True
                                ' Leaves the loop right after Groups was changed, so the
                                ' enumeration does not go on over a modified collection.
                                Exit For
                            End If
                            gIndex += 1
                        Next

                        ' On a partial refresh a bed that has no group yet is skipped, so this
                        ' path can only rebuild existing groups, never add new ones.
                        If Not groupReplaced Then Continue Do

                    End If


                    ' Récupération de toutes les cultures pour cette planche
                    Dim strSQLCultivations As String = "SELECT tblCultivations.*, reqFirstOutside.fMinFortnightNumber, tblPlants.fPlantTypeID FROM (tblCultivations " &
                        " LEFT JOIN reqFirstOutside On tblCultivations.fTimelineID = reqFirstOutside.fTimelineID) " &
                        " INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID " &
                        " WHERE fSeasonID=" & currentSeasonID & " And fBedID=" & ReaderBeds.GetValue("fBedID") & " ORDER BY fLocationNumber, fMinFortnightNumber;"

                    ' Cultivations of this bed for the current season, ordered by location number,
                    ' then by earliest outdoor fortnight; the LEFT JOIN keeps cultivations that
                    ' have no row in reqFirstOutside.
                    Dim ReaderCultivations As OleDbDataReader = New OleDbCommand(strSQLCultivations, conn).ExecuteReader()
                    Dim cultivationsCount As Integer = 0
                    Do While (ReaderCultivations.Read())

                        ' Counted so that a bed without any cultivation gets a placeholder item
                        ' below.
                        cultivationsCount += 1

                        ' La plante de cette culture est spécifiée pour cette planche.
                        lstPlantTypesIDs.Add(ReaderCultivations.GetValue("fPlantTypeID"))

                        Dim subItem As New ListViewItem

                        With subItem
                            ' Turning off the item style lets each subitem keep its own colours,
                            ' which the location column and planning cells rely on.
                            .UseItemStyleForSubItems = False
                            .ForeColor = Color.Black

                            ' The image is keyed by the plant's type ID, looked up from tblPlants
                            ' for each row.
                            .ImageKey = getFieldValue("tblPlants", "fPlantID", ReaderCultivations.GetValue("fPlantID"), "fPlantTypeID")

                            .Group = newListViewGroup

                            'Color selected bed items
                            If selectedBed IsNot Nothing AndAlso newListViewGroup.Tag = selectedBed.ID Then
                                .BackColor = Color.AliceBlue
                            End If

                            .Text = getFieldValue("tblPlants", "fPlantID", ReaderCultivations.GetValue("fPlantID"), "fLabel_fr")


                            Dim emplacement As Object = ReaderCultivations.GetValue("fLocationNumber")
                            ' Location -1 shows blank, 0 shows "Libre", any other number is shown
                            ' as is. highlightCellInListview compares this text with a cell
                            ' number, so only numbered locations can match.
                            Select Case emplacement
                                Case -1
                                    .SubItems.Add("")
                                Case 0
                                    .SubItems.Add("Libre")
                                Case Else
                                    .SubItems.Add(ReaderCultivations.GetValue("fLocationNumber"))
                            End Select

                            ' SubItems(1) is the location column added just above.
                            .SubItems(1).ForeColor = Color.MediumPurple
                            Dim espacement As String = ""
                            ' Spacing is shown as "plants x rows", so 30 and 40 give "30 x 40"; a
                            ' null fSpaceBetweenPlants turns into "" and leaves the column empty.
                            If ReaderCultivations.GetValue("fSpaceBetweenPlants").ToString <> "" Then
                                espacement = ReaderCultivations.GetValue("fSpaceBetweenPlants") & " x " & ReaderCultivations.GetValue("fSpaceBetweenRows")
                            End If
                            .SubItems.Add(ReaderCultivations.GetValue("fRowsCount"))
                            .SubItems.Add(ReaderCultivations.GetValue("fQuantity"))
                            .SubItems.Add(espacement)
                            ' Status and supplier labels are looked up per row; the supplier takes
                            ' two lookups, plant to supplier ID, then supplier ID to label.
                            .SubItems.Add(getFieldValue("tblCultivationsStatus", "fCultivationStatusID", ReaderCultivations.GetValue("fCultivationStatusID"), "fLabel_fr"))
                            .SubItems.Add(getFieldValue("tblSuppliers", "fSupplierID", getFieldValue("tblPlants", "fPlantID", ReaderCultivations.GetValue("fPlantID"), "fSupplierID"), "fLabel"))

                            ' Planning
                            Dim lTimeline As New Timeline(ReaderCultivations.GetValue("fTimelineID"))
                            lTimeline.Populate()
                            ' Subitems 0 to 6 are label, location, rows, quantity, spacing, status
                            ' and supplier, so period i lands at index 6 + i: i = 1 gives 7, and i
                            ' = 24 gives 30. Each period sets both the text and the cell colour.
                            For i As Integer = 1 To 24
                                .SubItems.Add(lTimeline.Periods(i - 1).Content)
                                .SubItems(6 + i).BackColor = lTimeline.Periods(i - 1).Backcolor
                            Next

                            ' The IDs follow the planning columns at indexes 31 to 34
                            ' (cultivation, timeline, plant, plant type), so any code reading them
                            ' by index depends on the 24-column layout above.
                            .SubItems.Add(ReaderCultivations.GetValue("fCultivationID"))
                            .SubItems.Add(ReaderCultivations.GetValue("fTimelineID"))
                            .SubItems.Add(ReaderCultivations.GetValue("fPlantID"))
                            .SubItems.Add(ReaderCultivations.GetValue("fPlantTypeID"))
                        End With

                        lvCultivations.Items.Add(subItem)

                        ' A missing list is replaced by an empty one so Contains needs no null
                        ' test. Every match is selected, and the last one is kept for scrolling.
                        If ensureVisibleCultivationID Is Nothing Then ensureVisibleCultivationID = New List(Of Integer)
                        If ensureVisibleCultivationID.Contains(ReaderCultivations.GetValue("fCultivationID")) Then
                            subItem.Selected = True
                            lvItemSelected = subItem
                        End If

                    Loop
                    ReaderCultivations.Close()

                    ' Si aucune culture sur cette planche, ajout d'un item vide
                    If cultivationsCount = 0 Then
                        Dim subItem As New ListViewItem
                        With subItem
                            .Text = "Encore aucune culture sur cette planche."
                            ' Thirty blank subitems put the "0" at index 31, the same column that
                            ' holds the cultivation ID on real items, so a 0 there marks this
                            ' placeholder.
                            For i As Integer = 1 To 30
                                .SubItems.Add("")
                            Next
                            .SubItems.Add("0")
                            .ToolTipText = "Cliquez sur le bouton Ajouter culture ou glissez/déposer une plante depuis une de vos listes"
                            .ForeColor = Color.DarkGray
                            .Group = newListViewGroup
                        End With
                        lvCultivations.Items.Add(subItem)
                    End If

                    ' Check si on a spécifié des types de plantes pas encore semés
                    Dim lstOtherPlanTypesIDs As List(Of Integer) = GetPlannedPlantsTypes(ReaderBeds.GetValue("fBedID"), True)
                    Dim strPlantTypes As String = ""
                    If lstOtherPlanTypesIDs IsNot Nothing Then

                        ' Boucle sur les types de plantes
                        For Each plantTypeID As Integer In lstOtherPlanTypesIDs

                            If Not lstPlantTypesIDs.Contains(plantTypeID) Then

                                ' Le type de plante est absent de la planche. On l'ajoute au sous-titre
                                Dim plantTypeLabel As Object = getFieldValue("tblPlantsTypes", "fPlantTypeID", plantTypeID, "fLabel_fr")
                                If strPlantTypes = "" Then
                                    strPlantTypes = "Manque encore : " & plantTypeLabel
                                Else
                                    strPlantTypes += ", " & plantTypeLabel
                                End If
                            End If

                        Next
                        If strPlantTypes <> "" Then
                        End If

                    End If


                Loop
                ReaderBeds.Close()

                ' Once all beds are done, scrolls to the requested cultivation if one was found;
                ' otherwise to the first item of the selected bed's group, if it has any.
                If lvItemSelected IsNot Nothing Then
                    lvItemSelected.EnsureVisible()
                    lvItemSelected.Selected = True
                Else
                    If selectedGroup IsNot Nothing Then
                        If selectedGroup.Items.Count > 0 Then
                            selectedGroup.Items(0).EnsureVisible()
                        End If

                    End If
                End If


            End Using


            ' Si on demande à afficher les cellules associées
            Select Case (cbShowAssociation.SelectedIndex)
                ' Items just built carry only their base colours, so association colouring is
                ' applied again: indexes 1 and 2 colour by the selected bed, index 3 by a given
                ' plant type.
                Case 1
                    applyAssociationColors_selectedBed_cultivationListView()
                Case 2
                    applyAssociationColors_selectedBed_cultivationListView()
                Case 3
                    applyAssociationColors_plantTypeIDGiven_cultivationListView()
            End Select

        End If

    End Sub

    Private Sub cbAreas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAreas.SelectedIndexChanged
        If IsSelectedValueValid(cbAreas.ComboBox.SelectedValue) = True Then
            ' Runs only for a valid value, so transient values while the combo is being filled are
            ' ignored.
            selectArea(cbAreas.ComboBox.SelectedValue)
        End If
    End Sub

    Public Sub selectArea(pAreaID As Integer)

        ' Replaces the shared selectedArea, which showArea reads next.
        selectedArea = New Area(pAreaID)
        showArea()

    End Sub

    Public Sub showArea()
        If selectedArea IsNot Nothing Then
            If selectedArea.ID > 0 Then
                ' Moves the list into area mode so the next refresh filters by cbAreas; ShowAll is
                ' left as it is.
                mnuLVCult_ShowOnlyArea.Checked = True
                mnuLVCult_ShowOnlyBed.Checked = False
                ' Fill cbBeds accordingly
                fillComboBoxWithDB(cbBeds.ComboBox, "tblBeds", "fBedID", "fLabel", -1, "fAreaID=" & selectedArea.ID, "")
                If cbBeds.Items.Count > 0 Then
                    selectBed(cbBeds.ComboBox.SelectedValue)
                End If

                ' Dessine la zone
                drawArea()

                ' Affichage de toutes les cultures indexées à cette zone
                If mnuLVCult_ShowAll.Checked = False Then
                    ' In show-all mode the list already holds every bed, so it is not rebuilt
                    ' here; otherwise it is rebuilt and the selected bed is tinted.
                    refreshCultivationsListview()

                    ' On illumine la planche sélectionnée dans la liste des cultures
                    If selectedBed IsNot Nothing Then highlightBedInListView(selectedBed.ID)
                End If
            End If

        End If
    End Sub


    Private Sub cbSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeason.SelectedIndexChanged
        If IsSelectedValueValid(cbSeason.ComboBox.SelectedValue) = True Then
            ' currentSeasonID is set before anything else, because the refresh, showArea and the
            ' bed selection inside it all query by this season.
            currentSeasonID = cbSeason.ComboBox.SelectedValue
            refreshCultivationsListview()
            showArea()
            showBed(-1)
        End If
    End Sub


    '---------------------------------------------------------
    '   SI AFFICHAGE DES COLONNES ET LIGNES SPECIFIEES
    '---------------------------------------------------------
    Private Sub refreshLayoutControls()

        lblLayoutRowsColCount.Visible = False
        txtLayoutRowsCount.Visible = False
        txtLayoutColCount.Visible = False
        ' All three controls are hidden first, so only a selected layout value of 3 shows them and
        ' any other value leaves them hidden.
        If cbCultivationsLayouts.SelectedValue = 3 Then
            lblLayoutRowsColCount.Visible = True
            txtLayoutRowsCount.Visible = True
            txtLayoutColCount.Visible = True
        End If

    End Sub

    Private Sub cbBeds_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBeds.SelectedIndexChanged
        If IsSelectedValueValid(cbBeds.ComboBox.SelectedValue) = True Then
            ' Runs only for a valid value, like the area handler.
            selectBed(cbBeds.ComboBox.SelectedValue)
        End If
    End Sub
    Private Sub selectBed(pBedID As Integer)

        ' SetLayout is called before Populate, both with the current season. The association mode
        ' decides the two flags passed to Populate, and in modes 1 and 2 the list colours are
        ' refreshed right after.
        selectedBed = New Bed(pBedID)
        selectedBed.SetLayout(currentSeasonID, -1)

        'Si associations affichées
        If cbShowAssociation.SelectedIndex = 1 Then
            selectedBed.Populate(currentSeasonID, True, False)
            applyAssociationColors_selectedBed_cultivationListView()
        ElseIf cbShowAssociation.SelectedIndex = 2 Then
            selectedBed.Populate(currentSeasonID, False, True)
            applyAssociationColors_selectedBed_cultivationListView()
        Else
            selectedBed.Populate(currentSeasonID, False, False)
        End If

        ' The first cell becomes the selection by default; with no cells the selection is cleared
        ' so the click and highlight code sees no cell.
        If selectedBed.Cells.Count > 0 Then
            selectedCell = selectedBed.Cells.Item(0)
        Else
            selectedCell = Nothing
        End If

        showBed(-1)

    End Sub

    Private Sub drawingZoneBed_MouseClick(sender As Object, e As MouseEventArgs) Handles drawingZoneBed.MouseClick
        If selectedBed IsNot Nothing Then
            Dim lRatio As Decimal = selectedBed.BitmapZoomRatio
            ' Pixels are turned into bed coordinates by dividing by the zoom ratio: a click at 150
            ' px with ratio 1.5 gives 100. CInt rounds to the nearest integer.
            Dim lX As Integer = CInt(e.X / lRatio)
            Dim lY = CInt(e.Y / lRatio)
            ' GetCell returns Nothing when no cell is under the point, and then neither the list
            ' nor the drawing is changed.
            selectedCell = selectedBed.GetCell(lX, lY)
            If selectedCell IsNot Nothing Then

                ' On met en surbrillance la cellule sélectionnée
                highlightCellInListview(selectedBed.ID, selectedCell.Number)

                ' On illumine la cellule sélectionnée dans la zone de dessin
                highlightSelectedCell()

            End If
        End If

    End Sub


    '---------------------------------------------------------
    '   HIGHLIGHT BED IN LISTVIEW
    '---------------------------------------------------------
    Private Sub highlightBedInListView(pBedID As Integer)
        ' Items of the given bed's group are tinted AliceBlue and all others are reset to white,
        ' which clears any previous bed highlight.
        For Each anItem As ListViewItem In lvCultivations.Items
            If anItem.Group.Tag = pBedID Then
                anItem.UseItemStyleForSubItems = False
                anItem.BackColor = Color.AliceBlue
            Else
                anItem.UseItemStyleForSubItems = False
                anItem.BackColor = Color.White
            End If
        Next
    End Sub

    '---------------------------------------------------------
    '   HIGHLIGHT CELL IN LISTVIEW
    '---------------------------------------------------------
    Private Sub highlightCellInListview(pBedID As Integer, pCellNumber As Integer)
        ' Every item is reset to white first; inside the bed, the item whose location text equals
        ' the cell number gets LightBlue and the others AliceBlue. For example, cell 2 matches
        ' location "2", while "Libre" or a blank location never match.
        For Each anItem As ListViewItem In lvCultivations.Items
            anItem.UseItemStyleForSubItems = False
            anItem.BackColor = Color.White
            If anItem.Group IsNot Nothing Then
                If anItem.Group.Tag = pBedID Then
                    If anItem.SubItems(1).Text.ToString = pCellNumber.ToString Then
                        anItem.UseItemStyleForSubItems = False
                        anItem.BackColor = Color.LightBlue
                    Else
                        anItem.BackColor = Color.AliceBlue
                    End If
                End If
            End If
        Next
    End Sub

    '---------------------------------------------------------
    '   HIGHLIGH THE SELECTED CELL
    '---------------------------------------------------------
    Private Sub highlightSelectedCell()

        ' Ratio d'affichage
        Dim lRatio As Decimal = selectedBed.BitmapZoomRatio

        ' Reinit de la zone de dessin des canaux
        drawingZoneBed.Refresh()

        ' Dessin de la cellule en surbrillance
        Dim pen As New Pen(Color.LightBlue)
        pen.Width = 3
        ' The refresh above clears the previous highlight before the new rectangle is drawn. Cell
        ' X, Y, Length and Width are scaled by the same zoom ratio used by the click mapping, with
        ' Length along X and Width along Y.
        gBedDrawing.DrawRectangle(pen, CInt(selectedCell.X * lRatio), CInt(selectedCell.Y * lRatio), CInt(selectedCell.Length * lRatio), CInt(selectedCell.Width * lRatio))

    End Sub

    '---------------------------------------------------------
    '   DRAG AND DROP CULTIVATIONS AND PLANTS
    '---------------------------------------------------------
    Private Sub lvCultivations_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lvCultivations.ItemDrag
        ' The drag data is only a fixed marker string, not the dragged items, so a drop handler
        ' can tell the source apart but gets no item data from the payload.
        lvCultivations.DoDragDrop("cultivation_from_lvCultivations", DragDropEffects.Move Or DragDropEffects.Copy Or DragDropEffects.Scroll)
    End Sub

End Class
