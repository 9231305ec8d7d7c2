' Lists the plants to buy for a season, filtered by supplier and stock state, and lets the user
' tick the ones now in stock and save that back to tblPlants. refreshListview builds a WHERE
' clause from the three combo boxes, queries reqRptShoppingList and rebuilds lvSummary; the combo
' handlers and the save button all end in it. The refreshInProgress flag silences
' lvSummary_ItemChecked while ticks are set by code, and listEdited records unsaved ticks so that
' a refresh can offer to save first. The last query text is kept so that printing reuses the same
' selection.
Imports System.Data.OleDb

Public Class frmShop
	Public formSender As frmBoard

	''' <summary>
	''' While True, lvSummary_ItemChecked neither marks the list as edited nor shows its warning.
	''' </summary>
	Dim refreshInProgress As Boolean = False
    Dim listEdited As Boolean = False
    ''' <summary>
    ''' False means the next check-all click ticks the rows; True means it unticks them.
    ''' </summary>
    Dim checkAllLastAction As Boolean = False
    ''' <summary>
    ''' Stays empty until a refresh runs with a valid season, and until then printing does nothing.
    ''' </summary>
    Dim queryString As String = ""
    Private Sub frmShop_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Adujstement des catégories dans le listview
		lvSummary.SmallImageList = ilPlantsTypes
		lvSummary.LargeImageList = ilPlantsTypes

		fillComboBoxWithDB(Me.cbSeason.ComboBox, "tblSeasons", "fSeasonID", "fLabel", currentSeasonID, "", "")
		fillComboBoxWithDB(Me.cbSupplier.ComboBox, "reqSuppliersWithAllItems", "fSupplierID", "fLabel", -1, "", "")
		Me.cbFilter.SelectedIndex = 0

		refreshListview()
	End Sub

    Private Sub refreshListview()
        refreshInProgress = True
        'Confirmaiton à mettre-à-jour la liste avant de refaire le rafraichissement
        If listEdited = True Then
            ' Choosing Yes saves through the button's handler; either way the unsaved ticks are
            ' then discarded by the reload below.
            If MsgBox("Des modifications ont été apportées à la liste. Souhaitez-vous d'abord les enregistrer? Si non, elle seront perdues", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
                Me.butSave.PerformClick()
            End If
            listEdited = False
        End If

        If IsSelectedValueValid(Me.cbSeason.ComboBox.SelectedValue) = True Then
            Me.lvSummary.Items.Clear()

            Dim whereClause As String = "WHERE fSeasonID=" & Me.cbSeason.ComboBox.SelectedValue
            If IsSelectedValueValid(Me.cbSupplier.ComboBox.SelectedValue) = True Then
                ' A supplier value of 0 adds no supplier condition, so rows from every supplier
                ' are listed.
                If Me.cbSupplier.ComboBox.SelectedValue <> 0 Then
                    whereClause &= " AND fSupplierID=" & Me.cbSupplier.ComboBox.SelectedValue
                End If
            End If

            ' Index 0 lists items not in stock and index 1 lists items in stock; any other index
            ' adds no stock condition.
            If Me.cbFilter.SelectedIndex = 0 Then
                whereClause &= " AND fInStock=False"
            ElseIf Me.cbFilter.SelectedIndex = 1 Then
                whereClause &= " AND fInStock=True"
            End If

            ' Kept in the field so that butPrint_Click gives the report exactly the rows shown
            ' here.
            queryString = "SELECT * FROM reqRptShoppingList " & whereClause & " ORDER BY fPlantLabel"
			Using connShopping As New OleDbConnection(localDBConnectionString)
				connShopping.Open()
                Dim shoppingcommand As New OleDbCommand(queryString, connShopping)
                Dim shoppingread As OleDbDataReader
                shoppingread = shoppingcommand.ExecuteReader

                Do While shoppingread.Read
                    Dim msg As New ListViewItem
                    With msg
                        .UseItemStyleForSubItems = False
                        .ImageKey = shoppingread.GetValue("fPlantTypeID")
                        .Text = shoppingread.GetValue("fPlantLabel")

                        ' A supplier ID of "-2" marks a planting with no variety or supplier
                        ' chosen; such rows cannot be ticked and are skipped on save.
                        If shoppingread.GetValue("fSupplierID") = "-2" Then
                            .SubItems.Add("Pas de variété ni fournisseur choisi")
                        Else
                            .SubItems.Add(shoppingread.GetValue("fSupplierLabel"))
                        End If
                        .SubItems.Add(shoppingread.GetValue("fAreaLabel"))
                        .SubItems.Add(shoppingread.GetValue("fBedLabel"))

                        ' An empty total quantity fills all three quantity columns with dashes.
                        ' Otherwise the third column is quantity plus backup, so 10 and 2 show 12.
                        If shoppingread.GetValue("fTotalQuantity").ToString <> "" Then
                            .SubItems.Add(shoppingread.GetValue("fTotalQuantity"))
                            .SubItems.Add(shoppingread.GetValue("fTotalBackup"))
                            .SubItems.Add(shoppingread.GetValue("fTotalQuantity") + shoppingread.GetValue("fTotalBackup"))
                        Else
                            .SubItems.Add("-")
                            .SubItems.Add("-")
                            .SubItems.Add("-")
                        End If

                        ' Sub-item 7 (plant ID) and sub-item 8 (supplier ID) are read back by
                        ' index in the save, check and check-all handlers, so the column order
                        ' above must not change.
                        .SubItems.Add(shoppingread.GetValue("fPlantID"))
                        .SubItems.Add(shoppingread.GetValue("fSupplierID"))

                        If shoppingread.GetValue("fInStock") = True Then
                            .Checked = True
                        End If
                    End With
                    Me.lvSummary.Items.Add(msg)
                Loop

                shoppingread.Close()
			End Using
		End If

        refreshInProgress = False
        ' Each reload resets the check-all toggle, so the next click ticks rows again.
        checkAllLastAction = False
    End Sub

    Private Sub cbSeason_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeason.SelectedIndexChanged
        refreshListview()
    End Sub

    Private Sub cbSupplier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSupplier.SelectedIndexChanged
        refreshListview()
    End Sub

    Private Sub cbFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFilter.SelectedIndexChanged
        refreshListview()
    End Sub

    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        listEdited = False
        Dim plantID As Integer
        For Each row As ListViewItem In Me.lvSummary.Items
            ' Each row with a supplier is written with its current tick, one UPDATE per row,
            ' whether or not it changed.
            If row.SubItems(8).Text <> "-2" Then
                plantID = row.SubItems(7).Text
                executeQuery("Mise à jour du statut stock", "UPDATE tblPlants SET fInStock=" & row.Checked & " WHERE fPlantID=" & plantID & ";", Nothing)
            End If
        Next
        refreshListview()
    End Sub

    Private Sub lvSummary_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lvSummary.ItemChecked
        If refreshInProgress = False Then
            If e.Item.SubItems(8).Text = "-2" Then
                MsgBox("Vous n'avez pas encore choisi de variété pour cet emplacement. Il n'est pas possible d'actualiser l'état du stock. Définissez d'abord dans l'écran prinicpal une variété pour cette planche correspondant à l'espèce planifiée.", vbOKOnly + vbInformation)
                ' Unticking raises ItemChecked again, and the flag stops that second call from
                ' repeating the message.
                refreshInProgress = True
                e.Item.Checked = False
                refreshInProgress = False
            Else
                listEdited = True
            End If
        End If
    End Sub

    Private Sub butCheckAll_Click(sender As Object, e As EventArgs) Handles butCheckAll.Click
        refreshInProgress = True
        For Each row As ListViewItem In Me.lvSummary.Items
            If row.SubItems(8).Text <> "-2" Then
                ' Alternates between ticking and unticking every row that has a supplier; because
                ' refreshInProgress is set, the list is marked as edited here directly.
                listEdited = True
                If checkAllLastAction = False Then
                    row.Checked = True
                Else
                    row.Checked = False
                End If
            End If
        Next
        refreshInProgress = False
        ' Flips the toggle, so the next click does the opposite of this one.
        If checkAllLastAction = False Then
            checkAllLastAction = True
        Else
            checkAllLastAction = False
        End If
    End Sub

    Private Sub butPrint_Click(sender As Object, e As EventArgs) Handles butPrint.Click
        ' Nothing is printed until a refresh has built a query.
        If queryString <> "" Then
            Dim frmNewRptShoppingList As New frmRptShoppingList
            frmNewRptShoppingList.queryReport = Me.queryString
            frmNewRptShoppingList.Show()
            ' The report form receives the query text before it is shown and refreshed.
            frmNewRptShoppingList.refreshReport()
        End If
    End Sub

    Private Sub lvSummary_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvSummary.SelectedIndexChanged

    End Sub
End Class
