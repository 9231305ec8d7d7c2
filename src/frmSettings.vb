''' <summary>
''' Lets the user edit the cultivation backup percentage and reset the database for the board form
''' that opened this window. The setting is stored as a fraction but shown and typed as a
''' percentage. OK checks the text, saves it, copies it into the shared cultivationBackupPercentage
''' and closes.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' This must be set before the reset button is used, because it is dereferenced after initDB.
    ''' </summary>
    Public formSender As frmBoard

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadPref()
    End Sub

    Private Sub loadPref()
        ' A stored 0.1 shows as "10.00".
        txtBackUp.Text = Format(My.Settings.prefCultivationBackup * 100, "###,##0.00")
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        If Not IsNumeric(txtBackUp.Text) Then
            MsgBox("Le format n'est pour le nombre de plant en backup n'est pas correct. Par exemple : 10", MsgBoxStyle.Exclamation)
            txtBackUp.Focus()
            Exit Sub
        End If
        ' A typed "10" is saved as 0.1.
        My.Settings.prefCultivationBackup = CDbl(txtBackUp.Text) / 100
        cultivationBackupPercentage = My.Settings.prefCultivationBackup
        Me.Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butInitDB_Click(sender As Object, e As EventArgs) Handles butInitDB.Click
        If MsgBox("Confirmez-vous vouloir supprimer toutes les données du programme et remettre la base " &
                  "de données dans son état d'origine comme lorsque vous avez lancé le programme pour " &
                  "la première fois? Cette opération est irréversible.", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            initDB()
            ' The opener is cleared and then reloaded so that it shows the reset data.
            formSender.clearForm()
            formSender.loadAllData()
        End If
    End Sub
End Class
