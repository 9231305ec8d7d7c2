''' <summary>
''' Collects plant search criteria and hands them to the board form held in formSender. Label, plant
''' type, list and stock choices become SQL conditions joined into one WHERE clause, while a 24-cell
''' calendar and the association options are passed as separate searchEngine_ fields. The calendar
''' is edited by first clicking a palette label, which stores a tag code in currentSelection, and
''' then clicking half-month cells, which take that tag. Checkboxes are ticked automatically when
''' their matching input changes. On OK, butOK_Click resets the board's search fields, builds the
''' query text into searchEngine_queryListSearchContent and calls refreshSearchContentListview.
''' formSender must be assigned before the form is activated, as both the activation refresh and OK
''' read it.
''' </summary>
Public Class frmSearch
    Public formSender As frmBoard
    ''' <summary>
    ''' Rebuilt on each OK click; holds either nothing or a " WHERE ..." fragment placed after the
    ''' FROM part of the query.
    ''' </summary>
    Dim whereClause As String
    ''' <summary>
    ''' The 24 half-month cells in calendar order, so a cell's 1-based position is its period
    ''' number.
    ''' </summary>
    Dim colTimelineItems As List(Of Label)
    ''' <summary>
    ''' Tag code the next clicked calendar cell takes: "", I, O, P or H, set by the palette labels.
    ''' </summary>
    Dim currentSelection As String = ""


    Private Sub frmSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modCommonFunctions.fillComboBoxWithDB(cbOnList, "tblLists", "fListID", "fLabel", -1, "", "")
        modCommonFunctions.fillComboBoxWithDB(cbOnPlantType, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")

        ' Runs after the fill so that any SelectedIndexChanged raised during it, which ticks this
        ' box, does not leave plant type search on.
        chkOnPlantType.CheckState = CheckState.Unchecked

        ' Order matters: butOK_Click numbers cells by their position in this list, so lblJan1 is
        ' 1, lblJan2 is 2 and lblDec2 is 24.
        colTimelineItems = New List(Of Label)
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

    ''' <summary>
    ''' Unchecks the criterion checkboxes listed here; the label text, combo values and calendar
    ''' tags keep their values.
    ''' </summary>
    Public Sub initForm()
        chkOnAssociation.CheckState = CheckState.Unchecked
        chkOnGroup.CheckState = CheckState.Unchecked
        chkOnLabel.CheckState = CheckState.Unchecked
        chkOnList.CheckState = CheckState.Unchecked
        chkOnPlantType.CheckState = CheckState.Unchecked
        chkOnTimeline.CheckState = CheckState.Unchecked
        chkOnAssociation.CheckState = CheckState.Unchecked
    End Sub

    Private Sub cbOnList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbOnList.SelectedIndexChanged
        ' Keeps the combo and checkbox in step: value 0 turns list search off and any other valid
        ' value turns it on. chkOnList_CheckedChanged mirrors this by setting the value back to 0
        ' when the box is unchecked.
        If IsSelectedValueValid(cbOnList.SelectedValue) Then
            If cbOnList.SelectedValue = 0 Then
                chkOnList.CheckState = CheckState.Unchecked
            Else
                chkOnList.CheckState = CheckState.Checked
            End If
        End If
    End Sub

    Private Sub chkOnList_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnList.CheckedChanged
        If chkOnList.CheckState = CheckState.Unchecked Then
            cbOnList.SelectedValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Called on each activation so the association options follow the board's current bed and
    ''' cultivation selection.
    ''' </summary>
    Public Sub refreshRbAssociations()
        ' Re-enabled first so the box comes back once an option is available again after being
        ' disabled below.
        chkOnAssociation.Enabled = True
        If selectedBed IsNot Nothing Then
            rbOnAssociationWithBed.Enabled = True
            rbOnAssociationWithBed.Text = "Avec la planche sélectionnée"
        Else
            rbOnAssociationWithBed.Enabled = False
            rbOnAssociationWithBed.Text = "Pas de planche sélectionnée"
        End If

        rbOnAssociationWithPlant.Enabled = False
        rbOnAssociationWithPlant.Text = "Pas de plante sélectionnée"

        If formSender.lvCultivations.SelectedItems.Count > 0 Then
            ' Only the first selected cultivation row is read; the plant option is offered when
            ' its subitem at index 31 holds anything other than "0".
            If formSender.lvCultivations.SelectedItems.Item(0).SubItems.Item(31).Text <> "0" Then
                rbOnAssociationWithPlant.Enabled = True
                rbOnAssociationWithPlant.Text = "Avec sélection de plantes"
            End If
        End If

        ' With neither option available, association search is forced off so butOK_Click cannot
        ' send it.
        If Not rbOnAssociationWithBed.Enabled And Not rbOnAssociationWithPlant.Enabled Then
            chkOnAssociation.CheckState = CheckState.Unchecked
            chkOnAssociation.Enabled = False
        End If

    End Sub

    Private Sub frmSearch_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        refreshRbAssociations()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the radio being checked and the one being unchecked, so
    ''' switching options also ticks association search.
    ''' </summary>
    Private Sub rbOnAssociationWithPlant_CheckedChanged(sender As Object, e As EventArgs) Handles rbOnAssociationWithPlant.CheckedChanged
        If chkOnAssociation.CheckState = CheckState.Unchecked Then
            chkOnAssociation.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub rbOnAssociationWithBed_CheckedChanged(sender As Object, e As EventArgs) Handles rbOnAssociationWithBed.CheckedChanged
        If chkOnAssociation.CheckState = CheckState.Unchecked Then
            chkOnAssociation.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Any edit ticks label search, including clearing the box.
    ''' </summary>
    Private Sub txtOnLabel_TextChanged(sender As Object, e As EventArgs) Handles txtOnLabel.TextChanged
        If chkOnLabel.CheckState = CheckState.Unchecked Then
            chkOnLabel.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub cbOnPlantType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbOnPlantType.SelectedIndexChanged
        ' Any selection change ticks plant type search; see the reset in frmSearch_Load.
        If chkOnPlantType.CheckState = CheckState.Unchecked Then
            chkOnPlantType.CheckState = CheckState.Checked
        End If

    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        ' Clearing here makes each OK start from scratch; without it, conditions from the previous
        ' click would be ANDed again. The board's search fields are reset before any early exit,
        ' so an aborted search leaves them cleared.
        whereClause = ""
        formSender.searchEngine_associationIncludeNeutrals = False
        formSender.searchEngine_associationWithBed = False
        formSender.searchEngine_associationWithPlant = False
        formSender.searchEngine_H_FNb = 0
        formSender.searchEngine_I_FNb = 0
        formSender.searchEngine_O_FNb = 0
        formSender.searchEngine_P_FNb = 0

        'Search on label
        If chkOnLabel.CheckState = CheckState.Checked Then
            ' Each single quote is doubled so the typed text stays inside the SQL literal; the
            ' final 1 asks InStr for a text (case-insensitive) comparison.
            searchWhereAddCondition("InStr(1, tblPlants.fLabel_fr, '" & Replace(txtOnLabel.Text, "'", "''") & "',1)>0")
        End If

        'Search on plant type
        If chkOnPlantType.CheckState = CheckState.Checked Then
            searchWhereAddCondition("tblPlants.fPlantTypeID=" & cbOnPlantType.SelectedValue)
        End If

        'Search on list
        If chkOnList.CheckState = CheckState.Checked Then
            ' A checked list whose value fails IsSelectedValueValid adds no list condition.
            If IsSelectedValueValid(cbOnList.SelectedValue) = True Then
                searchWhereAddCondition("tblListsPlants.fListID=" & cbOnList.SelectedValue)
            End If
        End If

        'Search on stock
        If chkInStock.CheckState = CheckState.Checked Then
            searchWhereAddCondition("tblPlants.fInStock=True")
        End If

        'Search on timeline
        If chkOnTimeline.CheckState = CheckState.Checked Then
            Dim N As Boolean = False
            Dim i As Integer = 0
            ' i is the cell's 1-based position, stored per tag; for example, R placed on lblSep1
            ' sets searchEngine_H_FNb to 17. lblTimelineItem_click clears any earlier cell with
            ' the same tag, so each non-empty tag yields one number.
            For Each colTimelineItem In colTimelineItems
                i = i + 1
                If colTimelineItem.Tag <> "" Then
                    N = True
                    Select Case colTimelineItem.Tag
                        Case "I"
                            formSender.searchEngine_I_FNb = i
                        Case "O"
                            formSender.searchEngine_O_FNb = i
                        Case "P"
                            formSender.searchEngine_P_FNb = i
                        Case "H"
                            formSender.searchEngine_H_FNb = i
                    End Select
                End If
            Next

            ' N stays False when no cell carries a tag, so an empty calendar aborts the search.
            If Not N Then
                MsgBox("Vous avez sélectionné une recherche sur base du calendrier mais vous n'aviez rien indiqué dans celui-ci. Si vous souhaitez faire une recherche sur base du calendrier, cliquez sur des éléments (S, P ou R) et cliquez ensuite sur une des cases du calendrier. Par exemple, vous souhaitez chercher toutes les cultures qui se récoltent à partir de début septembre, cliquez sur le R, puis sur la première case en dessous du mois de septembre.", vbExclamation)
                Exit Sub
            Else
                If rbOnTimelineFrom.Checked Then
                    formSender.searchOnTimelineOperator = ">="
                Else
                    formSender.searchOnTimelineOperator = "<="
                End If
            End If


        End If

        ' Calendar and association criteria do not add to whereClause, so either alone still
        ' counts as a criterion here. This check must run before the template and climate
        ' conditions below, which would otherwise always make whereClause non-empty.
        If whereClause = "" Then
            If chkOnAssociation.CheckState = CheckState.Unchecked And chkOnTimeline.CheckState = CheckState.Unchecked Then
                MsgBox("Vous n'avez entré aucun critère de recherche", vbExclamation)
                Exit Sub
            End If
        End If

        'Search on asociation
        If chkOnAssociation.CheckState = CheckState.Checked AndAlso rbOnAssociationWithBed.Enabled AndAlso rbOnAssociationWithBed.Checked Then
            formSender.searchEngine_associationWithBed = True
        End If

        If chkOnAssociation.CheckState = CheckState.Checked AndAlso rbOnAssociationWithPlant.Enabled AndAlso rbOnAssociationWithPlant.Checked Then
            formSender.searchEngine_associationWithPlant = True
        End If

        ' The neutrals flag is read regardless of whether chkOnAssociation is ticked.
        If chkOnAssociation_neutralIncluded.CheckState = CheckState.Checked Then
            formSender.searchEngine_associationIncludeNeutrals = True
        End If

        ' List search reads list entries through a LEFT JOIN from plants and takes fTimelineID
        ' from the list row. Otherwise plants are joined to their timelines, limited to template
        ' rows for currentClimateID.
        If chkOnList.CheckState = CheckState.Checked Then
            formSender.searchEngine_queryListSearchContent = "SELECT tblListsPlants.fListPlantID, tblListsPlants.fPlantID, tblPlants.fSpaceBetweenRows, tblPlants.fSpaceBetweenPlants, tblPlants.fLabel_fr, tblPlants.fPlantTypeID, tblSuppliers.fLabel AS fSupplierLabel, tblListsPlants.fTimelineID  FROM (tblPlants LEFT JOIN tblListsPlants ON tblPlants.fPlantID = tblListsPlants.fPlantID) INNER JOIN tblSuppliers ON tblPlants.fSupplierID = tblSuppliers.fSupplierID " & whereClause & " ORDER BY tblPlants.fLabel_fr;"
        Else
            searchWhereAddCondition("tblTimelines.fTemplate=True")
            searchWhereAddCondition("tblTimelines.fClimateID=" & currentClimateID)

            formSender.searchEngine_queryListSearchContent = "SELECT tblPlants.fPlantID, tblPlants.fPlantTypeID, tblPlants.fSupplierID, tblPlants.fSpaceBetweenRows, tblPlants.fSpaceBetweenPlants, tblPlants.fLabel_fr, tblSuppliers.fLabel AS fSupplierLabel, tblTimelines.fTimelineID FROM (tblPlants INNER JOIN tblTimelines ON tblPlants.fPlantID = tblTimelines.fPlantID) INNER JOIN tblSuppliers ON tblPlants.fSupplierID = tblSuppliers.fSupplierID " & whereClause & " ORDER BY tblPlants.fLabel_fr;"
        End If
        ' Called last so every searchEngine_ field above is set before the board refreshes.
        formSender.refreshSearchContentListview()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The first condition opens the clause and later ones are ANDed: adding a then b gives " WHERE
    ''' a AND b".
    ''' </summary>
    Private Sub searchWhereAddCondition(pCondition As String)
        If whereClause = "" Then
            whereClause = " WHERE " & pCondition
        Else
            whereClause = whereClause & " AND " & pCondition
        End If
    End Sub

    ''' <summary>
    ''' Flattens all five palette labels; each palette click then raises only its own, so one tool
    ''' looks pressed.
    ''' </summary>
    Private Sub unselectAllEditTimelineButtons()
        lblSelHarvest.BorderStyle = BorderStyle.FixedSingle
        lblSelPlant.BorderStyle = BorderStyle.FixedSingle
        lblSelSowingInside.BorderStyle = BorderStyle.FixedSingle
        lblSelSowingOutside.BorderStyle = BorderStyle.FixedSingle
        lblSelBlank.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub lblTimelineItem_click(sender As Object, e As EventArgs) Handles lblJan1.Click, lblJan2.Click, lblFeb1.Click, lblFeb2.Click, lblMar1.Click, lblMar2.Click, lblApr1.Click, lblApr2.Click, lblMay1.Click, lblMay2.Click, lblJun1.Click, lblJun2.Click, lblJul1.Click, lblJul2.Click, lblAug1.Click, lblAug2.Click, lblSep1.Click, lblSep2.Click, lblOct1.Click, lblOct2.Click, lblNov1.Click, lblNov2.Click, lblDec1.Click, lblDec2.Click
        ' Shared handler for all 24 cells; sender is the clicked label.
        Dim clickedObject As Label = sender

        '1) Reset all
        For Each colTimelineItem In colTimelineItems
            ' Clears every cell holding the current tag, so each non-empty tag sits on at most one
            ' cell. With the blank tool this only touches cells already blank.
            If colTimelineItem.Tag = currentSelection Then
                colTimelineItem.Tag = ""
                colTimelineItem.Text = ""
                colTimelineItem.BackColor = Color.White
            End If
        Next

        '2) set current
        clickedObject.Tag = currentSelection

        Select Case currentSelection
            Case ""
                clickedObject.Text = ""
                clickedObject.BackColor = Color.White
            Case "I"
                clickedObject.Text = "S"
                clickedObject.BackColor = Color.LightSkyBlue
            Case "O"
                clickedObject.Text = "S"
                clickedObject.BackColor = Color.PaleGreen
            Case "P"
                clickedObject.Text = "P"
                clickedObject.BackColor = Color.PaleGreen
            Case "H"
                clickedObject.Text = "R"
                clickedObject.BackColor = Color.PaleGreen
        End Select

        ' Placing anything ticks calendar search and defaults the direction to "from" when neither
        ' radio is chosen.
        chkOnTimeline.CheckState = CheckState.Checked
        If Not rbOnTimelineFrom.Checked And Not rbOnTimelineUntil.Checked Then
            rbOnTimelineFrom.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Each palette click picks the tag that cells clicked afterwards receive.
    ''' </summary>
    Private Sub lblSelSowingInside_Click(sender As Object, e As EventArgs) Handles lblSelSowingInside.Click
        unselectAllEditTimelineButtons()
        lblSelSowingInside.BorderStyle = BorderStyle.Fixed3D
        currentSelection = "I"
    End Sub

    Private Sub lblSelSowingOutside_Click(sender As Object, e As EventArgs) Handles lblSelSowingOutside.Click
        unselectAllEditTimelineButtons()
        lblSelSowingOutside.BorderStyle = BorderStyle.Fixed3D
        currentSelection = "O"
    End Sub

    Private Sub lblSelPlant_Click(sender As Object, e As EventArgs) Handles lblSelPlant.Click
        unselectAllEditTimelineButtons()
        lblSelPlant.BorderStyle = BorderStyle.Fixed3D
        currentSelection = "P"
    End Sub

    Private Sub lblSelHarvest_Click(sender As Object, e As EventArgs) Handles lblSelHarvest.Click
        unselectAllEditTimelineButtons()
        lblSelHarvest.BorderStyle = BorderStyle.Fixed3D
        currentSelection = "H"
    End Sub

    Private Sub lblSelBlank_Click(sender As Object, e As EventArgs) Handles lblSelBlank.Click
        unselectAllEditTimelineButtons()
        lblSelBlank.BorderStyle = BorderStyle.Fixed3D
        currentSelection = ""
    End Sub
End Class
