''' <summary>
''' Walks a first-run user through registration and initial setup. The user enters email, country,
''' ZIP and city and asks the users server to email a licence key. The typed key is then checked
''' locally against an MD5 of the email plus licenceSalt, and on a match the user is registered on
''' the server and the returned user ID and details are written to tblSettings. The climate list is
''' filled from tblClimates and can be extended here. The OK button proceeds only after registration
''' has disabled butValidate, then picks or creates the garden, seeds a season if the table is
''' empty, and opens the board.
''' </summary>
Public Class frmStartUpWizard
    Private Sub butSendLicenceKey_Click(sender As Object, e As EventArgs) Handles butSendLicenceKey.Click
        ' Check fields
        If txtEmail.Text = "" Then
            MsgBox("Veuillez entrer une adresse email", vbExclamation)
            txtEmail.Focus()
            Exit Sub
        End If
        If cbCountry.Text = "" Then
            MsgBox("Veuillez sélectionner un pays", vbExclamation)
            cbCountry.Focus()
            Exit Sub
        End If
        If txtZIP.Text = "" Then
            MsgBox("Veuillez saisir un code postal", vbExclamation)
            txtZIP.Focus()
            Exit Sub
        End If
        If txtCity.Text = "" Then
            MsgBox("Veuillez saisir une ville", vbExclamation)
            txtCity.Focus()
            Exit Sub
        End If
        ' The email format is checked only after every field is filled, and focus is not moved
        ' here.
        If Not IsValidEmail(txtEmail.Text) Then
            MsgBox("L'email entré n'est pas correct", vbExclamation)
            Exit Sub
        End If

        ' Send request
        Dim m As String = encodeURL(txtEmail.Text)
        ' The email is URL-encoded so characters such as & or + cannot break the query string.
        Dim res As String = getHttpRequestContent(serverUsersURL & "get_licence.php?e=" & m)

        ' Handle errors
        If res = "#ERROR" Then Exit Sub

        ' Handle return values
        If res = "1" Then
            MsgBox("L'email a bien été envoyé à " & txtEmail.Text & ". Vérifiez vos spams si vous n'avez rien reçu.", vbInformation)
        Else
            MsgBox("Une inconnu a été rencontrée lors de l'envoi de l'email. Veuillez réessayer ou contacter l'éditeur de logiciel.", vbCritical)
        End If
    End Sub

    ''' <summary>
    ''' The expected key is recomputed from the current email text and compared exactly with the
    ''' typed key, so case or stray spaces in the entry make it fail.
    ''' </summary>
    Private Sub butValidate_Click(sender As Object, e As EventArgs) Handles butValidate.Click
        ' If licence key entered is ok...
        If getMd5Hash(txtEmail.Text & licenceSalt) = txtLicenceKey.Text Then
            ' Country, ZIP and city are not rechecked before registering, so createUser sends
            ' whatever those fields hold now.
            createUser()
        Else
            MsgBox("Le code de vérification n'est pas correct", vbExclamation)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the key from the email and sends every field URL-encoded; a reply of "-1" or any
    ''' non-numeric reply is an error, and a numeric reply is taken as the new user ID.
    ''' </summary>
    Private Sub createUser()
        Dim licenceKey As String = getMd5Hash(txtEmail.Text & licenceSalt)
        Dim mail As String = encodeURL(txtEmail.Text)
        Dim key As String = encodeURL(licenceKey)
        Dim zip As String = encodeURL(txtZIP.Text)
        Dim city As String = encodeURL(txtCity.Text)
        Dim country As String = encodeURL(cbCountry.Text)
        Dim res As String = getHttpRequestContent(serverUsersURL & "add_user.php?e=" & mail & "&c=" & city & "&z=" & zip & "&k=" & key & "&l=" & country)

        If res = "-1" Then
            MsgBox("Une erreur est survenue pendant la création de l'utilisateur. Contactez l'éditeur de logiciel ou réessayez plus tard.", vbCritical)
            Exit Sub
        End If

        If IsNumeric(res) Then
            ' The numeric reply is inserted directly into the SQL, while the typed fields go
            ' through ? parameters.
            executeQuery("Mise à jour paramètres utilisateur", "UPDATE tblSettings SET fKeyNumericValue=" & res & " WHERE fKeyName='UserID'", Nothing)
            executeQuery("Mise à jour paramètres utilisateur", "UPDATE tblSettings SET fKeyStringValue=? WHERE fKeyName='UserEmail'", New List(Of Object) From {txtEmail.Text})
            executeQuery("Mise à jour paramètres utilisateur", "UPDATE tblSettings SET fKeyStringValue=? WHERE fKeyName='UserZIP'", New List(Of Object) From {txtZIP.Text})
            executeQuery("Mise à jour paramètres utilisateur", "UPDATE tblSettings SET fKeyStringValue=? WHERE fKeyName='UserCity'", New List(Of Object) From {txtCity.Text})
            executeQuery("Mise à jour paramètres utilisateur", "UPDATE tblSettings SET fKeyStringValue=? WHERE fKeyName='UserCountry'", New List(Of Object) From {cbCountry.Text})
            executeQuery("Mise à jour paramètres utilisateur", "UPDATE tblSettings SET fKeyStringValue='" & licenceKey & "' WHERE fKeyName='UserLicenceKey'", Nothing)
            ' Disable all
            txtEmail.Enabled = False
            ' Disabling butValidate doubles as the flag butOK_Click reads to know registration
            ' succeeded.
            cbCountry.Enabled = False
            txtZIP.Enabled = False
            txtCity.Enabled = False
            txtLicenceKey.Enabled = False
            butSendLicenceKey.Enabled = False
            butValidate.Enabled = False
            butValidate.Text = "Enregistrement réussi !"
        Else
            MsgBox("Une erreur est survenue pendant la création de l'utilisateur. Contactez l'éditeur de logiciel ou réessayez plus tard.", vbCritical)
        End If
    End Sub

    Private Sub txtCity_LostFocus(sender As Object, e As EventArgs) Handles txtCity.LostFocus
        ' The garden name defaults to the city only when empty, so a name the user typed is kept.
        If txtGardenName.Text = "" Then txtGardenName.Text = txtCity.Text
    End Sub

    Private Sub frmStartUpWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fillComboBoxWithDB(cbClimate, "tblClimates", "fClimateID", "fLabel_fr", 1, "", "")
    End Sub

    Private Sub butCreateClimate_Click(sender As Object, e As EventArgs) Handles butCreateClimate.Click
        Dim c As String = InputBox("Nom du climat : ", "")
        ' Cancelling the InputBox also returns an empty string, so nothing is added.
        If String.IsNullOrEmpty(c) Then Exit Sub

        ' Check if climate allready exist
        If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblClimates WHERE fLabel_fr=?;", "fTotal", New List(Of Object) From {c})) > 0 Then
            ' Duplicates are found by exact label match in fLabel_fr.
            MsgBox("Ce climat existe déjà", vbExclamation)
            Exit Sub
        End If

        ' Add climate
        Dim id As Integer = CInt(getNewID("tblClimates", "fClimateID", 1, 1))
        Dim res As Boolean = executeQuery("Ajouter d'un climat", "INSERT INTO tblClimates(fClimateID, fLabel_fr) VALUES(" & id & ", ?);", New List(Of Object) From {c})
        If res Then
            currentClimateID = id
            ' The combo is refilled with the new ID where the load handler passes 1.
            fillComboBoxWithDB(cbClimate, "tblClimates", "fClimateID", "fLabel_fr", id, "", "")
        End If
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        ' Check licence key validation
        If butValidate.Enabled = True Then
            ' Only a successful createUser disables butValidate, so this blocks proceeding until
            ' registration is done.
            MsgBox("Vous n'avez pas valider la licence", vbExclamation)
            Exit Sub
        End If

        ' Check climate
        If cbClimate.Text = "" Then
            MsgBox("Pas de climat sélectionné.", vbExclamation)
            cbClimate.Focus()
            Exit Sub
        End If
        currentClimateID = cbClimate.SelectedValue

        ' Check garden name
        If txtGardenName.Text = "" Then
            MsgBox("Vous n'avez pas entré de nom pour le plan.", vbExclamation)
            txtGardenName.Focus()
            Exit Sub
        End If

        ' Find if garden allready exists
        Dim gardenID As Object = getValueFromQuery("SELECT fGardenID FROM tblGardens WHERE fLabel=?;", "fGardenID", New List(Of Object) From {txtGardenName.Text})
        ' -1 is treated as "no garden with this name". For example, an existing garden with ID 3
        ' is reused as 3; otherwise a new ID is inserted.
        If gardenID <> -1 Then
            currentGardenID = CInt(gardenID)
        Else
            ' Add new garden
            Dim id As Integer = CInt(getNewID("tblGardens", "fGardenID", 1, 1))
            Dim res As Boolean = executeQuery("Création d'un plan", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(" & id & ", ?);", New List(Of Object) From {txtGardenName.Text})
            If res Then
                currentGardenID = id
            Else
                MsgBox("Erreur dans la création du plan", vbCritical)
                Exit Sub
            End If
        End If

        ' If no season exists in database, create current season
        If getRowsCount("tblSeasons", "") = 0 Then
            ' Only when tblSeasons is empty, a season is created with the current year as both
            ' fYear and label, and its fSeasonID is looked up by that year; otherwise
            ' currentSeasonID is left as it was.
            executeQuery("Ajout d'une saison", "INSERT INTO tblSeasons(fYear, fLabel) VALUES(" & Now.Year & ", '" & Now.Year & "')", Nothing)
            currentSeasonID = CInt(getFieldValue("tblSeasons", "fYear", Now.Year, "fSeasonID"))
        End If

        ' Create and showboard
        Dim newBoard = New frmBoard
        newBoard.Show()
        ' The board is shown before this form closes, after currentClimateID and currentGardenID
        ' have been set.
        Me.Close()
    End Sub
End Class
