' Fills two list views from the local OLE DB database: lvListContent with the plants of the list
' picked in cbLists, and lvSearchContent with the rows of a prepared search query that pass the
' active search filters. Each row becomes a ListViewItem: the plant label, then spacing, supplier,
' 24 timeline periods with their own back colors, then the row's ID values. The search refresh
' reads its SQL text and filter settings from form-level searchEngine_* fields. It checks each
' filter with an extra COUNT query through getValueFromQuery before the row is added.
Imports System.Data.OleDb

Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing first stops repeated calls from appending duplicates. Column layout per item: 0
    ''' label, 1 spacing, 2 supplier, 3-26 periods, 27 fListPlantID, 28 list ID, 29 fPlantID, 30
    ''' fTimelineID, 31 fPlantTypeID.
    ''' </summary>
    Public Sub refreshListContentListview()
        lvListContent.Items.Clear()

        Using con As OleDbConnection = New OleDbConnection(localDBConnectionString)
            con.Open()

            ' Exit Sub leaves the whole method, so an invalid selection leaves the list empty and
            ' also skips the association coloring at the end. The Using block still closes the
            ' connection.
            If IsSelectedValueValid(cbLists.ComboBox.SelectedValue) = False Then Exit Sub

            Dim sqlQuery As String = "SELECT tblListsPlants.fListPlantID, tblListsPlants.fPlantID, tblPlants.fSpaceBetweenRows, tblPlants.fSpaceBetweenPlants, tblPlants.fLabel_fr, tblPlants.fPlantTypeID, tblSuppliers.fLabel AS fSupplierLabel, tblListsPlants.fTimelineID  FROM (tblListsPlants INNER JOIN tblPlants On tblListsPlants.fPlantID = tblPlants.fPlantID) INNER JOIN tblSuppliers On tblPlants.fSupplierID = tblSuppliers.fSupplierID  WHERE tblListsPlants.fListID=? ORDER BY tblPlants.fLabel_fr;"
            Dim cmd As New OleDbCommand(sqlQuery, con)
            ' OLE DB binds "?" placeholders by position, so the parameter name is ignored and only
            ' the order of Add calls matters.
            cmd.Parameters.AddWithValue("@fListID", cbLists.ComboBox.SelectedValue)
            Dim Reader As OleDbDataReader = cmd.ExecuteReader()
            Do While Reader.Read()
                Dim lvItem As New ListViewItem
                With lvItem
                    ' Without this, per-sub-item BackColor set in the period loop would be ignored
                    ' and the row style used instead.
                    .UseItemStyleForSubItems = False
                    .ForeColor = Color.Black
                    ' The image key is the plant's fPlantTypeID, fetched with a separate lookup on
                    ' tblPlants by plant ID.
                    .ImageKey = getFieldValue("tblPlants", "fPlantID", CInt(Reader.GetValue("fPlantID")), "fPlantTypeID")
                    .Text = Reader.GetValue("fLabel_fr")

                    Dim pValue As String = ""
                    ' A DBNull spacing gives "" from ToString, leaving the cell blank; otherwise
                    ' values 30 and 50 give "30 x 50".
                    If Reader.GetValue("fSpaceBetweenPlants").ToString <> "" Then
                        pValue = Reader.GetValue("fSpaceBetweenPlants") & " x " & Reader.GetValue("fSpaceBetweenRows")
                    End If
                    .SubItems.Add(pValue)

                    .SubItems.Add(Reader.GetValue("fSupplierLabel"))

                    Dim oTimeline As New Timeline(CInt(Reader.GetValue("fTimelineID")))
                    oTimeline.Populate()
                    ' Period index i-1 (0-23) lands in sub-item 2+i (3-26), because the label,
                    ' spacing and supplier occupy 0-2.
                    For i = 1 To 24
                        .SubItems.Add(oTimeline.Periods(i - 1).Content)
                        .SubItems.Item(2 + i).BackColor = oTimeline.Periods(i - 1).Backcolor
                    Next

                    ' These trailing IDs sit at fixed indexes 27-31, so adding or removing a
                    ' column above shifts them.
                    .SubItems.Add(Reader.GetValue("fListPlantID"))
                    .SubItems.Add(cbLists.ComboBox.SelectedValue)
                    .SubItems.Add(Reader.GetValue("fPlantID"))
                    .SubItems.Add(Reader.GetValue("fTimelineID"))
                    .SubItems.Add(Reader.GetValue("fPlantTypeID"))
                End With
                lvListContent.Items.Add(lvItem)
            Loop
            Reader.Close()
        End Using

        ' Cas1: Association After with
        Select Case cbShowAssociation.SelectedIndex
            ' Runs after the Using block, so the connection is already closed while colors are
            ' applied to the filled list.
            Case 3
                applyAssociationColors_plantTypeIDGiven_listsContentListView()
        End Select
    End Sub

    Public Sub refreshSearchContentListview()
        ' With no query text the method returns before clearing, so the previous results stay on
        ' screen.
        If searchEngine_queryListSearchContent = "" Then Exit Sub

        lvSearchContent.Items.Clear()

        Using con As OleDbConnection = New OleDbConnection(localDBConnectionString)
            con.Open()

            Dim sqlQuery As String = searchEngine_queryListSearchContent
            Dim Reader As OleDbDataReader = New OleDbCommand(sqlQuery, con).ExecuteReader()
            ' total rises before any filter runs, so it counts every row the query returns,
            ' including rows later skipped with Continue Do.
            Dim total As Integer = 0
            Do While Reader.Read()
                total += 1

                ' Check association
                If searchEngine_associationWithPlant = True And lvCultivations.SelectedItems.Count > 0 Then
                    ' Each selected cultivation's sub-item 34 is used as the other plant type in
                    ' the association lookup. Pairs match in either order, so types 5 and 8 match
                    ' rows (5,8) or (8,5). Without neutrals, at least one fValue=1 row is
                    ' required. With neutrals, any fValue=0 row rejects. A row must pass against
                    ' every checked cultivation. Continue Do abandons the For Each and moves to
                    ' the next reader row.
                    For Each selectedCultivation As ListViewItem In lvCultivations.SelectedItems
                        ' Do not take "dead end" into account
                        If selectedCultivation.SubItems(31).Text <> "0" Then
                            If searchEngine_associationIncludeNeutrals = False Then
                                If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblAssociations WHERE ((fPlantTypeID_1=" & Reader.GetValue("fPlantTypeID") & " AND fPlantTypeID_2=" & selectedCultivation.SubItems(34).Text & ") OR (fPlantTypeID_1=" & selectedCultivation.SubItems(34).Text & " AND fPlantTypeID_2=" & Reader.GetValue("fPlantTypeID") & ")) AND fValue=1;", "fTotal", Nothing)) = 0 Then Continue Do
                            Else
                                If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblAssociations WHERE ((fPlantTypeID_1=" & Reader.GetValue("fPlantTypeID") & " AND fPlantTypeID_2=" & selectedCultivation.SubItems(34).Text & ") OR (fPlantTypeID_1=" & selectedCultivation.SubItems(34).Text & " AND fPlantTypeID_2=" & Reader.GetValue("fPlantTypeID") & ")) AND fValue=0;", "fTotal", Nothing)) > 0 Then Continue Do
                            End If
                        End If
                    Next
                End If

                ' The same pairwise rule is applied to every cultivation in every cell of
                ' selectedBed. When no bed is selected, this filter passes every row.
                If searchEngine_associationWithBed = True Then
                    If selectedBed IsNot Nothing Then
                        ' Check association
                        For Each cell As BedCell In selectedBed.Cells
                            For Each cellCultivation As Cultivation In cell.Cultivations
                                If searchEngine_associationIncludeNeutrals = False Then
                                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblAssociations WHERE ((fPlantTypeID_1=" & Reader.GetValue("fPlantTypeID") & " AND fPlantTypeID_2=" & cellCultivation.PlantTypeID & ") OR (fPlantTypeID_1=" & cellCultivation.PlantTypeID & " AND fPlantTypeID_2=" & Reader.GetValue("fPlantTypeID") & ")) AND fValue=1;", "fTotal", Nothing)) = 0 Then Continue Do
                                Else
                                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblAssociations WHERE ((fPlantTypeID_1=" & Reader.GetValue("fPlantTypeID") & " AND fPlantTypeID_2=" & cellCultivation.PlantTypeID & ") OR (fPlantTypeID_1=" & cellCultivation.PlantTypeID & " AND fPlantTypeID_2=" & Reader.GetValue("fPlantTypeID") & ")) AND fValue=0;", "fTotal", Nothing)) > 0 Then Continue Do
                                End If
                            Next
                        Next
                    End If
                End If

                ' Special: fHarvest
                If searchEngine_H_FNb > 0 Then
                    ' Each fortnight filter is off when its number is 0. When it is on,
                    ' searchOnTimelineOperator is pasted between fFortnightNumber and the number;
                    ' for example "=" with 6 gives "fFortnightNumber=6". The row is kept only if
                    ' at least one period of its timeline matches with the flag set. Active
                    ' filters combine with AND.
                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTimelinesPeriods WHERE fTimelineID=" & Reader.GetValue("fTimelineID") & " AND fFortnightNumber" & searchOnTimelineOperator & searchEngine_H_FNb & " AND fHarvest=True;", "fTotal", Nothing)) = 0 Then Continue Do
                End If

                ' Special: fSowingInside
                If searchEngine_I_FNb > 0 Then
                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTimelinesPeriods WHERE fTimelineID=" & Reader.GetValue("fTimelineID") & " AND fFortnightNumber" & searchOnTimelineOperator & searchEngine_I_FNb & " AND fSowingInside=True;", "fTotal", Nothing)) = 0 Then Continue Do
                    getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTimelinesPeriods WHERE fTimelineID=" & Reader.GetValue("fTimelineID") & " AND fFortnightNumber" & searchOnTimelineOperator & searchEngine_I_FNb & " AND fSowingInside=True;", "fTotal", Nothing)
                End If

                ' Special: fSowingOutside
                If searchEngine_O_FNb > 0 Then
                    ' Same check as the harvest filter, for the fSowingOutside flag.
                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTimelinesPeriods WHERE fTimelineID=" & Reader.GetValue("fTimelineID") & " AND fFortnightNumber" & searchOnTimelineOperator & searchEngine_O_FNb & " AND fSowingOutside=True;", "fTotal", Nothing)) = 0 Then Continue Do
                End If

                ' Special: fPlanting
                If searchEngine_P_FNb > 0 Then
                    ' Same check, for the fPlanting flag.
                    If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblTimelinesPeriods WHERE fTimelineID=" & Reader.GetValue("fTimelineID") & " AND fFortnightNumber" & searchOnTimelineOperator & searchEngine_P_FNb & " AND fPlanting=True;", "fTotal", Nothing)) = 0 Then Continue Do
                End If

                ' The layout matches the list-content items up to column 26. Only fPlantID,
                ' fTimelineID and fPlantTypeID follow, at 27-29, because search rows belong to no
                ' list.
                Dim lvItem As New ListViewItem
                With lvItem
                    .UseItemStyleForSubItems = False
                    .ForeColor = Color.Black
                    .ImageKey = getFieldValue("tblPlants", "fPlantID", CInt(Reader.GetValue("fPlantID")), "fPlantTypeID")
                    .Text = Reader.GetValue("fLabel_fr")

                    Dim pValue As String = ""
                    If Reader.GetValue("fSpaceBetweenPlants").ToString <> "" Then
                        pValue = Reader.GetValue("fSpaceBetweenPlants") & " x " & Reader.GetValue("fSpaceBetweenRows")
                    End If
                    .SubItems.Add(pValue)

                    .SubItems.Add(Reader.GetValue("fSupplierLabel"))

                    Dim oTimeline As New Timeline(CInt(Reader.GetValue("fTimelineID")))
                    oTimeline.Populate()
                    For i = 1 To 24
                        .SubItems.Add(oTimeline.Periods(i - 1).Content)
                        .SubItems.Item(2 + i).BackColor = oTimeline.Periods(i - 1).Backcolor
                    Next

                    .SubItems.Add(Reader.GetValue("fPlantID"))
                    .SubItems.Add(Reader.GetValue("fTimelineID"))
                    .SubItems.Add(Reader.GetValue("fPlantTypeID"))
                End With
                lvSearchContent.Items.Add(lvItem)
            Loop
            Reader.Close()

            ' The text shows the raw row count from total, not lvSearchContent.Items.Count.
            lblSearchResultCount.Text = total & " résultat(s) trouvé(s)"
        End Using
    End Sub
End Class
