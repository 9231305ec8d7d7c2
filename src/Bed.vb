' Models one garden bed backed by an OleDb database: its position and size, its split into rows,
' columns and cells, and the cultivations held in each cell. SetLayout builds and numbers the
' cells for a season from the bed's layout code (1 side by side along the Length, 2 stacked across
' the Width, 3 a grid, anything else one row and one column). Populate then fills those cells with
' cultivations and can mark plant associations, so it has to follow SetLayout. GetBitmap draws the
' current state at BitmapZoomRatio and records the hover boxes that GetBoxHelper searches, so
' GetBoxHelper needs a GetBitmap call first. AddCultivation, MoveCultivation, UpdateCultivation
' and Renumber write tblCultivations and, after a successful write, rerun SetLayout; all but
' Renumber also rerun Populate.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text


Public Class Bed
    Private intID As Integer
    Private strLabel As String
    Private intBedType As Integer
    ''' <summary>
    ''' Position and size in bed units. Throughout this class Length runs along the X axis and Width
    ''' along the Y axis: cells reach from X to X+Length and from Y to Y+Width, and the bitmap is
    ''' Length wide and Width high.
    ''' </summary>
    Private intX, intY, intLength, intWidth As Integer
    ''' <summary>
    ''' Pixels per bed unit used by GetBitmap; BitmapZoomAdjust replaces it to fit a target box. At
    ''' the default 0.5, a bed 500 long gives a bitmap 251 pixels wide.
    ''' </summary>
    Private decRatio As Decimal = 0.5
    ''' <summary>
    ''' Layout code 0 means none chosen yet. SetLayout then takes fCultivationLayoutID from
    ''' tblSeasonsBeds, and once the code is nonzero it is kept on later calls, even for another
    ''' season.
    ''' </summary>
    Private intCultivationLayoutID As Integer = 0
    Private colColumns As List(Of BedColumn)
    Private colRows As List(Of BedRow)
    Private colCells As List(Of BedCell)
    ''' <summary>
    ''' Hover areas with labels in pixel coordinates, rebuilt by every GetBitmap call. Neither
    ''' constructor creates this list, so GetBoxHelper only works after GetBitmap has run at least
    ''' once.
    ''' </summary>
    Private colBoxHelpers As List(Of BoxHelper)

    ''' <summary>
    ''' Builds a bed from given values without reading the database. Cells, Rows and Columns start
    ''' empty until SetLayout runs, and a non-regular bed's GetBitmap reads the first cell.
    ''' </summary>
    Sub New(pID As Integer, pLabel As String, pBedType As Integer, pX As Integer, pY As Integer, pLength As Integer, pWidth As Integer)
        ID = pID
        strLabel = pLabel
        BedType = pBedType
        X = pX
        Y = pY
        Length = pLength
        Width = pWidth

        colColumns = New List(Of BedColumn)
        colRows = New List(Of BedRow)
        colCells = New List(Of BedCell)
    End Sub

    ''' <summary>
    ''' Loads the bed by ID. The lists are created before LoadProperties so they exist even when no
    ''' tblBeds row matches; in that case the label, type, position and size keep their default
    ''' values.
    ''' </summary>
    Sub New(pID As Integer)
        ID = pID
        colColumns = New List(Of BedColumn)
        colRows = New List(Of BedRow)
        colCells = New List(Of BedCell)

        LoadProperties()
    End Sub

    ''' <summary>
    ''' Reads the tblBeds row for ID by column name. Only the first row is used, and nothing changes
    ''' when there is none.
    ''' </summary>
    Private Sub LoadProperties()
        Using cn As New OleDbConnection(localDBConnectionString)
            Const cstQuery As String = "SELECT * FROM tblBeds WHERE fBedID="
            Dim strQuery As String = cstQuery & ID & ";"
            Dim cmd As New OleDbCommand(strQuery, cn)

            cn.Open()

            Dim rst As OleDb.OleDbDataReader = cmd.ExecuteReader

            If rst.Read Then
                strLabel = rst.GetValue("fLabel")
                BedType = rst.GetValue("fBedTypeID")
                X = rst.GetValue("fX")
                Y = rst.GetValue("fY")
                Length = rst.GetValue("fLength")
                Width = rst.GetValue("fWidth")
            End If
            rst.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds Rows, Columns and Cells for the season, numbers each cell and marks cells that run
    ''' past the bed. When pUseSpecificCultivationIDToDefineDistance is given, layouts 1 and 2 use
    ''' that cultivation's cell for its location instead of the longest or highest one. Cultivations
    ''' are not placed in the cells here; Populate does that and should be called afterwards.
    ''' </summary>
    Sub SetLayout(pSeasonID As Integer, Optional pUseSpecificCultivationIDToDefineDistance As Integer = -1)
        'Determine how the bed is divided by the number of columns and rows
        Dim colNewColumns As New List(Of BedColumn)
        Dim colNewRows As New List(Of BedRow)
        Dim colNewCells As New List(Of BedCell)

        ' -1 means no cultivation is forced. Otherwise this holds the forced cultivation's
        ' location number, which is compared with the location counter in the loops below.
        Dim intLocationNumberOfCultivationToBeUsed As Integer = -1
        If pUseSpecificCultivationIDToDefineDistance <> -1 Then
            intLocationNumberOfCultivationToBeUsed = getFieldValue("tblCultivations", "fCultivationID", pUseSpecificCultivationIDToDefineDistance, "fLocationNumber")
        End If

        Using cn As New OleDbConnection(localDBConnectionString)
            Const cstQuery As String = "SELECT * FROM tblSeasonsBeds WHERE fBedID="
            ' Reads the bed's settings for pSeasonID. With no row, the bed falls back to one row,
            ' one column and one cell covering all of it.
            Dim strQuery As String = cstQuery & ID & " AND fSeasonID=" & pSeasonID & ";"
            Dim cmd As New OleDbCommand(strQuery, cn)
            cn.Open()
            Dim rst As OleDb.OleDbDataReader = cmd.ExecuteReader

            If rst.Read Then
                'If no layout is specified, use the default one from the table
                If LayoutID = 0 Then LayoutID = rst.GetValue("fCultivationLayoutID")
                ' 1 places one cell per location along the Length, 2 stacks them along the Width,
                ' 3 is a grid sized by fRowsCount and fColumnsCount, and any other code gives one
                ' row and one column.
                Select Case LayoutID
                    Case 1
                        '------------------------
                        '- Layout vertical only -
                        '------------------------
                        Dim strGetLocationsQuery As String = "SELECT fPlantID, fCultivationID, fRowsCount, fLocationNumber FROM tblCultivations " _
                            & " WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & ID & " ORDER BY fLocationNumber;"

                        ' Reads this bed's cultivations in location order, so all rows of one
                        ' location arrive together. The season filter here is currentSeasonID, not
                        ' pSeasonID.
                        Dim rstLocations As OleDb.OleDbDataReader = New OleDbCommand(strGetLocationsQuery, cn).ExecuteReader
                        ' Running sum of committed cell lengths, which is the X where the next
                        ' location starts.
                        Dim intPreviousBedCellLimit As Integer = 0
                        ' Location number being gathered. It grows by one on each change, so after
                        ' a skipped number the first row of the next location becomes a cell of
                        ' its own before its later rows are compared.
                        Dim intLocationCounter As Integer = 1
                        ' Cell chosen so far for the current location: the longest one, or the
                        ' forced cultivation's cell when this is the forced location.
                        Dim cellWider As BedCell = Nothing
                        Do While rstLocations.Read
                            ' Each row becomes a fully loaded Cultivation so that
                            ' GetCellIfSideBySide can size its cell from the loaded properties.
                            Dim objPlant As New Cultivation(rstLocations.GetValue("fPlantID"))
                            objPlant.ID = rstLocations.GetValue("fCultivationID")
                            objPlant.LoadCultivationProperties()
                            ' The cell is computed with the limit as it stood before this row. On
                            ' a location change its X is overwritten below with the updated limit.
                            Dim objNewBedCell As BedCell = objPlant.GetCellIfSideBySide(rstLocations.GetValue("fLocationNumber"), intPreviousBedCellLimit, 0, Width)
                            ' Example: rows at locations 1, 1 and 2 with cell lengths 40, 60 and
                            ' 30 keep the 60 cell for location 1 and commit it, then start
                            ' location 2 at X 60. The 30 cell is committed after the loop, which
                            ' gives columns of 60 and 30.
                            If rstLocations.GetValue("fLocationNumber") = intLocationCounter Then
                                If cellWider IsNot Nothing Then
                                    ' With no forced cultivation, or at any other location, the
                                    ' longer cell wins and a tie keeps the earlier one.
                                    If pUseSpecificCultivationIDToDefineDistance = -1 Or intLocationCounter <> intLocationNumberOfCultivationToBeUsed Then
                                        If objNewBedCell.Length > cellWider.Length Then
                                            cellWider = objNewBedCell
                                        End If
                                    Else
                                        ' At the forced location only the forced cultivation's
                                        ' cell replaces the choice, whatever its length. If it is
                                        ' the first row of the location, it was already taken when
                                        ' the location changed.
                                        If objPlant.ID = pUseSpecificCultivationIDToDefineDistance Then
                                            cellWider = objNewBedCell
                                        End If
                                    End If
                                Else
                                    cellWider = objNewBedCell
                                End If
                            Else
                                ' On a location change, the chosen cell of the previous location
                                ' is committed. There is none yet when the first row's location
                                ' number is not 1.
                                If cellWider IsNot Nothing Then
                                    colNewCells.Add(cellWider)
                                    intPreviousBedCellLimit += cellWider.Length
                                End If
                                ' The first cell of the new location becomes the candidate and is
                                ' moved to start where the committed cells end.
                                cellWider = objNewBedCell
                                cellWider.X = intPreviousBedCellLimit
                                intLocationCounter += 1
                            End If
                        Loop
                        rstLocations.Close()

                        'Evaluate last cell
                        If cellWider IsNot Nothing Then
                            colNewCells.Add(cellWider)
                            Cells = colNewCells

                            ' Rows and Columns are emptied in place, so anyone holding these lists
                            ' sees the change. Then one row spans the Width, and each cell gets a
                            ' column of its own length, in Cells order.
                            Rows.Clear()
                            Columns.Clear()

                            Dim objNewRow = New BedRow(Me.Width)
                            Rows.Add(objNewRow)

                            For Each objCell As BedCell In Cells
                                Dim objNewColumn As New BedColumn(objCell.Length)
                                Columns.Add(objNewColumn)
                            Next
                        End If

                    Case 2
                        '------------------------------
                        '- Layout horizontal only -
                        '------------------------------
                        Dim strGetLocationsQuery As String = "SELECT fPlantID, fCultivationID, fRowsCount, fLocationNumber FROM tblCultivations " _
                            & " WHERE fSeasonID=" & currentSeasonID & " AND fBedID=" & ID & " ORDER BY fLocationNumber;"

                        Dim rstLocations As OleDb.OleDbDataReader = New OleDbCommand(strGetLocationsQuery, cn).ExecuteReader
                        ' Running sum of committed cell widths, which is the Y where the next
                        ' location starts. The rest of this case mirrors layout 1 across the
                        ' Width, keeping the widest cell of each location.
                        Dim intPreviousBedCellLimit As Integer = 0
                        Dim intLocationCounter As Integer = 1
                        Dim cellHigher As BedCell = Nothing
                        Do While rstLocations.Read
                            Dim objPlant As New Cultivation(rstLocations.GetValue("fPlantID"))
                            objPlant.ID = rstLocations.GetValue("fCultivationID")
                            objPlant.LoadCultivationProperties()
                            ' Positioned at Y and sized against the bed Length, where layout 1
                            ' uses X and the Width.
                            Dim objNewBedCell As BedCell = objPlant.GetCellIfSideBySide(rstLocations.GetValue("fLocationNumber"), 0, intPreviousBedCellLimit, Length)
                            If rstLocations.GetValue("fLocationNumber") = intLocationCounter Then
                                If cellHigher IsNot Nothing Then
                                    If pUseSpecificCultivationIDToDefineDistance = -1 Or intLocationCounter <> intLocationNumberOfCultivationToBeUsed Then
                                        If objNewBedCell.Width > cellHigher.Width Then
                                            cellHigher = objNewBedCell
                                        End If
                                    Else
                                        If objPlant.ID = pUseSpecificCultivationIDToDefineDistance Then
                                            cellHigher = objNewBedCell
                                        End If
                                    End If
                                Else
                                    cellHigher = objNewBedCell
                                End If
                            Else
                                ' cellHigher is still Nothing here only when the first row's
                                ' location number is not 1. The message reports that, and no
                                ' cell is added.
                                If cellHigher Is Nothing Then
                                    MsgBox("Erreur probable dans la numérotation", MsgBoxStyle.Critical)
                                Else
                                    colNewCells.Add(cellHigher)
                                    intPreviousBedCellLimit += cellHigher.Width
                                End If
                                cellHigher = objNewBedCell
                                cellHigher.Y = intPreviousBedCellLimit
                                intLocationCounter += 1
                            End If
                        Loop
                        rstLocations.Close()

                        'Evaluate last cell
                        If cellHigher IsNot Nothing Then
                            colNewCells.Add(cellHigher)
                            Cells = colNewCells

                            Rows.Clear()
                            Columns.Clear()

                            ' One column spans the Length, and each committed cell adds a row of
                            ' its own Width, in Cells order.
                            Dim objNewColumn = New BedColumn(Me.Length)
                            Columns.Add(objNewColumn)

                            For Each objCell As BedCell In Cells
                                Dim objNewRow = New BedRow(objCell.Width)
                                Rows.Add(objNewRow)
                            Next

                        End If
                    Case 3
                        'Set number of rows
                        Dim intRowsQuantity = rst.GetValue("fRowsCount")
                        ' A null count becomes 1. A count of 0 is not replaced, and the loop then
                        ' adds no row.
                        If IsDBNull(intRowsQuantity) Then intRowsQuantity = 1

                        For intRowIndex As Object = 1 To intRowsQuantity Step 1
                            ' Each row gets an equal share of the Width; for example, Width 120
                            ' with 3 rows gives rows 40 wide.
                            Dim objNewRow = New BedRow(Width / intRowsQuantity)
                            colNewRows.Add(objNewRow)
                        Next
                        Rows = colNewRows

                        'Set number of columns
                        Dim intColumnsQuantity = rst.GetValue("fColumnsCount")
                        If IsDBNull(intColumnsQuantity) Then intColumnsQuantity = 1

                        For intColumnIndex As Object = 1 To intColumnsQuantity Step 1
                            ' Columns share the Length equally in the same way; for example,
                            ' Length 500 with 4 columns gives columns of 125.
                            Dim objNewColumn = New BedColumn(Length / intColumnsQuantity)
                            colNewColumns.Add(objNewColumn)
                        Next
                        Columns = colNewColumns
                    ' Codes other than 1 to 3, including a 0 read from the table, give one row
                    ' across the Width and one column along the Length. Cells are built below only
                    ' when the code is above 2.
                    Case Else
                        Dim objNewRow = New BedRow(Width)
                        colNewRows.Add(objNewRow)
                        Rows = colNewRows

                        Dim objNewColumn = New BedColumn(Length)
                        colNewColumns.Add(objNewColumn)
                        Columns = colNewColumns
                End Select

                ' Layouts 1 and 2 already built Cells in their loops. For higher codes a cell is
                ' made for every row and column pair, numbered from 1 row by row; X grows by
                ' column length and Y by row width. Example: Length 200 and Width 100 split 2 by 2
                ' give cell 1 at (0,0), 2 at (100,0), 3 at (0,50) and 4 at (100,50), each 100 by
                ' 50.
                If LayoutID > 2 Then
                    'Create cells
                    Dim intCellCounter As Integer = 0
                    Dim intCellXPosition As Integer = 0
                    Dim intCellYPosition As Integer = 0
                    For Each objRow As BedRow In colNewRows
                        ' X goes back to the left edge at the start of each row.
                        intCellXPosition = 0
                        For Each objColumn As BedColumn In colNewColumns
                            intCellCounter += 1
                            Dim objCell As New BedCell(intCellCounter, intCellXPosition, intCellYPosition, objColumn.Length, objRow.Width)
                            colNewCells.Add(objCell)
                            intCellXPosition += objColumn.Length
                        Next
                        intCellYPosition += objRow.Width
                    Next

                    Cells = colNewCells
                End If
            Else
                ' With no settings row for this season, the whole bed becomes one cell, number 1,
                ' at (0,0). LayoutID keeps its earlier value, which is 0 on a first call.
                Dim objNewRow = New BedRow(Width)
                colNewRows.Add(objNewRow)
                Rows = colNewRows

                Dim objNewColumn = New BedColumn(Length)
                colNewColumns.Add(objNewColumn)
                Columns = colNewColumns

                Dim objNewCell = New BedCell(1, 0, 0, Length, Width)
                colNewCells.Add(objNewCell)
                Cells = colNewCells
            End If

            rst.Close()

            'Set numbers
            Dim intRowCounter As Integer = 0
            Dim intColumnCounter As Integer = 0

            ' For grids the row counter starts at 1 and the column counter at 0, so the first cell
            ' becomes row 1, column 1.
            If LayoutID = 3 Then
                intRowCounter = 1 And intColumnCounter = 0
            End If

            ' Numbers follow Cells order. Layout 1 gives row 1 with columns 1, 2, 3 and so on;
            ' layout 2 gives column 1 with rows 1, 2, 3; a grid wraps after Columns.Count, so with
            ' 3 columns cell 4 becomes row 2, column 1; any other code puts every cell at row 1,
            ' column 1. GetCellByRowAndColumnNumber and the neighbour checks in Populate rely on
            ' these numbers.
            For Each objCell As BedCell In Cells
                Select Case LayoutID
                    Case 1
                        intRowCounter = 1
                        intColumnCounter += 1

                    Case 2
                        intRowCounter += 1
                        intColumnCounter = 1

                    Case 3
                        intColumnCounter += 1
                        If intColumnCounter > Columns.Count Then
                            intColumnCounter = 1
                            intRowCounter += 1
                        End If
                    Case Else
                        intRowCounter = 1
                        intColumnCounter = 1
                End Select
                objCell.RowNumber = intRowCounter
                objCell.ColumnNumber = intColumnCounter
            Next

            'Indicate oversize cell
            Dim intOverSizeCounter As Integer = 0
            For Each objCell As BedCell In Cells
                If LayoutID = 1 Then
                    intOverSizeCounter += objCell.Length
                    If intOverSizeCounter > Length Then
                        objCell.Oversized = True
                    End If
                ElseIf LayoutID = 2 Then
                    intOverSizeCounter += objCell.Width
                    If intOverSizeCounter > Width Then
                        objCell.Oversized = True
                    End If
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Fills every cell with its cultivations for currentSeasonID and this bed, then optionally
    ''' marks associations. The checks only set flags to positive or switch positive to negative, so
    ''' a cultivation marked negative stays negative for the rest of the call.
    ''' </summary>
    Sub Populate(pSeasonID As Integer, Optional checkBedAssociation As Boolean = False, Optional checkPositionAssociation As Boolean = False)
        'Affect cultivations to cells
        For Each objCell In Cells
            objCell.Populate(currentSeasonID, ID)
        Next

        'Check association if asked
        If checkBedAssociation = True Then
            For Each objBedCell In Cells
                For Each objCultivation In objBedCell.Cultivations
                    For Each objCell In Cells
                        If objCultivation.NegativelyAssociated = False Then
                            For Each objCellCultivation In objCell.Cultivations
                                If objCultivation.PositiveAssociations.IndexOf(objCellCultivation.PlantTypeID) > -1 Then
                                    objCultivation.PositivelyAssociated = True
                                End If
                            Next

                            For Each objCellCultivation In objCell.Cultivations
                                If objCultivation.NegativeAssociations.IndexOf(objCellCultivation.PlantTypeID) > -1 Then
                                    objCultivation.PositivelyAssociated = False
                                    objCultivation.NegativelyAssociated = True
                                    Exit For
                                End If
                            Next
                        End If
                    Next
                Next
            Next

        End If

        'Check association if asked
        If checkPositionAssociation = True Then
            For Each objCell As BedCell In Cells
                Select Case LayoutID
                    Case 1
                        Dim objCellBefore As BedCell = GetCellByRowAndColumnNumber(objCell.RowNumber, objCell.ColumnNumber - 1)
                        If objCellBefore IsNot Nothing Then
                            checkAssociationBetweenCells(objCell, objCellBefore)
                        End If

                        ' The cell is also checked against itself, so cultivations that share a
                        ' cell affect each other.
                        checkAssociationBetweenCells(objCell, objCell)

                        Dim objCellAfter As BedCell = GetCellByRowAndColumnNumber(objCell.RowNumber, objCell.ColumnNumber + 1)
                        If objCellAfter IsNot Nothing Then
                            checkAssociationBetweenCells(objCell, objCellAfter)
                        End If

                    Case 2
                        Dim objCellBefore As BedCell = GetCellByRowAndColumnNumber(objCell.RowNumber - 1, objCell.ColumnNumber)
                        If objCellBefore IsNot Nothing Then
                            checkAssociationBetweenCells(objCell, objCellBefore)
                        End If

                        checkAssociationBetweenCells(objCell, objCell)

                        Dim objCellAfter As BedCell = GetCellByRowAndColumnNumber(objCell.RowNumber + 1, objCell.ColumnNumber)
                        If objCellAfter IsNot Nothing Then
                            checkAssociationBetweenCells(objCell, objCellAfter)
                        End If

                    Case 3
                        '---------------
                        '- Quadrillage -
                        '---------------
                        For intRowCounter As Integer = objCell.RowNumber - 1 To objCell.RowNumber + 1 Step 1
                            For intColumnCounter As Integer = objCell.ColumnNumber - 1 To objCell.ColumnNumber + 1 Step 1
                                Dim objCellAfter As BedCell = GetCellByRowAndColumnNumber(intRowCounter, intColumnCounter)
                                If objCellAfter IsNot Nothing Then
                                    checkAssociationBetweenCells(objCell, objCellAfter)
                                End If
                            Next
                        Next
                    Case Else
                        checkAssociationBetweenCells(objCell, objCell)
                End Select
            Next

        End If

    End Sub

    ''' <summary>
    ''' Marks only pCell_1's cultivations, based on the plant types found in pCell_2, and leaves
    ''' pCell_2 unchanged; this is why Populate visits every cell in turn as pCell_1. A cultivation
    ''' that is already negative is skipped, and a negative match overrides a positive one.
    ''' </summary>
    Private Sub checkAssociationBetweenCells(pCell_1 As BedCell, pCell_2 As BedCell)
        For Each objCell As Cultivation In pCell_1.Cultivations
            If objCell.NegativelyAssociated = False Then
                For Each objCellCultivation In pCell_2.Cultivations
                    If objCell.PositiveAssociations.IndexOf(objCellCultivation.PlantTypeID) > -1 AndAlso objCell.NegativelyAssociated = False Then
                        objCell.PositivelyAssociated = True
                    End If
                Next

                For Each objCellCultivation In pCell_2.Cultivations
                    If objCell.NegativeAssociations.IndexOf(objCellCultivation.PlantTypeID) > -1 Then
                        objCell.PositivelyAssociated = False
                        objCell.NegativelyAssociated = True
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passes each cell into its cultivations through SetLayout before UpdateCultivationProperties,
    ''' so the update works from the current cell geometry. Populate must have run, or the cells
    ''' hold no cultivations.
    ''' </summary>
    Sub UpdateCultivationsProperties()
        For Each objCell As BedCell In Cells
            For Each objCultivation As Cultivation In objCell.Cultivations
                objCultivation.SetLayout(objCell)
                objCultivation.UpdateCultivationProperties()
            Next
        Next
    End Sub

    Property ID() As Integer
        Get
            Return intID
        End Get
        Set(pID As Integer)
            intID = pID
        End Set
    End Property

    Property Label() As String
        Get
            Return strLabel
        End Get
        Set(pLabel As String)
            strLabel = pLabel
        End Set
    End Property

    Property BedType() As Integer
        Get
            Return intBedType
        End Get
        Set(pBedType As Integer)
            intBedType = pBedType
        End Set
    End Property

    Property X() As Integer
        Get
            Return intX
        End Get
        Set(pX As Integer)
            intX = pX
        End Set
    End Property

    Property Y() As Integer
        Get
            Return intY
        End Get
        Set(pY As Integer)
            intY = pY
        End Set
    End Property

    Property Length() As Integer
        Get
            Return intLength
        End Get
        Set(pLength As Integer)
            intLength = pLength
        End Set
    End Property

    Property Width() As Integer
        Get
            Return intWidth
        End Get
        Set(pWidth As Integer)
            intWidth = pWidth
        End Set
    End Property

    ''' <summary>
    ''' Setting a nonzero value before SetLayout overrides the table's layout; setting 0 makes the
    ''' next SetLayout read it from the table again.
    ''' </summary>
    Property LayoutID() As Integer
        Get
            Return intCultivationLayoutID
        End Get
        Set(pLayoutID As Integer)
            intCultivationLayoutID = pLayoutID
        End Set
    End Property

    ''' <summary>
    ''' The setters replace the list reference. SetLayout replaces these lists for most layouts but
    ''' clears Rows and Columns in place for layouts 1 and 2.
    ''' </summary>
    Property Columns() As List(Of BedColumn)
        Get
            Return colColumns
        End Get
        Set(pColumns As List(Of BedColumn))
            colColumns = pColumns
        End Set
    End Property

    Property Rows() As List(Of BedRow)
        Get
            Return colRows
        End Get
        Set(pRows As List(Of BedRow))
            colRows = pRows
        End Set
    End Property

    Property Cells() As List(Of BedCell)
        Get
            Return colCells
        End Get
        Set(pCells As List(Of BedCell))
            colCells = pCells
        End Set
    End Property

    Property BitmapZoomRatio As Decimal
        Get
            Return decRatio
        End Get
        Set(pValue As Decimal)
            decRatio = pValue
        End Set
    End Property

    ''' <summary>
    ''' Draws the bed at BitmapZoomRatio and rebuilds the hover boxes. pDrawCultivationID lists
    ''' cultivations whose plant positions are drawn in blue, and pDrawAllCultivations draws the
    ''' first cultivation of each cell in green; oversized cells use red tones instead. For regular
    ''' beds the icons are drawn inside the same branch, so with neither argument set only the
    ''' outline, the cells, the numbers and any distances appear.
    ''' </summary>
    Function GetBitmap(Optional pDrawCultivationID As List(Of Integer) = Nothing, Optional pDrawAllCultivations As Boolean = False, Optional pShowDistances As Boolean = False, Optional pShowCultivationPictures As Boolean = True) As Bitmap

        ' Length maps to pixel X and Width to pixel Y. One pixel is added so the right and bottom
        ' borders, drawn at exactly Length times the ratio and Width times the ratio, fall inside
        ' the bitmap. Convert.ToInt32 rounds halves to even, so 250.5 becomes 250.
        Dim bmImage As New Bitmap(Convert.ToInt32(Length * decRatio) + 1, Convert.ToInt32(Width * decRatio) + 1)
        Dim g = Graphics.FromImage(bmImage)
        g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit
        Dim objImage As Image
        ' Replaced on each call, so the labels match the scale of the latest bitmap.
        colBoxHelpers = New List(Of BoxHelper)

        Dim intCellNumber As Integer = 1
        Dim intFontSize As Integer
        ' Font size is 12 × ratio rounded down and capped at maxGraphicsFontSize, so 0.5 gives 6.
        ' A ratio below 1/12 still gets 1 point, since Font rejects size 0.
        If Math.Floor(12 * decRatio) > maxGraphicsFontSize Then
            intFontSize = maxGraphicsFontSize
        Else
            intFontSize = Math.Max(1, Math.Floor(12 * decRatio))
        End If
        Dim fntCellNumber = New Font(SystemFonts.DefaultFont.Name, intFontSize)
        Dim brsCellNumber = New SolidBrush(Color.MediumPurple)
        ' Dashed light grey pen used for the bed outline, the cell borders and the ellipse of
        ' non-regular beds.
        Dim regPenOffBorder = New Pen(Color.LightGray, 1)
        regPenOffBorder.DashStyle = Drawing2D.DashStyle.Dash

        Dim intLeftPosition As Integer = 0
        Dim intCultivationWidth As Integer

        ' A regular bed is drawn as a rectangle with its cells. Any other type is drawn as an ellipse
        ' with the first cell's crops in one row.
        If intBedType = modParam.bedType.Regular Then
            ' Smallest icon room over all cells that have cultivations, in bed units: for each
            ' cell, the lesser of its Width divided among its cultivations and its Length. 0 means
            ' not set yet. Example: a cell 200 long and 120 wide with 3 cultivations gives the
            ' lesser of 40 and 200, which is 40.
            Dim intCultivationZoomRatio = 0

            For Each objTempCell As BedCell In colCells
                If objTempCell.Cultivations.Count > 0 Then
                    Dim intCultivationHorizontalZoomRatio As Integer = Math.Floor(objTempCell.Width / objTempCell.Cultivations.Count)
                    Dim intCultivationVerticalZoomRatio As Integer = objTempCell.Length

                    If intCultivationHorizontalZoomRatio < intCultivationVerticalZoomRatio Then
                        Dim intLocalCultivationZoomRatio As Integer = intCultivationHorizontalZoomRatio
                        If intCultivationZoomRatio = 0 Then intCultivationZoomRatio = intLocalCultivationZoomRatio
                        If intLocalCultivationZoomRatio < intCultivationZoomRatio Then intCultivationZoomRatio = intLocalCultivationZoomRatio
                    Else
                        Dim intLocalCultivationZoomRatio As Integer = intCultivationVerticalZoomRatio
                        If intCultivationZoomRatio = 0 Then intCultivationZoomRatio = intLocalCultivationZoomRatio
                        If intLocalCultivationZoomRatio < intCultivationZoomRatio Then intCultivationZoomRatio = intLocalCultivationZoomRatio
                    End If
                End If


            Next

            ' Icon width in pixels is that room times the zoom, rounded down, capped at
            ' defaultCultivationIconSize and raised to at least defaultCultivationMinSize. With
            ' the 40 above and a ratio of 0.5 it is 20, unless those bounds change it.
            If intCultivationZoomRatio * decRatio > defaultCultivationIconSize Then
                intCultivationWidth = defaultCultivationIconSize
            Else
                intCultivationWidth = Math.Floor(intCultivationZoomRatio * decRatio)
            End If

            If intCultivationWidth < defaultCultivationMinSize Then intCultivationWidth = defaultCultivationMinSize

            g.DrawRectangle(regPenOffBorder, 0, 0, Length * decRatio, Width * decRatio)

            ' Set when any cell is oversized, so the warning icon is drawn once after all cells.
            Dim blnOversized As Boolean = False
            For Each objCell As BedCell In colCells
                If objCell.Oversized Then blnOversized = True

                ' Start of a centred row of icons: layout 1 stacks them down the cell's Width,
                ' other layouts run them along its Length. Example: X 100, Length 200, ratio 0.5,
                ' icon 20 and 3 cultivations give 100 minus 30, so the icons sit at 70, 90 and 110
                ' and span 70 to 130 around the centre at 100.
                If LayoutID = 1 Then
                    intLeftPosition = Math.Floor((objCell.Y + (objCell.Width / 2)) * decRatio - ((intCultivationWidth / 2) * objCell.Cultivations.Count))
                Else
                    intLeftPosition = Math.Floor((objCell.X + (objCell.Length / 2)) * decRatio - ((intCultivationWidth / 2) * objCell.Cultivations.Count))
                End If
                g.DrawRectangle(regPenOffBorder, objCell.X * decRatio, objCell.Y * decRatio, objCell.Length * decRatio, objCell.Width * decRatio)

                If pDrawCultivationID IsNot Nothing Or pDrawAllCultivations = True Then
                    Dim intCultivationCounter As Integer = 0
                    For Each objCultivation As Cultivation In objCell.Cultivations
                        intCultivationCounter += 1
                        ' Plant positions are drawn only when both spacings are positive; the icon
                        ' below is drawn either way.
                        If objCultivation.SpaceBetweenPlants > 0 And objCultivation.SpaceBetweenRows > 0 Then
                            Dim objPen As Pen
                            Dim blnDraw As Boolean = False
                            ' A missing list is replaced by an empty one so Contains can be
                            ' called; the empty list matches nothing.
                            If pDrawCultivationID Is Nothing Then pDrawCultivationID = New List(Of Integer)
                            If pDrawCultivationID.Contains(objCultivation.ID) Then
                                blnDraw = True
                                If objCell.Oversized = False Then
                                    objPen = New Pen(Color.Blue, 1)
                                Else
                                    objPen = New Pen(Color.IndianRed, 1)
                                End If
                            ElseIf pDrawAllCultivations = True And intCultivationCounter = 1 Then
                                blnDraw = True
                                If objCell.Oversized = False Then
                                    objPen = New Pen(Color.LightGreen, 1)
                                Else
                                    objPen = New Pen(Color.Red, 1)
                                End If
                            End If

                            ' Layout code 5 shows icons but no plant positions. objPen has been
                            ' assigned whenever blnDraw is True.
                            If blnDraw And LayoutID <> 5 Then
                                ' Half the plant spacing. Each plant is drawn as a circle of that
                                ' diameter whose box starts half a spacing to the left of and
                                ' above the plant's point.
                                Dim intDecalege = objCultivation.SpaceBetweenPlants / 2

                                Dim intCounter As Integer = 0

                                ' Horizontal rows run along the Length. The Width left over after
                                ' the row gaps is split evenly above and below, and the Length
                                ' left over after the plant gaps (PlantsQuantity divided by
                                ' RowsCount per row) is split left and right. Example: a cell 100
                                ' long and 60 wide with 2 rows, 6 plants and spacing 30 both ways
                                ' gives margins of 15 above and 20 at the left, plants at X+20,
                                ' X+50 and X+80, and then the next row at Y+45.
                                Select Case objCultivation.Layout
                                    Case Cultivation.lstLayout.Horizontal
                                        For intLinesCounter As Integer = 0 To objCultivation.RowsCount - 1 Step 1
                                            Dim intBelow = objCell.Width - ((objCultivation.RowsCount - 1) * objCultivation.SpaceBetweenRows)
                                            Dim intAfter As Integer
                                            If objCultivation.RowsCount = 1 Then
                                                intAfter = objCell.Length - ((objCultivation.PlantsQuantity - 1) * objCultivation.SpaceBetweenPlants)
                                            Else
                                                intAfter = objCell.Length - ((objCultivation.PlantsQuantity / objCultivation.RowsCount) - 1) * objCultivation.SpaceBetweenPlants
                                            End If

                                            Dim intX = objCell.X + (intAfter / 2)
                                            Dim intY = objCell.Y + (intBelow / 2)
                                            ' This single loop places all PlantsQuantity plants
                                            ' and wraps to the next row by itself. intCounter is
                                            ' declared outside the enclosing For and is not reset
                                            ' between its passes.
                                            Do
                                                Dim tmpRec As New Rectangle((intX - intDecalege) * Convert.ToDouble(decRatio),
                                                                           (intY - intDecalege) * Convert.ToDouble(decRatio),
                                                                           intDecalege * decRatio,
                                                                           intDecalege * decRatio)
                                                g.DrawEllipse(objPen, tmpRec)
                                                intX += objCultivation.SpaceBetweenPlants

                                                ' The position tested is the next plant's point, so
                                                ' a plant may sit exactly on the right edge but not
                                                ' beyond it.
                                                If intX - intDecalege + intDecalege > objCell.X + objCell.Length Then
                                                    intY += objCultivation.SpaceBetweenRows
                                                    intX = objCell.X + (intAfter / 2)
                                                End If
                                                intCounter += 1

                                            Loop Until intCounter >= objCultivation.PlantsQuantity
                                        Next

                                    ' Mirror of the horizontal case: plants advance along Y within
                                    ' the cell's Width, rows step along X, and the margins come
                                    ' from the Width for plants and from the Length for rows.
                                    Case Cultivation.lstLayout.Vertical
                                        For intLinesCounter As Integer = 0 To objCultivation.RowsCount - 1 Step 1
                                            Dim intBelow = objCell.Length - ((objCultivation.RowsCount - 1) * objCultivation.SpaceBetweenRows)
                                            Dim intAfter As Integer
                                            If objCultivation.RowsCount = 1 Then
                                                intAfter = objCell.Width - ((objCultivation.PlantsQuantity - 1) * objCultivation.SpaceBetweenPlants)
                                            Else
                                                intAfter = objCell.Width - ((objCultivation.PlantsQuantity / objCultivation.RowsCount) - 1) * objCultivation.SpaceBetweenPlants
                                            End If

                                            Dim intY = objCell.Y + (intAfter / 2)
                                            Dim intX = objCell.X + (intBelow / 2)
                                            Do
                                                Dim tmpRec As New Rectangle((intX - intDecalege) * Convert.ToDouble(decRatio),
                                                                        (intY - intDecalege) * Convert.ToDouble(decRatio),
                                                                        intDecalege * decRatio,
                                                                        intDecalege * decRatio)
                                                g.DrawEllipse(objPen, tmpRec)
                                                intY += objCultivation.SpaceBetweenPlants

                                                ' A plant may sit exactly on the bottom edge; the
                                                ' next position past it starts a new column of
                                                ' plants.
                                                If intY + intDecalege - intDecalege > objCell.Y + objCell.Width Then
                                                    intX += objCultivation.SpaceBetweenRows
                                                    intY = objCell.Y + (intAfter / 2)
                                                End If
                                                intCounter += 1

                                            Loop Until intCounter >= objCultivation.PlantsQuantity
                                        Next
                                End Select

                            End If
                        End If

                        ' Each icon is centred across the cell on one axis and placed at
                        ' intLeftPosition on the other; intLeftPosition then moves one icon width
                        ' for each cultivation drawn.
                        If pShowCultivationPictures Then
                            'Add an image of the cultivation
                            Dim intCultiPlantPixelX As Integer
                            Dim intCultiPlantPixelY As Integer
                            If LayoutID = 1 Then
                                intCultiPlantPixelX = (objCell.X + (objCell.Length / 2)) * decRatio - (intCultivationWidth / 2)
                                intCultiPlantPixelY = intLeftPosition
                            Else
                                intCultiPlantPixelX = intLeftPosition
                                intCultiPlantPixelY = (objCell.Y + (objCell.Width / 2)) * decRatio - (intCultivationWidth / 2)
                            End If

                            Dim tmpRec As New Rectangle(intCultiPlantPixelX, intCultiPlantPixelY,
                                                    intCultivationWidth, intCultivationWidth)
                            ' The hover box is added only when the image file loads. Any
                            ' exception, such as a missing file, goes to the catch, which draws
                            ' the fallback resource with no hover label.
                            Try
                                Dim intPlantTypeID As Integer = getFieldValue("tblPlants", "fPlantID", objCultivation.PlantID, "fPlantTypeID")
                                objImage =
                                Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/" & intPlantTypeID & ".png")

                                Dim objNewBoxHelper As New BoxHelper
                                With objNewBoxHelper
                                    .XInPixel = intCultiPlantPixelX
                                    .YInPixel = intCultiPlantPixelY
                                    .WidthInPixel = intCultivationWidth
                                    .LengthInPixel = intCultivationWidth
                                    ' The hover text is the plant's label from the column whose
                                    ' name ends in langFR, followed by the quantity in brackets
                                    ' when it is above zero.
                                    .Label = getFieldValue("tblPlants", "fPlantID", objCultivation.PlantID, "fLabel_" & langFR)
                                    If objCultivation.PlantsQuantity > 0 Then
                                        .Label &= " (" & objCultivation.PlantsQuantity & ")"
                                    End If
                                End With
                                colBoxHelpers.Add(objNewBoxHelper)

                            Catch Exception As Exception
                                objImage = My.Resources.unfound.ToBitmap
                            End Try

                            g.DrawImage(objImage, tmpRec)
                            intLeftPosition += intCultivationWidth
                        End If
                    Next
                End If

                ' Measurements are drawn for the first grid cell only, or for any non-grid cell
                ' larger than 50 pixels in both directions; And binds tighter than Or, so the
                ' condition groups as laid out on each line.
                If pShowDistances = True And
                        (LayoutID = 3 And intCellNumber = 1 Or
                        LayoutID <> 3 And objCell.Length * decRatio > 50 And objCell.Width * decRatio > 50) Then


                    ' Orange arrows run along the bottom and right edges, moved inward by
                    ' distanceLineOffset, and are labelled with the cell's Length and, in vertical
                    ' text, its Width, in bed units. The 18 pixel shifts move the text off the
                    ' lines.
                    Dim objBrush = Brushes.Orange
                    Dim objPen = New Pen(objBrush)
                    Dim objFont = New Font("Courier New", 12, FontStyle.Bold)
                    Dim objTextBrush = New SolidBrush(Color.Orange)

                    objPen.StartCap = Drawing2D.LineCap.ArrowAnchor
                    objPen.EndCap = Drawing2D.LineCap.ArrowAnchor

                    Dim localstringFormat As New StringFormat()
                    localstringFormat.FormatFlags = StringFormatFlags.DirectionVertical

                    g.DrawLine(objPen,
                                   objCell.X * decRatio,
                                   ((objCell.Y + objCell.Width) * decRatio) - distanceLineOffset,
                                   (objCell.X + objCell.Length) * decRatio,
                                   ((objCell.Y + objCell.Width) * decRatio) - distanceLineOffset)

                    g.DrawString(objCell.Length,
                                     objFont, objTextBrush,
                                     ((objCell.X + (objCell.Length / 2)) * decRatio) - 18,
                                     ((objCell.Y + objCell.Width) * decRatio) - distanceLineOffset - 18)

                    g.DrawLine(objPen,
                                   ((objCell.X + objCell.Length) * decRatio) - distanceLineOffset,
                                   (objCell.Y * decRatio),
                                   ((objCell.X + objCell.Length) * decRatio) - distanceLineOffset,
                                   (objCell.Y + objCell.Width) * decRatio)

                    g.DrawString(objCell.Width,
                                 objFont, objTextBrush,
                                 ((objCell.X + objCell.Length) * decRatio) - distanceLineOffset - 18,
                                 ((objCell.Y + (objCell.Width / 2)) * decRatio) - 18,
                                 localstringFormat)

                End If

                ' Cell numbers are written only when there is more than one cell. They follow
                ' Cells order, the same numbers GetCellByNumber accepts.
                If colCells.Count > 1 Then g.DrawString(intCellNumber, fntCellNumber, brsCellNumber, objCell.X * decRatio, objCell.Y * decRatio)
                intCellNumber += 1
            Next

            ' The warning sits in the bitmap's bottom-right corner. Its hover label is added
            ' before the image is loaded, so the label remains even when the fallback resource is
            ' drawn.
            If blnOversized Then
                Try
                    Dim objNewBoxHelper As New BoxHelper
                    With objNewBoxHelper
                        .XInPixel = (Length * decRatio) - intCultivationWidth
                        .YInPixel = (Width * decRatio) - intCultivationWidth
                        .WidthInPixel = intCultivationWidth
                        .LengthInPixel = intCultivationWidth
                        .Label = "Des cultures dépassent de la planches. Réduisez le nombre de lignes."
                    End With
                    colBoxHelpers.Add(objNewBoxHelper)

                    objImage =
                    Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/attention.png")
                Catch Exception As Exception
                    objImage = My.Resources.unfound.ToBitmap
                End Try

                Dim tmpRec As New Rectangle(Convert.ToInt32(Length * decRatio) - intCultivationWidth,
                                                        Convert.ToInt32(Width * decRatio) - intCultivationWidth,
                                                        intCultivationWidth, intCultivationWidth)
                g.DrawImage(objImage, tmpRec)
            End If

        Else
            ' Any other bed type is drawn as an ellipse filling the bitmap and shows only the
            ' first cell's cultivations. Cells must hold at least one cell, or indexing it throws.
            ' The icons here do not depend on the draw arguments and have no minimum size.
            Dim tmpRec As New Rectangle(0, 0, Convert.ToInt32(Length * decRatio), Convert.ToInt32(Width * decRatio))
            g.DrawEllipse(regPenOffBorder, tmpRec)

            Dim objTempCell As BedCell = colCells(0)
            If pShowCultivationPictures Then
                If objTempCell.Cultivations.Count > 0 Then
                    ' Icon width is the cell's Length in pixels divided among its cultivations,
                    ' capped at defaultCultivationIconSize.
                    If objTempCell.Length * decRatio / objTempCell.Cultivations.Count > defaultCultivationIconSize Then
                        intCultivationWidth = defaultCultivationIconSize
                    Else
                        intCultivationWidth = objTempCell.Length * decRatio / objTempCell.Cultivations.Count
                    End If

                    ' Centres the row of icons on the bitmap's middle: half the scaled Length
                    ' minus half of all icon widths together. Example: Length 200 at 0.5 with 2
                    ' cultivations gives 50-pixel icons if the cap allows, starting at 50 minus 25
                    ' minus 25, which is 0.
                    intLeftPosition = Math.Floor((objTempCell.Length * decRatio / 2) - (intCultivationWidth / 2) - (intCultivationWidth / 2) * (objTempCell.Cultivations.Count - 1))
                    Dim intTopPosition = (objTempCell.Y + (objTempCell.Width / 2)) * decRatio - (intCultivationWidth / 2)

                    For Each objCultivation As Cultivation In objTempCell.Cultivations
                        'Add an image of the cultivation
                        Dim tmpCultivationRec = New Rectangle(intLeftPosition, intTopPosition,
                                                        intCultivationWidth, intCultivationWidth)
                        ' As for regular beds, a hover box is recorded only when the image loads.
                        Try
                            Dim intPlantTypeID As Integer = getFieldValue("tblPlants", "fPlantID", objCultivation.PlantID, "fPlantTypeID")
                            objImage =
                                Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/" & intPlantTypeID & ".png")

                            Dim objNewBoxHelper As New BoxHelper
                            With objNewBoxHelper
                                .XInPixel = intLeftPosition
                                .YInPixel = intTopPosition
                                .WidthInPixel = intCultivationWidth
                                .LengthInPixel = intCultivationWidth
                                .Label = getFieldValue("tblPlants", "fPlantID", objCultivation.PlantID, "fLabel_" & langFR)
                                If objCultivation.PlantsQuantity > 0 Then
                                    .Label &= " (" & objCultivation.PlantsQuantity & ")"
                                End If
                            End With
                            colBoxHelpers.Add(objNewBoxHelper)
                        Catch Exception As Exception
                            objImage = My.Resources.unfound.ToBitmap
                        End Try

                        g.DrawImage(objImage, tmpCultivationRec)
                        intLeftPosition += intCultivationWidth
                    Next
                End If
            End If
        End If

        Return bmImage
    End Function

    ''' <summary>
    ''' Picks the ratio that fits the whole bed into a box of the given pixel size, which is the
    ''' smaller of the two axis ratios. Example: a 500 by 100 pixel box for a bed 1000 long and 120
    ''' wide gives 0.5 and about 0.83, so 0.5 is used. A Length or Width of zero gives an infinite
    ''' quotient, which a Decimal cannot hold, so the conversion throws.
    ''' </summary>
    Sub BitmapZoomAdjust(pPixelLength As Integer, pPixelWidth As Integer)
        Dim decLengthRatio As Decimal = pPixelLength / Length
        Dim decWidthRatio As Decimal = pPixelWidth / Width

        If decLengthRatio > decWidthRatio Then
            BitmapZoomRatio = decWidthRatio
        Else
            BitmapZoomRatio = decLengthRatio
        End If

    End Sub

    ''' <summary>
    ''' Returns the 1-based number of the cell at a point in bed units by walking Rows from top to
    ''' bottom and Columns from left to right, the same order SetLayout uses to build grid cells;
    ''' returns 0 when the point is outside. Edges are inclusive, so a point on a shared border
    ''' belongs to the earlier cell. Example: columns of 100 and 100 with rows of 50 and 50 put
    ''' (150, 20) in cell 2 and (50, 60) in cell 3.
    ''' </summary>
    Function GetCellNumber(pX As Integer, pY As Integer) As Integer
        Dim intCellLimitTop As Integer = 0
        Dim intCellNumber As Integer = 1
        Dim intRowCounter As Integer = 0

        For intRowCounter = 0 To colRows.Count - 1
            Dim intCellLimitLeft As Integer = 0
            For intColumnCounter = 0 To colColumns.Count - 1
                If pY >= intCellLimitTop And pY <= colRows(intRowCounter).Width + intCellLimitTop And pX >= intCellLimitLeft And pX <= colColumns(intColumnCounter).Length + intCellLimitLeft Then
                    Return intCellNumber
                End If
                intCellLimitLeft += colColumns(intColumnCounter).Length
                intCellNumber += 1
            Next
            intCellLimitTop += colRows(intRowCounter).Width
        Next

        Return 0
    End Function

    ''' <summary>
    ''' 1-based lookup into Cells. Numbers past the end give Nothing, while 0 or a negative number
    ''' makes the list index throw.
    ''' </summary>
    Function GetCellByNumber(pNumber As Integer) As BedCell
        If pNumber <= Cells.Count Then
            Return Cells(pNumber - 1)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Finds the cell whose rectangle contains the point in bed units, edges included. When cells
    ''' touch, the first match in Cells order wins; Nothing means no cell contains the point.
    ''' </summary>
    Function GetCell(pX As Integer, pY As Integer) As BedCell
        For Each objCell As BedCell In colCells
            If pX >= objCell.X And pX <= objCell.X + objCell.Length And pY >= objCell.Y And pY <= objCell.Y + objCell.Width Then
                Return objCell
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Linear search on the numbers SetLayout assigned. It returns Nothing when no cell has that
    ''' pair, which is how the neighbour checks in Populate detect edges.
    ''' </summary>
    Function GetCellByRowAndColumnNumber(pRowNumber As Integer, pColumnNumber As Integer) As BedCell
        For Each objCell As BedCell In Cells
            If objCell.RowNumber = pRowNumber And objCell.ColumnNumber = pColumnNumber Then
                Return objCell
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Puts pCultivationID at pNewLocation, then shifts every other cultivation of this bed in the
    ''' current season that held pNewLocation by minus pIncrement. The two swap when pIncrement
    ''' equals the distance moved; for example, moving from 2 to 3 with pIncrement 1 sends the
    ''' former occupant of 3 to 2. Returns True only when both updates succeed; if the second fails,
    ''' the first stays written. SetLayout rebuilds the cells, but Populate is not called.
    ''' </summary>
    Function Renumber(pIncrement As Integer, pNewLocation As Integer, pCultivationID As Integer) As Boolean

        If executeQuery("Mise à jour numéro d'emplacement", "UPDATE tblCultivations SET fLocationNumber=" & pNewLocation & " WHERE fCultivationID=" & pCultivationID & ";", Nothing) Then
            'Update all other cultivation with a location number of (pIncrement) higher than the new numero with this one
            If executeQuery("Mise à jour numéro d'emplacement", "UPDATE tblCultivations SET fLocationNumber=fLocationNumber-" & pIncrement & " WHERE fBedID=" & ID & " AND fSeasonID=" & currentSeasonID & " AND fLocationNumber=" & pNewLocation & " AND fCultivationID<>" & pCultivationID & ";", Nothing) Then
                SetLayout(currentSeasonID)
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Status code for a new cultivation, taken from its timeline's seeding process: 2 when the
    ''' process code is PLANTING, and 1 otherwise.
    ''' </summary>
    Private Function GetCultivationFirstStatus(pTimelineID As Integer) As Integer

        Dim intSeedingProcessID As Integer = getFieldValue("tblTimelines", "fTimelineID", pTimelineID, "fSeedingProcessID")
        Dim strSeedingCode As String = getFieldValue("tblSeedingProcesses", "fSeedingProcessID", intSeedingProcessID, "fSeedingCode")
        If strSeedingCode = "PLANTING" Then
            Return 2
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Creates a cultivation of pPlantID in this bed for the current season on a copy of
    ''' pTimelineID. It returns the new ID, or -1 when the timeline copy or the insert fails.
    ''' pQuantity means rows for layouts 1 and 2, is ignored for 3 and 4 (the cell evaluation
    ''' decides), and is the plant count otherwise; pNewLocation is used only by the grid.
    ''' </summary>
    Function AddCultivation(pPlantID As Integer, pTimelineID As Integer, pQuantity As Integer, Optional pNewLocation As Integer = 1) As Integer
        'Get spaces between row and plants
        Dim intSpaceBetweenPlants As Integer = getFieldValue("tblPlants", "fPlantID", pPlantID, "fSpaceBetweenPlants")
        Dim intSpaceBetweenRows As Integer = getFieldValue("tblPlants", "fPlantID", pPlantID, "fSpaceBetweenRows")
        Dim intCultivationStatusID As Integer = GetCultivationFirstStatus(pTimelineID)

        ' Each cultivation gets its own copy of the timeline; a result of 0 or less means the copy
        ' failed.
        Dim intDuplicatedTimelineID As Integer = DuplicateTimeline(pTimelineID)
        If intDuplicatedTimelineID > 0 Then
            ' The ID is reserved before the insert and is the value returned on success.
            Dim intNexID As Integer = getNewID("tblCultivations", "fCultivationID", 1, 1)

            Dim strInsertingQuery As String = ""
            Dim intQuantity As Integer = -1
            Dim intBackup As Integer = 0
            Dim intEstimatedRowsCount As Integer = 0
            Select Case LayoutID
                Case 1
                    'Vertical layout
                    'get a new location number
                    Dim intNewLocationNumber = getValueFromQuery("SELECT MAX(fLocationNumber) AS fMaxLocationNumber FROM tblCultivations WHERE fBedID=" & ID & " AND fSeasonID=" & currentSeasonID & ";", "fMaxLocationNumber", Nothing)

                    If Not IsNumeric(intNewLocationNumber) Then intNewLocationNumber = 0
                    intNewLocationNumber += 1

                    intEstimatedRowsCount = pQuantity

                    ' Plants per row times rows. Example: a bed Width of 120 with spacing
                    ' 30 and 2 rows gives 8. A spacing of 0 makes the division infinite, and the
                    ' Integer assignment throws.
                    intQuantity = Math.Floor(Width / intSpaceBetweenPlants) * intEstimatedRowsCount
                    ' Backup plants are the quantity times cultivationBackupPercentage, rounded
                    ' up, so any fraction adds a whole plant.
                    intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    ' Bed layout 1 stores sowing layout 2, and bed layout 2 stores sowing layout
                    ' 1; MoveCultivation uses the same pairing.
                    strInsertingQuery = "INSERT INTO tblCultivations(fCultivationID, fCultivationStatusID, fPlantID, fBedID, fLocationNumber, fSeasonID, fTimelineID, fQuantity, fBackup, fRowsCount, fSpaceBetweenRows, fSpaceBetweenPlants, fSowingLayoutID) " _
                        & " VALUES(" & intNexID & ", " & intCultivationStatusID & ", " & pPlantID & ", " & ID & ", " & intNewLocationNumber & ", " & currentSeasonID & ", " & intDuplicatedTimelineID & ", " & intQuantity & ", " & intBackup & ", " & intEstimatedRowsCount & ", " & intSpaceBetweenRows & ", " & intSpaceBetweenPlants & ", 2);"

                Case 2
                    'Horizontal layout
                    'get a new location number
                    Dim intNewLocationNumber = getValueFromQuery("SELECT MAX(fLocationNumber) AS fMaxLocationNumber FROM tblCultivations WHERE fBedID=" & ID & " AND fSeasonID=" & currentSeasonID & ";", "fMaxLocationNumber", Nothing)

                    If Not IsNumeric(intNewLocationNumber) Then intNewLocationNumber = 0
                    intNewLocationNumber += 1

                    intEstimatedRowsCount = pQuantity

                    ' Same as layout 1, except that plants per row come from the bed Length; for
                    ' example, Length 500 with spacing 25 and 2 rows gives 40.
                    intQuantity = Math.Floor(Length / intSpaceBetweenPlants) * pQuantity
                    intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    strInsertingQuery = "INSERT INTO tblCultivations(fCultivationID, fCultivationStatusID, fPlantID, fBedID, fLocationNumber, fSeasonID, fTimelineID, fQuantity, fBackup, fRowsCount, fSpaceBetweenRows, fSpaceBetweenPlants, fSowingLayoutID) " _
                        & " VALUES(" & intNexID & ", " & intCultivationStatusID & ", " & pPlantID & ", " & ID & ", " & intNewLocationNumber & ", " & currentSeasonID & ", " & intDuplicatedTimelineID & ", " & intQuantity & ", " & intBackup & ", " & intEstimatedRowsCount & ", " & intSpaceBetweenRows & ", " & intSpaceBetweenPlants & ", 1);"

                Case 3
                    'Grid
                    Dim intLayoutID As Integer

                    ' The grid target is the cell numbered pNewLocation; a number past the last
                    ' cell gives Nothing, and reading its Length then throws. The sowing layout
                    ' follows the cell's longer side, and a tie gives 2.
                    Dim objTargetCell As BedCell = GetCellByNumber(pNewLocation)
                    If objTargetCell.Length > objTargetCell.Width Then
                        intLayoutID = 1
                    Else
                        intLayoutID = 2
                    End If

                    ' EvaluateCultivation is given -1 because no stored cultivation exists yet,
                    ' and it supplies the quantity and rows. When it returns Nothing,
                    ' strInsertingQuery keeps its empty value.
                    Dim objTempCultivation As Cultivation = objTargetCell.EvaluateCultivation(pPlantID, -1, intLayoutID)
                    Dim intEstimatedRowsCount2 As Integer = 0

                    If Not objTempCultivation Is Nothing Then
                        intQuantity = objTempCultivation.PlantsQuantity
                        intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                        intEstimatedRowsCount2 = objTempCultivation.RowsCount

                        strInsertingQuery = "INSERT INTO tblCultivations(fCultivationID, fCultivationStatusID, fPlantID, fBedID, fLocationNumber, fSeasonID, fTimelineID, fQuantity, fBackup, fSpaceBetweenRows, fSpaceBetweenPlants, fSowingLayoutID, fRowsCount) " _
                        & " VALUES(" & intNexID & ", " & intCultivationStatusID & ", " & pPlantID & ", " & ID & ", " & pNewLocation & ", " & currentSeasonID & ", " & intDuplicatedTimelineID & ", " & intQuantity & ", " & intBackup & ", " & intSpaceBetweenRows & ", " & intSpaceBetweenPlants & ", " & intLayoutID & ", " & intEstimatedRowsCount2 & ");"
                    End If

                Case 4
                    'Whole bed
                    Dim objTargetCell As BedCell = Cells(0)

                    Dim intLayoutID As Integer
                    If objTargetCell.Length > objTargetCell.Width Then
                        intLayoutID = 1
                    Else
                        intLayoutID = 2
                    End If

                    Dim objTempCultivation As Cultivation = objTargetCell.EvaluateCultivation(pPlantID, -1, intLayoutID)
                    Dim intEstimatedRowsCount2 As Integer = 0

                    If Not objTempCultivation Is Nothing Then
                        intQuantity = objTempCultivation.PlantsQuantity
                        intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                        intEstimatedRowsCount2 = objTempCultivation.RowsCount

                        strInsertingQuery = "INSERT INTO tblCultivations(fCultivationID, fCultivationStatusID, fPlantID, fBedID, fLocationNumber, fSeasonID, fTimelineID, fQuantity, fBackup, fSpaceBetweenRows, fSpaceBetweenPlants, fSowingLayoutID, fRowsCount) " _
                        & " VALUES(" & intNexID & ", " & intCultivationStatusID & ", " & pPlantID & ", " & ID & ", 1, " & currentSeasonID & ", " & intDuplicatedTimelineID & ", " & intQuantity & ", " & intBackup & ", " & intSpaceBetweenRows & ", " & intSpaceBetweenPlants & ", " & intLayoutID & ", " & intEstimatedRowsCount2 & ");"
                    End If

                Case Else
                    'Other layouts
                    intQuantity = pQuantity
                    intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    strInsertingQuery = "INSERT INTO tblCultivations(fCultivationID, fCultivationStatusID, fPlantID, fBedID, fLocationNumber, fSeasonID, fTimelineID, fQuantity, fBackup, fSpaceBetweenRows,fSpaceBetweenPlants, fSowingLayoutID) " _
                        & " VALUES(" & intNexID & ", " & intCultivationStatusID & ", " & pPlantID & ", " & ID & ", 1, " & currentSeasonID & ", " & intDuplicatedTimelineID & ", " & intQuantity & ", " & intBackup & ", " & intSpaceBetweenRows & ", " & intSpaceBetweenPlants & ", 1);"
            End Select

            If executeQuery("Ajout d'une culture", strInsertingQuery, Nothing) Then
                ' SetLayout runs before Populate because Populate fills whichever cells exist at
                ' that moment.
                SetLayout(currentSeasonID)
                Populate(currentSeasonID)
                Return intNexID
            End If

        Else
            MsgBox("Impossible de créer le calendrier de culture", MsgBoxStyle.Critical)
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Recomputes a stored cultivation by reading its location and rows count and passing them to
    ''' MoveCultivation as a move into this bed, with no superposition and no copy. For layouts 1
    ''' and 2 this gives it location MAX+1 with its stored rows count.
    ''' </summary>
    Sub UpdateCultivation(pCultivationID As Integer)
        Dim intNewLocationNumber = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fLocationNumber")
        Dim intRowsCount = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fRowsCount")

        MoveCultivation(pCultivationID, intNewLocationNumber, intRowsCount)
    End Sub

    ''' <summary>
    ''' Moves pCultivationID into this bed, or, with pCreateACopy, inserts a copy here, and
    ''' recomputes quantity, backup, rows and sowing layout for this bed's layout. pSuperpose
    ''' applies to layouts 1 and 2: the cultivation joins location pNewLocation and takes its
    ''' figures from that cell's evaluation instead of being appended at a new last location.
    ''' Nothing is written when the cultivation is missing, the timeline copy fails, or a grid or
    ''' whole-bed cell has no room.
    ''' </summary>
    Sub MoveCultivation(pCultivationID As Integer, Optional pNewLocation As Integer = 1, Optional pRowsCount As Integer = 1, Optional pSuperpose As Boolean = False, Optional pCreateACopy As Boolean = False)
        Dim strInsertingQuery As String = ""
        Dim intQuantity As Integer = -1
        Dim intBackup As Integer = 0
        Dim intEstimatedRowsCount As Integer = 0

        ' Read from the stored row; intBedID is the bed the cultivation is leaving, which may
        ' differ from this one.
        Dim intPlantID, intSpaceBetweenPlants, intSpaceBetweenRows, intSeasonID, intTimelineID, intLocationNumber, intBedID As Integer

        Dim intLayoutID As Integer
        Using cn As New OleDbConnection(localDBConnectionString)
            Const cstQuery As String = "SELECT * FROM tblCultivations WHERE fCultivationID="
            Dim strQuery As String = cstQuery & pCultivationID & ";"
            Dim cmd As New OleDbCommand(strQuery, cn)

            cn.Open()

            Dim rst As OleDb.OleDbDataReader = cmd.ExecuteReader

            If rst.Read Then
                intPlantID = rst.GetValue("fPlantID")
                intSpaceBetweenPlants = rst.GetValue("fSpaceBetweenPlants")
                intSpaceBetweenRows = rst.GetValue("fSpaceBetweenRows")
                intSeasonID = rst.GetValue("fSeasonID")
                intTimelineID = rst.GetValue("fTimelineID")
                intLocationNumber = rst.GetValue("fLocationNumber")
                intBedID = rst.GetValue("fBedID")
            Else
                ' Leaving from inside the Using block still disposes the connection.
                Exit Sub
            End If
        End Using

        ' A timeline copy is made on every path that reaches here. The copy and the first status
        ' are written only when pCreateACopy inserts a new row.
        Dim intCultivationFirstStatus As Integer = GetCultivationFirstStatus(intTimelineID)
        Dim intDuplicatedTimelineID As Integer = DuplicateTimeline(intTimelineID)
        ' GetCultivationFirstStatus returns only 1 or 2, so this test depends on the timeline copy
        ' succeeding.
        If intCultivationFirstStatus >= 1 And intDuplicatedTimelineID >= 1 Then

            Dim intNewLocationNumber

            Select Case LayoutID
                Case 1
                    'Vertical layout
                    intLayoutID = 2

                    'get a new location number
                    If pSuperpose = False Then
                        ' Appends after the highest location used in this bed and season, or at 1
                        ' when there is none.
                        intNewLocationNumber = getValueFromQuery("SELECT MAX(fLocationNumber) AS fMaxLocationNumber FROM tblCultivations WHERE fBedID=" & ID & " AND fSeasonID=" & currentSeasonID & ";", "fMaxLocationNumber", Nothing)

                        If Not IsNumeric(intNewLocationNumber) Then intNewLocationNumber = 0
                        intNewLocationNumber += 1

                        intEstimatedRowsCount = pRowsCount

                        ' Same count as AddCultivation: the bed Width divided by plant
                        ' spacing, rounded down, times rows.
                        intQuantity = Math.Floor(Width / intSpaceBetweenPlants) * intEstimatedRowsCount
                        intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    Else
                        intNewLocationNumber = pNewLocation
                        ' Cells is indexed from 0, so location n is Cells(n-1), and that cell must
                        ' already exist. The evaluation's backup is used instead of the percentage
                        ' rule.
                        Dim objForcedCultivation = Cells(pNewLocation - 1).EvaluateCultivation(intPlantID, pCultivationID, intLayoutID)
                        intEstimatedRowsCount = objForcedCultivation.RowsCount
                        intQuantity = objForcedCultivation.PlantsQuantity
                        intBackup = objForcedCultivation.PlantsBackup
                    End If
                Case 2
                    'Horizontal layout
                    intLayoutID = 1

                    'get a new location number
                    If pSuperpose = False Then
                        intNewLocationNumber = getValueFromQuery("SELECT MAX(fLocationNumber) AS fMaxLocationNumber FROM tblCultivations WHERE fBedID=" & ID & " AND fSeasonID=" & currentSeasonID & ";", "fMaxLocationNumber", Nothing)

                        If Not IsNumeric(intNewLocationNumber) Then intNewLocationNumber = 0
                        intNewLocationNumber += 1

                        intEstimatedRowsCount = pRowsCount

                        ' Plants per row come from the bed Length, mirroring layout 1's use of the
                        ' Width.
                        intQuantity = Math.Floor(Length / intSpaceBetweenPlants) * intEstimatedRowsCount
                        intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    Else
                        intNewLocationNumber = pNewLocation
                        Dim objForcedCultivation = Cells(pNewLocation - 1).EvaluateCultivation(intPlantID, pCultivationID, intLayoutID)
                        intEstimatedRowsCount = objForcedCultivation.RowsCount
                        intQuantity = objForcedCultivation.PlantsQuantity
                        intBackup = objForcedCultivation.PlantsBackup
                    End If
                Case 3
                    'Grid
                    Dim objTargetCell As BedCell = GetCellByNumber(pNewLocation)

                    If objTargetCell.Length > objTargetCell.Width Then
                        intLayoutID = 1
                    Else
                        intLayoutID = 2
                    End If

                    Dim objTempCultivation As Cultivation = objTargetCell.EvaluateCultivation(intPlantID, pCultivationID, intLayoutID)

                    If Not objTempCultivation Is Nothing Then
                        intNewLocationNumber = pNewLocation
                        intEstimatedRowsCount = objTempCultivation.RowsCount
                        intQuantity = objTempCultivation.PlantsQuantity

                        intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    Else
                        'No space available
                        Exit Sub
                    End If

                Case 4
                    'Whole bed
                    Dim objTargetCell As BedCell = Cells(0)

                    If objTargetCell.Length > objTargetCell.Width Then
                        intLayoutID = 1
                    Else
                        intLayoutID = 2
                    End If

                    ' When the single cell has no room, the move ends without writing anything.
                    Dim objTempCultivation As Cultivation = objTargetCell.EvaluateCultivation(intPlantID, pCultivationID, intLayoutID)

                    If Not objTempCultivation Is Nothing Then
                        intNewLocationNumber = 1
                        intEstimatedRowsCount = objTempCultivation.RowsCount
                        intQuantity = objTempCultivation.PlantsQuantity

                        intBackup = Math.Ceiling(intQuantity * cultivationBackupPercentage)
                    Else
                        'No space available
                        Exit Sub
                    End If

                ' Other layouts keep the stored rows, quantity, backup and sowing layout and only
                ' move the cultivation to location 1.
                Case Else
                    'Other layout
                    intNewLocationNumber = 1
                    intEstimatedRowsCount = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fRowsCount")
                    intQuantity = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fQuantity")
                    intBackup = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fBackup")
                    intLayoutID = getFieldValue("tblCultivations", "fCultivationID", pCultivationID, "fSowingLayoutID")

            End Select

            ' A move updates the row in place and changes its bed to this one. A copy inserts a
            ' new row that takes the plant, spacings and season from the original and uses the
            ' fresh timeline copy and the first status.
            If Not pCreateACopy Then
                strInsertingQuery = "UPDATE tblCultivations SET fBedID=" & ID & ", fLocationNumber=" & intNewLocationNumber & ", fQuantity=" & intQuantity & ", fBackup=" & intBackup & ", fRowsCount=" & intEstimatedRowsCount & ", fSowingLayoutID=" & intLayoutID & " WHERE fCultivationID=" & pCultivationID & ";"
            Else
                strInsertingQuery = "INSERT INTO tblCultivations(fPlantID, fSpaceBetweenRows, fSpaceBetweenPlants, fTimelineID, fBedID, fLocationNumber, fQuantity, fBackup, fRowsCount, fSowingLayoutID, fSeasonID, fCultivationStatusID) " _
                    & " SELECT fPlantID, fSpaceBetweenRows, fSpaceBetweenPlants, " & intDuplicatedTimelineID & ", " & ID & ", " & intNewLocationNumber & ", " & intQuantity & ", " & intBackup & ", " & intEstimatedRowsCount & ", " & intLayoutID & ", fSeasonID, " & intCultivationFirstStatus & " FROM tblCultivations WHERE fCultivationID =" & pCultivationID & ";"

            End If
            If executeQuery("Mise à jour emplacement culture", strInsertingQuery, Nothing) Then
                If Not pCreateACopy Then
                    'Re order all culture coming after the old and new location.
                    'When moving within the same bed
                    Dim intBedCultivationLayoutID As Integer = getValueFromQuery("SELECT fCultivationLayoutID FROM tblSeasonsBeds WHERE fBedID=" & intBedID & " AND fSeasonID=" & currentSeasonID & ";", "fCultivationLayoutID", Nothing)
                    Select Case intBedCultivationLayoutID
                        Case 1, 2
                            renumberBedCultivations(intBedID)
                    End Select
                End If

                'reset bed properties
                SetLayout(currentSeasonID)
                Populate(currentSeasonID)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Searches the cells filled by Populate. Returns Nothing when the cultivation is not in this
    ''' bed or Populate has not run.
    ''' </summary>
    Function GetCultivation(pCultivationID As Integer) As Cultivation
        For Each objCell In Cells
            For Each objCultivation As Cultivation In objCell.Cultivations
                If objCultivation.ID = pCultivationID Then Return objCultivation
            Next
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the label of the first hover box containing the pixel point, in the coordinates of
    ''' the last GetBitmap, or Nothing when none contains it.
    ''' </summary>
    Function GetBoxHelper(pXInPixel As Integer, pYInPixel As Integer) As String
        For Each objBoxHelper As BoxHelper In colBoxHelpers
            If objBoxHelper.isInTheBox(pXInPixel, pYInPixel) Then
                Return objBoxHelper.Label
            End If
        Next

        Return Nothing
    End Function

End Class
