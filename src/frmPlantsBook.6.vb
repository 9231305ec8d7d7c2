' Tracks edits to the plant record and its archived state. Each handler for the row spacing, plant
' spacing, supplier, in-stock, weight conversion, class and recurrence controls shows the
' save-warning label, so the user sees there are unsaved changes. The archive toggle writes the
' fArchived flag straight to tblPlants for the current plant, then updates the caption and
' rebuilds the plants tree. The menu item rebuilds that tree on its own.
Partial Public Class frmPlantsBook
    Inherits System.Windows.Forms.Form

    Private Sub txtSpaceBetweenRows_TextChanged(sender As Object, e As EventArgs) Handles txtSpaceBetweenRows.TextChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub txtSpaceBetweenPlants_TextChanged(sender As Object, e As EventArgs) Handles txtSpaceBetweenPlants.TextChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub cbSuppliers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSuppliers.SelectedIndexChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub chkInStock_CheckedChanged(sender As Object, e As EventArgs) Handles chkInStock.CheckedChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub txtConversionToWeight_TextChanged(sender As Object, e As EventArgs) Handles txtConversionToWeight.TextChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub cbPlantClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPlantClass.SelectedIndexChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub cbRecurrence_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRecurrence.SelectedIndexChanged
        tslWarningSave_info.Visible = True
    End Sub

    Private Sub butArchived_Click(sender As Object, e As EventArgs) Handles butArchived.Click
        ' The ID text is converted to a number for the comparison, so an ID of zero or less means
        ' no saved plant is loaded and nothing is written.
        If txtID.Text > 0 Then
            If butArchived.Checked = False Then
                ' The button has just been unchecked, so the plant is restored and the caption
                ' loses its archived suffix.
                executeQuery("Mise à jour variété", "UPDATE tblPlants SET fArchived=False WHERE fPlantID=" & txtID.Text, Nothing)
                lblLabel.Text = txtLabel.Text
                refreshPlantsTreeView(txtID.Text)
            Else
                ' A checked button means the plant is now archived; the database and the caption
                ' are updated together so they agree.
                executeQuery("Mise à jour variété", "UPDATE tblPlants SET fArchived=True WHERE fPlantID=" & txtID.Text, Nothing)
                lblLabel.Text = txtLabel.Text & " (archivé)"
                refreshPlantsTreeView(txtID.Text)
            End If
        Else
            MsgBox("Pas d'enregistrement valide en cours", MsgBoxStyle.Exclamation)
            ' Unchecks the toggle again so it never shows an archived state for a record that was
            ' not saved.
            butArchived.Checked = False
        End If
    End Sub

    Private Sub mnuShowNotArchivedOnly_Click(sender As Object, e As EventArgs) Handles mnuShowNotArchivedOnly.Click
        ' Passes -1 where the archive toggle passes the current plant ID.
        refreshPlantsTreeView(-1)
    End Sub
End Class
