' Shared helpers for a Windows Forms program that reads and writes a local OLE DB database through
' localDBConnectionString, plus utilities for hashing, e-mail and image checks, URL encoding, HTTP
' fetches and list and toolbar controls. Each database helper opens its own connection for the
' call and closes it before returning, so no connection lives between calls. SQL is built by
' joining table, field and condition text, except that a parameter list passed to executeQuery,
' getValueFromQuery or createDataSet is bound by addParametersToCommand. fillComboBoxWithDB raises
' the module-wide cbFillInProgress flag while it rebinds a combo box, and IsSelectedValueValid
' reads it so SelectedIndexChanged handlers can ignore events fired by that rebinding.
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Windows.Forms

Module modCommonFunctions

    ''' <summary>
    ''' Written only by fillComboBoxWithDB and read only by IsSelectedValueValid, so one flag covers
    ''' every combo box in the program.
    ''' </summary>
    Public cbFillInProgress As Boolean = False  ' cette variable sert à éviter de lancer du code dans l'appel des SelectedIndexChanged d'un combobox.

    ''' <summary>
    ''' Binds an ID and label query to the combo box and optionally preselects an ID; -1 means no
    ''' preselection, so a row whose ID is -1 can never be preselected this way.
    ''' </summary>
    Public Sub fillComboBoxWithDB(ByVal pComboBox As ComboBox, ByVal pTable As String, ByVal pIDField As String, ByVal pLabelField As String, Optional pIDSelected As Integer = -1, Optional pWhereCondition As String = "", Optional pOrderBy As String = "")

        ' ON COMMENCE PAS DESACTIVER LE CONFIG COMBOBOXCHANGE
        cbFillInProgress = True

        Dim fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)
        Dim fSDA As OleDbDataAdapter = New OleDbDataAdapter()
        Dim fDBDataset As DataTable = New DataTable()

        Try
            fConnection.Open()

            ' An empty order falls back to the label, so table T with fields Id and Label and no
            ' condition gives "SELECT Id,Label FROM T ORDER BY Label;".
            If pOrderBy = "" Then pOrderBy = pLabelField

            If pWhereCondition <> "" Then
                fSDA.SelectCommand = New OleDbCommand($"SELECT {pIDField},{pLabelField} FROM {pTable} WHERE {pWhereCondition} ORDER BY {pOrderBy};", fConnection)
            Else
                fSDA.SelectCommand = New OleDbCommand($"SELECT {pIDField},{pLabelField} FROM {pTable} ORDER BY {pOrderBy};", fConnection)
            End If

            fSDA.Fill(fDBDataset)

            ' Resetting to Nothing first drops the old binding before the new table is attached;
            ' the selection events this raises arrive while the flag is still True.
            pComboBox.DataSource = Nothing
            pComboBox.DataSource = fDBDataset
            pComboBox.DisplayMember = pLabelField
            pComboBox.ValueMember = pIDField

            ' This preselection also happens before the Finally block, so handlers see the flag as
            ' True and IsSelectedValueValid rejects it.
            If pIDSelected <> -1 Then pComboBox.SelectedValue = pIDSelected

        Finally
            ' ON REACTIVE LE CONFIG COMBOBOXCHANGE
            fConnection.Close()
            ' The flag is reset even when the query throws; with no Catch, the exception still
            ' reaches the caller.
            cbFillInProgress = False
        End Try

    End Sub

    ''' <summary>
    ''' No return type is declared, so the count comes back as Object; Count(*) yields one row even
    ''' for an empty table, which leaves the 0 branch as a fallback.
    ''' </summary>
    Public Function getRowsCount(ByVal pTable As String, Optional pWhereCondition As String = "")

        Using fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)

            Dim fSQL As String

            If pWhereCondition = "" Then
                fSQL = "SELECT Count(*) AS fTotal FROM " & pTable & ";"
            Else
                fSQL = "SELECT Count(*) AS fTotal FROM " & pTable & " WHERE " & pWhereCondition & ";"
            End If

            Dim fCommand As OleDbCommand = New OleDbCommand(fSQL, fConnection)
            fConnection.Open()

            Dim fDataReader As OleDbDataReader = fCommand.ExecuteReader()

            If fDataReader.Read() Then

                getRowsCount = fDataReader.GetValue("fTotal")
                fDataReader.Close()
                Return getRowsCount
            End If

            fDataReader.Close()
            getRowsCount = 0
            Return getRowsCount
        End Using

    End Function

    ''' <summary>
    ''' Returns MAX of the ID field plus pIncrement, or pStartID when the table has no rows; with
    ''' IDs 1, 5 and 7 and the default increment the result is 8. pStartID is not a lower bound once
    ''' rows exist: with a maximum of 3 and pStartID 100 the result is 4.
    ''' </summary>
    Public Function getNewID(ByVal pTable As String, ByVal pIDField As String, Optional pStartID As Integer = 1, Optional pIncrement As Integer = 1)

        ' si pas de données dans la table, retourne pStartID
        If getRowsCount(pTable) = 0 Then
            getNewID = pStartID
        Else
            ' The row count is checked first because MAX over an empty table returns one row
            ' holding NULL rather than no row.
            Using fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)

                Dim fSQL As String
                fSQL = "SELECT MAX(" & pIDField & ") AS fLastID FROM " & pTable & ";"

                Dim fCommand As OleDbCommand = New OleDbCommand(fSQL, fConnection)
                fConnection.Open()

                Dim fDataReader As OleDbDataReader = fCommand.ExecuteReader()

                If fDataReader.Read() Then

                    ' The Object from the reader and the Integer increment are added through late
                    ' binding.
                    getNewID = fDataReader.GetValue("fLastID") + pIncrement
                    fDataReader.Close()
                    Return getNewID
                End If

                fDataReader.Close()
                getNewID = pStartID
                Return getNewID
            End Using
        End If

    End Function

    ''' <summary>
    ''' Reads one column of the first row whose ID equals pIDValue, with the ID written into the SQL
    ''' as a number; -1 is returned when no row matches, which callers cannot tell apart from a
    ''' stored -1.
    ''' </summary>
    Public Function getFieldValue(pTable As String, pIDField As String, pIDValue As Integer, pFieldToReturn As String)

        Using fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)

            Dim fSQL As String = "SELECT " & pFieldToReturn & " FROM " & pTable & " WHERE " & pIDField & "=" & pIDValue & ";"

            Dim fCommand As OleDbCommand = New OleDbCommand(fSQL, fConnection)
            fConnection.Open()

            Dim fDataReader As OleDbDataReader = fCommand.ExecuteReader()

            If fDataReader.Read() = True Then

                getFieldValue = fDataReader.GetValue(pFieldToReturn)
                fDataReader.Close()
                Return getFieldValue
            End If

            fDataReader.Close()
            getFieldValue = -1
            Return getFieldValue
        End Using

    End Function

    ''' <summary>
    ''' Runs any query and returns the named column of its first row only, or -1 when there is no
    ''' row; parameters are bound after Open and before execution, in list order.
    ''' </summary>
    Public Function getValueFromQuery(pQuery As String, pFieldToReturn As String, Optional ByVal pParameters As List(Of Object) = Nothing)

        Using fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)

            Dim fCommand As OleDbCommand = New OleDbCommand(pQuery, fConnection)
            fConnection.Open()

            ' si on a des paramètres, il faut les ajouter 1 par 1
            ' on procèdera par #
            If pParameters IsNot Nothing Then
                addParametersToCommand(pParameters, fCommand)
            End If

            Dim fDataReader As OleDbDataReader = fCommand.ExecuteReader()

            If fDataReader.Read() Then

                getValueFromQuery = fDataReader.GetValue(pFieldToReturn)
                fDataReader.Close()
                Return getValueFromQuery
            End If

            fDataReader.Close()
            getValueFromQuery = -1
            Return getValueFromQuery
        End Using

    End Function

    Private Sub addParametersToCommand(pParameters As List(Of Object), pCommand As OleDbCommand)

        ' OLE DB binds parameters by position, not by name, so the list order must match the order
        ' of the ? placeholders. A value of any type other than String, Decimal, Integer, Date,
        ' Boolean, Double or Long is not added, yet the counter still advances.
        Dim fParamCount As Integer = 0
        For Each tParam In pParameters
            ' Names are only labels, since OLE DB binds by position; with the list {"a", a Single,
            ' 3} the names are p1 and p3, and only two values are bound.
            fParamCount += 1
            If TypeOf (tParam) Is String Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.VarChar).Value = tParam
            ElseIf TypeOf (tParam) Is Decimal Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.Numeric).Value = tParam
            ElseIf TypeOf (tParam) Is Integer Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.Integer).Value = tParam
            ElseIf TypeOf (tParam) Is Date Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.Date).Value = tParam
            ElseIf TypeOf (tParam) Is Boolean Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.Boolean).Value = tParam
            ElseIf TypeOf (tParam) Is Double Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.Double).Value = tParam
            ElseIf TypeOf (tParam) Is Long Then
                pCommand.Parameters.Add("p" & fParamCount, OleDbType.BigInt).Value = tParam
            End If
        Next

    End Sub

    ''' <summary>
    ''' The parameter is untyped, so any object can be passed; while a fill runs the answer is
    ''' always False, otherwise it is True only for a non-null value that IsNumeric accepts.
    ''' </summary>
    Public Function IsSelectedValueValid(pSelectedValue)

        If cbFillInProgress = True Then
            IsSelectedValueValid = False
        ElseIf pSelectedValue IsNot Nothing AndAlso IsNumeric(pSelectedValue) Then
            IsSelectedValueValid = True
        Else
            IsSelectedValueValid = False
        End If

    End Function

    ''' <summary>
    ''' Returns True when the statement ran; any failure, including one from Open, shows a message
    ''' naming pQueryName and returns False instead of throwing.
    ''' </summary>
    Public Function executeQuery(ByVal pQueryName As String, ByVal pQueryString As String, Optional ByVal pParameters As List(Of Object) = Nothing) As Boolean

        Dim fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)

        Try

            fConnection.Open()
            Dim fCommand As OleDbCommand = New OleDbCommand(pQueryString, fConnection)

            If pParameters IsNot Nothing Then

                addParametersToCommand(pParameters, fCommand)

            End If

            fCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Une erreur est survenue lors de l'exécution du query " & pQueryName & " : " & ex.Message, MsgBoxStyle.Critical)
            fConnection.Close()
            Return False
        End Try

        ' en cas d'exit, il ne faut pas oublier de fermer la connection
        fConnection.Close()
        Return True

    End Function

    ''' <summary>
    ''' Numbers the half-months of the year from 1 to 24: days 1 to 15 are fortnight 2m-1 and later
    ''' days 2m, so 20 March gives 3*2-1 = 5, then 6.
    ''' </summary>
    Public Function getCurrentFortnightNumber() As Integer

        getCurrentFortnightNumber = Now.Month * 2 - 1

        If Now.Day > 15 Then
            getCurrentFortnightNumber += 1
        End If

    End Function

    ''' <summary>
    ''' pForm is used only for its runtime type; the first open form of that same type is returned,
    ''' or Nothing when none is open.
    ''' </summary>
    Public Function isFormAlreadyLoaded(pForm As Form) As Form

        For Each openForm As Form In Windows.Forms.Application.OpenForms()

            If openForm.GetType() Is pForm.GetType Then
                Return openForm
            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' ToString follows the current culture, so under a comma separator 12,5 becomes "12.5" for use
    ''' inside SQL text; the result is returned as Object.
    ''' </summary>
    Public Function sqlConvertToDecimal(pValue As Decimal)

        Return pValue.ToString.Replace(",", ".")

    End Function

    ''' <summary>
    ''' Fills a new DataSet from the query; on any error it shows a message and returns Nothing, so
    ''' callers must check for Nothing before use.
    ''' </summary>
    Public Function createDataSet(pQuery As String, Optional ByVal pParameters As List(Of Object) = Nothing) As DataSet

        Dim fDBDataset As DataSet = New DataSet

        Dim fConnection As OleDbConnection = New OleDbConnection(localDBConnectionString)

        Try

            fConnection.Open()
            Dim fSDA As OleDbDataAdapter = New OleDbDataAdapter()
            Dim fCommand As OleDbCommand = New OleDbCommand(pQuery, fConnection)

            If pParameters IsNot Nothing Then

                addParametersToCommand(pParameters, fCommand)

            End If

            fSDA.SelectCommand = fCommand

            fSDA.Fill(fDBDataset)

            fSDA.Dispose()

            fConnection.Close()

            Return fDBDataset

        Catch ex As Exception
            MsgBox("Error in the creation of the dataset", MsgBoxStyle.Critical)
            fConnection.Close()
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Hashes the UTF-8 bytes of the input and returns 32 lowercase hex characters, two per byte,
    ''' so byte 10 is written as "0a".
    ''' </summary>
    Function getMd5Hash(ByVal input As String) As String
        ' Step 1, calculate MD5 hash from input
        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim inputBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
        Dim hash As Byte() = md5.ComputeHash(inputBytes)

        ' Step 2, convert byte array to hex string
        Dim sb As New System.Text.StringBuilder()
        Dim i As Integer
        For i = 0 To hash.Length - 1
            sb.Append(hash(i).ToString("x2"))
        Next
        Return sb.ToString()
    End Function

    Function IsValidEmail(email As String) As Boolean
        Try
            Dim mailAddress As System.Net.Mail.MailAddress = New System.Net.Mail.MailAddress(email)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks for any network, then pings the host from the settings, then downloads; each failure
    ''' shows a message and returns the text "#ERROR", which callers must compare against.
    ''' </summary>
    Public Function getHttpRequestContent(pURI As String) As String

        If My.Computer.Network.IsAvailable = True Then
            If My.Computer.Network.[Ping](My.Settings.serverPingHost) Then
                Dim webClient As New System.Net.WebClient

                Try
                    Return webClient.DownloadString(pURI)

                Catch ex As Exception
                    MsgBox("Une erreur est survenue : " & ex.ToString, MsgBoxStyle.Critical)
                    Return "#ERROR"
                End Try
            Else
                MsgBox("Impossible de se connecter au serveur. Vous êtes soit déconnecté de l'Internet, soit le serveur est indisponible.", MsgBoxStyle.Exclamation)
                Return "#ERROR"
            End If
        Else
            MsgBox("Vous n'êtes connecté à aucun réseau.", MsgBoxStyle.Exclamation)
            Return "#ERROR"
        End If

    End Function

    ''' <summary>
    ''' ASCII letters and digits are kept, and every other character becomes % followed by its
    ''' UTF-16 code in uppercase hex padded to two digits: a space (32) gives "%20" and "é" (233)
    ''' gives "%E9", while a code above 255 gives more digits, so "€" (8364) gives "%20AC".
    ''' </summary>
    Public Function encodeURL(ByVal data As String) As String

        Dim stringBuilder = New System.Text.StringBuilder(data.Length)

        For Each c As Char In data
            If 97 <= AscW(c) AndAlso AscW(c) <= 122 OrElse 65 <= AscW(c) AndAlso AscW(c) <= 90 OrElse 48 <= AscW(c) AndAlso AscW(c) <= 57 Then
                stringBuilder.Append(c)
            Else
                stringBuilder.Append("%"c)
                stringBuilder.Append(decimalToHexadecimal(AscW(c)).PadLeft(2, "0"c))
            End If
        Next

        Return stringBuilder.ToString()

    End Function

    ''' <summary>
    ''' Builds the digits by repeated division by 16, prepending each remainder; 48 maps 0 to '0'
    ''' and 55 maps 10 to 'A'. For 233: 233 mod 16 = 9 and 233 \ 16 = 14, which becomes 'E', giving
    ''' "E9".
    ''' </summary>
    Private Function decimalToHexadecimal(dec As Integer) As String
        ' Zero and negative inputs return "0", which encodeURL pads to "00".
        If dec < 1 Then
            Return "0"
        End If

        Dim hex = dec
        Dim result = String.Empty

        While dec > 0
            hex = dec Mod 16

            If hex < 10 Then
                result = result.Insert(0, Convert.ToChar(hex + 48).ToString())
            Else
                result = result.Insert(0, Convert.ToChar(hex + 55).ToString())
            End If

            dec \= 16
        End While

        Return result
    End Function

    Public Function IsValidImage(ByVal fileName As String) As Boolean
        Dim test As Image = Nothing
        Dim isValid As Boolean = False
        Try
            ' Only a file that is no image is caught, so a missing file or a denied access still
            ' throws to the caller.
            Using newImage As New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                test = Image.FromStream(newImage)
                isValid = True
            End Using
        Catch ex As OutOfMemoryException
            ' Image.FromStream throws an OutOfMemoryException
            ' if the file does not have a valid image format or
            ' GDI+ does not support the pixel format of the file.

            isValid = False
        Catch ex As ArgumentException
            ' Image.FromStream throws an ArgumentException for a stream that holds no image.
            isValid = False
        Finally
            ' The decoded image is needed only to prove the file decodes, so it is released here
            ' on every path.
            If test IsNot Nothing Then
                test.Dispose()
            End If
        End Try

        Return isValid
    End Function

    ''' <summary>
    ''' Removes every row whose text in the given column equals one of the IDs; column 0 is the
    ''' item's own text. When addEmptyItem is given and the row is the last in its group, a gray
    ''' placeholder with that text is added to the group first, so the group keeps a visible row.
    ''' </summary>
    Public Sub RemoveListViewItemsByID(pListView As ListView, pIDColumnNumber As Integer, pListOfIDs As List(Of Integer), Optional addEmptyItem As String = "")

        ' The items are copied to a list first, so removing rows inside the loop does not change
        ' the collection being enumerated.
        For Each lvItem As ListViewItem In pListView.Items.Cast(Of ListViewItem).ToList()

            For Each deleteItem As Integer In pListOfIDs

                    ' Rows with too few subitems for the requested column are skipped instead of
                    ' raising an index error.
                    If lvItem.SubItems.Count > pIDColumnNumber AndAlso lvItem.SubItems(pIDColumnNumber).Text = deleteItem.ToString() Then
                    If addEmptyItem <> "" AndAlso lvItem.Group.Items.Count = 1 Then
                        Dim newItem = New ListViewItem
                        newItem.Text = addEmptyItem
                        newItem.ForeColor = Color.Gray
                        newItem.Group = lvitem.Group
                        pListView.Items.Add(newItem)
                    End If
                    lvItem.Remove()
                End If

            Next

        Next

    End Sub


    ' utilisation : modCommonFunctions.blinkToolStripButton(Me.tsbAllowValidations)
    ' On peut arrêter le clignotement en affectant BLINK_STOP à la propriété Tag
    Public Async Function blinkToolStripButton(pControl As ToolStripButton) As Task

        ' sauvegarde de la couleur actuelle
        Dim fOriginalColor = pControl.BackColor

        ' The Tag is checked only once per second, so a stop takes effect within about a second;
        ' each Await returns control to the caller, so the form stays responsive while the button
        ' blinks.
        Do While pControl.Tag <> "BLINK_STOP"

            ' Alternates between yellow and the saved color on every pass, so one full blink cycle
            ' takes two seconds.
            If pControl.BackColor = fOriginalColor Then
                pControl.BackColor = Color.Yellow
            Else
                pControl.BackColor = fOriginalColor
            End If

            Await Task.Delay(1000)
        Loop

        ' à la fin, remettre la couleur initiale
        pControl.BackColor = fOriginalColor

    End Function


End Module
