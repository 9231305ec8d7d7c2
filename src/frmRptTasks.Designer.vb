<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRptTasks
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRptTasks))
        Me.rptViewerTasks = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.rbFilterAll = New System.Windows.Forms.RadioButton()
        Me.rbFilterToday = New System.Windows.Forms.RadioButton()
        Me.rbFilterFromTo = New System.Windows.Forms.RadioButton()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.butRefresh = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer
        '
        Me.rptViewerTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rptViewerTasks.LocalReport.ReportPath = "Reports/tasks.rdlc"
        Me.rptViewerTasks.Location = New System.Drawing.Point(0, 40)
        Me.rptViewerTasks.Name = "ReportViewer"
        Me.rptViewerTasks.ServerReport.BearerToken = Nothing
        Me.rptViewerTasks.Size = New System.Drawing.Size(901, 400)
        Me.rptViewerTasks.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Filter :"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.filter
        Me.PictureBox1.Location = New System.Drawing.Point(8, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'rbFilterAll
        '
        Me.rbFilterAll.AutoSize = True
        Me.rbFilterAll.Checked = True
        Me.rbFilterAll.Location = New System.Drawing.Point(83, 10)
        Me.rbFilterAll.Name = "rbFilterAll"
        Me.rbFilterAll.Size = New System.Drawing.Size(113, 19)
        Me.rbFilterAll.TabIndex = 3
        Me.rbFilterAll.TabStop = True
        Me.rbFilterAll.Text = "Toutes les tâches"
        Me.rbFilterAll.UseVisualStyleBackColor = True
        '
        'rbFilterToday
        '
        Me.rbFilterToday.AutoSize = True
        Me.rbFilterToday.Location = New System.Drawing.Point(202, 10)
        Me.rbFilterToday.Name = "rbFilterToday"
        Me.rbFilterToday.Size = New System.Drawing.Size(114, 19)
        Me.rbFilterToday.TabIndex = 4
        Me.rbFilterToday.Text = "Pour aujourd'hui"
        Me.rbFilterToday.UseVisualStyleBackColor = True
        '
        'rbFilterFromTo
        '
        Me.rbFilterFromTo.AutoSize = True
        Me.rbFilterFromTo.Location = New System.Drawing.Point(323, 10)
        Me.rbFilterFromTo.Name = "rbFilterFromTo"
        Me.rbFilterFromTo.Size = New System.Drawing.Size(40, 19)
        Me.rbFilterFromTo.TabIndex = 5
        Me.rbFilterFromTo.Text = "Du"
        Me.rbFilterFromTo.UseVisualStyleBackColor = True
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(365, 9)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(200, 23)
        Me.dtpFrom.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(568, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "au"
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(592, 9)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(200, 23)
        Me.dtpTo.TabIndex = 8
        '
        'butRefresh
        '
        Me.butRefresh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.butRefresh.Location = New System.Drawing.Point(801, 9)
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Size = New System.Drawing.Size(87, 23)
        Me.butRefresh.TabIndex = 9
        Me.butRefresh.Text = "Afficher"
        Me.butRefresh.UseVisualStyleBackColor = True
        '
        'frmRptTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(901, 440)
        Me.Controls.Add(Me.butRefresh)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.rbFilterFromTo)
        Me.Controls.Add(Me.rbFilterToday)
        Me.Controls.Add(Me.rbFilterAll)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rptViewerTasks)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRptTasks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ma liste de tâches à imprimer"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rptViewerTasks As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents rbFilterAll As RadioButton
    Friend WithEvents rbFilterToday As RadioButton
    Friend WithEvents rbFilterFromTo As RadioButton
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents butRefresh As Button
End Class
