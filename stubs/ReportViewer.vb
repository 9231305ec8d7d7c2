' Stand-in for Microsoft.Reporting.WinForms (the ReportViewer control), which is not served for
' this platform. Only the members the program calls: RefreshReport shows, read-only, the rows of
' the data source named by the report's table, in the columns that the .rdlc at ReportPath lists.
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(name As String, dataSourceValue As DataTable)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
    End Class

    Public Class ServerReport
        Public Property BearerToken As String
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Public ReadOnly Property ServerReport As New ServerReport
        Public ReadOnly Property Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoGenerateColumns = False}
        Public ReadOnly Property ErrorLabel As New Label With {.Dock = DockStyle.Fill, .Visible = False}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(ErrorLabel)
        End Sub

        Public Sub RefreshReport()
            Grid.Columns.Clear()
            Grid.DataSource = Nothing
            Try
                ' A missing or unreadable report definition is shown in place of the report.
                Dim rdlc = XDocument.Load(LocalReport.ReportPath)
                Dim table = rdlc.Descendants().First(Function(x) x.Name.LocalName = "Tablix")
                Dim dataSetName = table.Elements().First(Function(x) x.Name.LocalName = "DataSetName").Value
                Dim source = LocalReport.DataSources.FirstOrDefault(Function(d) d.Name = dataSetName)
                If source Is Nothing Then Throw New InvalidOperationException("Aucune source de données pour le jeu de données '" & dataSetName & "'.")
                For Each field As Match In Regex.Matches(table.ToString(), "=Fields!(\w+)\.Value")
                    Dim name = field.Groups(1).Value
                    Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = name, .HeaderText = name, .DataPropertyName = name})
                Next
                Grid.DataSource = source.Value
                ErrorLabel.Visible = False
                Grid.Visible = True
            Catch ex As Exception
                ErrorLabel.Text = "Une erreur s'est produite lors du traitement du rapport local : " & ex.Message
                Grid.Visible = False
                ErrorLabel.Visible = True
            End Try
        End Sub
    End Class

End Namespace
