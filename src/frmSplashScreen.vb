Public Class frmSplashScreen

    Private Sub frmSplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblAppName.Text = My.Application.Info.ProductName
        lblVersion.Text = appLabelVersion
    End Sub

    Private Sub frmSplashScreen_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Refresh()
        startUp()

        ' The licence check of the wizard: a registered user goes straight to the board.
        If isUserRegistered() Then
            Dim newBoard = New frmBoard
            newBoard.Show()
        Else
            Dim newWizard = New frmStartUpWizard
            newWizard.Show()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' What the program needs before any form: connection string, database, last session and
    ''' plant type icons.
    ''' </summary>
    Public Shared Sub startUp()
        setDefaultParameters()

        ' First run: the database is a copy of the empty one shipped with the program.
        If Not IO.File.Exists(dbPath & dbName) Then
            IO.Directory.CreateDirectory(dbPath)
            IO.File.Copy(dbEmptyPath & dbEmptyName, dbPath & dbName)
        End If

        restoreSession()
        createImageListWithProductsTypesIco()
    End Sub

    Public Shared Function isUserRegistered() As Boolean
        Dim email = getValueFromQuery("SELECT fKeyStringValue FROM tblSettings WHERE fKeyName='UserEmail';", "fKeyStringValue", Nothing)
        Dim licenceKey = getValueFromQuery("SELECT fKeyStringValue FROM tblSettings WHERE fKeyName='UserLicenceKey';", "fKeyStringValue", Nothing)
        If IsDBNull(email) OrElse IsDBNull(licenceKey) Then Return False
        Return licenceKey = getMd5Hash(email & licenceSalt)
    End Function

End Class
