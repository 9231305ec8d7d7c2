''' <summary>
''' Shows the product name and the version label in an about box that its OK button closes.
''' </summary>
Public Class frmAppInfo

    Private Sub frmAppInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblAppName.Text = My.Application.Info.ProductName
        lblVersion.Text = appLabelVersion
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Me.Close()
    End Sub

End Class
