' Builds and runs the plants-book form: a tree of every species and variety next to a details
' panel for viewing, creating and editing them. The Load handler restores menu states from
' My.Settings, fills the lookup combo boxes, resets the panel with initForm, then builds the tree.
' refreshPlantsTreeView reads one joined query and groups its rows under supplier, class and
' species nodes according to the checked menu items. The sort menus and the see-all button rebuild
' the tree from scratch. The new-plant and new-species buttons reset the panel, mark the record as
' new with ID -1, and use setControlsVisible to show the fields that fit the record type.
Imports System.Data.OleDb

Partial Public Class frmPlantsBook
    Inherits System.Windows.Forms.Form
    ' Display a "plants book" as a tree view containing all Plants and Plants types

    Private Sub frmPlantsBook_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Restore UI settings
        mnuTreeViewSortByPlantsClasses.Checked = My.Settings.frmPlantsBook_mnuTreeViewSortByPlantsClasses_Checked
        ' These menu states must be restored before the first refreshPlantsTreeView call, because
        ' that method reads them to decide the grouping, filters and greying.
        mnuTreeViewSortByPlantsTypes.Checked = My.Settings.frmPlantsBook_mnuTreeViewSortByPlantsTypes_Checked
        mnuTreeViewSortBySupplier.Checked = My.Settings.frmPlantsBook_mnuTreeViewSortBySupplier_Checked
        mnuShowInStockOnly.Checked = My.Settings.frmPlantsBook_mnuShowInStockOnly_Checked
        mnuPlantsUnselectedInGrey.Checked = My.Settings.frmPlantsBook_mnuPlantsUnselectedInGrey_Checked
        ' Show archived
        mnuShowNotArchivedOnly.Checked = My.Settings.frmPlantsBook_mnuShowNotArchivedOnly_Checked


        ' Refresh Plants TreeView
        ' ******************************************************************************************
        refreshPlantsTreeView(-1)

        refreshListListview(-1)

        ' Fill ComboBoxes in .tcDetails
        ' **********************************************************************************************
        fillComboBoxWithDB(cbPlantType, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")
        fillComboBoxWithDB(cbSuppliers, "tblSuppliers", "fSupplierID", "fLabel", -1, "", "")
        fillComboBoxWithDB(cbPlantClass, "tblPlantsClasses", "fPlantClassID", "fLabel_fr", -1, "", "")
        fillComboBoxWithDB(cbRecurrence, "tblRecurrences", "fRecurrenceID", "fLabel_fr", -1, "", "")
        ' Only areas of the current garden are listed.
        fillComboBoxWithDB(cbAddToArea, "tblAreas", "fAreaID", "fLabel", -1, "fGardenID=" & currentGardenID, "")
        fillComboBoxWithDB(cbAddToList, "tblLists", "fListID", "fLabel", -1, "", "")
        fillComboBoxWithDB(cbUnit, "tblUnits", "fUnitID", "fLabel_fr", -1, "", "")

        ' fill + buttons'ComboBoxes
        fillComboBoxWithDB(cbPositiveAssociationAdd.ComboBox, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")
        ' Both association add-lists offer the full list of species, like cbPlantType.
        fillComboBoxWithDB(cbNegativeAssociationAdd.ComboBox, "tblPlantsTypes", "fPlantTypeID", "fLabel_fr", -1, "", "")

        ' Refresh cbAddToBed ComboBoxes
        ' *************************************************************************************
        refreshCbAddToBedComboBox()

        ' Init form
        initForm()

        ' Set .lvPositiveAssociation and .lvNegativeAssociation .sortOrder properties to Ascending
        loadImageLists()

        ' When the database holds no variety at all, the new-plant button blinks to draw the user
        ' to it.
        If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblPlants;", "fTotal", Nothing)) = 0 Then
            blinkToolStripButton(butNewPlant)
        End If
    End Sub

    ''' <summary>
    ''' Shares ilPlantsTypes across both association lists and both tree views. The tree code picks
    ''' images from it by key: "book", "shop" and "folder" for grouping nodes, and the species ID
    ''' for species and variety nodes.
    ''' </summary>
    Private Sub loadImageLists()

        lvPositiveAssociation.SmallImageList = ilPlantsTypes
        lvPositiveAssociation.LargeImageList = ilPlantsTypes
        lvNegativeAssociation.SmallImageList = ilPlantsTypes
        lvNegativeAssociation.LargeImageList = ilPlantsTypes

        lvPositiveAssociation.Sorting = SortOrder.Ascending
        lvNegativeAssociation.Sorting = SortOrder.Ascending

        tvPlants.ImageList = ilPlantsTypes
        tvPlants.StateImageList = ilPlantsTypes

        tvLists.ImageList = ilPlantsTypes
        tvLists.StateImageList = ilPlantsTypes

    End Sub

    ''' <summary>
    ''' Puts the panel in its "nothing selected" state: ID "0", first tab, details disabled, lists
    ''' cleared. Load fills cbPlantType before calling this, because setting SelectedIndex to 0 on
    ''' an empty combo box throws.
    ''' </summary>
    Private Sub initForm()

        txtID.Text = "0"
        txtLabel.Text = ""
        lblNote.Text = ""
        txtSpaceBetweenPlants.Text = ""
        txtSpaceBetweenRows.Text = ""
        cbPlantType.SelectedIndex = 0

        tcDetails.SelectTab(0)

        tcDetails.Enabled = False

        lvTimeline.Items.Clear()

        pbInstock.Visible = False
        pbSoldOut.Visible = False
        pbSowed.Visible = False

        lvPositiveAssociation.Items.Clear()
        lvNegativeAssociation.Items.Clear()

        pbPlantType.Image = My.Resources.vegetables

        lblNote.Text = "(aucune espèce ou variété sélectionnée)"

        activateUnitConversionControls()

        tslWarningSave_info.Visible = False

    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from one query whose rows are ordered so that each group's rows are
    ''' adjacent. Each pass compares the row's supplier, class and species IDs with the previous
    ''' row's and opens a new node only when one changes. parentNode always points at the deepest
    ''' group node opened so far, and each variety is attached to it. The query starts from
    ''' tblPlantsTypes with LEFT JOINs, so a species without varieties still yields one row with a
    ''' null fPlantID. That row gets a species node but no variety node.
    ''' </summary>
    Private Sub refreshPlantsTreeView(Optional pEnsureVisiblePlantID As Integer = -1)

        Dim doHighlightBackcolor As Boolean = False
        Dim doExpand As Boolean = False
        tvPlants.Nodes.Clear()

        Dim filterStr As String = ""
        ' ------------------  txtSearch begin -------------------
        If txtSearch.Text = "" Then
        Else
            ' The two ? marks are positional OLE DB parameters. They are bound in the order they
            ' are added, not by name, so the two AddWithValue calls below must stay in this order.
            filterStr = "WHERE (tblPlants.fLabel_fr LIKE ? OR tblPlantsTypes.fLabel_fr LIKE ?) "
            doExpand = True ' So that both nodes and subnodes match the criteria are expanded to be seens
        End If
        ' ------------------  txtSearch end -------------------

        ' Filter in Stock Only
        If mnuShowInStockOnly.Checked Then
            If filterStr = "" Then
                ' These conditions test tblPlants columns. A species without varieties has nulls
                ' there, fails the test, and disappears while this filter is on.
                filterStr = "WHERE tblPlants.fInStock=True"
            Else
                filterStr = filterStr & " AND tblPlants.fInStock=True"
            End If
        End If

        ' Filter archived
        If mnuShowNotArchivedOnly.Checked Then
            If filterStr = "" Then
                filterStr = "WHERE tblPlants.fArchived=False"
            Else
                filterStr = filterStr & " AND tblPlants.fArchived=False"
            End If
        End If

        Using myConnection As New OleDbConnection(localDBConnectionString)

            ' Plant OrderBy
            Const defaultFieldName As String = "tblPlants.fLabel_fr"
            ' Each checked option is prepended, so the supplier sorts first, then the class, then
            ' the species, with the variety label always last. With all three checked this gives
            ' "tblSuppliers.fLabel, tblPlantsClasses.fLabel_fr, tblPlantsTypes.fLabel_fr,
            ' tblPlants.fLabel_fr".
            Dim orderByStr = defaultFieldName
            If mnuTreeViewSortByPlantsTypes.Checked Then orderByStr = "tblPlantsTypes.fLabel_fr, " + orderByStr
            If mnuTreeViewSortByPlantsClasses.Checked Then orderByStr = "tblPlantsClasses.fLabel_fr, " + orderByStr
            If mnuTreeViewSortBySupplier.Checked Then orderByStr = "tblSuppliers.fLabel, " + orderByStr


            Dim sqlStr As String = "SELECT tblPlants.fPlantID, tblPlants.fArchived, tblPlants.fLabel_fr AS fPlantLabel, tblPlantsTypes.fPlantTypeID, tblPlantsTypes.fLabel_fr AS fPlantTypeLabel, tblPlantsClasses.fPlantClassID, tblPlantsClasses.fLabel_fr AS fPlantClassLabel, tblSuppliers.fSupplierID, tblSuppliers.fLabel AS fSupplierLabel FROM ((tblPlantsTypes LEFT JOIN tblPlants ON tblPlants.fPlantTypeID = tblPlantsTypes.fPlantTypeID) LEFT JOIN tblPlantsClasses ON tblPlantsTypes.fPlantClassID = tblPlantsClasses.fPlantClassID) LEFT JOIN tblSuppliers ON tblPlants.fSupplierID = tblSuppliers.fSupplierID " & filterStr & " ORDER BY " & orderByStr & ";"

            Dim myCommand As New OleDbCommand(sqlStr, myConnection)
            If txtSearch.Text <> "" Then
                ' The search text is wrapped in % so that "tom" matches any label containing it.
                ' The same pattern is bound twice, once for the variety label and once for the
                ' species label.
                myCommand.Parameters.AddWithValue("@plantLabel", "%" & txtSearch.Text & "%")
                myCommand.Parameters.AddWithValue("@plantTypeLabel", "%" & txtSearch.Text & "%")
            End If
            myConnection.Open()
            Dim myReader As OleDbDataReader = myCommand.ExecuteReader()

            ' A value of -1 never equals a row's ID here, so the first row always opens new group
            ' nodes.
            Dim supplierID As Integer = -1
            Dim plantClassID As Integer = -1
            Dim plantTypeID As Integer = -1

            Dim parentNode As TreeNode

            Dim rootNode As TreeNode = New TreeNode()
            Dim supplierNode As TreeNode = New TreeNode()
            Dim plantClassNode As TreeNode = New TreeNode()
            Dim plantTypeNode As TreeNode = New TreeNode()

            ' Root node
            ' **************************************************
            rootNode.Text = "Toutes les variétés"
            ' Each node's tag is a kind letter followed by an ID. Root is "R", suppliers "S",
            ' classes "C", species "T" and varieties "P", so variety 12 is tagged "P12".
            rootNode.Tag = "R"
            rootNode.ImageKey = "book"
            rootNode.SelectedImageKey = "book"
            tvPlants.Nodes.Add(rootNode)

            parentNode = rootNode
            ' Defaults to the root, so the final EnsureVisible always has a node even when no
            ' variety matches pEnsureVisiblePlantID.
            Dim ensureVisibleNode As TreeNode = rootNode

            Do While myReader.Read()

                ' Supplier node
                ' **************************************************
                If mnuTreeViewSortBySupplier.Checked Then
                    ' A new supplier node is created only when the supplier ID changes from the
                    ' previous row. This relies on the ORDER BY keeping each supplier's rows
                    ' together.
                    ' A species with no variety has no supplier: it is listed under supplier 0.
                    Dim rowSupplierID As Integer = If(IsDBNull(myReader.GetValue("fSupplierID")), 0, myReader.GetValue("fSupplierID"))
                    ' The first row, or a row from a different supplier, opens a supplier node. It
                    ' is always placed directly under the root.
                    If rowSupplierID <> supplierID Then
                        supplierNode = New TreeNode()
                        supplierNode.Text = myReader.GetValue("fSupplierLabel").ToString
                        supplierNode.Tag = "S" & rowSupplierID
                        supplierNode.ImageKey = "shop"
                        supplierNode.SelectedImageKey = "shop"
                        rootNode.Nodes.Add(supplierNode)
                        parentNode = supplierNode
                        supplierID = rowSupplierID
                        ' Classes and species start again under each supplier.
                        plantClassID = -1
                        plantTypeID = -1
                    End If
                End If

                ' PlantClass node
                ' **************************************************
                If mnuTreeViewSortByPlantsClasses.Checked Then
                    ' A new class node hangs under the current supplier when suppliers are
                    ' grouped, and under the root otherwise.
                    If myReader.GetValue("fPlantClassID") <> plantClassID Then
                        plantClassNode = New TreeNode()
                        plantClassNode.Text = myReader.GetValue("fPlantClassLabel")
                        plantClassNode.Tag = "C" & myReader.GetValue("fPlantClassID")
                        plantClassNode.ImageKey = "folder"
                        plantClassNode.SelectedImageKey = "folder"
                        If mnuTreeViewSortBySupplier.Checked Then
                            supplierNode.Nodes.Add(plantClassNode)
                        Else
                            rootNode.Nodes.Add(plantClassNode)
                        End If
                        parentNode = plantClassNode
                        plantClassID = myReader.GetValue("fPlantClassID")
                    End If
                End If

                ' PlantType node
                ' **************************************************
                If mnuTreeViewSortByPlantsTypes.Checked Then
                    ' A new species node becomes the parent of the varieties that follow. With
                    ' species grouping off, varieties attach to the last class or supplier node,
                    ' or to the root.
                    If myReader.GetValue("fPlantTypeID") <> plantTypeID Then
                        plantTypeNode = New TreeNode()
                        With plantTypeNode

                            doHighlightBackcolor = False

                            If mnuPlantsUnselectedInGrey.Checked Then
                                ' Counts the current season's bed plans whose planned group
                                ' includes this species.
                                Dim queryStr As String = "SELECT Count(*) AS fTotal FROM (tblGroups INNER JOIN tblGroupsPlantsTypes ON tblGroups.fGroupID = tblGroupsPlantsTypes.fGroupID) INNER JOIN tblSeasonsBeds ON tblGroups.fGroupID = tblSeasonsBeds.fPlannedGroupID WHERE tblSeasonsBeds.fSeasonID=" & currentSeasonID & " AND tblGroupsPlantsTypes.fPlantTypeID=" & myReader.GetValue("fPlantTypeID") & ";"
                                Dim isInPlanning As Boolean = CInt(getValueFromQuery(queryStr, "fTotal", Nothing)) > 0

                                ' Counts beds sown with this species in the current season. The
                                ' species is greyed only when both counts are zero.
                                queryStr = "SELECT COUNT(*) AS fTotal FROM tblBedsPlantsTypes WHERE fPlantTypeID=" & myReader.GetValue("fPlantTypeID") & " And fSeasonID = " & currentSeasonID & ";"
                                Dim hasBeenSowedThisYear As Boolean = CInt(getValueFromQuery(queryStr, "fTotal", Nothing)) > 0
                                If Not isInPlanning Then
                                    If Not hasBeenSowedThisYear Then
                                        ' If planting not included in season's available planting crops
                                        ' ... and has NOT been seeded in current season...
                                        .ForeColor = Color.Gray
                                    End If
                                End If
                            End If

                            ' This check runs after the greying, so a highlighted species ends up
                            ' blue even if it was just set to gray. doHighlightBackcolor later
                            ' expands its enclosing class or supplier node.
                            If Not listPlantsTypeToHighlight Is Nothing Then
                                ' This is to identify with a light backcolor and blue foreground color Plant Types that are children of the active Group's Plant Type(s)
                                For Each entry As Integer In listPlantsTypeToHighlight
                                    If entry = myReader.GetValue("fPlantTypeID") Then
                                        .BackColor = Color.WhiteSmoke
                                        .ForeColor = Color.Blue
                                        doHighlightBackcolor = True
                                        Exit For
                                    End If
                                Next
                            End If

                            .Text = myReader.GetValue("fPlantTypeLabel")
                            .Tag = "T" & myReader.GetValue("fPlantTypeID")
                            ' The species ID is used as the image key into ilPlantsTypes. Variety
                            ' nodes use the same key below, so they show their species' image.
                            .ImageKey = myReader.GetValue("fPlantTypeID")
                            .SelectedImageKey = myReader.GetValue("fPlantTypeID")
                        End With

                        ' The species node goes under the innermost active grouping: class if
                        ' checked, else supplier if checked, else the root.
                        If mnuTreeViewSortBySupplier.Checked Then
                            If mnuTreeViewSortByPlantsClasses.Checked Then
                                plantClassNode.Nodes.Add(plantTypeNode)

                                ' Expand PlantClass node if visual marker set or .txtSearch contains text
                                If doHighlightBackcolor Or doExpand Then plantClassNode.Expand()
                            Else
                                supplierNode.Nodes.Add(plantTypeNode)

                                ' Expand Supplier node if visual marker set or .txtSearch contains text
                                If doHighlightBackcolor Or doExpand Then supplierNode.Expand()
                            End If
                        Else
                            If mnuTreeViewSortByPlantsClasses.Checked Then
                                plantClassNode.Nodes.Add(plantTypeNode)
                                ' Expand PlantClass node if visual marker set or .txtSearch contains text
                                If doHighlightBackcolor Or doExpand Then plantClassNode.Expand()
                            Else
                                ' With no grouping and no search expansion, nothing is expanded
                                ' here. Only the root is expanded at the end.
                                rootNode.Nodes.Add(plantTypeNode)
                            End If
                        End If
                        ' From now on, varieties attach to this species node until the species ID
                        ' changes.
                        parentNode = plantTypeNode
                        plantTypeID = myReader.GetValue("fPlantTypeID")
                    End If
                End If

                ' Plant node
                ' ********************************************************************************************************

                If Not IsDBNull(myReader.GetValue("fPlantID")) Then

                    ' Create TreeNode instance to store Plant found
                    Dim lowerLevelNode As New TreeNode()

                    ' Set Plant node properties
                    With lowerLevelNode
                        ' Archived varieties are only labelled here. They are hidden entirely only
                        ' when the not-archived-only filter is on.
                        If myReader.GetValue("fArchived") = True Then
                            .Text = myReader.GetValue("fPlantLabel") & " (archivé)"
                        Else
                            .Text = myReader.GetValue("fPlantLabel")
                        End If

                        ' The tag uses the variety ID. The image keys use its species ID.
                        .Tag = "P" & myReader.GetValue("fPlantID")
                        .ImageKey = myReader.GetValue("fPlantTypeID")
                        .SelectedImageKey = myReader.GetValue("fPlantTypeID")
                    End With
                    ' The Load handler and the handlers in this file pass -1, which leaves the
                    ' root as the node scrolled into view.
                    If pEnsureVisiblePlantID = myReader.GetValue("fPlantID") Then
                        ensureVisibleNode = lowerLevelNode
                    End If

                    ' Add Plant node to its parent node
                    parentNode.Nodes.Add(lowerLevelNode)

                    ' A variety is gray when it has no cultivation in the current season. A
                    ' cultivated variety instead turns its parent black, undoing a gray set on the
                    ' species. The parent can also be a class or supplier node when species
                    ' grouping is off. A blue parent is left as is so that the highlight is kept.
                    If mnuPlantsUnselectedInGrey.Checked Then
                        ' If plant has not been sowed this year...
                        Dim queryStr As String = "SELECT COUNT(*) AS fTotal FROM tblCultivations WHERE fPlantID=" & myReader.GetValue("fPlantID") & " AND fSeasonID=" & currentSeasonID & ";"
                        Dim notSowedThisYear As Boolean = CInt(getValueFromQuery(queryStr, "fTotal", Nothing)) = 0

                        If notSowedThisYear Then
                            ' Change Plant node's forecolor to Gray
                            lowerLevelNode.ForeColor = Color.Gray
                        Else
                            ' Change Plant node's parent forecolor to Black because it may be grey
                            If lowerLevelNode.Parent.ForeColor <> Color.Blue Then lowerLevelNode.Parent.ForeColor = Color.Black
                        End If
                    End If

                    ' Expand parent node if .txtSearch contains text
                    If doExpand Then parentNode.Expand()
                End If
            Loop

            ' Close reader
            myReader.Close()

            ' Expand Root node
            rootNode.Expand()

            ' The root is expanded first, so its direct children are visible even when no variety
            ' matched.
            ensureVisibleNode.EnsureVisible()
        End Using

    End Sub

    ''' <summary>
    ''' The search box must be cleared before the rebuild, because refreshPlantsTreeView reads it to
    ''' build the filter.
    ''' </summary>
    Private Sub butSeeAll_Click(sender As Object, e As EventArgs) Handles butSeeAll.Click
        txtSearch.Text = ""
        refreshPlantsTreeView(-1)
    End Sub

    ''' <summary>
    ''' The rebuild reads the Checked state of all three sort items, so each handler only needs to
    ''' trigger it.
    ''' </summary>
    Private Sub mnuTreeViewSortBySupplier_Click(sender As Object, e As EventArgs) Handles mnuTreeViewSortBySupplier.Click
        refreshPlantsTreeView(-1)
    End Sub

    Private Sub mnuTreeViewSortByPlantsClasses_Click(sender As Object, e As EventArgs) Handles mnuTreeViewSortByPlantsClasses.Click
        refreshPlantsTreeView(-1)
    End Sub

    Private Sub mnuTreeViewSortByPlantsTypes_Click(sender As Object, e As EventArgs) Handles mnuTreeViewSortByPlantsTypes.Click
        refreshPlantsTreeView(-1)
    End Sub

    ''' <summary>
    ''' Opens an empty variety form. A variety needs a supplier, so the form refuses to open while
    ''' tblSuppliers is empty.
    ''' </summary>
    Private Sub butNewPlant_Click(sender As Object, e As EventArgs) Handles butNewPlant.Click
        'Label warning if no suppliers
        If getRowsCount("tblSuppliers", "") <= 0 Then
            MsgBox("Aucun fournisseur créé. Créez d'abord un fournisseur.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim suggestedPlantType As Integer = 0

        ' Before the reset, any record on display is used to pre-select a species. If a species is
        ' shown, its own ID is used. If a variety is shown, that variety's fPlantTypeID is used.
        ' For example, while viewing variety 12 of species 4, the new variety starts as species 4
        ' with species 4's spacings.
        If txtID.Text > 0 Then
            If txtRecordType.Text = "PlantType" Then
                suggestedPlantType = CInt(txtID.Text)
            Else
                suggestedPlantType = getFieldValue("tblPlants", "fPlantID", CInt(txtID.Text), "fPlantTypeID")
            End If
        End If

        ' initForm sets txtID back to "0", so the suggestion has to be computed before this call.
        initForm()

        ' An ID of -1 marks an unsaved new record. initForm's "0" means nothing is selected.
        txtID.Text = "-1"
        txtRecordType.Text = "Plant"

        ' setControlsVisible disables cbPlantType for varieties, so it is re-enabled afterwards to
        ' let a new variety choose its species.
        setControlsVisible()

        cbPlantType.Enabled = True


        tcDetails.SelectTab(1)

        ' A suggestion of 0 means no record was displayed, so the species combo keeps the first
        ' entry set by initForm.
        If suggestedPlantType > 0 Then
            cbPlantType.SelectedValue = suggestedPlantType
            txtSpaceBetweenPlants.Text = getFieldValue("tblPlantsTypes", "fPlantTypeID", suggestedPlantType, "fSpaceBetweenPlants")
            txtSpaceBetweenRows.Text = getFieldValue("tblPlantsTypes", "fPlantTypeID", suggestedPlantType, "fSpaceBetweenRows")
        End If

        txtLabel.Focus()

        ' Stop button .butNewPlant from being blinked
        butNewPlant.Tag = "BLINK_STOP"

    End Sub

    ''' <summary>
    ''' Opens an empty species form. It shows a placeholder image in place of the vegetables
    ''' default, and unlocks the class and recurrence choices after setControlsVisible has shown
    ''' them.
    ''' </summary>
    Private Sub butNewPlantType_Click(sender As Object, e As EventArgs) Handles butNewPlantType.Click

        initForm()

        pbPlantType.Image = My.Resources.unfound.ToBitmap

        txtID.Text = "-1"
        txtRecordType.Text = "PlantType"

        setControlsVisible()
        cbPlantClass.Enabled = True
        cbRecurrence.Enabled = True
        tcDetails.SelectTab(1)

        txtLabel.Focus()

    End Sub

    ''' <summary>
    ''' Copies a species' default row and plant spacing into the text boxes. It does nothing when
    ''' the combo has no value or a non-numeric one, and it keeps a text box unchanged when the
    ''' stored spacing is not numeric.
    ''' </summary>
    Private Sub setDefaultDistances()
        ' Set default Distance values if a new Plant Type is selected
        If Not cbPlantType.SelectedValue Is Nothing Then
            If IsNumeric(cbPlantType.SelectedValue.ToString) Then

                Dim spaceBetweenRows = getFieldValue("tblPlantsTypes", "fPlantTypeID", CInt(cbPlantType.SelectedValue), "fSpaceBetweenRows")
                Dim spaceBetweenPlants = getFieldValue("tblPlantsTypes", "fPlantTypeID", CInt(cbPlantType.SelectedValue), "fSpaceBetweenPlants")

                If IsNumeric(spaceBetweenRows) Then txtSpaceBetweenRows.Text = spaceBetweenRows
                If IsNumeric(spaceBetweenPlants) Then txtSpaceBetweenPlants.Text = spaceBetweenPlants

            End If
        End If
    End Sub

    ''' <summary>
    ''' Any record type other than "Plant" gets the species layout. Varieties get supplier, stock,
    ''' unit and archive controls, while species get class and recurrence. The conversion-to-weight
    ''' controls are hidden only for species. For varieties their visibility is left to
    ''' activateUnitConversionControls, which initForm calls.
    ''' </summary>
    Private Sub setControlsVisible()
        tcDetails.Enabled = True

        If txtRecordType.Text = "Plant" Then
            lblLabelCaption.Text = "Nom de la variété :"
            cbPlantType.Visible = True
            lblPlantType.Visible = True
            cbPlantType.Enabled = False
            cbSuppliers.Visible = True
            lblSupplier.Visible = True
            chkInStock.Visible = True
            cbPlantClass.Visible = False
            lblPlantClass.Visible = False
            cbRecurrence.Visible = False
            lblRecurrence.Visible = False
            lblUnit.Visible = True
            cbUnit.Visible = True
            butImportTimelineFromPlantType.Visible = True
            sepArchived.Visible = True
            butArchived.Visible = True

        Else
            lblLabelCaption.Text = "Nom de l'espèce :"
            cbPlantType.Visible = False
            lblPlantType.Visible = False
            cbSuppliers.Visible = False
            lblSupplier.Visible = False
            chkInStock.Visible = False
            cbPlantClass.Visible = True
            lblPlantClass.Visible = True
            cbRecurrence.Visible = True
            lblRecurrence.Visible = True
            lblUnit.Visible = False
            cbUnit.Visible = False
            lblConversionToWeight_1.Visible = False
            lblConversionToWeight_2.Visible = False
            txtConversionToWeight.Visible = False
            butImportTimelineFromPlantType.Visible = False
            sepArchived.Visible = False
            butArchived.Visible = False

        End If
    End Sub


End Class
