' A generic editor for one table. The caller fills the public fields before showing the form. On
' load it adds a label and text box for each extra text column, lists the rows sorted by label,
' and shows the selected row. Every text box keeps its column name in Tag, so showData reads from
' the same list of boxes that butUpdate writes to. lblID holds the current row's ID: -1 means a
' new unsaved row and 0 means no row after a delete.
Imports System.Data.OleDb

Public Class frmEditTable
    ''' <summary>
    ''' Used only in the description passed to executeQuery on update.
    ''' </summary>
    Public pFileLabel As String
    Public pTable As String
    Public pField_ID_Name As String
    Public pField_Label_Name As String
    Public pField_Label_Text As String
    ''' <summary>
    ''' Paired by index with pOtherStringTypeFields_Text, which must have at least as many entries.
    ''' </summary>
    Public pOtherStringTypeFields_Name As New List(Of String)
    Public pOtherStringTypeFields_Text As New List(Of String)
    ''' <summary>
    ''' Parallel with pSubTables_ID and pSubTables_Text: for each table that may reference a row,
    ''' its name, referencing column and display text.
    ''' </summary>
    Public pSubTables_Name As New List(Of String)
    Public pSubTables_ID As New List(Of String)
    Public pSubTables_Text As New List(Of String)
    ''' <summary>
    ''' txtLabel comes first, then the extra boxes in column order; this list drives reading, saving
    ''' and clearing.
    ''' </summary>
    Private listStringFieldsToUpdate As New List(Of TextBox)
    ''' <summary>
    ''' True only while the list is rebound after a save, so selection events reselect the saved row
    ''' instead of reloading the fields.
    ''' </summary>
    Private avoidRefreshControls As Boolean = False

    Private Sub frmEditTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' drawControls must run before showData so the extra boxes exist when showData fills them.
        drawControls()
        refreshList()
        showData()
        If pTable = "tblClimates" Then
            butSetAsCurrentClimate.Visible = True
        End If
    End Sub

    Private Sub refreshList()
        Dim lDBConn As New OleDbConnection(localDBConnectionString)
        Dim lDA As New OleDbDataAdapter
        Dim lDT As New DataTable
        lDBConn.Open()
        lDA.SelectCommand = New OleDbCommand("SELECT " & pField_ID_Name & "," & pField_Label_Name &
                                                 " FROM " & pTable &
                                                 " ORDER BY " & pField_Label_Name & ";", lDBConn)
        lDA.Fill(lDT)
        ' Clearing the source first forces the list to rebind to the freshly loaded table.
        lbData.DataSource = Nothing
        lbData.DataSource = lDT
        lbData.DisplayMember = pField_Label_Name
        lbData.ValueMember = pField_ID_Name
        lDBConn.Close()
    End Sub

    Private Sub drawControls()
        txtLabel.Tag = pField_Label_Name
        lblLabel.Text = pField_Label_Text
        listStringFieldsToUpdate.Add(txtLabel)
        For lC As Integer = 0 To pOtherStringTypeFields_Name.Count - 1
            Dim lObjLabel As New Label
            lObjLabel.Name = "lbl" & pOtherStringTypeFields_Name(lC)
            ' Each extra row sits 30 pixels below the previous one: lC=0 is 30 below lblLabel, and
            ' lC=1 is 60 below.
            lObjLabel.Top = lblLabel.Top + 30 * (lC + 1)
            lObjLabel.Left = lblLabel.Left
            lObjLabel.Text = pOtherStringTypeFields_Text(lC)
            Me.Controls.Add(lObjLabel)
            Dim lObjTextField As New TextBox
            lObjTextField.Name = "txt" & pOtherStringTypeFields_Name(lC)
            lObjTextField.Tag = pOtherStringTypeFields_Name(lC)
            lObjTextField.Top = txtLabel.Top + 30 * (lC + 1)
            lObjTextField.Left = txtLabel.Left
            lObjTextField.Width = txtLabel.Width
            ' The box widens with the form, like txtLabel.
            lObjTextField.Anchor = AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right
            lObjTextField.Text = ""
            Me.Controls.Add(lObjTextField)
            listStringFieldsToUpdate.Add(lObjTextField)
        Next
    End Sub

    Private Sub lbData_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbData.SelectedIndexChanged
        If avoidRefreshControls = False Then
            showData()
        Else
            ' Rebinding moves the selection, so it is put back on the row whose ID lblID shows.
            If IsNumeric(lblID.Text) Then
                lbData.SelectedValue = lblID.Text
            End If
        End If
    End Sub
    Private Sub showData()
        ' The list is empty or has no selection, so the fields keep their contents.
        If lbData.SelectedValue Is Nothing Then Exit Sub
        If IsNumeric(lbData.SelectedValue) Then
            Using lDBConn As New OleDbConnection(localDBConnectionString)
                lDBConn.Open()
                Dim lSQL As String = "SELECT * FROM " & pTable & " WHERE " & pField_ID_Name & "=" & lbData.SelectedValue & ";"
                Dim lDR As OleDbDataReader = New OleDbCommand(lSQL, lDBConn).ExecuteReader()
                If (lDR.Read()) Then
                    lblID.Text = lbData.SelectedValue
                    For Each lfield As TextBox In listStringFieldsToUpdate
                        ' The Tag is used as the column name; a DBNull value becomes an empty
                        ' string through ToString.
                        lfield.Text = lDR.GetValue(lfield.Tag.ToString).ToString
                        ' Every edited table needs an fLocked column. In a locked row every box is
                        ' read-only.
                        If lDR.GetValue("fLocked") = True Then
                            lfield.Enabled = False
                        Else
                            lfield.Enabled = True
                        End If
                    Next
                    ' Locked rows hide update and delete and show the notice instead.
                    If lDR.GetValue("fLocked") = True Then
                        butDelete.Visible = False
                        butUpdate.Visible = False
                        lblLockedNotice.Visible = True
                    Else
                        butDelete.Visible = True
                        butUpdate.Visible = True
                        lblLockedNotice.Visible = False
                    End If
                End If
                lDR.Close()
            End Using
        End If
    End Sub

    Private Sub butUpdate_Click(sender As Object, e As EventArgs) Handles butUpdate.Click
        'Check first field is not empty
        If txtLabel.Text = "" Then
            MsgBox("Le premier champ ne peut pas être vide", vbExclamation)
            txtLabel.Focus()
            Exit Sub
        End If
        ' -1 comes from butAdd and 0 from a delete. In both cases a row holding only a new ID is
        ' inserted first, and the same UPDATE below then fills its fields.
        If lblID.Text = "-1" OrElse lblID.Text = "0" Then
            Dim lNewID As Integer = getNewID(pTable, pField_ID_Name, 1, 1)
            If executeQuery("Ajout d'un enregistrement",
                            "INSERT INTO " & pTable & "(" & pField_ID_Name & ") VALUES(" & lNewID & ");", Nothing) Then
                lblID.Text = lNewID
            Else
                MsgBox("Erreur dans la création de l'enregistrement", MsgBoxStyle.Critical)
                ' lblID keeps its -1 or 0, so the next click tries the insert again.
                Exit Sub
            End If
        End If
        Dim lSQLFields As String = ""
        Dim lSQLParams As New List(Of Object)
        For Each ltext As TextBox In listStringFieldsToUpdate
            If lSQLFields <> "" Then lSQLFields = lSQLFields & ", "
            ' This builds text such as "colA=?, colB=?". OleDb matches ? placeholders by position,
            ' so the values are added in the same order as the boxes.
            lSQLFields = lSQLFields & ltext.Tag & "=?"
            lSQLParams.Add(ltext.Text)
        Next
        If executeQuery("Mise à jour table " & pFileLabel,
                        "UPDATE " & pTable & " SET " & lSQLFields & " WHERE " & pField_ID_Name & "=" & lblID.Text & ";",
                        lSQLParams) = False Then
            MsgBox("Une erreur est survenue lors de la sauvegarde", MsgBoxStyle.Critical)
        Else
            ' The flag stays set only around refreshList, so the rebind keeps the saved row
            ' selected rather than reloading it.
            avoidRefreshControls = True
            refreshList()
            avoidRefreshControls = False
        End If
    End Sub

    Private Sub butAdd_Click(sender As Object, e As EventArgs) Handles butAdd.Click
        clearControls()
        ' -1 tells butUpdate to insert a new row before updating.
        lblID.Text = "-1"
    End Sub
    Private Sub clearControls()
        lblLockedNotice.Visible = False
        butUpdate.Visible = True
        butDelete.Visible = True
        For Each lfield As TextBox In listStringFieldsToUpdate
            lfield.Text = ""
            lfield.Enabled = True
        Next
        txtLabel.Focus()
    End Sub

    Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click
        ' Only a saved row with a positive ID can be deleted; -1 and 0 do nothing.
        If IsNumeric(lblID.Text) AndAlso CDbl(lblID.Text) > 0 Then
            Dim lIDTOCheck As Integer = lblID.Text
            Dim lC As Integer = 0
            Dim lSubTablesUsed As String = ""
            For Each lTable As String In pSubTables_Name
                ' lC keeps the ID and text lists in step with the table name. If two tables
                ' reference ID 5, both of their texts are listed, joined by ", ".
                If CInt(getRowsCount(lTable, pSubTables_ID(lC) & "=" & lIDTOCheck)) > 0 Then
                    If lSubTablesUsed <> "" Then lSubTablesUsed &= ", "
                    lSubTablesUsed &= pSubTables_Text(lC)
                End If
                lC = lC + 1
            Next
            If lSubTablesUsed <> "" Then
                MsgBox("Impossible de supprimer cet enregistrement. " &
                       "Il est utilisé dans : " & lSubTablesUsed, vbExclamation)
                Exit Sub
            End If
            If MsgBox("Confirmez vous vouloir supprimer " & txtLabel.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If executeQuery("Suppression enregistrement",
                    "DELETE FROM " & pTable & " WHERE " & pField_ID_Name & "=" & lIDTOCheck & ";", Nothing) = False Then
                    MsgBox("Une erreur est survenue durant la suppression", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' 0 makes a later update create a new row and makes the climate button refuse.
                lblID.Text = "0"
                clearControls()
                refreshList()
            End If
        End If
    End Sub

    Private Sub butSetAsCurrentClimate_Click(sender As Object, e As EventArgs) Handles butSetAsCurrentClimate.Click
        If IsNumeric(lblID.Text) AndAlso CDbl(lblID.Text) > 0 Then
            ' Only a saved row with a positive ID can become the current climate.
            currentClimateID = lblID.Text
            MsgBox("Votre climat est maintenant : " & txtLabel.Text, MsgBoxStyle.Information)
        Else
            MsgBox("Aucun climat valide sélectionné. Vous devez peut-être d'abord enregistrer si vous êtes en train de créer un nouveau climat.", vbExclamation)
        End If
    End Sub
End Class
