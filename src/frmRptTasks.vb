''' <summary>
''' Shows the tasks report for the current garden, filtered to today, a date range, or no date. Load
''' and the refresh button rebuild it.
''' </summary>
Public Class frmRptTasks
    Private Sub frmRptTasks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rptViewerTasks.LocalReport.ReportPath = "Reports/tasks.rdlc"
        refreshReport()
    End Sub

    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        refreshReport()
    End Sub

    Private Sub refreshReport()
        Dim ds As DataSet
        Dim param As String

        ' The date order is checked only when the range filter is in use.
        If rbFilterFromTo.Checked AndAlso dtpFrom.Value > dtpTo.Value Then
            MsgBox("La date de fin est anétieure à la date de début", MsgBoxStyle.Exclamation)
            Return
        End If


        param = ""
        If rbFilterToday.Checked Then
            ' Matching year, month and day separately ignores the time stored in fDate.
            param = "WHERE (YEAR(fDate)=" & Now.Year & " AND MONTH(fDate)=" & Now.Month & " AND DAY(fDate)=" & Now.Day & ")"
        ElseIf rbFilterFromTo.Checked Then
            ' Before midnight of the day after the end date, so the whole end day is taken in.
            Dim dayAfterTo As Date = dtpTo.Value.AddDays(1)
            ' AddDays rolls a month's last day into the next month, so DateSerial always receives
            ' valid parts.
            param = "WHERE (fDate>=DateSerial(" & dtpFrom.Value.Year & ", " & dtpFrom.Value.Month & ", " & dtpFrom.Value.Day & ") AND fDate<DateSerial(" & dayAfterTo.Year & ", " & dayAfterTo.Month & ", " & dayAfterTo.Day & "))"
        End If


        'Requête
        Dim listParameters As New List(Of Object)
        ' The current garden ID goes to createDataSet twice. The date filter is written into the
        ' SQL text instead.
        listParameters.Add(currentGardenID)
        listParameters.Add(currentGardenID)
        ds = createDataSet("SELECT fSeasonID, fAreaID, fBedID, fDate, fStatus, fNote, fTaskLabel, fAreaLabel, fBedLabel, fPlantLabel, fSeedingProcessID " &
                        "FROM reqRptTasks " &
                        param & ";", listParameters)

        ' The name "dsRptTasks" must match the dataset name that tasks.rdlc expects, or the report
        ' finds no data.
        Dim rds As New Microsoft.Reporting.WinForms.ReportDataSource("dsRptTasks", ds.Tables(0))

        rptViewerTasks.LocalReport.DataSources.Clear()
        rptViewerTasks.LocalReport.DataSources.Add(rds)
        rptViewerTasks.RefreshReport()
    End Sub

    Private Sub dtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtpFrom.ValueChanged
        ' Picking any date switches the filter to the range option, so the next refresh uses the
        ' chosen dates.
        rbFilterFromTo.Checked = True
    End Sub

    Private Sub dtpTo_ValueChanged(sender As Object, e As EventArgs) Handles dtpTo.ValueChanged
        rbFilterFromTo.Checked = True
    End Sub
End Class
