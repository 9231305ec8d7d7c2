' Timeline finds a timeline's recurrence and builds 24 fortnightly periods, each with a sowing
' code, an activity code and a background colour. The constructor reaches the recurrence through
' the timeline's plant, or through its own plant type when it has no plant, and then the type's
' fRecurrenceID. Populate runs one tblTimelinesPeriods query per fortnight. Colour carries from
' one fortnight to the next through DefaultBackcolor, so the periods must be processed in order
' from 1 to 24.
Imports System.Data.OleDb

Public Class Timeline

    Private intID As Integer
    Private intRecurrenceID As Integer
    ''' <summary>
    ''' Stays Nothing until Populate runs.
    ''' </summary>
    Private colTimelinePeriods As List(Of TimelinePeriod)

    Public Sub New(pID As Integer)

        ' Goes through the property so that intID is set before getFieldValue reads it on the next
        ' lines.
        ID = pID
        Dim intPlantTypeID As Integer

        Dim objPlantID = getFieldValue("tblTimelines", "fTimelineID", intID, "fPlantID")
        ' A positive fPlantID ties the timeline to one plant, whose type comes from tblPlants;
        ' otherwise the timeline row carries the plant type itself.
        If objPlantID > 0 Then
            intPlantTypeID = getFieldValue("tblPlants", "fPlantID", CInt(objPlantID), "fPlantTypeID")
        Else
            intPlantTypeID = getFieldValue("tblTimelines", "fTimelineID", intID, "fPlantTypeID")
        End If

        Dim RecurrenceID = getFieldValue("tblPlantsTypes", "fPlantTypeID", intPlantTypeID, "fRecurrenceID")

        intRecurrenceID = RecurrenceID

    End Sub

    Public Property ID() As Integer
        Get
            Return intID
        End Get
        Set(value As Integer)
            intID = value
        End Set
    End Property

    Public Property RecurrenceID() As Integer
        Get
            Return intRecurrenceID
        End Get
        Set(value As Integer)
            intRecurrenceID = value
        End Set
    End Property

    Public Property Periods() As List(Of TimelinePeriod)
        Get
            Return colTimelinePeriods
        End Get
        Set(colNewPeriods As List(Of TimelinePeriod))
            colTimelinePeriods = colNewPeriods
        End Set
    End Property

    Public Sub Populate()

        Dim intPeriodNumber As Integer
        'Population of timeline periods. Periods codes can be : I (inside) - O (outside) - S (Seeding) - P (Planting). Period name includes periods codes.

        Dim DefaultBackcolor As Color
        Dim DefaultColor As Color

        ' A fresh list is built on each call, so repeated calls do not accumulate periods.
        colTimelinePeriods = New List(Of TimelinePeriod)
        Using objConnection As New OleDb.OleDbConnection(localDBConnectionString)

            objConnection.Open()

            ' Recurrence IDs 1 and 2 start from white and all others from pale green; this base
            ' colour is also what a harvest falls back to.
            If intRecurrenceID = 1 Or intRecurrenceID = 2 Then
                DefaultColor = Color.White
            Else
                DefaultColor = Color.PaleGreen
            End If
            DefaultBackcolor = DefaultColor

            For intPeriodNumber = 1 To 24

                Dim strQuery As String = "SELECT * FROM tblTimelinesPeriods WHERE fTimelineID=? AND fFortnightNumber=?;"
                Dim objCommand As New OleDbCommand(strQuery, objConnection)
                objCommand.Parameters.AddWithValue("@TimelineID", Me.ID)
                objCommand.Parameters.AddWithValue("@FortnightNumber", intPeriodNumber)
                Dim objReader As OleDbDataReader = objCommand.ExecuteReader()

                Dim SowingCode As String = ""
                Dim ActivityCode As String = ""
                Dim Backcolor As Color

                ' With recurrence 1 or 2, an inside sowing turns the carried colour sky blue, so
                ' the following fortnights without rows stay sky blue. A later planting switches
                ' them to pale green, and a harvest returns them to the base colour.
                If objReader.Read Then
                    If objReader.GetValue("fSowingInside") = True Then
                        SowingCode = "I"
                        ActivityCode = "S"
                        Backcolor = Color.LightSkyBlue
                        If intRecurrenceID <= 2 Then
                            DefaultBackcolor = Color.LightSkyBlue
                        Else
                            DefaultBackcolor = DefaultColor
                        End If
                    End If

                    If objReader.GetValue("fSowingOutside") = True Then
                        ' If a period is set as "fSowingInside" AND "fSowingOutside", the SowingCode becomes "O" and both colors become PaleGreen
                        SowingCode = "O"
                        ActivityCode = "S"
                        Backcolor = Color.PaleGreen
                        DefaultBackcolor = Color.PaleGreen
                    End If

                    If objReader.GetValue("fPlanting") = True Then
                        ' Planting and harvest append, so outside sowing, planting and harvest in
                        ' one fortnight give "OPH" and activity "SPR", and inside sowing plus
                        ' planting give "IP" and "SP".
                        SowingCode &= "P"
                        ActivityCode &= "P"
                        Backcolor = Color.PaleGreen
                        DefaultBackcolor = Color.PaleGreen
                    End If

                    If objReader.GetValue("fHarvest") = True Then
                        SowingCode &= "H"
                        ActivityCode &= "R"
                        Backcolor = Color.PaleGreen
                        DefaultBackcolor = DefaultColor
                    End If

                Else
                    ' A fortnight with no row shows the colour carried from the last fortnight
                    ' that changed it, or the base colour if none has.
                    Backcolor = DefaultBackcolor
                End If
                objReader.Close()

                Dim objTimelinePeriod As New TimelinePeriod(intPeriodNumber, SowingCode, ActivityCode, Backcolor)
                colTimelinePeriods.Add(objTimelinePeriod)

            Next intPeriodNumber

        End Using

    End Sub

End Class
