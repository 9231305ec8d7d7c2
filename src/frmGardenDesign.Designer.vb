<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGardenDesign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGardenDesign))
        Me.gbCurrentBed = New System.Windows.Forms.GroupBox
        Me.cbGroundType = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtBedID = New System.Windows.Forms.TextBox
        Me.butSaveBed = New System.Windows.Forms.Button
        Me.butDeleteBed = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtY = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtLabel = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.cbItemType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.butTemp = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.pnlGarden = New System.Windows.Forms.Panel
        Me.gbCurrentBed.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCurrentBed
        '
        Me.gbCurrentBed.Controls.Add(Me.cbGroundType)
        Me.gbCurrentBed.Controls.Add(Me.Label6)
        Me.gbCurrentBed.Controls.Add(Me.Button1)
        Me.gbCurrentBed.Controls.Add(Me.txtBedID)
        Me.gbCurrentBed.Controls.Add(Me.butSaveBed)
        Me.gbCurrentBed.Controls.Add(Me.butDeleteBed)
        Me.gbCurrentBed.Controls.Add(Me.Label13)
        Me.gbCurrentBed.Controls.Add(Me.Label14)
        Me.gbCurrentBed.Controls.Add(Me.txtY)
        Me.gbCurrentBed.Controls.Add(Me.txtX)
        Me.gbCurrentBed.Controls.Add(Me.Label15)
        Me.gbCurrentBed.Controls.Add(Me.Label16)
        Me.gbCurrentBed.Controls.Add(Me.txtLabel)
        Me.gbCurrentBed.Controls.Add(Me.Label11)
        Me.gbCurrentBed.Controls.Add(Me.Label5)
        Me.gbCurrentBed.Controls.Add(Me.Label4)
        Me.gbCurrentBed.Controls.Add(Me.txtWidth)
        Me.gbCurrentBed.Controls.Add(Me.txtLength)
        Me.gbCurrentBed.Controls.Add(Me.cbItemType)
        Me.gbCurrentBed.Controls.Add(Me.Label3)
        Me.gbCurrentBed.Controls.Add(Me.Label2)
        Me.gbCurrentBed.Controls.Add(Me.Label1)
        Me.gbCurrentBed.Location = New System.Drawing.Point(17, 487)
        Me.gbCurrentBed.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbCurrentBed.Name = "gbCurrentBed"
        Me.gbCurrentBed.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbCurrentBed.Size = New System.Drawing.Size(406, 440)
        Me.gbCurrentBed.TabIndex = 1
        Me.gbCurrentBed.TabStop = False
        Me.gbCurrentBed.Text = "Elément sélectionné"
        '
        'cbGroundType
        '
        Me.cbGroundType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroundType.FormattingEnabled = True
        Me.cbGroundType.Location = New System.Drawing.Point(144, 133)
        Me.cbGroundType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbGroundType.Name = "cbGroundType"
        Me.cbGroundType.Size = New System.Drawing.Size(248, 33)
        Me.cbGroundType.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 137)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 25)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Sol :"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 383)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 38)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Editer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtBedID
        '
        Me.txtBedID.Location = New System.Drawing.Point(346, 182)
        Me.txtBedID.Name = "txtBedID"
        Me.txtBedID.Size = New System.Drawing.Size(41, 31)
        Me.txtBedID.TabIndex = 28
        Me.txtBedID.Text = "0"
        '
        'butSaveBed
        '
        Me.butSaveBed.Location = New System.Drawing.Point(271, 383)
        Me.butSaveBed.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.butSaveBed.Name = "butSaveBed"
        Me.butSaveBed.Size = New System.Drawing.Size(120, 38)
        Me.butSaveBed.TabIndex = 27
        Me.butSaveBed.Text = "Sauver"
        Me.butSaveBed.UseVisualStyleBackColor = True
        '
        'butDeleteBed
        '
        Me.butDeleteBed.Location = New System.Drawing.Point(144, 383)
        Me.butDeleteBed.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.butDeleteBed.Name = "butDeleteBed"
        Me.butDeleteBed.Size = New System.Drawing.Size(120, 38)
        Me.butDeleteBed.TabIndex = 26
        Me.butDeleteBed.Text = "Supprimer"
        Me.butDeleteBed.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(271, 330)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 25)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "mètres"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(271, 282)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 25)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "mètres"
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(144, 327)
        Me.txtY.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(120, 31)
        Me.txtY.TabIndex = 5
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(144, 280)
        Me.txtX.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(120, 31)
        Me.txtX.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 330)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 25)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Position Y :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 282)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 25)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Position X :"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(144, 35)
        Me.txtLabel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLabel.MaxLength = 100
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(248, 31)
        Me.txtLabel.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 38)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 25)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Nom :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(271, 233)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 25)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "mètres"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(271, 185)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 25)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "mètres"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(144, 230)
        Me.txtWidth.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(120, 31)
        Me.txtWidth.TabIndex = 3
        '
        'txtLength
        '
        Me.txtLength.Location = New System.Drawing.Point(144, 182)
        Me.txtLength.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(120, 31)
        Me.txtLength.TabIndex = 2
        '
        'cbItemType
        '
        Me.cbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbItemType.FormattingEnabled = True
        Me.cbItemType.Location = New System.Drawing.Point(144, 85)
        Me.cbItemType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbItemType.Name = "cbItemType"
        Me.cbItemType.Size = New System.Drawing.Size(248, 33)
        Me.cbItemType.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Type :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 233)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Largeur :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 185)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Longueur :"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butTemp})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(1143, 33)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'butTemp
        '
        Me.butTemp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butTemp.Image = CType(resources.GetObject("butTemp.Image"), System.Drawing.Image)
        Me.butTemp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butTemp.Name = "butTemp"
        Me.butTemp.Size = New System.Drawing.Size(34, 28)
        Me.butTemp.Text = "ToolStripButton1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 47)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(406, 430)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nouvel élément"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(16, 85)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(377, 332)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(16, 37)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(377, 33)
        Me.ComboBox1.TabIndex = 0
        '
        'pnlGarden
        '
        Me.pnlGarden.Location = New System.Drawing.Point(444, 62)
        Me.pnlGarden.Name = "pnlGarden"
        Me.pnlGarden.Size = New System.Drawing.Size(687, 865)
        Me.pnlGarden.TabIndex = 4
        '
        'frmGardenDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1143, 942)
        Me.Controls.Add(Me.pnlGarden)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.gbCurrentBed)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmGardenDesign"
        Me.Text = "Editeur de jardin"
        Me.gbCurrentBed.ResumeLayout(False)
        Me.gbCurrentBed.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbCurrentBed As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtBedID As System.Windows.Forms.TextBox
    Friend WithEvents butSaveBed As System.Windows.Forms.Button
    Friend WithEvents butDeleteBed As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents cbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbGroundType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butTemp As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlGarden As System.Windows.Forms.Panel
End Class
