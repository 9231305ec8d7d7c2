''' <summary>
''' Handles the database edits behind the user interface: copying a crop timeline with its fortnight
''' periods, adding, renaming and deleting lists after an input box or a confirmation, gathering the
''' plant types that belong on a bed, renumbering bed locations, and emptying user tables after a
''' file copy of the database. Each query is built as a string and run through executeQuery or an
''' OleDb reader on localDBConnectionString. The bed queries are scoped by the shared
''' currentSeasonID, so that value must be set before they are called. Functions that create or
''' change a row return its ID, or 0 for a delete; they return -1 when the user cancels, the list is
''' locked or the query reports failure.
''' </summary>
Module modDataOperations

    Public Function dbUpdate(fromVersion As Integer, ToVersion As Integer)

    End Function

    ''' <summary>
    ''' Copies the timeline row under a new ID with fTemplate set to 0, then copies each of its
    ''' period rows onto that ID. Returns the new ID, or -1 if the timeline insert fails. The result
    ''' of each period insert is not looked at, so a returned ID does not prove that every period
    ''' was copied.
    ''' </summary>
    Function DuplicateTimeline(pOriginalTimelineID As Integer) As Integer

        'Create a new timeline
        Dim newTimelineID = getNewID("tblTimelines", "fTimelineID", 1, 1)
        ' The INSERT ... SELECT takes plant, climate, area type and seeding process straight from
        ' the original row, so if pOriginalTimelineID matches no row, nothing is inserted.
        Dim sql As String = "INSERT INTO tblTimelines (fTimelineID, fPlantID, fTemplate, fClimateID, fAreaTypeID, fSeedingProcessID) " &
            " SELECT " & newTimelineID & ", fPlantID, 0, fClimateID, fAreaTypeID, fSeedingProcessID FROM tblTimelines WHERE fTimelineID=" & pOriginalTimelineID & ";"
        If executeQuery("Création du calendrier de culture", sql, Nothing) Then

            'Add all periods
            Using cnx As New OleDb.OleDbConnection(localDBConnectionString)

                cnx.Open()

                'Récupération des périodes originales
                sql = "SELECT * FROM tblTimelinesPeriods WHERE fTimelineID=" & pOriginalTimelineID & ";"
                Dim cmd As New OleDb.OleDbCommand(sql, cnx)
                ' Only fTimelinePeriodID is read from each row. Each period is selected again by
                ' that ID inside its own INSERT ... SELECT, so the copied values come from the
                ' table and not from the reader.
                Dim reader = cmd.ExecuteReader
                While reader.Read

                    sql = "INSERT INTO tblTimelinesPeriods (fTimelineID, fFortnightNumber, fSowingInside, fSowingOutside, fPlanting, fHarvest) " &
                        " SELECT " & newTimelineID & ", fFortnightNumber, fSowingInside, fSowingOutside, fPlanting, fHarvest FROM tblTimelinesPeriods WHERE fTimelinePeriodID=" & reader.GetValue("fTimelinePeriodID") & ";"
                    executeQuery("Création des périodes du calendrier de culture", sql, Nothing)

                End While

                reader.Close()

            End Using

            Return newTimelineID
        Else

            Return -1

        End If

    End Function

    ''' <summary>
    ''' Asks for a list name, cuts it to 255 characters and inserts it under a new ID. Returns that
    ''' ID, or -1 when the name is empty or the insert fails. Cancelling the input box also gives an
    ''' empty name.
    ''' </summary>
    Function tblList_New() As Integer

        Dim newLabel = InputBox("Nom de la liste", "Ajout d'une liste")

        If newLabel <> "" Then

            'Truncature si besoin
            If newLabel.Length > 255 Then
                newLabel = newLabel.Substring(0, 255)
            End If

            Dim newID As Integer = getNewID("tblLists", "fListID", 1, 1)
            ' Single quotes are doubled so the name stays inside the SQL string literal; for
            ' example, l'ail is written as l''ail.
            If executeQuery("Ajout d'une liste", "INSERT INTO tblLists(fListID, fLabel) VALUES(" & newID & ", '" & newLabel.Replace("'", "''") & "');", Nothing) Then

                Return newID

            End If
        Else

            MsgBox("Veuillez entrer un nom pour la liste", MsgBoxStyle.Exclamation)

        End If

        Return -1

    End Function

    ''' <summary>
    ''' A locked list is refused at once; otherwise the list is deleted only after the user answers
    ''' Yes. Returns 0 after a successful delete, and -1 when the list is locked, the user answers
    ''' No or the delete fails. pListLabel is used only in the confirmation text.
    ''' </summary>
    Function tblList_Delete(pListID As Integer, pListLabel As String) As Integer

        If getFieldValue("tblLists", "fListID", pListID, "fLocked") Then

            MsgBox("Cette list ne peut pas être supprimée", MsgBoxStyle.Exclamation)

            Return -1

        Else

            If MsgBox("Confirmez-vous vouloir supprimer la liste " & pListLabel & "? Cette opération est irréversible. Les plantes de la liste seront toujours disponibles dans le catalogue de plantes", vbYesNo + vbQuestion) = vbYes Then

                If executeQuery("Suppression d'une liste", "DELETE FROM tblLists WHERE fListID=" & pListID, Nothing) Then

                    Return 0

                End If

            End If

        End If

        Return -1

    End Function

    ''' <summary>
    ''' The input box is prefilled with the current label. Returns pListID after a successful
    ''' rename, and -1 when the list is locked, the new name is empty or the update fails.
    ''' </summary>
    Function tblList_Rename(pListID As Integer, pListLabel As String) As Integer

        If getFieldValue("tblLists", "fListID", pListID, "fLocked") Then

            MsgBox("Cette list ne peut pas être renommée", MsgBoxStyle.Exclamation)

            Return -1

        Else

            Dim newLabel = InputBox("Nouveau nom de la liste", "Renommer une liste", pListLabel)

            If newLabel <> "" Then

                'Truncature si besoin
                If newLabel.Length > 255 Then
                    newLabel = newLabel.Substring(0, 255)
                End If

                If executeQuery("Renommer une liste", "UPDATE tblLists SET fLabel ='" & newLabel.Replace("'", "''") & "' WHERE fListID=" & pListID & ";", Nothing) Then

                    Return pListID

                End If

            Else

                MsgBox("Veuillez entrer un nom pour la liste", MsgBoxStyle.Exclamation)

            End If

            Return -1

        End If

    End Function

    ''' <summary>
    ''' Collects the plant type IDs for a bed in the current season. When fPlannedOption is 1, these
    ''' are the types planned one by one; for any other value, they are the members of the planned
    ''' group. Types already cultivated on the bed are then added when the flag is set. Duplicates
    ''' are filtered only in that last step.
    ''' </summary>
    Function GetPlannedPlantsTypes(pBedID As Integer, Optional addPlantsAddedButNotPlanned As Boolean = True) As List(Of Integer)

        Dim returnList As New List(Of Integer)

        'Determine if plan on plants type, plants group or nothing
        Dim plannedOption As Integer = modCommonFunctions.getValueFromQuery("SELECT fPlannedOption FROM tblSeasonsBeds WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & pBedID & ";", "fPlannedOption", Nothing)
        ' Any value other than 1 falls through to the group branch, which looks up fPlannedGroupID
        ' from the same season row.
        If plannedOption = 1 Then

            'Add all plant types planned on this bed for this season
            Using cnx As New OleDb.OleDbConnection(localDBConnectionString)

                Dim sql = "SELECT fPlantTypeID FROM tblBedsPlantsTypes WHERE fBedID=" & pBedID & " AND fSeasonID=" & currentSeasonID & ";"
                Dim cmd As New OleDb.OleDbCommand(sql, cnx)
                cnx.Open()
                Dim reader = cmd.ExecuteReader
                While reader.Read

                    returnList.Add(reader.GetValue("fPlantTypeID"))

                End While

                reader.Close()

            End Using

        Else

            'Add all plant types from the chosen group
            Dim pPlannedGroupID As Integer = modCommonFunctions.getValueFromQuery("SELECT fPlannedGroupID FROM tblSeasonsBeds WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & pBedID & ";", "fPlannedGroupID", Nothing)
            Using cnx As New OleDb.OleDbConnection(localDBConnectionString)

                Dim sql = "SELECT fPlantTypeID FROM tblGroupsPlantsTypes WHERE fGroupID=" & pPlannedGroupID & ";"
                Dim cmd As New OleDb.OleDbCommand(sql, cnx)
                cnx.Open()
                Dim reader = cmd.ExecuteReader
                While reader.Read

                    returnList.Add(reader.GetValue("fPlantTypeID"))

                End While

                reader.Close()

            End Using

        End If

        'Add plant already planted for this bed on this season (It could be other plant types than planned)
        If addPlantsAddedButNotPlanned Then

            Using cnx As New OleDb.OleDbConnection(localDBConnectionString)

                ' Cultivations point to a plant rather than a type, so the join through tblPlants
                ' gives the type of each cultivation on the bed.
                Dim sql = "SELECT tblPlants.fPlantTypeID FROM tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID = tblPlants.fPlantID WHERE fBedID=" & pBedID & " AND fSeasonID=" & currentSeasonID & ";"
                Dim cmd As New OleDb.OleDbCommand(sql, cnx)
                cnx.Open()
                Dim reader = cmd.ExecuteReader
                While reader.Read

                    ' Skips types already listed; for example, planned types {3, 7} plus
                    ' cultivations of types 7 and 9 give {3, 7, 9}.
                    If Not returnList.Contains(reader.GetValue("fPlantTypeID")) Then

                        returnList.Add(reader.GetValue("fPlantTypeID"))

                    End If

                End While

                reader.Close()

            End Using

        End If

        Return returnList

    End Function

    ''' <summary>
    ''' Closes gaps in the location numbers of a bed's cultivations for the current season. The
    ''' order is kept, and cultivations that share a number keep sharing one.
    ''' </summary>
    Sub renumberBedCultivations(pBedID As Integer)

        Using cnx As New OleDb.OleDbConnection(localDBConnectionString)

            Dim sql = "SELECT fCultivationID, fLocationNumber FROM tblCultivations WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & pBedID & " ORDER BY fLocationNumber;"
            Dim cmd As New OleDb.OleDbCommand(sql, cnx)
            cnx.Open()

            Dim reader = cmd.ExecuteReader

            Dim newLocationNumber = 0
            Dim lastLocationNumber = 0
            While reader.Read

                ' Rows arrive sorted, so a new number starts whenever the stored number changes;
                ' for example, stored 2, 2, 5, 9 become 1, 1, 2, 3. Since lastLocationNumber
                ' starts at 0, a first stored number of 0 is written as 0.
                If lastLocationNumber <> reader.GetValue("fLocationNumber") Then newLocationNumber += 1

                executeQuery("Renumérote", "UPDATE tblCultivations SET fLocationNumber=" & newLocationNumber & " WHERE fCultivationID=" & reader.GetValue("fCultivationID") & ";", Nothing)

                ' The value is taken from the row as read, so each comparison is between stored
                ' numbers, not renumbered ones.
                lastLocationNumber = reader.GetValue("fLocationNumber")

            End While

            reader.Close()

        End Using

    End Sub

    ''' <summary>
    ''' The tables are emptied only if the file backup succeeds. Rows with fLocked set in lists,
    ''' suppliers, task types and units are kept. Plant classes with IDs up to 9 are kept, as are
    ''' timelines that are templates and have a non-zero fPlantTypeID.
    ''' </summary>
    Public Sub initDB()

        If backupDB() = True Then

            'Empty tables
            'tblAreas, tblBeds, tblBedsPlantsTypes, tblCultivations, tblGardens, tblGroups, tblGroupsPlantsTypes, tblListsPlants, tblLists, tblPlants, tblPlantsClasses, tblSuppliers, tblTasks, tblTasksTypes(if not locked), tblTimelines TblUnits, tblSeasons, tblSeasonsBeds

            'tblAreas
            executeQuery("Table Zones", "DELETE * FROM tblAreas;", Nothing)

            'tblBeds
            executeQuery("Table Planches", "DELETE * FROM tblBeds;", Nothing)

            'tblBedsPlantsTypes
            executeQuery("Table plannification espèces par planche", "DELETE * FROM tblBedsPlantsTypes;", Nothing)

            'tblCultivations
            executeQuery("Table cultures", "DELETE * FROM tblCultivations;", Nothing)

            'tblGardens
            executeQuery("Table plans", "DELETE * FROM tblGardens;", Nothing)

            'tblGroups
            executeQuery("Table groupes", "DELETE * FROM tblGroups;", Nothing)

            'tblGroupsPlantsTypes
            executeQuery("Table éléments de groupes", "DELETE * FROM tblGroupsPlantsTypes;", Nothing)

            'tblLists
            executeQuery("Table listes", "DELETE * FROM tblLists WHERE fLocked=False;", Nothing)

            'tblListsPlants
            executeQuery("Table éléments de listes", "DELETE * FROM tblListsPlants;", Nothing)

            'tblPlants
            executeQuery("Table plantes", "DELETE * FROM tblPlants;", Nothing)

            'tblPlantsClasses
            executeQuery("Table catégorie", "DELETE * FROM tblPlantsClasses WHERE fPlantClassID>9;", Nothing)

            'tblSeasons
            executeQuery("Table saisons", "DELETE * FROM tblSeasons;", Nothing)

            'tblSeasonsBeds
            executeQuery("Table définition planche pour la saison", "DELETE * FROM tblSeasonsBeds;", Nothing)

            'tblSuppliers
            executeQuery("Table fournisseurs", "DELETE * FROM tblSuppliers WHERE fLocked=False;", Nothing)

            'tblTask
            executeQuery("Table tâches", "DELETE * FROM tblTasks;", Nothing)

            'tblTasksTypes
            executeQuery("Table type de tâches", "DELETE * FROM tblTasksTypes WHERE fLocked=False;", Nothing)

            'tblTimelines
            executeQuery("Table calendrier", "DELETE * FROM tblTimelines WHERE fTemplate=False OR fPlantTypeID=0;", Nothing)

            'tblUnits
            executeQuery("Table unité", "DELETE * FROM tblUnits WHERE fLocked=False;", Nothing)

        Else

            MsgBox("Le backup de la base de données actuel a échoué. L'opération a été arrêtée.", MsgBoxStyle.Critical)

        End If

    End Sub

    ''' <summary>
    ''' Copies the database file into the same folder under a name built from the current date and
    ''' time parts, which are not zero-padded. Returns True, or False if the copy throws. File.Copy
    ''' without overwrite throws when the source is missing or a file with that name already exists.
    ''' </summary>
    Public Function backupDB()

        Try
            Dim backupFilename As String = "backup_" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second & "_MyGardens.mdb"

            IO.File.Copy(dbPath & dbName, dbPath & backupFilename)
            Return True

        Catch e As Exception
            Return False

        End Try

    End Function

End Module
