<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditTable))
        Me.lbData = New System.Windows.Forms.ListBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblTableName = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.butAdd = New System.Windows.Forms.ToolStripButton()
        Me.butDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.butUpdate = New System.Windows.Forms.ToolStripButton()
        Me.lblLockedNotice = New System.Windows.Forms.ToolStripLabel()
        Me.butSetAsCurrentClimate = New System.Windows.Forms.ToolStripButton()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbData
        '
        Me.lbData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbData.FormattingEnabled = True
        Me.lbData.ItemHeight = 15
        Me.lbData.Location = New System.Drawing.Point(12, 28)
        Me.lbData.Name = "lbData"
        Me.lbData.Size = New System.Drawing.Size(254, 169)
        Me.lbData.TabIndex = 136
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTableName, Me.ToolStripSeparator1, Me.butAdd, Me.butDelete, Me.ToolStripSeparator2, Me.butUpdate, Me.lblLockedNotice, Me.butSetAsCurrentClimate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(672, 25)
        Me.ToolStrip1.TabIndex = 138
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblTableName
        '
        Me.lblTableName.Image = My.Resources.Resources.edit
        Me.lblTableName.Name = "lblTableName"
        Me.lblTableName.Size = New System.Drawing.Size(135, 22)
        Me.lblTableName.Text = "Liste des fournisseurs"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'butAdd
        '
        Me.butAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butAdd.Image = My.Resources.Resources.add
        Me.butAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(23, 22)
        Me.butAdd.Text = "ToolStripButton1"
        '
        'butDelete
        '
        Me.butDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butDelete.Image = My.Resources.Resources.delete
        Me.butDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(23, 22)
        Me.butDelete.Text = "ToolStripButton2"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'butUpdate
        '
        Me.butUpdate.Image = My.Resources.Resources.save
        Me.butUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(155, 22)
        Me.butUpdate.Text = "Sauver les modifications"
        '
        'lblLockedNotice
        '
        Me.lblLockedNotice.Name = "lblLockedNotice"
        Me.lblLockedNotice.Size = New System.Drawing.Size(239, 22)
        Me.lblLockedNotice.Text = "Cet enregistrement ne peut pas être modifié"
        Me.lblLockedNotice.Visible = False
        '
        'butSetAsCurrentClimate
        '
        Me.butSetAsCurrentClimate.Image = My.Resources.Resources.checked
        Me.butSetAsCurrentClimate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSetAsCurrentClimate.Name = "butSetAsCurrentClimate"
        Me.butSetAsCurrentClimate.Size = New System.Drawing.Size(172, 20)
        Me.butSetAsCurrentClimate.Text = "Définir comme votre climat"
        Me.butSetAsCurrentClimate.Visible = False
        '
        'lblLabel
        '
        Me.lblLabel.AutoSize = True
        Me.lblLabel.Location = New System.Drawing.Point(278, 37)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(60, 15)
        Me.lblLabel.TabIndex = 0
        Me.lblLabel.Text = "Etiquette :"
        '
        'txtLabel
        '
        Me.txtLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLabel.Location = New System.Drawing.Point(436, 34)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(221, 23)
        Me.txtLabel.TabIndex = 2
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(639, 182)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(18, 15)
        Me.lblID.TabIndex = 139
        Me.lblID.Text = "ID"
        Me.lblID.Visible = False
        '
        'frmEditTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 216)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.lbData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modification des listes"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbData As ListBox
    Friend WithEvents txtLabel As TextBox
    Friend WithEvents lblLabel As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents lblTableName As ToolStripLabel
    Friend WithEvents butAdd As ToolStripButton
    Friend WithEvents butDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents butUpdate As ToolStripButton
    Friend WithEvents lblID As Label
    Friend WithEvents lblLockedNotice As ToolStripLabel
    Friend WithEvents butSetAsCurrentClimate As ToolStripButton
End Class
