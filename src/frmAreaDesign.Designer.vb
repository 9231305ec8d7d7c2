<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAreaDesign
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAreaDesign))
        Me.gbCurrentBed = New System.Windows.Forms.GroupBox()
        Me.pbLock3 = New System.Windows.Forms.PictureBox()
        Me.pbLock2 = New System.Windows.Forms.PictureBox()
        Me.pbLock1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtBedID = New System.Windows.Forms.TextBox()
        Me.butSaveBed = New System.Windows.Forms.Button()
        Me.butDeleteBed = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtY = New System.Windows.Forms.TextBox()
        Me.txtX = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.txtLength = New System.Windows.Forms.TextBox()
        Me.cbBedType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.drawingZone = New System.Windows.Forms.PictureBox()
        Me.gbArea = New System.Windows.Forms.GroupBox()
        Me.txtAreaID = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtAreaLabel = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.butAreaSave = New System.Windows.Forms.Button()
        Me.butAreaDelete = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAreaWidth = New System.Windows.Forms.TextBox()
        Me.txtAreaLength = New System.Windows.Forms.TextBox()
        Me.cbAreaType = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblZoom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblGrid = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNote = New System.Windows.Forms.ToolStripStatusLabel()
        Me.hsbArea = New System.Windows.Forms.HScrollBar()
        Me.vsbArea = New System.Windows.Forms.VScrollBar()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbArea = New System.Windows.Forms.ToolStripComboBox()
        Me.butNewArea = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.butZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.butZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.butZoomAdjust = New System.Windows.Forms.ToolStripButton()
        Me.tssMain1 = New System.Windows.Forms.ToolStripSeparator()
        Me.butShowGrid = New System.Windows.Forms.ToolStripButton()
        Me.butGridIncrease = New System.Windows.Forms.ToolStripButton()
        Me.butGridDecrease = New System.Windows.Forms.ToolStripButton()
        Me.tssMain2 = New System.Windows.Forms.ToolStripSeparator()
        Me.butNewBed = New System.Windows.Forms.ToolStripButton()
        Me.butDuplicateBed = New System.Windows.Forms.ToolStripButton()
        Me.situationalView = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ttHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbCurrentBed.SuspendLayout()
        CType(Me.pbLock3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLock2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLock1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.drawingZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbArea.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.tsMain.SuspendLayout()
        CType(Me.situationalView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCurrentBed
        '
        Me.gbCurrentBed.Controls.Add(Me.pbLock3)
        Me.gbCurrentBed.Controls.Add(Me.pbLock2)
        Me.gbCurrentBed.Controls.Add(Me.pbLock1)
        Me.gbCurrentBed.Controls.Add(Me.PictureBox1)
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
        Me.gbCurrentBed.Controls.Add(Me.cbBedType)
        Me.gbCurrentBed.Controls.Add(Me.Label3)
        Me.gbCurrentBed.Controls.Add(Me.Label2)
        Me.gbCurrentBed.Controls.Add(Me.Label1)
        Me.gbCurrentBed.Location = New System.Drawing.Point(10, 203)
        Me.gbCurrentBed.Name = "gbCurrentBed"
        Me.gbCurrentBed.Size = New System.Drawing.Size(329, 227)
        Me.gbCurrentBed.TabIndex = 0
        Me.gbCurrentBed.TabStop = False
        Me.gbCurrentBed.Text = "Planche sélectionnée"
        Me.gbCurrentBed.Visible = False
        '
        'pbLock3
        '
        Me.pbLock3.BackColor = System.Drawing.Color.Transparent
        Me.pbLock3.Image = My.Resources.Resources.lock
        Me.pbLock3.Location = New System.Drawing.Point(301, 110)
        Me.pbLock3.Name = "pbLock3"
        Me.pbLock3.Size = New System.Drawing.Size(20, 20)
        Me.pbLock3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLock3.TabIndex = 32
        Me.pbLock3.TabStop = False
        Me.ttHelper.SetToolTip(Me.pbLock3, "Il n'est pas possible de modifier cette planche car elle a été utilisée pour des " &
        "cultures.")
        Me.pbLock3.Visible = False
        '
        'pbLock2
        '
        Me.pbLock2.BackColor = System.Drawing.Color.Transparent
        Me.pbLock2.Image = My.Resources.Resources.lock
        Me.pbLock2.Location = New System.Drawing.Point(301, 81)
        Me.pbLock2.Name = "pbLock2"
        Me.pbLock2.Size = New System.Drawing.Size(20, 20)
        Me.pbLock2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLock2.TabIndex = 31
        Me.pbLock2.TabStop = False
        Me.ttHelper.SetToolTip(Me.pbLock2, "Il n'est pas possible de modifier cette planche car elle a été utilisée pour des " &
        "cultures.")
        Me.pbLock2.Visible = False
        '
        'pbLock1
        '
        Me.pbLock1.BackColor = System.Drawing.Color.Transparent
        Me.pbLock1.Image = My.Resources.Resources.lock
        Me.pbLock1.Location = New System.Drawing.Point(301, 54)
        Me.pbLock1.Name = "pbLock1"
        Me.pbLock1.Size = New System.Drawing.Size(20, 20)
        Me.pbLock1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLock1.TabIndex = 30
        Me.pbLock1.TabStop = False
        Me.ttHelper.SetToolTip(Me.pbLock1, "Il n'est pas possible de modifier cette planche car elle a été utilisée pour des " &
        "cultures.")
        Me.pbLock1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bed
        Me.PictureBox1.Location = New System.Drawing.Point(7, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'txtBedID
        '
        Me.txtBedID.Location = New System.Drawing.Point(7, 103)
        Me.txtBedID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBedID.Name = "txtBedID"
        Me.txtBedID.Size = New System.Drawing.Size(30, 23)
        Me.txtBedID.TabIndex = 28
        Me.txtBedID.Text = "0"
        Me.txtBedID.Visible = False
        '
        'butSaveBed
        '
        Me.butSaveBed.Location = New System.Drawing.Point(146, 197)
        Me.butSaveBed.Name = "butSaveBed"
        Me.butSaveBed.Size = New System.Drawing.Size(175, 23)
        Me.butSaveBed.TabIndex = 6
        Me.butSaveBed.Text = "Sauver"
        Me.butSaveBed.UseVisualStyleBackColor = True
        '
        'butDeleteBed
        '
        Me.butDeleteBed.Location = New System.Drawing.Point(56, 197)
        Me.butDeleteBed.Name = "butDeleteBed"
        Me.butDeleteBed.Size = New System.Drawing.Size(84, 23)
        Me.butDeleteBed.TabIndex = 7
        Me.butDeleteBed.Text = "Supprimer"
        Me.butDeleteBed.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(255, 169)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 15)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "mètres"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(255, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 15)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "mètres"
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(146, 167)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(103, 23)
        Me.txtY.TabIndex = 5
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(146, 139)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(103, 23)
        Me.txtX.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(56, 169)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 15)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Position Y :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(56, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 15)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Position X :"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(146, 22)
        Me.txtLabel.MaxLength = 10
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(175, 23)
        Me.txtLabel.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(56, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Nom :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(255, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "mètres"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(255, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "mètres"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(146, 109)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(103, 23)
        Me.txtWidth.TabIndex = 3
        '
        'txtLength
        '
        Me.txtLength.Location = New System.Drawing.Point(146, 80)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(103, 23)
        Me.txtLength.TabIndex = 2
        '
        'cbBedType
        '
        Me.cbBedType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBedType.FormattingEnabled = True
        Me.cbBedType.Location = New System.Drawing.Point(146, 52)
        Me.cbBedType.Name = "cbBedType"
        Me.cbBedType.Size = New System.Drawing.Size(149, 23)
        Me.cbBedType.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Forme :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(56, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Largeur :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Longueur :"
        '
        'drawingZone
        '
        Me.drawingZone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.drawingZone.BackColor = System.Drawing.Color.White
        Me.drawingZone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.drawingZone.Location = New System.Drawing.Point(355, 31)
        Me.drawingZone.Margin = New System.Windows.Forms.Padding(1)
        Me.drawingZone.Name = "drawingZone"
        Me.drawingZone.Size = New System.Drawing.Size(512, 485)
        Me.drawingZone.TabIndex = 0
        Me.drawingZone.TabStop = False
        '
        'gbArea
        '
        Me.gbArea.Controls.Add(Me.txtAreaID)
        Me.gbArea.Controls.Add(Me.PictureBox2)
        Me.gbArea.Controls.Add(Me.txtAreaLabel)
        Me.gbArea.Controls.Add(Me.Label12)
        Me.gbArea.Controls.Add(Me.butAreaSave)
        Me.gbArea.Controls.Add(Me.butAreaDelete)
        Me.gbArea.Controls.Add(Me.Label6)
        Me.gbArea.Controls.Add(Me.Label7)
        Me.gbArea.Controls.Add(Me.txtAreaWidth)
        Me.gbArea.Controls.Add(Me.txtAreaLength)
        Me.gbArea.Controls.Add(Me.cbAreaType)
        Me.gbArea.Controls.Add(Me.Label8)
        Me.gbArea.Controls.Add(Me.Label9)
        Me.gbArea.Controls.Add(Me.Label10)
        Me.gbArea.Location = New System.Drawing.Point(10, 31)
        Me.gbArea.Margin = New System.Windows.Forms.Padding(1)
        Me.gbArea.Name = "gbArea"
        Me.gbArea.Padding = New System.Windows.Forms.Padding(1)
        Me.gbArea.Size = New System.Drawing.Size(329, 167)
        Me.gbArea.TabIndex = 1
        Me.gbArea.TabStop = False
        Me.gbArea.Text = "Caractéristiques de la zone"
        '
        'txtAreaID
        '
        Me.txtAreaID.Location = New System.Drawing.Point(7, 78)
        Me.txtAreaID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAreaID.Name = "txtAreaID"
        Me.txtAreaID.Size = New System.Drawing.Size(30, 23)
        Me.txtAreaID.TabIndex = 42
        Me.txtAreaID.Text = "0"
        Me.txtAreaID.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.area
        Me.PictureBox2.Location = New System.Drawing.Point(7, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'txtAreaLabel
        '
        Me.txtAreaLabel.Location = New System.Drawing.Point(142, 20)
        Me.txtAreaLabel.Name = "txtAreaLabel"
        Me.txtAreaLabel.Size = New System.Drawing.Size(175, 23)
        Me.txtAreaLabel.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(52, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 15)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Nom :"
        '
        'butAreaSave
        '
        Me.butAreaSave.Location = New System.Drawing.Point(142, 135)
        Me.butAreaSave.Name = "butAreaSave"
        Me.butAreaSave.Size = New System.Drawing.Size(175, 23)
        Me.butAreaSave.TabIndex = 4
        Me.butAreaSave.Text = "Sauver"
        Me.butAreaSave.UseVisualStyleBackColor = True
        '
        'butAreaDelete
        '
        Me.butAreaDelete.Location = New System.Drawing.Point(52, 135)
        Me.butAreaDelete.Name = "butAreaDelete"
        Me.butAreaDelete.Size = New System.Drawing.Size(84, 23)
        Me.butAreaDelete.TabIndex = 5
        Me.butAreaDelete.Text = "Supprimer"
        Me.butAreaDelete.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(236, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 15)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "mètres"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(236, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 15)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "mètres"
        '
        'txtAreaWidth
        '
        Me.txtAreaWidth.Location = New System.Drawing.Point(142, 104)
        Me.txtAreaWidth.Name = "txtAreaWidth"
        Me.txtAreaWidth.Size = New System.Drawing.Size(85, 23)
        Me.txtAreaWidth.TabIndex = 3
        '
        'txtAreaLength
        '
        Me.txtAreaLength.Location = New System.Drawing.Point(142, 76)
        Me.txtAreaLength.Name = "txtAreaLength"
        Me.txtAreaLength.Size = New System.Drawing.Size(85, 23)
        Me.txtAreaLength.TabIndex = 2
        '
        'cbAreaType
        '
        Me.cbAreaType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAreaType.FormattingEnabled = True
        Me.cbAreaType.Location = New System.Drawing.Point(142, 48)
        Me.cbAreaType.Name = "cbAreaType"
        Me.cbAreaType.Size = New System.Drawing.Size(175, 23)
        Me.cbAreaType.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(52, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 15)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Type :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(52, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 15)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Largeur :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(52, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Longueur :"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblZoom, Me.lblGrid, Me.lblNote})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 541)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(894, 24)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblZoom
        '
        Me.lblZoom.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(43, 19)
        Me.lblZoom.Text = "Zoom"
        '
        'lblGrid
        '
        Me.lblGrid.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblGrid.Name = "lblGrid"
        Me.lblGrid.Size = New System.Drawing.Size(79, 19)
        Me.lblGrid.Text = "Espace grillle"
        '
        'lblNote
        '
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(236, 19)
        Me.lblNote.Text = "Bienvenue dans l'éditeur de zone de culture"
        '
        'hsbArea
        '
        Me.hsbArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hsbArea.LargeChange = 1
        Me.hsbArea.Location = New System.Drawing.Point(355, 517)
        Me.hsbArea.Maximum = 2
        Me.hsbArea.Name = "hsbArea"
        Me.hsbArea.Size = New System.Drawing.Size(513, 20)
        Me.hsbArea.TabIndex = 3
        Me.hsbArea.Value = 1
        '
        'vsbArea
        '
        Me.vsbArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vsbArea.LargeChange = 1
        Me.vsbArea.Location = New System.Drawing.Point(868, 31)
        Me.vsbArea.Name = "vsbArea"
        Me.vsbArea.Size = New System.Drawing.Size(20, 486)
        Me.vsbArea.TabIndex = 4
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cbArea, Me.butNewArea, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.butZoomIn, Me.butZoomOut, Me.butZoomAdjust, Me.tssMain1, Me.butShowGrid, Me.butGridIncrease, Me.butGridDecrease, Me.tssMain2, Me.butNewBed, Me.butDuplicateBed})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(894, 25)
        Me.tsMain.TabIndex = 7
        Me.tsMain.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Image = My.Resources.Resources.area
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(101, 22)
        Me.ToolStripLabel1.Text = "Zone affichée :"
        '
        'cbArea
        '
        Me.cbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArea.Name = "cbArea"
        Me.cbArea.Size = New System.Drawing.Size(121, 25)
        '
        'butNewArea
        '
        Me.butNewArea.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNewArea.Image = My.Resources.Resources.add
        Me.butNewArea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNewArea.Name = "butNewArea"
        Me.butNewArea.Size = New System.Drawing.Size(23, 22)
        Me.butNewArea.Text = "Ajouter une nouvelle zone"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripLabel2.Text = "Zoom :"
        '
        'butZoomIn
        '
        Me.butZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butZoomIn.Image = My.Resources.Resources.zoomin
        Me.butZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butZoomIn.Name = "butZoomIn"
        Me.butZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.butZoomIn.Text = "Zoom in"
        '
        'butZoomOut
        '
        Me.butZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butZoomOut.Image = My.Resources.Resources.zoomout
        Me.butZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butZoomOut.Name = "butZoomOut"
        Me.butZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.butZoomOut.Text = "Zoom out"
        '
        'butZoomAdjust
        '
        Me.butZoomAdjust.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butZoomAdjust.Image = My.Resources.Resources.adjust
        Me.butZoomAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butZoomAdjust.Name = "butZoomAdjust"
        Me.butZoomAdjust.Size = New System.Drawing.Size(23, 22)
        Me.butZoomAdjust.Text = "Ajuster"
        '
        'tssMain1
        '
        Me.tssMain1.Name = "tssMain1"
        Me.tssMain1.Size = New System.Drawing.Size(6, 25)
        '
        'butShowGrid
        '
        Me.butShowGrid.CheckOnClick = True
        Me.butShowGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.butShowGrid.Image = CType(resources.GetObject("butShowGrid.Image"), System.Drawing.Image)
        Me.butShowGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butShowGrid.Name = "butShowGrid"
        Me.butShowGrid.Size = New System.Drawing.Size(94, 22)
        Me.butShowGrid.Text = "Afficher la grille"
        '
        'butGridIncrease
        '
        Me.butGridIncrease.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butGridIncrease.Image = My.Resources.Resources.plus
        Me.butGridIncrease.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butGridIncrease.Name = "butGridIncrease"
        Me.butGridIncrease.Size = New System.Drawing.Size(23, 22)
        Me.butGridIncrease.Text = "Augmenter l'espacement de la grille"
        '
        'butGridDecrease
        '
        Me.butGridDecrease.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butGridDecrease.Image = My.Resources.Resources.minus
        Me.butGridDecrease.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butGridDecrease.Name = "butGridDecrease"
        Me.butGridDecrease.Size = New System.Drawing.Size(23, 22)
        Me.butGridDecrease.Text = "Réduire l'espacement de la grille"
        '
        'tssMain2
        '
        Me.tssMain2.Name = "tssMain2"
        Me.tssMain2.Size = New System.Drawing.Size(6, 25)
        '
        'butNewBed
        '
        Me.butNewBed.CheckOnClick = True
        Me.butNewBed.Image = My.Resources.Resources.add
        Me.butNewBed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNewBed.Name = "butNewBed"
        Me.butNewBed.Size = New System.Drawing.Size(119, 22)
        Me.butNewBed.Text = "Nouvelle planche"
        '
        'butDuplicateBed
        '
        Me.butDuplicateBed.CheckOnClick = True
        Me.butDuplicateBed.Image = My.Resources.Resources.duplicate
        Me.butDuplicateBed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDuplicateBed.Name = "butDuplicateBed"
        Me.butDuplicateBed.Size = New System.Drawing.Size(124, 22)
        Me.butDuplicateBed.Text = "Dupliquer planche"
        '
        'situationalView
        '
        Me.situationalView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.situationalView.BackColor = System.Drawing.SystemColors.Control
        Me.situationalView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.situationalView.Location = New System.Drawing.Point(11, 18)
        Me.situationalView.Margin = New System.Windows.Forms.Padding(1)
        Me.situationalView.Name = "situationalView"
        Me.situationalView.Size = New System.Drawing.Size(306, 76)
        Me.situationalView.TabIndex = 8
        Me.situationalView.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.situationalView)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 433)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 100)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Aperçu de toute la surface"
        '
        'ttHelper
        '
        Me.ttHelper.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmAreaDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 565)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.vsbArea)
        Me.Controls.Add(Me.hsbArea)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.gbArea)
        Me.Controls.Add(Me.gbCurrentBed)
        Me.Controls.Add(Me.drawingZone)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAreaDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modification zones du potager"
        Me.gbCurrentBed.ResumeLayout(False)
        Me.gbCurrentBed.PerformLayout()
        CType(Me.pbLock3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLock2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLock1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.drawingZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbArea.ResumeLayout(False)
        Me.gbArea.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        CType(Me.situationalView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gbCurrentBed As GroupBox
    Friend WithEvents txtLabel As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtWidth As TextBox
    Friend WithEvents txtLength As TextBox
    Friend WithEvents cbBedType As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtY As TextBox
    Friend WithEvents txtX As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents butDeleteBed As Button
    Friend WithEvents drawingZone As PictureBox
    Friend WithEvents gbArea As GroupBox
    Friend WithEvents butSaveBed As Button
    Friend WithEvents txtBedID As TextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblNote As ToolStripStatusLabel
    Friend WithEvents Label12 As Label
    Friend WithEvents butAreaSave As Button
    Friend WithEvents butAreaDelete As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtAreaWidth As TextBox
    Friend WithEvents txtAreaLength As TextBox
    Friend WithEvents cbAreaType As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents hsbArea As HScrollBar
    Friend WithEvents vsbArea As VScrollBar
    Friend WithEvents tsMain As ToolStrip
    Friend WithEvents butZoomIn As ToolStripButton
    Friend WithEvents butZoomOut As ToolStripButton
    Friend WithEvents butZoomAdjust As ToolStripButton
    Friend WithEvents butShowGrid As ToolStripButton
    Friend WithEvents tssMain2 As ToolStripSeparator
    Friend WithEvents butNewArea As ToolStripButton
    Friend WithEvents butNewBed As ToolStripButton
    Friend WithEvents butDuplicateBed As ToolStripButton
    Friend WithEvents tssMain1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cbArea As ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents txtAreaLabel As TextBox
    Friend WithEvents lblZoom As ToolStripStatusLabel
    Friend WithEvents lblGrid As ToolStripStatusLabel
    Friend WithEvents butGridIncrease As ToolStripButton
    Friend WithEvents butGridDecrease As ToolStripButton
    Friend WithEvents situationalView As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents pbLock1 As PictureBox
    Friend WithEvents pbLock3 As PictureBox
    Friend WithEvents pbLock2 As PictureBox
    Friend WithEvents txtAreaID As TextBox
    Friend WithEvents ttHelper As ToolTip
End Class
