Imports System.Data.OleDb
Public Class frmAreaDesign

    Private gDrawing As Graphics
    Private newBedDrawingInProgress As Boolean = False
    Private movingBedInProgress As Boolean = False
    Private resizeBedInProgress As Boolean = False
    Private resizeAreaInProgress As Boolean = False
    Private showAreaResizeBox As Boolean = False

    Public currentBed As Bed

    Private tempBedType As Integer
    Private tempPen As Pen
    Private tempX As Integer
    Private tempY As Integer
    Private tempLength As Integer
    Private tempWidth As Integer
    Private lastClickX As Integer
    Private lastClickY As Integer

    Private mouseOffsetX As Integer
    Private mouseOffsetY As Integer

    Public formSender As frmBoard

#Region "Common"

    Private Sub initBedControls()
        txtX.Text = ""
        txtY.Text = ""
        txtLength.Text = ""
        txtWidth.Text = ""
        txtBedID.Text = "0"
        showNote("Hide")
        tempX = 0
        tempY = 0
    End Sub

    Private Sub initAreaControls()
        txtAreaLabel.Text = ""
        txtAreaLength.Text = ""
        txtAreaWidth.Text = ""
        txtAreaID.Text = "0"

        'Show empty bitmap to prevent background phantom covering MessageBox
        Dim tempBitmap As New Bitmap(300, 50)
        ' The same 300×50 placeholder bitmap is shown in both picture boxes.
        Dim mesFontSize As Integer = 12
        Dim messageFont As Font = New Font(System.Drawing.SystemFonts.DefaultFont.Name, mesFontSize)
        Dim messageBackBrush As New SolidBrush(Color.Gray)
        Dim messageGrahics As Graphics
        messageGrahics = Graphics.FromImage(tempBitmap)
        messageGrahics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        messageGrahics.DrawString("Aucune zone sélectionnée", messageFont, messageBackBrush, 0, 0)
        drawingZone.BackgroundImage = tempBitmap
        situationalView.BackgroundImage = tempBitmap
    End Sub

    ''' <summary>
    ''' An unknown note type still sets the text but leaves the visibility as it was.
    ''' </summary>
    Private Sub showNote(pNoteType As String, Optional pNoteText As String = "")

        lblNote.Text = pNoteText

        Select Case pNoteType
            Case "Info"
                lblNote.BackColor = Color.Lavender
                lblNote.Visible = True
            Case "Error"
                lblNote.BackColor = Color.PeachPuff
                lblNote.Visible = True
            Case "Hide"
                lblNote.Visible = False
        End Select
    End Sub

#End Region

#Region "Loading"

    ''' <summary>
    ''' Fills the lookup lists and selects an area if the garden has any. Otherwise it disables both
    ''' panels until the first area is created.
    ''' </summary>
    Private Sub frmAreaDesign_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Fill all combo box in controls
        fillComboBoxWithDB(cbAreaType, "tblAreasTypes", "fAreaTypeID", "fLabel_fr", 1, "", "")
        fillComboBoxWithDB(cbBedType, "tblBedsTypes", "fBedTypeID", "fLabel_fr", defaultNewBedType, "", "")

        'Areas

        'Check if at least one area exist
        If getRowsCount("tblAreas", "fGardenID=" & currentGardenID) > 0 Then
            'If there is at least one area, fill comboBox with areas
            If selectedArea IsNot Nothing Then
                fillComboBoxWithDB(cbArea.ComboBox, "tblAreas", "fAreaID", "fLabel", selectedArea.ID, "fGardenID=" & currentGardenID, "")
            Else
                fillComboBoxWithDB(cbArea.ComboBox, "tblAreas", "fAreaID", "fLabel", -1, "fGardenID=" & currentGardenID, "")
            End If

            activateAreaControls()

            'Select first area in list when no area is selected
            If cbArea.ComboBox.SelectedIndex < 0 Then cbArea.ComboBox.SelectedIndex = 0
            fillAreaControls()
            showNote("Info", "Créez une nouvelle planche via la boite à outil. Pour modifier une planche existante, cliquez une fois dessus. Maintenez le clique pour la déplacer.")
        Else
            'If there is not area, initialise and desactivate area controls until creation of 1st area
            initAreaControls()
            desactivateAreaControls()
            showNote("Info", "Pour commencer, créez une première zone de culture de votre potager.")
            blinkToolStripButton(butNewArea)
        End If

        ' The grid button checks on click, so this turns the grid on at load and runs its handler
        ' to draw the area and set the label.
        butShowGrid.PerformClick()

        updateZoomLabel()

    End Sub

    Private Sub updateZoomLabel()
        If selectedArea IsNot Nothing Then
            ' A ratio of 0.5 is shown as "Zoom 50%".
            lblZoom.Text = "Zoom " & Format(selectedArea.BitmapZoomRatio * 100, "0") & "%"
        End If
    End Sub

    Private Sub activateAreaControls()
        gbArea.Enabled = True
        gbCurrentBed.Enabled = True
    End Sub

    Private Sub desactivateAreaControls()
        gbArea.Enabled = False
        gbCurrentBed.Enabled = False
    End Sub

#End Region

#Region "Bed drawing"

    Private Sub drawingZone_MouseLeave(sender As Object, e As EventArgs) Handles drawingZone.MouseLeave
        'Annule l'ombre portée éventuelle d'une nouvelle planche
        drawingZone.Refresh()
    End Sub

    Private Sub drawingZone_MouseMove(sender As Object, e As MouseEventArgs) Handles drawingZone.MouseMove

        'Efface l'ombre portée éventuelle d'une nouvelle planche
        drawingZone.Refresh()

        'Affichage d'une ombre portée de la taille choisie pour la future planche pendant l'ajout d'une nouvelle planche
        If newBedDrawingInProgress Then

            'Vérification des valeurs de Longueur/largeur
            If Not IsNumeric(txtLength.Text) Then txtLength.Text = defaultNewBedLength / 100
            ' A non-numeric or non-positive length falls back to the default before it is used for
            ' the shadow.
            If CDec(txtLength.Text) <= 0 Then
                txtLength.Text = defaultNewBedLength / 100
            End If
            Dim tempLength As Integer = (CDbl(txtLength.Text) * 100)

            If Not IsNumeric(txtWidth.Text) Then txtWidth.Text = defaultNewBedWidth / 100
            If CDec(txtWidth.Text) <= 0 Then
                txtWidth.Text = defaultNewBedWidth / 100
            End If
            Dim tempWidth As Integer = (CDbl(txtWidth.Text) * 100)

            Dim currentZoom As Decimal = selectedArea.BitmapZoomRatio

            'Position of new bed as if we were not using gridsnap
            Dim tempMouseX As Integer = CInt(e.X / currentZoom)
            Dim tempMouseY As Integer = CInt(e.Y / currentZoom)

            'Position of new bed as if we were using grid SNAP
            If butShowGrid.CheckState = CheckState.Checked Then
                ' Snapping rounds down to the grid line left of or above the pointer. With
                ' gridSpace 50, a pointer at 137 cm lands on 100 cm.
                tempMouseX = Math.Floor(tempMouseX / gridSpace) * gridSpace
                tempMouseY = Math.Floor(tempMouseY / gridSpace) * gridSpace
            End If

            'Position eventuelle de la scroll box
            Dim offsetX As Decimal = hsbArea.Value * drawingZone.Width / currentZoom
            Dim offsetY As Decimal = vsbArea.Value * drawingZone.Height / currentZoom

            'Position grid snap réelle de la planche quand scroll box bougée
            If butShowGrid.CheckState = CheckState.Checked Then
                offsetX = Math.Floor(offsetX / gridSpace) * gridSpace
                offsetY = Math.Floor(offsetY / gridSpace) * gridSpace
            End If

            'Position effective du curseur par rapport à la position de la scroll box
            Dim tempX As Integer = tempMouseX + offsetX
            Dim tempY As Integer = tempMouseY + offsetY

            'Vérification de la disponibilité de la zone et affichage de la planche
            If selectedArea.IsAreaAvailable(tempX, tempY, tempLength, tempWidth, -1) Then
                drawTemporaryBed(cbBedType.SelectedValue, Pens.Green, tempX, tempY, tempLength, tempWidth)
                ' Only a free position is copied to the text boxes, so a click saves the last
                ' green position. Example: 1400 cm is shown as 14.
                txtX.Text = tempX / 100
                txtY.Text = tempY / 100
            Else
                drawTemporaryBed(cbBedType.SelectedValue, Pens.Red, CInt(e.X / currentZoom), CInt(e.Y / currentZoom), tempLength, tempWidth)
            End If

        End If

        'Changement dimmension du potager. Affichage taille zone si extension non possible
        If resizeAreaInProgress Then
            'Position du curseur quand grid off
            Dim z As Decimal = selectedArea.BitmapZoomRatio
            ' No scroll offset is added here. The resize box is shown only when both scrollbars
            ' were reset to 0, so the screen and plan origins match. The new area size is the
            ' pointer position measured from the origin.
            Dim tempMouseX As Integer = CInt(e.X / z)
            Dim tempMouseY As Integer = CInt(e.Y / z)

            'Position du curseur quand grid on
            If butShowGrid.CheckState = CheckState.Checked Then
                tempMouseX = Math.Floor(tempMouseX / gridSpace) * gridSpace
                tempMouseY = Math.Floor(tempMouseY / gridSpace) * gridSpace
            End If

            If selectedArea.IsNewDimensionPossible(tempMouseX, tempMouseY) Then
                'If mouse function is enabled, update the ext & width textboxes
                txtAreaLength.Text = tempMouseX / 100
                txtAreaWidth.Text = tempMouseY / 100
                gDrawing.DrawRectangle(Pens.Green, 0, 0, CSng(tempMouseX * z), CSng(tempMouseY * z))
            Else
                'If changes not possible red frame
                gDrawing.DrawRectangle(Pens.Red, 0, 0, CSng(tempMouseX * z), CSng(tempMouseY * z))
            End If

        End If

        If movingBedInProgress Then

            'Position du curseur quand grid off
            Dim z As Decimal = selectedArea.BitmapZoomRatio
            ' Subtracting the press offset turns the pointer position back into the bed's top-left
            ' corner.
            Dim tempMouseX As Integer = CInt((e.X - mouseOffsetX) / z)
            Dim tempMouseY As Integer = CInt((e.Y - mouseOffsetY) / z)

            'Position du curseur quand grid on
            If butShowGrid.CheckState = CheckState.Checked Then
                tempMouseX = Math.Floor(tempMouseX / gridSpace) * gridSpace
                tempMouseY = Math.Floor(tempMouseY / gridSpace) * gridSpace
            End If

            'Position eventuelle de la scroll box
            Dim offsetX As Decimal = hsbArea.Value * drawingZone.Width / z
            Dim offsetY As Decimal = vsbArea.Value * drawingZone.Height / z

            'Position grid snap réelle de la planche quand scroll box bougée
            If butShowGrid.CheckState = CheckState.Checked Then
                offsetX = Math.Floor(offsetX / gridSpace) * gridSpace
                offsetY = Math.Floor(offsetY / gridSpace) * gridSpace
            End If

            'Position effective du curseur par rapport à la position de la scroll box
            Dim tempX As Integer = tempMouseX + offsetX
            Dim tempY As Integer = tempMouseY + offsetY

            'Vérification de la disponibilité de la zone et affichage de la planche
            If selectedArea.IsAreaAvailable(tempX, tempY, currentBed.Length, currentBed.Width, currentBed.ID) And tempX >= 0 And tempY >= 0 Then
                drawTemporaryBed(cbBedType.SelectedValue, Pens.Green, tempX, tempY, currentBed.Length, currentBed.Width)
                txtX.Text = tempX / 100
                txtY.Text = tempY / 100
            Else
                drawTemporaryBed(cbBedType.SelectedValue, Pens.Red, tempX, tempY, currentBed.Length, currentBed.Width)
            End If

        End If

        If resizeBedInProgress Then
            Dim tempZoom As Decimal = selectedArea.BitmapZoomRatio
            ' Converts the pointer to plan centimetres: pixels divided by the zoom ratio, plus one
            ' whole panel per scroll step. Example: zoom 0.5, e.X 100, hsbArea.Value 1 and a 512
            ' px panel give 200 + 1024 = 1224 cm.
            Dim tempMouseX As Integer = CInt(e.X / tempZoom) + (hsbArea.Value * drawingZone.Width / tempZoom)
            Dim tempMouseY As Integer = CInt(e.Y / tempZoom) + (vsbArea.Value * drawingZone.Height / tempZoom)

            Dim tempLength As Integer = tempMouseX - currentBed.X
            Dim tempWidth As Integer = tempMouseY - currentBed.Y

            'Position du curseur quand grid on
            If butShowGrid.CheckState = CheckState.Checked Then
                ' This rounds up, not down, so the bed always reaches the pointer. With gridSpace
                ' 50, a drag 137 cm past the corner gives 150 cm.
                tempLength = Math.Ceiling(tempLength / gridSpace) * gridSpace
                tempWidth = Math.Ceiling(tempWidth / gridSpace) * gridSpace
            End If

            'Vérification de la disponibilité de la surface de la planche et arrêt de son élargissement.
            Dim scaleIsPossible As Integer = 0

            ' Both sizes must stay positive. A drag left of or above the bed's origin is drawn in
            ' red, and the text boxes keep their last valid values, which MouseUp then saves.
            If (tempMouseX - currentBed.X > 0) And (tempMouseY - currentBed.Y > 0) Then
                If selectedArea.IsAreaAvailable(currentBed.X, currentBed.Y, tempLength, tempWidth, currentBed.ID) Then
                    ' -1 is the value of True in VB and is used here as the success flag.
                    scaleIsPossible = -1
                End If
            End If

            'If enought space available
            If scaleIsPossible = -1 Then
                drawTemporaryBed(cbBedType.SelectedValue, Pens.Green, currentBed.X, currentBed.Y, tempLength, tempWidth)
                txtLength.Text = tempLength / 100
                txtWidth.Text = tempWidth / 100
            Else
                drawTemporaryBed(cbBedType.SelectedValue, Pens.Red, currentBed.X, currentBed.Y, tempLength, tempWidth)
            End If
        End If

    End Sub

    Private Sub drawingZone_MouseClick(sender As Object, e As MouseEventArgs) Handles drawingZone.MouseClick

        If selectedArea IsNot Nothing Then

            Dim tempZoom As Decimal = selectedArea.BitmapZoomRatio

            ' The same mode serves new and duplicated beds. The values come from the text boxes
            ' filled by MouseMove and are in metres.
            If newBedDrawingInProgress Then
                If Not IsNumeric(txtLength.Text) Or Not IsNumeric(txtWidth.Text) Or Not IsNumeric(txtX.Text) Or Not IsNumeric(txtY.Text) Then
                    MsgBox("Au moins une des tailles ou position n'est pas au format numérique correcte", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    'Add a bed
                    Dim sqlQuery As Object = "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES (" & selectedArea.ID & ", ?," & cbBedType.SelectedValue & ", " & CInt(txtLength.Text * 100) & "," & CInt(txtWidth.Text * 100) & "," & CInt(txtX.Text * 100) & "," & CInt(txtY.Text * 100) & ");"
                    If executeQuery("Ajout d'une planche", sqlQuery, New List(Of Object)({txtLabel.Text})) Then
                        'Set focus on 1st control
                        txtLabel.Focus()
                    End If

                    'Quit newbedprogression
                    butNewBed.CheckState = CheckState.Unchecked
                    butDuplicateBed.CheckState = CheckState.Unchecked
                    newBedDrawingInProgress = False

                    'Reload area via a new object and fill the bitmap
                    selectedArea.Refresh()
                    drawArea()
                End If
            End If

            If Not movingBedInProgress And Not resizeBedInProgress Then

                'Position du curseur par rapport à la position de la scroll box. Ajustement Bitmap étant zoomé
                Dim tempX As Integer = CInt(e.X / tempZoom) + (hsbArea.Value * drawingZone.Width / tempZoom)
                Dim tempY As Integer = CInt(e.Y / tempZoom) + (vsbArea.Value * drawingZone.Height / tempZoom)

                'Vérify is there is a bed at cliked position and store it
                currentBed = selectedArea.GetBed(tempX, tempY)

                'if a bed is selected, show properties
                If currentBed IsNot Nothing Then
                    showBed()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the bed panel from currentBed, which must be set before the call, and applies the lock
    ''' state.
    ''' </summary>
    Public Sub showBed()

        'Showing selected bed
        drawingZone.Refresh()
        gbCurrentBed.Visible = True
        txtBedID.Text = currentBed.ID
        txtLabel.Text = currentBed.Label
        cbBedType.SelectedValue = currentBed.BedType
        txtX.Text = currentBed.X / 100
        txtY.Text = currentBed.Y / 100
        txtLength.Text = currentBed.Length / 100
        txtWidth.Text = currentBed.Width / 100

        'Check if selected bed is used in cultivations
        If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblCultivations WHERE fBedID=" & currentBed.ID & ";", "fTotal", Nothing)) > 0 Then
            'If bed is used in cultivation, lock bed in modification
            showNote("Info", "Cette planche contient des cultures. Il n'est plus possible de modifier sa taille.")
            lockBedControls()
        Else
            showNote("Info", "Vous pouvez éditer les propriétés de la planche dans le panneau à gauche")
            unlockBedControls()
        End If

        'Draw area with selected bed
        drawArea()
    End Sub
    ''' <summary>
    ''' pbLock1.Visible is read elsewhere as the lock state, so the icons must stay in step with the
    ''' disabled controls.
    ''' </summary>
    Private Sub lockBedControls()
        cbBedType.Enabled = False
        txtLength.Enabled = False
        txtWidth.Enabled = False
        pbLock1.Visible = True
        pbLock2.Visible = True
        pbLock3.Visible = True
        butDeleteBed.Visible = False

    End Sub
    Private Sub unlockBedControls()
        cbBedType.Enabled = True
        txtLength.Enabled = True
        txtWidth.Enabled = True
        pbLock1.Visible = False
        pbLock2.Visible = False
        pbLock3.Visible = False
        butDeleteBed.Visible = True
    End Sub


    ''' <summary>
    ''' Decides what a press starts, in this order: resizing the area, resizing a bed through a
    ''' grip, or moving the bed under the pointer.
    ''' </summary>
    Private Sub drawingZone_MouseDown(sender As Object, e As MouseEventArgs) Handles drawingZone.MouseDown

        If selectedArea IsNot Nothing Then

            ' Kept so MouseUp can tell a plain click from a drag.
            lastClickX = e.X
            lastClickY = e.Y
            Dim tempZoom As Decimal = selectedArea.BitmapZoomRatio

            'Position du curseur (PAS nécessairement position exacte de la planche). Soit en cas de déplacement
            'soit en cas de redimensionnement plus petit (non grid-snappé)
            Dim tempMouseX As Integer = CInt(e.X / tempZoom) + (hsbArea.Value * drawingZone.Width / tempZoom)
            Dim tempMouseY As Integer = CInt(e.Y / tempZoom) + (vsbArea.Value * drawingZone.Height / tempZoom)

            ' The area resize box exists only while showAreaResizeBox is set, that is, when the
            ' whole area fits without scrolling.
            If selectedArea.IsOverAreaResizeBox(tempMouseX, tempMouseY) Then
                'Si on clique sur la resizezone, démarre le redimensionnement du potager
                If showAreaResizeBox Then
                    resizeAreaInProgress = True
                End If
            Else
                'Position du curseur sur les 4 points de redimensionnement
                currentBed = selectedArea.GetBedFromResizeBoxPosition(tempMouseX, tempMouseY)
                ' Resizing starts only when the grip belongs to the bed already shown in the
                ' panel. It never starts while the lock icons are visible, because pbLock1 doubles
                ' as the lock flag.
                If currentBed IsNot Nothing AndAlso currentBed.ID = txtBedID.Text Then
                    'Si planche selctionnée et grip de redim cliqueee, début redimension
                    If Not pbLock1.Visible Then
                        resizeBedInProgress = True
                    End If

                End If

                'Position eventuelle de la planche quand scroll box bougée
                If Not movingBedInProgress And Not resizeBedInProgress Then
                    currentBed = selectedArea.GetBed(tempMouseX, tempMouseY)

                    'Position du curseur quand scroll box utilisée
                    Dim offsetX As Integer = hsbArea.Value * drawingZone.Width / selectedArea.BitmapZoomRatio
                    Dim offsetY As Integer = vsbArea.Value * drawingZone.Height / selectedArea.BitmapZoomRatio

                    If currentBed IsNot Nothing Then
                        ' This is the distance in pixels between the pointer and the bed's
                        ' top-left corner on screen. It is kept for the whole drag so the bed does
                        ' not jump under the cursor. Example: a bed at X 300 cm, no scroll and
                        ' zoom 0.5 is drawn at 150 px, so a press at 170 px gives an offset of 20.
                        mouseOffsetX = CInt(e.X - ((currentBed.X - offsetX) * tempZoom))
                        mouseOffsetY = CInt(e.Y - ((currentBed.Y - offsetY) * tempZoom))

                        movingBedInProgress = True
                        showBed()

                    End If
                End If
            End If
        End If

    End Sub

    Private Sub drawingZone_MouseUp(sender As Object, e As MouseEventArgs) Handles drawingZone.MouseUp


        'Only if no deplacement
        'Evite un déplacement de la planche de 1 ou 2 pixels en cas de simple clique sur la planche
        If Math.Abs((e.X - lastClickX)) < 2 Then
            If Math.Abs((e.Y - lastClickY)) < 2 Then
                resizeBedInProgress = False
                movingBedInProgress = False
                resizeAreaInProgress = False
                Exit Sub
            End If
        End If

        If resizeAreaInProgress Then
            'Enregistrement de la taille du bassin
            resizeAreaInProgress = False
            ' The text boxes hold metres and the table holds centimetres, so 3.25 becomes 325.
            Dim sqlQueryString As String = "UPDATE tblAreas SET fLength=" & CInt(txtAreaLength.Text * 100) & ", fWidth=" & CInt(txtAreaWidth.Text * 100) & " WHERE fAreaID=" & selectedArea.ID & ";"
            If executeQuery("Mise à jour position zone potager", sqlQueryString, Nothing) Then
                drawingZone.Refresh()
                selectedArea.Refresh()
                drawArea()
            Else
                MsgBox("Erreur dans l'enregistrement de la nouvelle taille", MsgBoxStyle.Critical)
            End If

        End If

        If currentBed IsNot Nothing And movingBedInProgress Then
            'enregistrement de la position de la planche après deplacement
            movingBedInProgress = False
            ' This saves the position MouseMove last showed as free. A red, refused position is
            ' never copied to txtX/txtY.
            Dim sqlQueryString As String = "UPDATE tblBeds SET fX=" & CInt(txtX.Text * 100) & ", fY=" & CInt(txtY.Text * 100) & " WHERE fBedID=" & currentBed.ID & ";"
            If executeQuery("Mise à jour position planche", sqlQueryString, Nothing) Then
                drawingZone.Refresh()
                selectedArea.Refresh()
                drawArea()
            Else
                MsgBox("Erreur dans l'enregistrement de la position", MsgBoxStyle.Critical)
            End If
        End If

        If currentBed IsNot Nothing And resizeBedInProgress Then
            'enregistrement de la taille de la planche après redimensionnement
            resizeBedInProgress = False
            Dim sqlQueryString As String = "UPDATE tblBeds SET fLength=" & CInt(txtLength.Text * 100) & ", fWidth=" & CInt(txtWidth.Text * 100) & " WHERE fBedID=" & currentBed.ID & ";"
            If executeQuery("Mise à jour position planche", sqlQueryString, Nothing) Then
                drawingZone.Refresh()
                selectedArea.Refresh()
                drawArea()
            Else
                MsgBox("Erreur dans l'enregistrement de la nouvelle taille", MsgBoxStyle.Critical)
            End If

        End If

    End Sub


#End Region

#Region "Area Drawing"

    Private Sub frmGardenDesign_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        'Ajouter dans _Paint le dessin de toutes les planches
        'évènement déclenché par refresh ou invalidate d'objet WinForm ou bouger la fenetre, ce qui permet son affichage persistant

        drawArea()

        If getRowsCount("tblAreas", "") > 0 Then

            ' gDrawing is assigned only here. The shadow and area-frame drawing in the mouse
            ' handlers depends on a paint having run first.
            gDrawing = drawingZone.CreateGraphics()

            'Redessine la planche sélectionnée s'il y en avait une
            If tempLength > 0 Or tempWidth > 0 Then
                drawTemporaryBed(tempBedType, tempPen, tempX, tempY, tempLength, tempWidth)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the scrollbar ranges and the resize-box flag. It then redraws the main view and
    ''' the overview from the current scroll position and zoom.
    ''' </summary>
    Private Sub drawArea()
        If selectedArea IsNot Nothing Then


            'Determination si les scrollbar sont utiles et bornage des valeurs
            'Si la longueur ou largeur du potager en cm * zoom < largeur ou hauteur du drawingpanel alors scrollbar non utile.
            'Il peut en effet y avoir 2 cm de zone non dessinée en bas ou à gauche pour une question arrondi lors du calcul du ratio.
            If selectedArea.Length * selectedArea.BitmapZoomRatio < drawingZone.Width Then 'on peut mettre < ici car le Ylength peut dépassé de 2cm, le potatoLength*ZoomFactor resteront toujours < à GardenCanvas Width
                ' When the area fits, Maximum and Value are reset to 0, which also brings the view
                ' back to the origin.
                hsbArea.Minimum = 0
                hsbArea.Maximum = 0
                hsbArea.Value = 0
                showAreaResizeBox = True
            Else
                'si Potager Length * zoom dépasse la largeur du drawingpanel, scrollbar utile.
                'Il peut en effet y avoir 2 cm de zone non dessinée en bas ou à gauche pour une question arrondi lors du calcul du ratio.
                hsbArea.Minimum = 0
                hsbArea.Maximum = Math.Ceiling(selectedArea.Length / drawingZone.Width * selectedArea.BitmapZoomRatio) - 1
                showAreaResizeBox = False
            End If

            If selectedArea.Width * selectedArea.BitmapZoomRatio < drawingZone.Height Then 'on peut mettre < ici car le Ylength peut dépassé de 2cm, le potatoLength*ZoomFactor resteront toujours < à GardenCanvas Width
                vsbArea.Minimum = 0
                vsbArea.Maximum = 0
                vsbArea.Value = 0
                ' When the height fits, the flag keeps the result of the width test, so the resize
                ' box shows only when both dimensions fit.
                If showAreaResizeBox Then
                    showAreaResizeBox = True
                Else
                    showAreaResizeBox = False
                End If
            Else
                'si Potager Width * zoom dépasse la hauteur du drawingpanel, scrollbar utile.
                'Il peut en effet y avoir 2 cm de zone non dessinée en bas ou à gauche pour une question arrondi lors du calcul du ratio.
                vsbArea.Minimum = 0
                vsbArea.Maximum = Math.Ceiling(selectedArea.Width / drawingZone.Height * selectedArea.BitmapZoomRatio) - 1
                showAreaResizeBox = False
            End If


            Dim tempHilight As Boolean = False
            'If a bed is selected, hilight it
            If txtBedID.Text > 0 And Not pbLock1.Visible Then
                tempHilight = True
            End If

            Dim gridSpaceToShow As Integer
            If butShowGrid.CheckState = CheckState.Checked Then
                gridSpaceToShow = gridSpace
            Else
                gridSpaceToShow = 0
            End If

            'Select appropriate bitmap
            Dim currentBitmap As Bitmap = selectedArea.GetBitmap(((hsbArea.Value * drawingZone.Width) / selectedArea.BitmapZoomRatio), ((vsbArea.Value * drawingZone.Height) / selectedArea.BitmapZoomRatio), txtBedID.Text, tempHilight, gridSpaceToShow, False, 0, 0, showAreaResizeBox, False, False, False, False, False)

            'Update the control
            drawingZone.BackgroundImage = currentBitmap


            'Dessin de la situationViewZone
            'Créé un nouvel objet area afin de calculer le ratio situational view avec le ratio du bitmap, pour ne pas influencer le reste du module
            Dim siteArea As New Area(selectedArea.ID)
            siteArea.BitmapZoomAdjust(situationalView.Width, situationalView.Height)
            siteArea.Refresh()

            'Créer bitmap de toute la surface du potager
            Dim situationBitmap As Bitmap = siteArea.GetBitmap(((hsbArea.Value * drawingZone.Width) / selectedArea.BitmapZoomRatio), ((vsbArea.Value * drawingZone.Height) / selectedArea.BitmapZoomRatio), -1, False, 0, True, CInt(drawingZone.Width / selectedArea.BitmapZoomRatio), CInt(drawingZone.Height / selectedArea.BitmapZoomRatio), False, False, False, False, False, False)
            situationalView.BackgroundImage = situationBitmap

        End If
    End Sub

    Private Sub frmGardenDesign_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        drawArea()
    End Sub

    Private Sub fillCbArea()
        Dim localConnection As New OleDbConnection(localDBConnectionString)

        Dim localDataAdapter As New OleDbDataAdapter()
        Dim localDataTable As New DataTable

        'adapte similaire à command propertie de connection précedente
        localConnection.Open()
        localDataAdapter.SelectCommand = New OleDbCommand("SELECT fArea, fLabel FROM tblAreas ORDER BY fLabel;", localConnection)
        localDataAdapter.Fill(localDataTable)

        cbArea.ComboBox.DataSource = localDataTable
        cbArea.ComboBox.DisplayMember = "fLabel"
        cbArea.ComboBox.ValueMember = "fAreaID"

        localConnection.Close()
        localConnection.Dispose()
    End Sub

    Private Function testNewBedDimension() As Boolean

        ' No Return is reached when the ID is 0 or negative, so the function returns False for a
        ' bed not yet saved. butSaveBed relies on this as well as on its own ID test.
        If CDbl(txtBedID.Text) > 0 Then
            'En cas de modification, test si le nouveau cadre de la planche ne déborde pas et si les dimensions sont au format numérique

            If Not IsNumeric(txtX.Text) Or Not IsNumeric(txtY.Text) Or Not IsNumeric(txtLength.Text) Or Not IsNumeric(txtWidth.Text) Then
                showNote("Error", "Le format numérique d'une dimension ou d'une position n'est pas correct.")
                Return False

            Else
                ' Values are converted from metres to cm for the overlap check.
                If selectedArea.IsAreaAvailable(txtX.Text * 100, txtY.Text * 100, txtLength.Text * 100, txtWidth.Text * 100, txtBedID.Text) Then
                    showNote("Info", "N'oubliez pas de sauvegarder.")
                    'Vérification de la disponibilité de la zone et affichage de la planche
                    'La disponibilité est vérifiée sans compter la planche sélectionnée afin de ne pas se prévenir soi-même par rapport à son clone
                    drawTemporaryBed(bedType.Regular, Pens.Green, CInt(txtX.Text * 100) - (hsbArea.Value * drawingZone.Width) / selectedArea.BitmapZoomRatio, CInt(txtY.Text * 100) - (vsbArea.Value * drawingZone.Height) / selectedArea.BitmapZoomRatio, txtLength.Text * 100, txtWidth.Text * 100)

                    Return True
                Else
                    'Si la disponibilité de la zone n'est pas possible
                    showNote("Error", "Modification impossible. La planche déborderait sur une autre planche.")
                    Return False
                End If
            End If

            'Si CDbl(txtBedID.Text) > 0 then 'modification de planche. en cas d'ajout de planche, ce n'est pas possible d'avoir un débordement vu grid-snap
        End If
    End Function
    Private Sub txtLength_LostFocus(sender As Object, e As EventArgs) Handles txtLength.LostFocus
        testNewBedDimension()
    End Sub

    Private Sub txtWidth_LostFocus(sender As Object, e As EventArgs) Handles txtWidth.LostFocus
        testNewBedDimension()
    End Sub

    Private Sub txtX_LostFocus(sender As Object, e As EventArgs) Handles txtX.LostFocus
        testNewBedDimension()
    End Sub

    Private Sub txtY_LostFocus(sender As Object, e As EventArgs) Handles txtY.LostFocus
        testNewBedDimension()
    End Sub

    ''' <summary>
    ''' This also fires when code sets SelectedValue, as showBed and the new-bed buttons do.
    ''' </summary>
    Private Sub cbBedType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBedType.SelectedIndexChanged
        testNewBedDimension()
    End Sub

    Private Sub butSaveBed_Click(sender As Object, e As EventArgs) Handles butSaveBed.Click
        'sauvegarde planche
        If testNewBedDimension() And CDbl(txtBedID.Text) > 0 Then
            Dim sqlQueryString As Object = "UPDATE tblBeds SET fLabel=?, fBedTypeID=" & cbBedType.SelectedValue & ", fLength=" & CInt(txtLength.Text * 100) & ", fWidth=" & CInt(txtWidth.Text * 100) & ", fX=" & CInt(txtX.Text * 100) & ", fY=" & CInt(txtY.Text * 100) & " WHERE fBedID=" & txtBedID.Text & ";"
            If executeQuery("Mise à jour d'une planche", sqlQueryString, New List(Of Object)({txtLabel.Text})) Then
                selectedArea.Refresh()
                drawArea()
                showNote("Hide")
            End If

        Else
            MsgBox("Impossible de sauvegarder la planche. Corrigez d'abord les erreurs", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Draws the shadow of a bed being placed, moved or resized. Coordinates are plan centimetres;
    ''' the scroll offset is subtracted and the result is scaled by the zoom.
    ''' </summary>
    Private Sub drawTemporaryBed(pBedType As Integer, pPen As Pen, pX As Integer, pY As Integer, pLength As Integer, pWidth As Integer)


        ' Nothing is drawn or stored unless a move, resize or placement is in progress.
        If movingBedInProgress Or newBedDrawingInProgress Or resizeBedInProgress Then

            'Suppression de l'ombre portée précédente
            drawingZone.Refresh()

            Dim tempZoom As Decimal = selectedArea.BitmapZoomRatio
            Dim offsetX As Integer = hsbArea.Value * drawingZone.Width / selectedArea.BitmapZoomRatio
            Dim offsetY As Integer = vsbArea.Value * drawingZone.Height / selectedArea.BitmapZoomRatio

            ' A regular bed is drawn as a rectangle. Any other type is drawn as an ellipse inside the
            ' same box.
            If pBedType = bedType.Regular Then
                gDrawing.DrawRectangle(pPen, CInt((pX - offsetX) * tempZoom), CInt((pY - offsetY) * tempZoom), CInt(pLength * tempZoom), CInt(pWidth * tempZoom))
            Else
                'Si bassin, forme elliptique
                Dim r As New Rectangle(CInt((pX - offsetX) * tempZoom), CInt((pY - offsetY) * tempZoom), CInt(pLength * tempZoom), CInt(pWidth * tempZoom))
                gDrawing.DrawEllipse(pPen, r)
            End If

            'Enregistrement de propriétés de la planche temporaire pour les repeindre lorduq du Refresh
            tempBedType = pBedType
            tempPen = pPen
            tempX = pX
            tempY = pY
            tempLength = pLength
            tempWidth = pWidth

        End If
    End Sub

    Private Sub butDeleteBed_Click(sender As Object, e As EventArgs) Handles butDeleteBed.Click
        If CDbl(txtBedID.Text) > 0 Then
            If (MsgBox("Voulez-vous réellement supprimer la planche sélectionnée '" & txtLabel.Text & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
                ' This is reachable only for an unlocked bed, since the button is hidden for beds
                ' holding cultivations.
                executeQuery("Suppression d'une planche", "DELETE * FROM tblBeds WHERE fBedID=" & txtBedID.Text & ";", Nothing)
                selectedArea.Refresh()
                drawArea()
                initBedControls()
                gbCurrentBed.Visible = False
            End If
        End If
    End Sub

#End Region


#Region "Area Management"

    Private Sub butAreaSave_Click(sender As Object, e As EventArgs) Handles butAreaSave.Click
        'Si potager déja sélectionné, appeler la mise à jour

        If selectedArea IsNot Nothing Then
            If selectedArea.ID > 0 Then
                Dim sqlQueryString As String
                If Not IsNumeric(txtAreaLength.Text) Or Not IsNumeric(txtAreaWidth.Text) Then
                    MsgBox("Les dimensions entrées ne sont pas au format numérique correcte. Veuillez corriger", MsgBoxStyle.Exclamation)
                    Exit Sub
                ElseIf txtAreaLabel.Text = "" Then
                    MsgBox("Vous devez entrer un nom pour la zone", MsgBoxStyle.Exclamation)
                    Exit Sub
                ElseIf Not selectedArea.IsNewDimensionPossible(CInt(txtAreaLength.Text * 100), CInt(txtAreaWidth.Text * 100)) Then
                    MsgBox("Les nouvelles dimensions ne sont pas possibles vu la position des planches.", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    sqlQueryString = "UPDATE tblAreas SET fLabel=?, fLength=" & CInt(txtAreaLength.Text * 100) & ", fWidth=" & CInt(txtAreaWidth.Text * 100) & ", fAreaTypeID=" & cbAreaType.SelectedValue & " WHERE fAreaID=" & cbArea.ComboBox.SelectedValue & ";"
                    If executeQuery("Mise à jour zone de culture", sqlQueryString, New List(Of Object)({txtAreaLabel.Text})) Then

                        'Refresh selected area from DB
                        selectedArea = New Area(cbArea.ComboBox.SelectedValue)
                        fillComboBoxWithDB(cbArea.ComboBox, "tblAreas", "fAreaID", "fLabel", selectedArea.ID, "fGardenID=" & currentGardenID, "")

                        'Re-Draw the area
                        drawArea()

                        'Update fields again
                        fillAreaControls()

                        MsgBox("Modifications enregistrées", MsgBoxStyle.Information)
                    End If

                End If

            End If
        End If

    End Sub

    Private Sub cbArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbArea.SelectedIndexChanged
        'Si la valeur renvoyée par le combo box n'est pas vide, créer un nouvel area
        If Not cbArea.ComboBox.SelectedValue Is Nothing Then
            If IsNumeric(cbArea.ComboBox.SelectedValue) Then
                selectedArea = New Area(cbArea.ComboBox.SelectedValue.ToString)
                fillAreaControls()
                drawArea()
                ' Reuses the Adjust handler so the newly selected area fits the panel.
                butZoomAdjust.PerformClick()
                initBedControls()
                gbCurrentBed.Visible = False

            End If
        End If
    End Sub

    Private Sub fillAreaControls()
        'Remplit les controles si l'area n'est pas nul

        If selectedArea IsNot Nothing Then
            'Set the ComboBox of Area type
            cbAreaType.SelectedValue = selectedArea.AreaType

            txtAreaLabel.Text = selectedArea.Label
            txtAreaID.Text = selectedArea.ID
            txtAreaLength.Text = Format(selectedArea.Length / 100, "0.00")
            txtAreaWidth.Text = Format(selectedArea.Width / 100, "0.00")

            'Activate all controls concerning area. Will be desactivated in there is no area on page Load
            gbArea.Enabled = True
        End If
    End Sub

    Private Sub butAreaDelete_Click(sender As Object, e As EventArgs) Handles butAreaDelete.Click

        'Controler si aucun bassin avec planche associée

        If CInt(getRowsCount("tblBeds", "fAreaID=" & selectedArea.ID)) > 0 Then
            MsgBox("Impossible de supprimer cette zone. Elle contient des planches. Supprimer d'abord les planches.", MsgBoxStyle.Exclamation)

        Else
            'Si bassin sans planche associee

            If MsgBox("Confirmez-vous vouloir supprimer la zone " & txtAreaLabel.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Dim sqlQuery As String
                'Delete area
                sqlQuery = "DELETE * FROM tblAreas WHERE fAreaID=" & selectedArea.ID

                If executeQuery("Suppression zone", sqlQuery, Nothing) Then
                    'Reset the actual selected area
                    selectedArea = Nothing
                    selectedBed = Nothing

                    'Refresh the combobox
                    fillComboBoxWithDB(cbArea.ComboBox, "tblAreas", "fAreaID", "fLabel", -1, "fGardenID=" & currentGardenID, "")

                    'Show empty bitmap
                    initAreaControls()
                    gbArea.Enabled = False

                    'Clear form
                    formSender.clearForm()
                    formSender.loadAllData()
                End If

            End If

        End If

    End Sub

    Private Sub hsbArea_Scroll(sender As Object, e As ScrollEventArgs) Handles hsbArea.Scroll
        drawArea()
    End Sub

    Private Sub vsbArea_Scroll(sender As Object, e As ScrollEventArgs) Handles vsbArea.Scroll
        drawArea()
    End Sub

    Private Sub butZoomIn_Click(sender As Object, e As EventArgs) Handles butZoomIn.Click
        ' The limit is checked before multiplying, so the ratio never leaves the min/max range.
        ' Example: with an increment of 2, a ratio of 0.5 becomes 1.
        If selectedArea IsNot Nothing AndAlso selectedArea.BitmapZoomRatio * areaZoomRatioIncremet <= areaMaxZoomRatio Then
            selectedArea.BitmapZoomRatio = selectedArea.BitmapZoomRatio * areaZoomRatioIncremet
            drawArea()
            updateZoomLabel()
        End If
    End Sub

    Private Sub butZoomOut_Click(sender As Object, e As EventArgs) Handles butZoomOut.Click
        ' Same bound check as zooming in, applied to the division.
        If selectedArea IsNot Nothing AndAlso selectedArea.BitmapZoomRatio / areaZoomRatioIncremet >= areaMinZoomRatio Then
            selectedArea.BitmapZoomRatio = selectedArea.BitmapZoomRatio / areaZoomRatioIncremet
            drawArea()
            updateZoomLabel()
        End If
    End Sub

    Private Sub butZoomAdjust_Click(sender As Object, e As EventArgs) Handles butZoomAdjust.Click
        If selectedArea IsNot Nothing Then
            selectedArea.BitmapZoomAdjust(drawingZone.Width, drawingZone.Height)
            selectedArea.Refresh()
            drawArea()
            updateZoomLabel()
        End If
    End Sub

    Private Sub butNewArea_Click(sender As Object, e As EventArgs) Handles butNewArea.Click

        'En cas de nouvelle zone
        Dim areaLabel As String = InputBox("Entrez le nom de la zone (par exemple : serre) :", "")

        ' InputBox returns an empty string on Cancel, so cancelling and leaving the name blank are
        ' handled the same way.
        If String.IsNullOrEmpty(areaLabel) Then
            MsgBox("Vous n'avez pas entré de nom pour la zone ou vous avez cliqué sur Annuler.", MsgBoxStyle.Exclamation)

        Else
            Dim newAreaID As Integer = getNewID("tblAreas", "fAreaID", 1, 1)

            Dim sqlQuery As String = "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fWidth, fLength) VALUES (" & newAreaID & ", " & currentGardenID & ", " & defaultNewAreaType & ", ?, " & defaultNewAreaWidth & ", " & defaultNewAreaLength & ");"

            If executeQuery("Ajout d'une zone de potager", sqlQuery, New List(Of Object)({areaLabel})) Then
                fillComboBoxWithDB(cbArea.ComboBox, "tblAreas", "fAreaID", "fLabel", -1, "fGardenID=" & currentGardenID, "")

                ' Setting the combo may run the selection handler. The area object and default
                ' zoom are set afterwards so they take precedence.
                cbArea.ComboBox.SelectedValue = newAreaID

                'Re-create the new area
                selectedArea = New Area(newAreaID)
                selectedArea.BitmapZoomRatio = defaultNewAreaZoom
                updateZoomLabel()

                'Activate all controls concerning area
                activateAreaControls()

                fillAreaControls()

                drawArea()

                'Update tolobar state and tooltip
                butNewArea.Tag = "BLINK_STOP"

                showNote("Info", "Ajoutez maintenant votre première planche.")
                blinkToolStripButton(butNewBed)

            End If
        End If
    End Sub

    Private Sub butNewBed_Click(sender As Object, e As EventArgs) Handles butNewBed.Click

        'Check if there is a selected Area else warning message
        If selectedArea IsNot Nothing Then
            'Update toolbar state and tooltiptext
            butNewBed.Tag = "BLINK_STOP"
            showNote("Hide")

            If Not newBedDrawingInProgress Then
                'Init all controls
                initBedControls()

                'Unlock bed in case it is locked
                unlockBedControls()

                'Prepare default control values
                txtBedID.Text = "-1"
                Dim bedNumber As Integer = getRowsCount("tblBeds", "fAreaID=" & cbArea.ComboBox.SelectedValue)
                ' The label is the default prefix followed by the bed count plus one. With 3 beds
                ' in the area, the new label ends in 4.
                txtLabel.Text = defaultNewBedLabel & bedNumber + 1
                cbBedType.SelectedValue = CInt(defaultNewBedType)
                txtLength.Text = Format(defaultNewBedLength / 100, "0.0")
                txtWidth.Text = Format(defaultNewBedWidth / 100, "0.0")

                'Initialises mouse move event
                newBedDrawingInProgress = True

                butNewBed.CheckState = CheckState.Checked
                drawingZone.Cursor = Cursors.Arrow

                gbCurrentBed.Visible = True
                showNote("Info", "Placez la planche où vous souhaitez sur la zone de dessin et cliquez une fois pour l'ajouter.")

            Else
                'Stop mouse move event
                newBedDrawingInProgress = False
                drawingZone.Refresh()

                butNewBed.CheckState = CheckState.Unchecked
                drawingZone.Cursor = Cursors.Default
                gbCurrentBed.Visible = False
                showNote("Hide")
            End If
        Else
            MsgBox("Veuillez sélectionner ou créer une zone", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub butShowGrid_Click(sender As Object, e As EventArgs) Handles butShowGrid.Click
        'Redessine le bitmap
        drawArea()
        updateGridLabel()

    End Sub

    Private Sub updateGridLabel()
        'Toolstrip bottom "grille" réinitialisé
        If butShowGrid.CheckState = CheckState.Checked Then
            'Change the status bar text
            If gridSpace > 100 Then
                'Si tailles > 1 mètre, affichage en mètre sinon en cm
                lblGrid.Text = "Grille de " & gridSpace / 100 & " m"
            Else
                lblGrid.Text = "Grille de " & gridSpace & " cm"
            End If
        Else
            'Change the status bar text
            lblGrid.Text = "Grille masquée"
        End If
    End Sub

    Private Sub butGridIncrease_Click(sender As Object, e As EventArgs) Handles butGridIncrease.Click
        ' The spacing must stay positive because snapping divides by it. A refused step only
        ' beeps.
        If gridSpace + gridIncrement > 0 Then
            gridSpace = gridSpace + gridIncrement
            updateGridLabel()
            drawArea()
        Else
            Beep()
        End If
    End Sub

    Private Sub butGridDecrease_Click(sender As Object, e As EventArgs) Handles butGridDecrease.Click
        ' Same positive-spacing rule as the increase button.
        If gridSpace - gridIncrement > 0 Then
            gridSpace = gridSpace - gridIncrement
            updateGridLabel()
            drawArea()
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as butNewBed, but the copy takes its type and size from currentBed, so a bed
    ''' must already be selected.
    ''' </summary>
    Private Sub butDuplicateBed_Click(sender As Object, e As EventArgs) Handles butDuplicateBed.Click
        If Not newBedDrawingInProgress Then

            'Test if a bed is selected
            If currentBed IsNot Nothing Then
                'Init all controls
                initBedControls()

                'Unlock bed in case it is locked
                unlockBedControls()

                'Prepare default control values
                txtBedID.Text = "-1"
                Dim bedNumber As Integer = getRowsCount("tblBeds", "fAreaID=" & cbArea.ComboBox.SelectedValue)
                txtLabel.Text = defaultNewBedLabel & bedNumber + 1
                cbBedType.SelectedValue = currentBed.BedType
                txtLength.Text = Format(currentBed.Length / 100, "0.0")
                txtWidth.Text = Format(currentBed.Width / 100, "0.0")

                'Initialises mouse move event
                newBedDrawingInProgress = True

                butDuplicateBed.CheckState = CheckState.Checked
                drawingZone.Cursor = Cursors.Arrow

                gbCurrentBed.Visible = True
                showNote("Info", "Placez la planche où vous souhaitez sur la zone de dessin et cliquez une fois pour l'ajouter.")
            Else
                MsgBox("Pas de planche à copier sélectionnée", MsgBoxStyle.Exclamation)
            End If

        Else
            'Stop mouse move event
            newBedDrawingInProgress = False
            drawingZone.Refresh()

            butDuplicateBed.CheckState = CheckState.Unchecked
            drawingZone.Cursor = Cursors.Default
            gbCurrentBed.Visible = False
            showNote("Hide")
        End If

    End Sub

#End Region

#Region "Closing"
    ''' <summary>
    ''' Runs after the editor closes. It shows the calling form again and reselects the area last
    ''' edited there.
    ''' </summary>
    Private Sub frmAreaDesign_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        'Quand l'utilisateur ferme, mise à jour du form
        formSender.Show()
        'Refill combo box in form sender
        If selectedArea IsNot Nothing Then
            fillComboBoxWithDB(formSender.cbAreas.ComboBox, "tblAreas", "fAreaID", "fLabel", selectedArea.ID, "fGardenID=" & currentGardenID, "")
            formSender.selectArea(selectedArea.ID)

            If selectedBed IsNot Nothing Then
                ' The prompt on the main form appears only for a bed with no cultivations yet.
                If CInt(getValueFromQuery("SELECT COUNT(*) AS fTotal FROM tblCultivations WHERE fBedID=" & selectedBed.ID & ";", "fTotal", Nothing)) = 0 Then
                    blinkToolStripButton(formSender.butAddPlant)

                    formSender.showNote("Info", "Vous pouvez à présent définir une disposition pour la planche, éventuellement les espèces souhaitée pour cette saison et ajouter des cultures en cliquant sur le bouton clignotant.")
                End If
            End If
        End If
    End Sub

#End Region

End Class
