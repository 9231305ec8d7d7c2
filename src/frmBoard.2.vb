' Holds the board form's search state and two reusable tooltips, builds its designer controls on
' construction, and releases its component container on disposal.
Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public searchEngine_queryListSearchContent As String = ""
    Public searchOnTimelineOperator As String = ">="

    Public searchEngine_I_FNb As Integer = 0
    Public searchEngine_O_FNb As Integer = 0
    Public searchEngine_P_FNb As Integer = 0
    Public searchEngine_H_FNb As Integer = 0

    ''' <summary>
    ''' Both tooltips are created once with the form and reused rather than rebuilt.
    ''' </summary>
    Private currentBedToolTipShowed As New ToolTip
    Private currentAreaToolTipShowed As New ToolTip

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
