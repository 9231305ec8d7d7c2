''' <summary>
''' Lays out a garden panel: a button toggles a flag marking a new item being drawn, which the
''' panel's click handler checks, and a helper places a 1000 by 1000 picture box showing an area's
''' bitmap that opens an area design form when clicked.
''' </summary>
Public Class frmGardenDesign
    Dim newItemDrawingInProgress As Boolean = False

    Private Sub butTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTemp.Click
        ' Flips the flag on each click, so clicks alternate between starting and ending drawing
        ' mode.
        If Me.newItemDrawingInProgress = False Then
            Me.newItemDrawingInProgress = True
        Else
            Me.newItemDrawingInProgress = False
        End If
    End Sub

    Private Sub temp()
        'Area Test:
        Dim tempArea As New Area(1)
        Dim newBed As New PictureBox

        newBed.Width = 1000
        newBed.Height = 1000
        newBed.Top = 0
        newBed.Left = 0

        newBed.BackgroundImage = tempArea.GetBitmap(0, 0, -1, False, 0, False, 0, 0, False, False, False, False, False, False)
        pnlGarden.Controls.Add(newBed)

        ' Every click on the picture opens a new, separate area design form.
        AddHandler newBed.Click, Sub(sender2 As Object, eventargs2 As EventArgs)
                                     Dim NewFrm As New frmAreaDesign
                                     NewFrm.Show()

                                 End Sub

    End Sub

    Private Sub pnlGarden_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles pnlGarden.Paint
    End Sub

    Private Sub pnlGarden_Click(sender As Object, e As System.EventArgs) Handles pnlGarden.Click
        If Me.newItemDrawingInProgress = True Then

        End If
    End Sub


End Class
