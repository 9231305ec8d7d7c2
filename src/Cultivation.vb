' A Cultivation carries one plant's spacing, row count, quantities and companion-planting lists,
' loaded from the local OleDb database. LoadPlantProperties reads spacing and plant type from
' tblPlants, then the positive and negative associations for that type. LoadCultivationProperties
' reads a saved cultivation's spacing, quantities, rows and layout from tblCultivations. SetLayout
' turns the loaded spacing into row and plant counts for a BedCell, UpdateCultivationProperties
' writes quantity, backup and row count back by ID, and GetCellIfSideBySide sizes a new cell from
' the row count.
Imports System.Data.OleDb

Public Class Cultivation

    Private intID As Integer
    Private intPlantID As Integer
    Private intPlantTypeID As Integer
    Private intLayout As Integer
    Private intPlantsQuantity As Integer
    Private intPlantsBackup As Integer
    Private intRowsCount As Integer
    Private intSpaceBetweenRows As Integer
    Private intSpaceBetweenPlants As Integer
    ''' <summary>
    ''' Type IDs of associated plant types. They are created with the object, and
    ''' LoadPlantProperties clears and refills them.
    ''' </summary>
    Private colPositiveAssociations As New List(Of Integer)
    Private colNegativeAssociations As New List(Of Integer)
    ''' <summary>
    ''' Both flags start False in each constructor and are only stored and returned here.
    ''' </summary>
    Private boolPositivelyAssociated As Boolean
    Private boolNegativelyAssociated As Boolean

    ''' <summary>
    ''' Used for a cultivation not yet saved: ID stays 0 and Layout starts as Horizontal.
    ''' </summary>
    Public Sub New(pPlantID As Integer)

        intPlantID = pPlantID
        intLayout = lstLayout.Horizontal
        boolPositivelyAssociated = False
        boolNegativelyAssociated = False

    End Sub

    ''' <summary>
    ''' Layout is not set here, so it stays 0 until LoadCultivationProperties or the caller sets it.
    ''' SetLayout sizes any value other than Horizontal the same way as Vertical.
    ''' </summary>
    Public Sub New(pPlantID As Integer, pCultivationID As Integer)

        intPlantID = pPlantID
        intID = pCultivationID
        boolPositivelyAssociated = False
        boolNegativelyAssociated = False

    End Sub

    ''' <summary>
    ''' SetLayout checks only for Horizontal, so OnTheFly is sized exactly like Vertical.
    ''' </summary>
    Public Enum lstLayout

        Horizontal = 1
        Vertical = 2
        OnTheFly = 3

    End Enum

    Public Property Layout() As lstLayout
        Get
            Return intLayout
        End Get
        Set(value As lstLayout)
            intLayout = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return intID
        End Get
        Set(value As Integer)
            intID = value
        End Set
    End Property

    Public Property PlantID() As Integer
        Get
            Return intPlantID
        End Get
        Set(value As Integer)
            intPlantID = value
        End Set
    End Property

    Public Property PlantTypeID() As Integer
        Get
            Return intPlantTypeID
        End Get
        Set(value As Integer)
            intPlantTypeID = value
        End Set
    End Property

    Public Property PlantsQuantity() As Integer
        Get
            Return intPlantsQuantity
        End Get
        Set(value As Integer)
            intPlantsQuantity = value
        End Set
    End Property

    Public Property PlantsBackup() As Integer
        Get
            Return intPlantsBackup
        End Get
        Set(value As Integer)
            intPlantsBackup = value
        End Set
    End Property

    Public Property RowsCount() As Integer
        Get
            Return intRowsCount
        End Get
        Set(value As Integer)
            intRowsCount = value
        End Set
    End Property

    Public Property SpaceBetweenRows() As Integer
        Get
            Return intSpaceBetweenRows
        End Get
        Set(value As Integer)
            intSpaceBetweenRows = value
        End Set
    End Property

    Public Property SpaceBetweenPlants() As Integer
        Get
            Return intSpaceBetweenPlants
        End Get
        Set(value As Integer)
            intSpaceBetweenPlants = value
        End Set
    End Property

    Public Property PositiveAssociations() As List(Of Integer)
        Get
            Return colPositiveAssociations
        End Get
        Set(colNewPositiveAssociations As List(Of Integer))
            colPositiveAssociations = colNewPositiveAssociations
        End Set
    End Property

    Public Property NegativeAssociations() As List(Of Integer)
        Get
            Return colNegativeAssociations
        End Get
        Set(colNewAssociations As List(Of Integer))
            colNegativeAssociations = colNewAssociations
        End Set
    End Property

    Public Property PositivelyAssociated() As Boolean
        Get
            Return boolPositivelyAssociated
        End Get
        Set(boolNewProperty As Boolean)
            boolPositivelyAssociated = boolNewProperty
        End Set
    End Property

    Public Property NegativelyAssociated() As Boolean
        Get
            Return boolNegativelyAssociated
        End Get
        Set(boolNewProperty As Boolean)
            boolNegativelyAssociated = boolNewProperty
        End Set
    End Property

    ''' <summary>
    ''' With a spacing of 0 or less, the matching count becomes 0. With a positive spacing larger
    ''' than the cell, the count is raised to 1. Because the plant count multiplies by the row
    ''' count, a row spacing of 0 with a positive plant spacing gives 0 rows and then a quantity
    ''' raised to 1.
    ''' </summary>
    Public Sub SetLayout(pCell As BedCell)

        ' NL = FLOOR(L'/l) (nombre de lignes)
        ' RS = FLOOR(W'/w) (nombre de graines par ligne)

        If Layout = lstLayout.Horizontal Then

            If intSpaceBetweenRows > 0 Then
                ' Horizontal counts rows across the cell's Width and plants along its Length.
                ' Example: Width 45 with row spacing 20 gives floor(2.25) = 2 rows; Length 100
                ' with plant spacing 30 gives 3 per row, so 6 plants.
                intRowsCount = Math.Floor(pCell.Width / intSpaceBetweenRows)
                If intRowsCount = 0 Then
                    intRowsCount = 1
                End If
            Else
                intRowsCount = 0
            End If

            If intSpaceBetweenPlants > 0 Then
                intPlantsQuantity = Math.Floor(pCell.Length / intSpaceBetweenPlants) * intRowsCount
                If intPlantsQuantity = 0 Then
                    intPlantsQuantity = 1
                End If
            Else
                intPlantsQuantity = 0
            End If

        Else

            ' The axes swap for every other layout: rows are counted along Length and plants
            ' across Width.
            If intSpaceBetweenRows > 0 Then
                intRowsCount = Math.Floor(pCell.Length / intSpaceBetweenRows)
                If intRowsCount = 0 Then
                    intRowsCount = 1
                End If
            Else
                intRowsCount = 0
            End If

            If intSpaceBetweenPlants > 0 Then
                intPlantsQuantity = Math.Floor(pCell.Width / intSpaceBetweenPlants) * intRowsCount
                If intPlantsQuantity = 0 Then
                    intPlantsQuantity = 1
                End If
            Else
                intPlantsQuantity = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the quantity, backup and row count currently held, typically after SetLayout, to the
    ''' row whose fCultivationID equals ID. It returns whatever executeQuery reports.
    ''' </summary>
    Public Function UpdateCultivationProperties() As Boolean

        Dim strQuery As String

        strQuery = "UPDATE tblCultivations SET tblCultivations.fQuantity = " & intPlantsQuantity & ", tblCultivations.fBackup = " & Me.PlantsBackup & ", tblCultivations.fRowsCount = " & Me.RowsCount & " WHERE tblCultivations.fCultivationID=" & Me.ID & ";"

        UpdateCultivationProperties = executeQuery("Mise à jour de la culture", strQuery, Nothing)

    End Function

    ''' <summary>
    ''' Returns False only when no tblPlants row exists, and in that case no association is loaded.
    ''' Both queries use one connection, and the first reader is closed before the second command
    ''' runs.
    ''' </summary>
    Public Function LoadPlantProperties() As Boolean

        Dim objCommand As OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader
        Dim strQuery As String

        Using objConnection As New OleDb.OleDbConnection(localDBConnectionString)

            strQuery = "SELECT * FROM tblPlants WHERE fPlantID=?;"

            objCommand = New OleDb.OleDbCommand(strQuery, objConnection)
            objCommand.Parameters.AddWithValue("@PlantID", Me.PlantID)

            objConnection.Open()
            objReader = objCommand.ExecuteReader()

            If objReader.Read Then

                Me.SpaceBetweenPlants = objReader.GetValue("fSpaceBetweenPlants")
                Me.SpaceBetweenRows = objReader.GetValue("fSpaceBetweenRows")
                intPlantTypeID = objReader.GetValue("fPlantTypeID")
                objReader.Close()

            Else

                objReader.Close()
                Return False

            End If

            objReader.Close()

            'LOADS ASSOCIATIONS
            colPositiveAssociations.Clear()
            colNegativeAssociations.Clear()
            Dim intAssociatedPlantTypeID As Integer

            ' A pair may be stored with this type in either column, so both columns are matched
            ' and the other side is kept as the partner. Example: with type 4, the row (7, 4)
            ' yields 7, and a row (4, 4) yields 4.
            strQuery = "SELECT * FROM tblAssociations WHERE fPlantTypeID_1=? OR fPlantTypeID_2=?;"

            objCommand = New OleDb.OleDbCommand(strQuery, objConnection)
            objCommand.Parameters.AddWithValue("@PlantTypeID1", intPlantTypeID)
            objCommand.Parameters.AddWithValue("@PlantTypeID2", intPlantTypeID)
            objReader = objCommand.ExecuteReader()

            Do While objReader.Read

                If objReader.GetValue("fPlantTypeID_1") = intPlantTypeID Then
                    intAssociatedPlantTypeID = objReader.GetValue("fPlantTypeID_2")
                Else
                    intAssociatedPlantTypeID = objReader.GetValue("fPlantTypeID_1")
                End If

                ' Only an fValue equal to "1" counts as positive; any other value goes to the
                ' negative list.
                If objReader.GetValue("fValue") = "1" Then
                    colPositiveAssociations.Add(intAssociatedPlantTypeID)
                Else
                    colNegativeAssociations.Add(intAssociatedPlantTypeID)
                End If

            Loop
            objReader.Close()

        End Using

        LoadPlantProperties = True

    End Function

    ''' <summary>
    ''' Overwrites spacing, quantities, row count and Layout from the stored row. When ID has no
    ''' row, the result is False and the fields are left as they were.
    ''' </summary>
    Public Function LoadCultivationProperties() As Boolean

        Dim objCommand As OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader
        Dim strQuery As String

        Using objConnection As New OleDb.OleDbConnection(localDBConnectionString)

            strQuery = "SELECT * FROM tblCultivations WHERE fCultivationID=?;"

            objCommand = New OleDb.OleDbCommand(strQuery, objConnection)
            objCommand.Parameters.AddWithValue("@CultivationID", Me.ID)

            objConnection.Open()
            objReader = objCommand.ExecuteReader()

            If objReader.Read Then
                Me.SpaceBetweenPlants = objReader.GetValue("fSpaceBetweenPlants")
                Me.SpaceBetweenRows = objReader.GetValue("fSpaceBetweenRows")
                Me.PlantsQuantity = objReader.GetValue("fQuantity")
                Me.PlantsBackup = objReader.GetValue("fBackup")
                Me.RowsCount = objReader.GetValue("fRowsCount")
                Me.Layout = objReader.GetValue("fSowingLayoutID")

                objReader.Close()

                LoadCultivationProperties = True

            Else

                objReader.Close()
                LoadCultivationProperties = False

            End If

        End Using

    End Function

    ''' <summary>
    ''' The cell's depth across the rows is RowsCount × SpaceBetweenRows, and pDistance gives the
    ''' other side. Example: 3 rows at spacing 20 make a Vertical cell of Length 60 and Width
    ''' pDistance; any other layout gives Width 60 and Length pDistance.
    ''' </summary>
    Public Function GetCellIfSideBySide(pCellNumber As Integer, pX As Integer, pY As Integer, pDistance As Integer) As BedCell

        Dim intLength As Integer
        Dim intWidth As Integer
        Dim objNewCell As BedCell

        If Me.Layout = lstLayout.Vertical Then
            intLength = Me.RowsCount * Me.SpaceBetweenRows
            objNewCell = New BedCell(pCellNumber, pX, pY, intLength, pDistance)
        Else
            intWidth = Me.RowsCount * Me.SpaceBetweenRows
            objNewCell = New BedCell(pCellNumber, pX, pY, pDistance, intWidth)
        End If

        Return objNewCell

    End Function

End Class
