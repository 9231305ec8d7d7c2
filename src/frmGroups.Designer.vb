<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroups))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.butAddPlantType = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvPlantsTypes = New System.Windows.Forms.ListView()
        Me.colPlantTypeLabel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPlantTypeID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbGroup = New System.Windows.Forms.ToolStripComboBox()
        Me.butAddGroup = New System.Windows.Forms.ToolStripButton()
        Me.butDeleteGroup = New System.Windows.Forms.ToolStripButton()
        Me.butRenameGroup = New System.Windows.Forms.ToolStripButton()
        Me.butRemovePlantType = New System.Windows.Forms.ToolStripButton()
        Me.lvGroupItems = New System.Windows.Forms.ListView()
        Me.colGroupPlantType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colGroupPlantTypeID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.butAddPlantType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvPlantsTypes)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvGroupItems)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 428)
        Me.SplitContainer1.SplitterDistance = 400
        Me.SplitContainer1.TabIndex = 2
        '
        'butAddPlantType
        '
        Me.butAddPlantType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddPlantType.Location = New System.Drawing.Point(323, 3)
        Me.butAddPlantType.Name = "butAddPlantType"
        Me.butAddPlantType.Size = New System.Drawing.Size(75, 23)
        Me.butAddPlantType.TabIndex = 2
        Me.butAddPlantType.Text = ">>"
        Me.butAddPlantType.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Avec les groupes conservez vos associations préférées"
        '
        'lvPlantsTypes
        '
        Me.lvPlantsTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPlantsTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPlantTypeLabel, Me.colPlantTypeID})
        Me.lvPlantsTypes.FullRowSelect = True
        Me.lvPlantsTypes.Location = New System.Drawing.Point(3, 28)
        Me.lvPlantsTypes.Name = "lvPlantsTypes"
        Me.lvPlantsTypes.Size = New System.Drawing.Size(394, 397)
        Me.lvPlantsTypes.TabIndex = 0
        Me.lvPlantsTypes.UseCompatibleStateImageBehavior = False
        Me.lvPlantsTypes.View = System.Windows.Forms.View.Details
        '
        'colPlantTypeLabel
        '
        Me.colPlantTypeLabel.Text = "Espèces disponibles"
        Me.colPlantTypeLabel.Width = 350
        '
        'colPlantTypeID
        '
        Me.colPlantTypeID.Width = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cbGroup, Me.butAddGroup, Me.butDeleteGroup, Me.butRenameGroup, Me.butRemovePlantType})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(396, 25)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Image = My.Resources.Resources.list
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripLabel1.Text = "Mes groupes"
        '
        'cbGroup
        '
        Me.cbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroup.Name = "cbGroup"
        Me.cbGroup.Size = New System.Drawing.Size(180, 25)
        '
        'butAddGroup
        '
        Me.butAddGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butAddGroup.Image = My.Resources.Resources.add
        Me.butAddGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butAddGroup.Name = "butAddGroup"
        Me.butAddGroup.Size = New System.Drawing.Size(23, 22)
        Me.butAddGroup.Text = "ToolStripButton1"
        '
        'butDeleteGroup
        '
        Me.butDeleteGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butDeleteGroup.Image = My.Resources.Resources.delete
        Me.butDeleteGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDeleteGroup.Name = "butDeleteGroup"
        Me.butDeleteGroup.Size = New System.Drawing.Size(23, 22)
        Me.butDeleteGroup.Text = "ToolStripButton2"
        '
        'butRenameGroup
        '
        Me.butRenameGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butRenameGroup.Image = My.Resources.Resources.rename
        Me.butRenameGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRenameGroup.Name = "butRenameGroup"
        Me.butRenameGroup.Size = New System.Drawing.Size(23, 22)
        Me.butRenameGroup.Text = "ToolStripButton3"
        '
        'butRemovePlantType
        '
        Me.butRemovePlantType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butRemovePlantType.Image = My.Resources.Resources.removefromlist
        Me.butRemovePlantType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRemovePlantType.Name = "butRemovePlantType"
        Me.butRemovePlantType.Size = New System.Drawing.Size(23, 22)
        Me.butRemovePlantType.Text = "ToolStripButton4"
        '
        'lvGroupItems
        '
        Me.lvGroupItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvGroupItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colGroupPlantType, Me.colGroupPlantTypeID})
        Me.lvGroupItems.FullRowSelect = True
        Me.lvGroupItems.Location = New System.Drawing.Point(3, 28)
        Me.lvGroupItems.Name = "lvGroupItems"
        Me.lvGroupItems.Size = New System.Drawing.Size(390, 397)
        Me.lvGroupItems.TabIndex = 5
        Me.lvGroupItems.UseCompatibleStateImageBehavior = False
        Me.lvGroupItems.View = System.Windows.Forms.View.Details
        '
        'colGroupPlantType
        '
        Me.colGroupPlantType.Text = "Espèces membres du groupe"
        Me.colGroupPlantType.Width = 350
        '
        'colGroupPlantTypeID
        '
        Me.colGroupPlantTypeID.Width = 0
        '
        'frmGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGroups"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Groupes d'espèces à cultiver"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents butAddPlantType As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lvPlantsTypes As ListView
    Friend WithEvents lvGroupItems As ListView
    Friend WithEvents colPlantTypeLabel As ColumnHeader
    Friend WithEvents colGroupPlantType As ColumnHeader
    Friend WithEvents colPlantTypeID As ColumnHeader
    Friend WithEvents colGroupPlantTypeID As ColumnHeader
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cbGroup As ToolStripComboBox
    Friend WithEvents butAddGroup As ToolStripButton
    Friend WithEvents butDeleteGroup As ToolStripButton
    Friend WithEvents butRenameGroup As ToolStripButton
    Friend WithEvents butRemovePlantType As ToolStripButton
End Class
