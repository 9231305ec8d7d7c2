Imports System.Data.OleDb
''' <summary>
''' Represents an area (a gardening area, a greenhouse, a storage...)
''' </summary>
Public Class Area
    Private intID As Integer
    Private strLabel As String
    ''' <summary>
    ''' Pixels per area unit; every coordinate and size is multiplied by it when drawn.
    ''' </summary>
    Private decRatio As Decimal = 0.5D
    Private colBeds As List(Of Bed)
    Private colBoxHelpers As List(Of BoxHelper)
    Private intAreaType As Integer
    Private intX As Integer
    Private intY As Integer
    Private intLength As Integer
    Private intWidth As Integer

    Public Property ID As Integer
        Get
            Return intID
        End Get
        Set(value As Integer)
            intID = value
        End Set
    End Property
    Public Property Label As String
        Get
            Return strLabel
        End Get
        Set(value As String)
            strLabel = value
        End Set
    End Property
    Public Property BitmapZoomRatio As Decimal
        Get
            Return decRatio
        End Get
        Set(value As Decimal)
            decRatio = value
        End Set
    End Property
    Public Property AreaType As Integer
        Get
            Return intAreaType
        End Get
        Set(value As Integer)
            intAreaType = value
        End Set
    End Property
    Public Property X As Integer
        Get
            Return intX
        End Get
        Set(value As Integer)
            intX = value
        End Set
    End Property
    Public Property Y As Integer
        Get
            Return intY
        End Get
        Set(value As Integer)
            intY = value
        End Set
    End Property
    Public Property Length As Integer
        Get
            Return intLength
        End Get
        Set(value As Integer)
            intLength = value
        End Set
    End Property
    Public Property Width As Integer
        Get
            Return intWidth
        End Get
        Set(value As Integer)
            intWidth = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the area row and its beds from the database right away.
    ''' </summary>
    Public Sub New(pID As Integer)
        ID = pID
        Refresh()
    End Sub
    Public Sub Refresh()
        LoadProperties()
        Populate()
    End Sub
    Private Sub LoadProperties()
        Dim uCommand As OleDbCommand
        Dim uReader As OleDbDataReader
        Dim strQuery As String

        Using uConnection As New OleDbConnection(localDBConnectionString)

            strQuery = "SELECT * FROM tblAreas WHERE fAreaID=" & ID & ";"

            uCommand = New OleDbCommand(strQuery, uConnection)

            uConnection.Open()
            uReader = uCommand.ExecuteReader()

            ' If no row matches, the fields keep their previous values, which for a new instance
            ' are 0 and Nothing.
            If uReader.Read() Then
                strLabel = uReader.GetValue("fLabel")
                AreaType = uReader.GetValue("fAreaTypeID")
                X = uReader.GetValue("fX")
                Y = uReader.GetValue("fY")
                Length = uReader.GetValue("fLength")
                Width = uReader.GetValue("fWidth")
            End If
            uReader.Close()
        End Using
    End Sub
    Public Sub Populate()
        Dim DBCMD As OleDbCommand
        Dim DBREADER As OleDbDataReader
        Dim objBed As Bed
        Dim strQuery As String

        ' The list is replaced before the query runs. Bed objects held from an earlier load are no
        ' longer part of this area, and a failing query leaves the list empty.
        colBeds = New List(Of Bed)

        Using DBCNX As New OleDbConnection(localDBConnectionString)

            strQuery = "SELECT * FROM tblBeds WHERE fAreaID=" & ID & ";"
            DBCMD = New OleDbCommand(strQuery, DBCNX)

            DBCNX.Open()
            DBREADER = DBCMD.ExecuteReader()

            ' Table order is kept. It sets the drawing order and decides which bed GetBed and
            ' GetBedFromResizeBoxPosition return first.
            While DBREADER.Read()
                objBed = New Bed(DBREADER.GetValue("fBedID"), DBREADER.GetString("fLabel"), DBREADER.GetValue("fBedTypeID"),
                                 DBREADER.GetValue("fX"), DBREADER.GetValue("fY"), DBREADER.GetValue("fLength"), DBREADER.GetValue("fWidth"))
                colBeds.Add(objBed)
            End While

            DBREADER.Close()
        End Using
    End Sub
    ''' <param name="pOffsetX">Needed by a method of the control where the bitmap is drawn</param>
    ''' <param name="pOffsetY">Needed by a method of the control where the bitmap is drawn</param>
    ''' <param name="pShowBedResizeBox">Needed by a method of the control where the bitmap is drawn</param>
    ''' <param name="pGridSpace">If set, each beds have a grid</param>
    ''' <param name="pSituationalView">If set, show a box that represents the limits of the PictureBox, in the window control used to select the situation</param>
    Public Function GetBitmap(Optional pOffsetX As Integer = 0, Optional pOffsetY As Integer = 0, Optional pSelectedBedID As Integer = -1, Optional pShowBedResizeBox As Boolean = False,
                              Optional pGridSpace As Integer = 0, Optional pSituationalView As Boolean = False, Optional pSituationalView_Length As Integer = 0, Optional pSituationalView_Width As Integer = 0,
                              Optional pShowAreaResizeBox As Boolean = False, Optional pShowDistances As Boolean = False, Optional pShowCells As Boolean = False, Optional pShowBedLabel As Boolean = False,
                              Optional pShowPlannedOptions As Boolean = False, Optional pShowPlannedOptionsStatus As Boolean = False) _
                            As Bitmap
        Dim grfDC As Graphics
        Dim bmpBitmap As Bitmap
        Dim boxSituationalView As Rectangle
        Dim penBed As Pen
        Dim penBorder As Pen
        Dim penCell As Pen
        Dim penDistance As Pen
        Dim fntDistance As Font
        Dim sldbrDistance As SolidBrush
        Dim formatDistance As StringFormat
        Dim intFontSize As Integer
        Dim fntLabel As Font
        Dim sldbrLabel As SolidBrush
        Dim penGrid As Pen
        Dim intPos As Integer
        Dim ptGridLine1 As PointF
        Dim ptGridLine2 As PointF
        Dim rctBed As Rectangle

        ' One pixel is added on each axis because the border rectangle is drawn with the full
        ' scaled size, and its right and bottom edges land on that extra pixel. For example,
        ' Length 400 at ratio 0.5 gives a 201-pixel-wide bitmap with the border's right edge at x
        ' = 200.
        bmpBitmap = New Bitmap(Convert.ToInt32(Length * decRatio) + 1, Convert.ToInt32(Width * decRatio) + 1)
        grfDC = Graphics.FromImage(bmpBitmap)
        grfDC.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit

        ' Box helpers are rebuilt on every call, so they only match the latest bitmap.
        ' GetBoxHelper needs at least one GetBitmap call first, because the list is Nothing until
        ' then.
        colBoxHelpers = New List(Of BoxHelper)

        'Prepare box of the part visible in the PictureBox (situational view)
        boxSituationalView = New Rectangle

        ' When the situation frame is shown, the offset moves into the frame instead of shifting
        ' the drawing. The whole area is drawn unshifted, and the frame marks the part the
        ' PictureBox shows. The frame must be computed before the offsets are zeroed below.
        If pSituationalView Then ' True if this is a call for the main window (showing the PictureBox drawing the situation), but false if this is a call from  the collections windows
            boxSituationalView.X = Convert.ToInt32(pOffsetX * decRatio)
            boxSituationalView.Y = Convert.ToInt32(pOffsetY * decRatio)
            boxSituationalView.Width = Convert.ToInt32(pSituationalView_Length * decRatio)
            boxSituationalView.Height = Convert.ToInt32(pSituationalView_Width * decRatio)

            pOffsetX = 0
            pOffsetY = 0
        End If

        'Prepare colors, lines, fonts, etc.
        penBorder = New Pen(Color.LightGray, 1)
        penBorder.DashStyle = Drawing2D.DashStyle.Dash
        ' Offsets are in area units and are scaled like every other coordinate.
        grfDC.DrawRectangle(penBorder, Convert.ToSingle(0 - (pOffsetX * decRatio)), Convert.ToSingle(0 - (pOffsetY * decRatio)),
                            Convert.ToInt32(Length * decRatio), Convert.ToInt32(Width * decRatio))

        If pShowAreaResizeBox Then grfDC.DrawRectangle(Pens.Gray, Convert.ToInt32((0 - pOffsetX + Length - bedResizeBoxLength) * decRatio), Convert.ToInt32((0 - pOffsetY + Width - bedResizeBoxLength) * decRatio),
                    Convert.ToInt32(bedResizeBoxLength * decRatio), Convert.ToInt32(bedResizeBoxLength * decRatio))

        'Draw the grid
        If pGridSpace > 0 Then
            penGrid = New Pen(Color.LightGray, 1)
            intPos = 0

            ' Counting starts at 1 so no line is drawn over the border at 0. The loop stops at the
            ' first multiple that reaches Length, so no line is drawn on the far edge either. For
            ' example, spacing 100 and Length 350 give lines at 100, 200 and 300. The pGridSpace >
            ' 0 check above keeps this loop finite.
            Do
                intPos += 1

                If intPos * pGridSpace < Length Then
                    ptGridLine1 = New PointF(Convert.ToSingle((intPos * pGridSpace - pOffsetX) * decRatio), 0) ' From X axis
                    ptGridLine2 = New PointF(Convert.ToSingle((intPos * pGridSpace - pOffsetX) * decRatio), Convert.ToSingle((Width - pOffsetY) * decRatio)) ' To Y axis
                    grfDC.DrawLine(penGrid, ptGridLine1, ptGridLine2)
                End If

                If intPos * pGridSpace >= Length Then Exit Do
            Loop

            intPos = 0

            Do
                intPos += 1

                If intPos * pGridSpace < Width Then
                    ptGridLine1 = New PointF(0, Convert.ToSingle((intPos * pGridSpace - pOffsetY) * decRatio)) ' From X axis
                    ptGridLine2 = New PointF(Convert.ToSingle((Length - pOffsetX) * decRatio), Convert.ToSingle((intPos * pGridSpace - pOffsetY) * decRatio)) ' To Y axis
                    grfDC.DrawLine(penGrid, ptGridLine1, ptGridLine2)
                End If

                If intPos * pGridSpace >= Width Then Exit Do
            Loop
        End If

        penBed = New Pen(Color.DimGray, 1)
        penBorder.Dispose()
        penBorder = New Pen(Color.LightGray, 1)
        penCell = New Pen(Color.BlueViolet, 1)
        penDistance = New Pen(Brushes.Orange, 1)
        fntDistance = New Font("Courier New", 12, FontStyle.Bold)
        sldbrDistance = New SolidBrush(Color.Orange)
        formatDistance = New StringFormat

        ' The label font scales with the zoom: 24 points at ratio 1 and 12 at ratio 0.5, capped at
        ' maxGraphicsFontSize, and never below 1 point.
        If Math.Floor(24 * decRatio) > maxGraphicsFontSize Then
            intFontSize = maxGraphicsFontSize
        Else
            intFontSize = Math.Max(1, Math.Floor(24 * decRatio))
        End If

        fntLabel = New Font(SystemFonts.DefaultFont.Name, intFontSize)

        sldbrLabel = New SolidBrush(Color.Gray)

        'Draw the beds
        For Each objBed In colBeds
            If objBed.BedType = bedType.Regular Then
                ' The layout for the current season must be set before Columns and Rows are read.
                ' Other bed types are drawn as ellipses and get no cells.
                objBed.SetLayout(currentSeasonID, -1)

                If pShowCells Then
                    Dim intX_Column, intY_Row As Integer

                    intX_Column = 0
                    intY_Row = 0

                    For Each objColumn In objBed.Columns
                        grfDC.DrawRectangle(penBorder, (objBed.X - pOffsetX + intX_Column) * decRatio, (objBed.Y - pOffsetY) * decRatio, objColumn.Length * decRatio, objBed.Width * decRatio)
                        intX_Column += objColumn.Length
                    Next
                    For Each objRow In objBed.Rows
                        grfDC.DrawRectangle(penBorder, (objBed.X - pOffsetX) * decRatio, (objBed.Y - pOffsetY + intY_Row) * decRatio, objBed.Length * decRatio, objRow.Width * decRatio)
                        intY_Row += objRow.Width
                    Next
                End If
            End If

            If objBed.ID = pSelectedBedID Then 'Then the bed is the one actually selected
                If objBed.BedType = bedType.Regular Then
                    rctBed = New Rectangle((objBed.X - pOffsetX) * decRatio, (objBed.Y - pOffsetY) * decRatio, objBed.Length * decRatio, objBed.Width * decRatio)

                    ' With a grid shown, the selected bed is only outlined in blue so the grid
                    ' stays visible; without a grid it is filled.
                    If pGridSpace > 0 Then
                        grfDC.DrawRectangle(Pens.Blue, rctBed)
                    Else
                        grfDC.FillRectangle(Brushes.AliceBlue, rctBed)
                        grfDC.DrawRectangle(Pens.Gray, rctBed)
                    End If
                Else
                    rctBed = New Rectangle((objBed.X - pOffsetX) * decRatio, (objBed.Y - pOffsetY) * decRatio, objBed.Length * decRatio, objBed.Width * decRatio)

                    If pGridSpace > 0 Then
                        grfDC.DrawEllipse(Pens.Blue, rctBed)
                    Else
                        grfDC.FillEllipse(Brushes.AliceBlue, rctBed)
                        grfDC.DrawEllipse(Pens.Gray, rctBed)
                    End If
                End If

                ' The bed resize box is centred on the bed's bottom-right corner, half inside and
                ' half outside. The area resize box, by contrast, sits fully inside its corner.
                If pShowBedResizeBox Then grfDC.DrawRectangle(Pens.Gray, CInt((objBed.X - pOffsetX + objBed.Length - bedResizeBoxLength / 2) * decRatio), CInt((objBed.Y - pOffsetY + objBed.Width - bedResizeBoxLength / 2) * decRatio),
                                                          CInt(bedResizeBoxLength * decRatio), CInt(bedResizeBoxLength * decRatio))
            Else
                If objBed.BedType = bedType.Regular Then
                    grfDC.DrawRectangle(penBed, CInt((objBed.X - pOffsetX) * decRatio), CInt((objBed.Y - pOffsetY) * decRatio), CInt(objBed.Length * decRatio), CInt(objBed.Width * decRatio))
                Else
                    rctBed = New Rectangle((objBed.X - pOffsetX) * decRatio, (objBed.Y - pOffsetY) * decRatio, objBed.Length * decRatio, objBed.Width * decRatio)
                    grfDC.DrawEllipse(penBed, rctBed)
                End If
            End If

            If pShowDistances Then
                ' Dimensions are drawn only when both sides exceed 50 pixels, which leaves room
                ' for the arrows and text.
                If (objBed.Length * decRatio > 50) And (objBed.Width * decRatio > 50) Then
                    penDistance.StartCap = Drawing2D.LineCap.ArrowAnchor
                    penDistance.EndCap = Drawing2D.LineCap.ArrowAnchor
                    ' Only the width text uses this vertical format; the length text is drawn
                    ' without it and stays horizontal.
                    formatDistance.FormatFlags = StringFormatFlags.DirectionVertical

                    'Distance for the length
                    grfDC.DrawLine(penDistance, (objBed.X - pOffsetX) * decRatio, (objBed.Y - pOffsetY + objBed.Width) * decRatio - distanceLineOffset, (objBed.X - pOffsetX + objBed.Length) * decRatio, (objBed.Y - pOffsetY + objBed.Width) * decRatio - distanceLineOffset)
                    grfDC.DrawString(objBed.Length, fntDistance, sldbrDistance, (objBed.X - pOffsetX + objBed.Length / 2) * decRatio - 18, (objBed.Y - pOffsetY + objBed.Width) * decRatio - distanceLineOffset - 18)

                    'Distance for the width
                    grfDC.DrawLine(penDistance, (objBed.X - pOffsetX + objBed.Length) * decRatio - distanceLineOffset, (objBed.Y - pOffsetY) * decRatio, (objBed.X - pOffsetX + objBed.Length) * decRatio - distanceLineOffset, (objBed.Y - pOffsetY + objBed.Width) * decRatio)
                    grfDC.DrawString(objBed.Width, fntDistance, sldbrDistance, (objBed.X - pOffsetX + objBed.Length) * decRatio - distanceLineOffset - 18, (objBed.Y - pOffsetY + objBed.Width / 2) * decRatio - 18, formatDistance)
                End If
            End If

            If pShowPlannedOptions Then
                Dim iPlannedPlantTypesList As List(Of Integer) = GetPlannedPlantsTypes(objBed.ID, True)
                Dim intWidthForCultivation As Integer
                Dim intX As Integer
                Dim intY As Integer
                Dim intIconPos As Integer
                Dim rctImage As Rectangle

                If iPlannedPlantTypesList IsNot Nothing Then
                    'Get the max width for one bed cultivation (limited to the default value)
                    'depending on the number of plant types and the size and orientation of the bed
                    If objBed.Width > objBed.Length Then
                        If iPlannedPlantTypesList.Count > 0 Then
                            intWidthForCultivation = (objBed.Width * decRatio) / iPlannedPlantTypesList.Count
                        Else
                            intWidthForCultivation = objBed.Width * decRatio
                        End If

                        If intWidthForCultivation > defaultCultivationIconSize Then intWidthForCultivation = defaultCultivationIconSize
                        intIconPos = ((objBed.Y - pOffsetY + (objBed.Width / 2)) * decRatio) - ((intWidthForCultivation * iPlannedPlantTypesList.Count) / 2)
                        intX = ((objBed.X - pOffsetX + (objBed.Length / 2)) * decRatio) - (intWidthForCultivation / 2)
                    Else
                        If iPlannedPlantTypesList.Count > 0 Then
                            intWidthForCultivation = (objBed.Length * decRatio) / iPlannedPlantTypesList.Count
                        Else
                            intWidthForCultivation = objBed.Length * decRatio
                        End If

                        If intWidthForCultivation > defaultCultivationIconSize Then intWidthForCultivation = defaultCultivationIconSize
                        intIconPos = ((objBed.X - pOffsetX + (objBed.Length / 2)) * decRatio) - ((intWidthForCultivation * iPlannedPlantTypesList.Count) / 2)
                        intY = ((objBed.Y - pOffsetY + (objBed.Width / 2)) * decRatio) - (intWidthForCultivation / 2)
                    End If

                    For Each iPlantType In iPlannedPlantTypesList
                        Dim bmpImage As Image
                        Dim intCount As Integer
                        Dim objBoxHelper As BoxHelper

                        'Show the default pictogram
                        If objBed.Width > objBed.Length Then
                            rctImage = New Rectangle(intX, intIconPos, intWidthForCultivation, intWidthForCultivation)
                        Else
                            rctImage = New Rectangle(intIconPos, intY, intWidthForCultivation, intWidthForCultivation)
                        End If

                        ' Any failure to load the plant type image, such as a missing file, falls
                        ' back to the built-in not-found pictogram.
                        Try
                            bmpImage = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/" & iPlantType & ".png")
                        Catch ex As Exception
                            'Replace with default Not Found Pictogram
                            bmpImage = My.Resources.unfound.ToBitmap
                        End Try

                        grfDC.DrawImage(bmpImage, rctImage)
                        bmpImage.Dispose()

                        'If the querry finds a result, then draw a smaller ok icon to show that the cultivation planning option is OK (meanning at least one as been planned for this plant type)
                        'Get the number of cultivation
                        intCount = getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblCultivations INNER JOIN tblPlants ON tblCultivations.fPlantID=tblPlants.fPlantID WHERE tblPlants.fPlantTypeID=" & iPlantType &
                                                     " AND tblCultivations.fBedID=" & objBed.ID & " AND tblCultivations.fSeasonID=" & currentSeasonID & ";", "fTotal", Nothing)

                        'Draw the ok or notok icon
                        If objBed.Width > objBed.Length Then
                            ' The status icon is half the size of the plant icon and sits in its
                            ' lower-left quarter.
                            rctImage = New Rectangle(intX, intIconPos + ((intWidthForCultivation / 2)), intWidthForCultivation / 2, intWidthForCultivation / 2)
                        Else
                            rctImage = New Rectangle(intIconPos, intY + ((intWidthForCultivation / 2)), intWidthForCultivation / 2, intWidthForCultivation / 2)
                        End If

                        If pShowPlannedOptionsStatus Then
                            If intCount > 0 Then ' At least one as been planned
                                bmpImage = My.Resources.ok
                            Else
                                bmpImage = My.Resources.notok
                            End If
                            grfDC.DrawImage(bmpImage, rctImage)
                            bmpImage.Dispose()
                        End If

                        ' Box helpers hold the icon rectangles in bitmap pixels so GetBoxHelper
                        ' can map a cursor position to a plant type label. The missing-variety
                        ' suffix is added whenever no cultivation of that type is planned for the
                        ' current season, even when status icons are hidden.
                        objBoxHelper = New BoxHelper
                        With objBoxHelper
                            If objBed.Width > objBed.Length Then
                                .XInPixel = intX
                                .YInPixel = intIconPos
                            Else
                                .XInPixel = intIconPos
                                .YInPixel = intY
                            End If
                            .WidthInPixel = intWidthForCultivation
                            .LengthInPixel = intWidthForCultivation
                            .Label = getFieldValue("tblPlantsTypes", "fPlantTypeID", iPlantType, "fLabel_fr")
                            If intCount = 0 Then .Label += " (variété manquante)"
                        End With
                        colBoxHelpers.Add(objBoxHelper)

                        intIconPos += intWidthForCultivation
                    Next
                End If
            End If

            'Only if needed, show the label of the bed
            If pShowBedLabel Then grfDC.DrawString(objBed.Label, fntLabel, sldbrLabel, Convert.ToInt32((objBed.X - pOffsetX) * decRatio), Convert.ToInt32((objBed.Y - pOffsetY) * decRatio))
        Next

        'Show the situation, if this is the main window (and not the list of beds dialog)
        If pSituationalView Then
            ' The frame is first clamped to the area's pixel size, then shortened so its right and
            ' bottom edges stay within the area. For example, in an area 200 pixels long, a frame
            ' at X 150 with width 100 is cut to width 50.
            If boxSituationalView.Width >= Convert.ToInt32(Length * decRatio) Then boxSituationalView.Width = Convert.ToInt32(Length * decRatio)
            If boxSituationalView.Height >= Convert.ToInt32(Width * decRatio) Then boxSituationalView.Height = Convert.ToInt32(Width * decRatio)

            If boxSituationalView.X + boxSituationalView.Width >= Length * decRatio Then boxSituationalView.Width = (Length * decRatio) - boxSituationalView.X
            If boxSituationalView.Y + boxSituationalView.Height >= Width * decRatio Then boxSituationalView.Height = (Width * decRatio) - boxSituationalView.Y

            grfDC.DrawRectangle(penCell, boxSituationalView)
        End If

        If penGrid IsNot Nothing Then penGrid.Dispose()
        penBed.Dispose()
        penBorder.Dispose()
        penCell.Dispose()
        penDistance.Dispose()
        fntDistance.Dispose()
        sldbrDistance.Dispose()
        formatDistance.Dispose()
        fntLabel.Dispose()
        sldbrLabel.Dispose()
        grfDC.Dispose()

        Return bmpBitmap
    End Function
    Public Function IsAreaAvailable(pX As Integer, pY As Integer, pLength As Integer, pWidth As Integer, Optional pExcludeID As Integer = -1) As Boolean
        Dim blnStatus As Boolean

        ' A box extending past the area's length or width is rejected; ending exactly on the edge
        ' is allowed. Beds are taken from the list last loaded by Populate.
        If pX + pLength > Length Then
            Return False 'False if x + length is higher than the length of the X-axis
        End If

        If pY + pWidth > Width Then
            Return False 'False if y + width is higher than the width (length of Y-axis)
        End If

        For Each objBed In colBeds
            'Ignore the bed with ID = pExcludeID, because it could have been the bed that is being resized,
            'therefore we should not compare the resized bed with its original size.
            If objBed.ID <> pExcludeID Then
                blnStatus = False

                ' The candidate is clear of a bed when it lies wholly left of, right of, above or
                ' below it. Sharing an edge counts as clear, so beds may touch.
                If pX < objBed.X Then 'See the top left corner of my  bed
                    If pX + pLength <= objBed.X Then ' See the top right corner of my bed
                        blnStatus = True
                    ElseIf pY <= objBed.Y Then 'See the bottom left corner of my bed
                        If pY + pWidth <= objBed.Y Then 'See the bottom right corner of my bed
                            blnStatus = True
                        End If
                    ElseIf pY >= objBed.Y + objBed.Width Then ' See the top right corner of my bed
                        blnStatus = True
                    End If
                Else
                    If pX >= objBed.X + objBed.Length Then 'See the bottom left corner of my  bed
                        blnStatus = True
                    ElseIf pY <= objBed.Y Then 'See the bottom left corner of my bed
                        If pY + pWidth <= objBed.Y Then 'See the bottom right corner of my bed
                            blnStatus = True
                        End If
                    ElseIf pY >= objBed.Y + objBed.Width Then ' See the top right corner of my bed
                        blnStatus = True
                    End If
                End If

                If blnStatus = False Then 'If there is a superposition, return false
                    Return False
                End If
            End If
        Next

        Return True
    End Function
    Public Function IsNewDimensionPossible(pLength As Integer, pWidth As Integer) As Boolean
        ' The area can shrink only as long as every bed still fits. A bed ending exactly on the
        ' new edge is accepted.
        For Each objBed In colBeds
            If objBed.X + objBed.Length > pLength Then Return False
            If objBed.Y + objBed.Width > pWidth Then Return False
        Next

        Return True
    End Function
    Public Function IsOverAreaResizeBox(pX As Integer, pY As Integer) As Boolean
        'As adding X or Y of all the selected objects is in fact the coordinate of 
        'in the resize box at the bottom right (au delà de la dernière valeur en X ou Y) 
        If (pX >= Length - bedResizeBoxLength) And (pX <= Length) Then
            If (pY >= Width - bedResizeBoxLength) And (pY <= Width) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    Public Function GetBed(pX As Integer, pY As Integer) As Bed
        For Each objBed In colBeds
            ' Edges are inclusive and beds are tested by their bounding box. A point on an ellipse
            ' bed's corner, or on an edge shared by two beds, returns the first bed in load order.
            If (pX >= objBed.X) And (pX <= (objBed.X + objBed.Length)) Then
                If (pY >= objBed.Y) And (pY <= (objBed.Y + objBed.Width)) Then
                    Return objBed
                End If
            End If
        Next

        Return Nothing
    End Function

    Public Function GetBedFromResizeBoxPosition(pX As Integer, pY As Integer) As Bed
        'As adding X or Y of all the selected objects is in fact the coordinate of 
        'in the resize box at the bottom right (au delà de la dernière valeur en X ou Y) 
        For Each objBed In colBeds
            ' The hit zone runs from half a box inside the bed's bottom-right corner to a full box
            ' outside it, which is wider on the outside than the box drawn in GetBitmap. For
            ' example, with a box length of 10 and a corner at 200, any X from 195 to 210 matches.
            ' The first bed in load order wins.
            If (pX >= (objBed.X + objBed.Length - (bedResizeBoxLength / 2))) And (pX <= (objBed.X + objBed.Length + bedResizeBoxLength)) Then
                If (pY >= (objBed.Y + objBed.Width - (bedResizeBoxLength / 2))) And (pY <= (objBed.Y + objBed.Width + bedResizeBoxLength)) Then
                    Return objBed
                End If
            End If
        Next

        Return Nothing
    End Function
    Public Sub BitmapZoomAdjust(pPixelLength As Integer, pPixelWidth As Integer)
        Dim decLength As Decimal
        Dim decWidth As Decimal

        ' The ratio is the smaller of the two scales, so the whole area fits in the given pixel
        ' box, reduced by 1% as a margin. For example, 800 x 600 pixels for a 400 x 200 area gives
        ' scales 2 and 3, so the ratio is 1.98. A Length or Width of 0 makes the division
        ' infinite, and Convert.ToDecimal then throws.
        decLength = Convert.ToDecimal(pPixelLength / Length)
        decWidth = Convert.ToDecimal(pPixelWidth / Width)

        If decLength > decWidth Then
            BitmapZoomRatio = Convert.ToDecimal(decWidth * 0.99)
        Else
            BitmapZoomRatio = Convert.ToDecimal(decLength * 0.99)
        End If
    End Sub
    ''' <summary>
    ''' Returns the label text of the planned cultivation option box
    ''' </summary>
    Public Function GetBoxHelper(pXInPixel As Integer, pYInPixel As Integer) As String
        For Each objBoxHelper In colBoxHelpers
            ' The first box containing the point wins, and Nothing is returned when the point is
            ' over no icon.
            If objBoxHelper.isInTheBox(pXInPixel, pYInPixel) Then Return objBoxHelper.Label
        Next
        Return Nothing
    End Function
End Class
