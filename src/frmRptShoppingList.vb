''' <summary>
''' Shows the shopping list report from the query text that callers put in queryReport before
''' calling refreshReport.
''' </summary>
Public Class frmRptShoppingList
    Public queryReport As String
    Private Sub frmRptShoppingList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rptViewerShoppingList.LocalReport.ReportPath = "Reports/shoppinglist.rdlc"
    End Sub

    Public Sub refreshReport()
        Dim ds As DataSet

        'Requête
        ds = createDataSet(queryReport, Nothing)

        Dim rdsShoppingList As New Microsoft.Reporting.WinForms.ReportDataSource("dsRptShoppingList", ds.Tables(0))
        ' Clears old sources so repeated refreshes bind one table only.
        rptViewerShoppingList.LocalReport.DataSources.Clear()
        rptViewerShoppingList.LocalReport.DataSources.Add(rdsShoppingList)
        rptViewerShoppingList.RefreshReport()
    End Sub
End Class
