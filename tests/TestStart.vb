''' <summary>
''' Tests start as the program does: a new database copied from the empty one by the splash
''' screen's start-up steps, in a folder of their own.
''' </summary>
Module TestStart

    Public Sub StartOnNewDatabase()
        dbPath = IO.Path.Combine(IO.Path.GetTempPath(), "sow-tests", Guid.NewGuid().ToString("N")) & "/"
        ilPlantsTypes.Images.Clear()
        selectedArea = Nothing
        selectedBed = Nothing
        selectedCell = Nothing
        frmSplashScreen.startUp()
    End Sub

End Module

''' <summary>A garden with one area and one bed (layout 5, whole bed) in a season of the current year.</summary>
Module TestGarden

    Public Const GardenID As Integer = 1, AreaID As Integer = 1, BedID As Integer = 1

    Public Function CreateGardenWithBed() As Bed
        StartOnNewDatabase()
        executeQuery("garden", "INSERT INTO tblGardens(fGardenID, fLabel) VALUES(1, 'Potager');")
        executeQuery("area", "INSERT INTO tblAreas(fAreaID, fGardenID, fAreaTypeID, fLabel, fLength, fWidth) VALUES(1, 1, 1, 'Zone A', 600, 200);")
        executeQuery("bed", "INSERT INTO tblBeds(fAreaID, fLabel, fBedTypeID, fLength, fWidth, fX, fY) VALUES(1, 'P1', 1, 300, 120, 0, 0);")
        executeQuery("season", "INSERT INTO tblSeasons(fYear, fLabel) VALUES(" & Now.Year & ", '" & Now.Year & "');")
        currentGardenID = GardenID
        currentSeasonID = CInt(getFieldValue("tblSeasons", "fYear", Now.Year, "fSeasonID"))
        executeQuery("season bed", "INSERT INTO tblSeasonsBeds(fSeasonID, fBedID, fCultivationLayoutID, fPlannedOption) VALUES(" & currentSeasonID & ", 1, 5, 0);")
        Dim newBed As New Bed(BedID)
        newBed.SetLayout(currentSeasonID)
        Return newBed
    End Function

    ''' <summary>The bed as a grid of one row of two cells, a tomato in each; returns their IDs.</summary>
    Public Function CreateGridWithTwoCultivations() As Integer()
        CreateGardenWithBed()
        executeQuery("grid", "UPDATE tblSeasonsBeds SET fCultivationLayoutID=3, fRowsCount=1, fColumnsCount=2;")
        Dim newBed As New Bed(BedID)
        newBed.SetLayout(currentSeasonID)
        Return {newBed.AddCultivation(1, 5, 0, 1), newBed.AddCultivation(1, 5, 0, 2)}
    End Function

End Module

''' <summary>
''' Answers the message and input boxes the program opens while it is in use, in order, so that
''' no test waits on one: a String fills an input box and confirms it, a DialogResult clicks that
''' button. Once the answers run out, each box is cancelled. The texts shown are kept.
''' </summary>
Public Class DialogAnswers
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As Queue(Of Object)
    Private WithEvents ticker As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray answers() As Object)
        Me.answers = New Queue(Of Object)(answers)
    End Sub

    Public Sub Answer(ParamArray answers() As Object)
        For Each reply In answers
            Me.answers.Enqueue(reply)
        Next
    End Sub

    Private ReadOnly answered As New HashSet(Of Form)

    ''' <summary>The box on top is answered once; one that an answer opens is answered on a later tick.</summary>
    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        Dim box = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
        If box Is Nothing OrElse Not answered.Add(box) Then Return
        ' A message box keeps its text in a field of its own
        Dim message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Shown.Add(If(message Is Nothing, String.Join(" ", box.Controls.OfType(Of Label).Select(Function(l) l.Text)) & box.Text, message.GetValue(box)))
        Dim reply As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.Cancel)
        If TypeOf reply Is Action(Of Form) Then
            ' After this tick, so that a box the action opens gets its own tick
            box.BeginInvoke(reply, box)
        ElseIf TypeOf reply Is String Then
            box.Controls.OfType(Of TextBox).Single().Text = reply
            box.DialogResult = DialogResult.OK
        Else
            box.DialogResult = reply
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub

End Class

''' <summary>Tests of forms in use: no message or input box is left waiting.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Dialogs As New DialogAnswers

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Dispose()
        For Each openForm In Application.OpenForms.Cast(Of Form).ToList()
            openForm.Dispose()
        Next
    End Sub

    ''' <summary>Raises a control's event as the user's action would, e.g. Raise(label, "Click", EventArgs.Empty).</summary>
    Protected Shared Sub Raise(target As Control, eventName As String, args As EventArgs)
        target.GetType().GetMethod("On" & eventName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Protected Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

End Class
