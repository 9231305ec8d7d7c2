<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeline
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
        Me.lblJan1 = New System.Windows.Forms.Label()
        Me.txtTimelineID = New System.Windows.Forms.TextBox()
        Me.lblJan2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblFeb1 = New System.Windows.Forms.Label()
        Me.lblFeb2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.butReset = New System.Windows.Forms.Button()
        Me.lblMar1 = New System.Windows.Forms.Label()
        Me.cbClimate = New System.Windows.Forms.ComboBox()
        Me.lblMar2 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbAreaType = New System.Windows.Forms.ComboBox()
        Me.lblApr1 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblApr2 = New System.Windows.Forms.Label()
        Me.cbSeedingProcess = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lblMay1 = New System.Windows.Forms.Label()
        Me.lblSelBlank = New System.Windows.Forms.Label()
        Me.lblMay2 = New System.Windows.Forms.Label()
        Me.lblSelHarvest = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblSelSowingOutside = New System.Windows.Forms.Label()
        Me.lblJun1 = New System.Windows.Forms.Label()
        Me.lblSelPlant = New System.Windows.Forms.Label()
        Me.lblJun2 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblSelSowingInside = New System.Windows.Forms.Label()
        Me.lblJul1 = New System.Windows.Forms.Label()
        Me.lblJul2 = New System.Windows.Forms.Label()
        Me.butSaveTimeline = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblAug1 = New System.Windows.Forms.Label()
        Me.lblDec2 = New System.Windows.Forms.Label()
        Me.lblAug2 = New System.Windows.Forms.Label()
        Me.lblDec1 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblSep1 = New System.Windows.Forms.Label()
        Me.lblNov2 = New System.Windows.Forms.Label()
        Me.lblSep2 = New System.Windows.Forms.Label()
        Me.lblNov1 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblOct1 = New System.Windows.Forms.Label()
        Me.lblOct2 = New System.Windows.Forms.Label()
        Me.txtRecordType = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.txtRecurrenceID = New System.Windows.Forms.TextBox()
        Me.txtBackup = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.cbStatus = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSpaceBetweenRows = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSpaceBetweenPlants = New System.Windows.Forms.TextBox()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tb1 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tb2 = New System.Windows.Forms.TabPage()
        Me.txtCultivationID = New System.Windows.Forms.TextBox()
        Me.tcMain.SuspendLayout()
        Me.tb1.SuspendLayout()
        Me.tb2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblJan1
        '
        Me.lblJan1.BackColor = System.Drawing.Color.White
        Me.lblJan1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJan1.Location = New System.Drawing.Point(13, 215)
        Me.lblJan1.Name = "lblJan1"
        Me.lblJan1.Size = New System.Drawing.Size(23, 23)
        Me.lblJan1.TabIndex = 0
        Me.lblJan1.Tag = "1"
        Me.lblJan1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTimelineID
        '
        Me.txtTimelineID.Location = New System.Drawing.Point(409, 35)
        Me.txtTimelineID.Name = "txtTimelineID"
        Me.txtTimelineID.Size = New System.Drawing.Size(45, 23)
        Me.txtTimelineID.TabIndex = 58
        Me.txtTimelineID.Visible = False
        '
        'lblJan2
        '
        Me.lblJan2.BackColor = System.Drawing.Color.White
        Me.lblJan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJan2.Location = New System.Drawing.Point(35, 215)
        Me.lblJan2.Name = "lblJan2"
        Me.lblJan2.Size = New System.Drawing.Size(23, 23)
        Me.lblJan2.TabIndex = 1
        Me.lblJan2.Tag = "2"
        Me.lblJan2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(13, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Jan."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFeb1
        '
        Me.lblFeb1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblFeb1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFeb1.Location = New System.Drawing.Point(57, 215)
        Me.lblFeb1.Name = "lblFeb1"
        Me.lblFeb1.Size = New System.Drawing.Size(23, 23)
        Me.lblFeb1.TabIndex = 3
        Me.lblFeb1.Tag = "3"
        Me.lblFeb1.Text = "S"
        Me.lblFeb1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFeb2
        '
        Me.lblFeb2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblFeb2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFeb2.Location = New System.Drawing.Point(79, 215)
        Me.lblFeb2.Name = "lblFeb2"
        Me.lblFeb2.Size = New System.Drawing.Size(23, 23)
        Me.lblFeb2.TabIndex = 4
        Me.lblFeb2.Tag = "4"
        Me.lblFeb2.Text = "S"
        Me.lblFeb2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(57, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Fév."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butReset
        '
        Me.butReset.Location = New System.Drawing.Point(310, 256)
        Me.butReset.Name = "butReset"
        Me.butReset.Size = New System.Drawing.Size(75, 23)
        Me.butReset.TabIndex = 53
        Me.butReset.Text = "Réinitialiser"
        Me.butReset.UseVisualStyleBackColor = True
        '
        'lblMar1
        '
        Me.lblMar1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblMar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMar1.Location = New System.Drawing.Point(101, 215)
        Me.lblMar1.Name = "lblMar1"
        Me.lblMar1.Size = New System.Drawing.Size(23, 23)
        Me.lblMar1.TabIndex = 6
        Me.lblMar1.Tag = "5"
        Me.lblMar1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbClimate
        '
        Me.cbClimate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClimate.FormattingEnabled = True
        Me.cbClimate.Location = New System.Drawing.Point(106, 64)
        Me.cbClimate.Name = "cbClimate"
        Me.cbClimate.Size = New System.Drawing.Size(170, 23)
        Me.cbClimate.TabIndex = 2
        '
        'lblMar2
        '
        Me.lblMar2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblMar2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMar2.Location = New System.Drawing.Point(123, 215)
        Me.lblMar2.Name = "lblMar2"
        Me.lblMar2.Size = New System.Drawing.Size(23, 23)
        Me.lblMar2.TabIndex = 7
        Me.lblMar2.Tag = "6"
        Me.lblMar2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 67)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(48, 15)
        Me.Label51.TabIndex = 51
        Me.Label51.Text = "Climat :"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(101, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Mars"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbAreaType
        '
        Me.cbAreaType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAreaType.FormattingEnabled = True
        Me.cbAreaType.Location = New System.Drawing.Point(106, 35)
        Me.cbAreaType.Name = "cbAreaType"
        Me.cbAreaType.Size = New System.Drawing.Size(170, 23)
        Me.cbAreaType.TabIndex = 1
        '
        'lblApr1
        '
        Me.lblApr1.BackColor = System.Drawing.Color.PaleGreen
        Me.lblApr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblApr1.Location = New System.Drawing.Point(145, 215)
        Me.lblApr1.Name = "lblApr1"
        Me.lblApr1.Size = New System.Drawing.Size(23, 23)
        Me.lblApr1.TabIndex = 9
        Me.lblApr1.Tag = "7"
        Me.lblApr1.Text = "P"
        Me.lblApr1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 38)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(67, 15)
        Me.Label50.TabIndex = 49
        Me.Label50.Text = "Plantation :"
        '
        'lblApr2
        '
        Me.lblApr2.BackColor = System.Drawing.Color.PaleGreen
        Me.lblApr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblApr2.Location = New System.Drawing.Point(167, 215)
        Me.lblApr2.Name = "lblApr2"
        Me.lblApr2.Size = New System.Drawing.Size(23, 23)
        Me.lblApr2.TabIndex = 10
        Me.lblApr2.Tag = "8"
        Me.lblApr2.Text = "P"
        Me.lblApr2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbSeedingProcess
        '
        Me.cbSeedingProcess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeedingProcess.FormattingEnabled = True
        Me.cbSeedingProcess.Location = New System.Drawing.Point(106, 6)
        Me.cbSeedingProcess.Name = "cbSeedingProcess"
        Me.cbSeedingProcess.Size = New System.Drawing.Size(170, 23)
        Me.cbSeedingProcess.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(145, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Avril"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 9)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 15)
        Me.Label49.TabIndex = 47
        Me.Label49.Text = "Semis :"
        '
        'lblMay1
        '
        Me.lblMay1.BackColor = System.Drawing.Color.PaleGreen
        Me.lblMay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMay1.Location = New System.Drawing.Point(189, 215)
        Me.lblMay1.Name = "lblMay1"
        Me.lblMay1.Size = New System.Drawing.Size(23, 23)
        Me.lblMay1.TabIndex = 12
        Me.lblMay1.Tag = "9"
        Me.lblMay1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelBlank
        '
        Me.lblSelBlank.BackColor = System.Drawing.Color.White
        Me.lblSelBlank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelBlank.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSelBlank.Location = New System.Drawing.Point(199, 256)
        Me.lblSelBlank.Name = "lblSelBlank"
        Me.lblSelBlank.Size = New System.Drawing.Size(23, 23)
        Me.lblSelBlank.TabIndex = 46
        Me.lblSelBlank.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMay2
        '
        Me.lblMay2.BackColor = System.Drawing.Color.PaleGreen
        Me.lblMay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMay2.Location = New System.Drawing.Point(211, 215)
        Me.lblMay2.Name = "lblMay2"
        Me.lblMay2.Size = New System.Drawing.Size(23, 23)
        Me.lblMay2.TabIndex = 13
        Me.lblMay2.Tag = "10"
        Me.lblMay2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelHarvest
        '
        Me.lblSelHarvest.BackColor = System.Drawing.Color.PaleGreen
        Me.lblSelHarvest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelHarvest.Location = New System.Drawing.Point(177, 256)
        Me.lblSelHarvest.Name = "lblSelHarvest"
        Me.lblSelHarvest.Size = New System.Drawing.Size(23, 23)
        Me.lblSelHarvest.TabIndex = 45
        Me.lblSelHarvest.Text = "R"
        Me.lblSelHarvest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(189, 200)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 15)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Mai"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSelSowingOutside
        '
        Me.lblSelSowingOutside.BackColor = System.Drawing.Color.PaleGreen
        Me.lblSelSowingOutside.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelSowingOutside.Location = New System.Drawing.Point(133, 256)
        Me.lblSelSowingOutside.Name = "lblSelSowingOutside"
        Me.lblSelSowingOutside.Size = New System.Drawing.Size(23, 23)
        Me.lblSelSowingOutside.TabIndex = 44
        Me.lblSelSowingOutside.Text = "S"
        Me.lblSelSowingOutside.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJun1
        '
        Me.lblJun1.BackColor = System.Drawing.Color.PaleGreen
        Me.lblJun1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJun1.Location = New System.Drawing.Point(233, 215)
        Me.lblJun1.Name = "lblJun1"
        Me.lblJun1.Size = New System.Drawing.Size(23, 23)
        Me.lblJun1.TabIndex = 15
        Me.lblJun1.Tag = "11"
        Me.lblJun1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelPlant
        '
        Me.lblSelPlant.BackColor = System.Drawing.Color.PaleGreen
        Me.lblSelPlant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelPlant.Location = New System.Drawing.Point(155, 256)
        Me.lblSelPlant.Name = "lblSelPlant"
        Me.lblSelPlant.Size = New System.Drawing.Size(23, 23)
        Me.lblSelPlant.TabIndex = 43
        Me.lblSelPlant.Text = "P"
        Me.lblSelPlant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJun2
        '
        Me.lblJun2.BackColor = System.Drawing.Color.PaleGreen
        Me.lblJun2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJun2.Location = New System.Drawing.Point(255, 215)
        Me.lblJun2.Name = "lblJun2"
        Me.lblJun2.Size = New System.Drawing.Size(23, 23)
        Me.lblJun2.TabIndex = 16
        Me.lblJun2.Tag = "12"
        Me.lblJun2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 260)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(81, 15)
        Me.Label44.TabIndex = 42
        Me.Label44.Text = "Sélectionner : "
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(233, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 15)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Juin"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSelSowingInside
        '
        Me.lblSelSowingInside.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblSelSowingInside.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelSowingInside.Location = New System.Drawing.Point(111, 256)
        Me.lblSelSowingInside.Name = "lblSelSowingInside"
        Me.lblSelSowingInside.Size = New System.Drawing.Size(23, 23)
        Me.lblSelSowingInside.TabIndex = 41
        Me.lblSelSowingInside.Text = "S"
        Me.lblSelSowingInside.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJul1
        '
        Me.lblJul1.BackColor = System.Drawing.Color.PaleGreen
        Me.lblJul1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJul1.Location = New System.Drawing.Point(277, 215)
        Me.lblJul1.Name = "lblJul1"
        Me.lblJul1.Size = New System.Drawing.Size(23, 23)
        Me.lblJul1.TabIndex = 18
        Me.lblJul1.Tag = "13"
        Me.lblJul1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJul2
        '
        Me.lblJul2.BackColor = System.Drawing.Color.PaleGreen
        Me.lblJul2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJul2.Location = New System.Drawing.Point(299, 215)
        Me.lblJul2.Name = "lblJul2"
        Me.lblJul2.Size = New System.Drawing.Size(23, 23)
        Me.lblJul2.TabIndex = 19
        Me.lblJul2.Tag = "14"
        Me.lblJul2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butSaveTimeline
        '
        Me.butSaveTimeline.Location = New System.Drawing.Point(472, 256)
        Me.butSaveTimeline.Name = "butSaveTimeline"
        Me.butSaveTimeline.Size = New System.Drawing.Size(75, 23)
        Me.butSaveTimeline.TabIndex = 37
        Me.butSaveTimeline.Text = "Sauver"
        Me.butSaveTimeline.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(277, 200)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 15)
        Me.Label40.TabIndex = 20
        Me.Label40.Text = "Juil."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(497, 200)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 15)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "Déc."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAug1
        '
        Me.lblAug1.BackColor = System.Drawing.Color.PaleGreen
        Me.lblAug1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAug1.Location = New System.Drawing.Point(321, 215)
        Me.lblAug1.Name = "lblAug1"
        Me.lblAug1.Size = New System.Drawing.Size(23, 23)
        Me.lblAug1.TabIndex = 21
        Me.lblAug1.Tag = "15"
        Me.lblAug1.Text = "R"
        Me.lblAug1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDec2
        '
        Me.lblDec2.BackColor = System.Drawing.Color.White
        Me.lblDec2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDec2.Location = New System.Drawing.Point(519, 215)
        Me.lblDec2.Name = "lblDec2"
        Me.lblDec2.Size = New System.Drawing.Size(23, 23)
        Me.lblDec2.TabIndex = 34
        Me.lblDec2.Tag = "24"
        Me.lblDec2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAug2
        '
        Me.lblAug2.BackColor = System.Drawing.Color.PaleGreen
        Me.lblAug2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAug2.Location = New System.Drawing.Point(343, 215)
        Me.lblAug2.Name = "lblAug2"
        Me.lblAug2.Size = New System.Drawing.Size(23, 23)
        Me.lblAug2.TabIndex = 22
        Me.lblAug2.Tag = "16"
        Me.lblAug2.Text = "R"
        Me.lblAug2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDec1
        '
        Me.lblDec1.BackColor = System.Drawing.Color.White
        Me.lblDec1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDec1.Location = New System.Drawing.Point(497, 215)
        Me.lblDec1.Name = "lblDec1"
        Me.lblDec1.Size = New System.Drawing.Size(23, 23)
        Me.lblDec1.TabIndex = 33
        Me.lblDec1.Tag = "23"
        Me.lblDec1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(321, 200)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 15)
        Me.Label37.TabIndex = 23
        Me.Label37.Text = "Août"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(453, 200)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 15)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Nov."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSep1
        '
        Me.lblSep1.BackColor = System.Drawing.Color.PaleGreen
        Me.lblSep1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSep1.Location = New System.Drawing.Point(365, 215)
        Me.lblSep1.Name = "lblSep1"
        Me.lblSep1.Size = New System.Drawing.Size(23, 23)
        Me.lblSep1.TabIndex = 24
        Me.lblSep1.Tag = "17"
        Me.lblSep1.Text = "R"
        Me.lblSep1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNov2
        '
        Me.lblNov2.BackColor = System.Drawing.Color.White
        Me.lblNov2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNov2.Location = New System.Drawing.Point(475, 215)
        Me.lblNov2.Name = "lblNov2"
        Me.lblNov2.Size = New System.Drawing.Size(23, 23)
        Me.lblNov2.TabIndex = 31
        Me.lblNov2.Tag = "22"
        Me.lblNov2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSep2
        '
        Me.lblSep2.BackColor = System.Drawing.Color.PaleGreen
        Me.lblSep2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSep2.Location = New System.Drawing.Point(387, 215)
        Me.lblSep2.Name = "lblSep2"
        Me.lblSep2.Size = New System.Drawing.Size(23, 23)
        Me.lblSep2.TabIndex = 25
        Me.lblSep2.Tag = "18"
        Me.lblSep2.Text = "R"
        Me.lblSep2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNov1
        '
        Me.lblNov1.BackColor = System.Drawing.Color.White
        Me.lblNov1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNov1.Location = New System.Drawing.Point(453, 215)
        Me.lblNov1.Name = "lblNov1"
        Me.lblNov1.Size = New System.Drawing.Size(23, 23)
        Me.lblNov1.TabIndex = 30
        Me.lblNov1.Tag = "21"
        Me.lblNov1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(365, 200)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 15)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Sept."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(409, 200)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 15)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "Oct."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOct1
        '
        Me.lblOct1.BackColor = System.Drawing.Color.White
        Me.lblOct1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOct1.Location = New System.Drawing.Point(409, 215)
        Me.lblOct1.Name = "lblOct1"
        Me.lblOct1.Size = New System.Drawing.Size(23, 23)
        Me.lblOct1.TabIndex = 27
        Me.lblOct1.Tag = "19"
        Me.lblOct1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOct2
        '
        Me.lblOct2.BackColor = System.Drawing.Color.White
        Me.lblOct2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOct2.Location = New System.Drawing.Point(431, 215)
        Me.lblOct2.Name = "lblOct2"
        Me.lblOct2.Size = New System.Drawing.Size(23, 23)
        Me.lblOct2.TabIndex = 28
        Me.lblOct2.Tag = "20"
        Me.lblOct2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRecordType
        '
        Me.txtRecordType.Location = New System.Drawing.Point(460, 35)
        Me.txtRecordType.Name = "txtRecordType"
        Me.txtRecordType.Size = New System.Drawing.Size(36, 23)
        Me.txtRecordType.TabIndex = 62
        Me.txtRecordType.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(506, 35)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(36, 23)
        Me.txtID.TabIndex = 61
        Me.txtID.Visible = False
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(12, 38)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(530, 22)
        Me.lblNote.TabIndex = 64
        Me.lblNote.Text = "Nouveau calendrier"
        '
        'txtLabel
        '
        Me.txtLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.txtLabel.Location = New System.Drawing.Point(12, 12)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.ReadOnly = True
        Me.txtLabel.Size = New System.Drawing.Size(531, 23)
        Me.txtLabel.TabIndex = 63
        Me.txtLabel.Text = "Tomate Noire de Crimée"
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(391, 256)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 40
        Me.butCancel.Text = "Annuler"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'txtRecurrenceID
        '
        Me.txtRecurrenceID.Location = New System.Drawing.Point(364, 35)
        Me.txtRecurrenceID.Name = "txtRecurrenceID"
        Me.txtRecurrenceID.Size = New System.Drawing.Size(34, 23)
        Me.txtRecurrenceID.TabIndex = 65
        Me.txtRecurrenceID.Visible = False
        '
        'txtBackup
        '
        Me.txtBackup.Location = New System.Drawing.Point(159, 64)
        Me.txtBackup.Name = "txtBackup"
        Me.txtBackup.Size = New System.Drawing.Size(45, 23)
        Me.txtBackup.TabIndex = 2
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(159, 35)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(45, 23)
        Me.txtQuantity.TabIndex = 1
        '
        'cbStatus
        '
        Me.cbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStatus.FormattingEnabled = True
        Me.cbStatus.Location = New System.Drawing.Point(159, 6)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(356, 23)
        Me.cbStatus.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Statut :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Réserve :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Nombre de plants :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(492, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "cm"
        '
        'txtSpaceBetweenRows
        '
        Me.txtSpaceBetweenRows.Location = New System.Drawing.Point(436, 64)
        Me.txtSpaceBetweenRows.Name = "txtSpaceBetweenRows"
        Me.txtSpaceBetweenRows.Size = New System.Drawing.Size(45, 23)
        Me.txtSpaceBetweenRows.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(492, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "cm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(283, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Distance entre les plants :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(283, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Distance entre les rangs :"
        '
        'txtSpaceBetweenPlants
        '
        Me.txtSpaceBetweenPlants.Location = New System.Drawing.Point(436, 35)
        Me.txtSpaceBetweenPlants.Name = "txtSpaceBetweenPlants"
        Me.txtSpaceBetweenPlants.Size = New System.Drawing.Size(45, 23)
        Me.txtSpaceBetweenPlants.TabIndex = 3
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tb1)
        Me.tcMain.Controls.Add(Me.tb2)
        Me.tcMain.Location = New System.Drawing.Point(13, 64)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(529, 125)
        Me.tcMain.TabIndex = 68
        '
        'tb1
        '
        Me.tb1.Controls.Add(Me.Label11)
        Me.tb1.Controls.Add(Me.Label8)
        Me.tb1.Controls.Add(Me.txtBackup)
        Me.tb1.Controls.Add(Me.Label7)
        Me.tb1.Controls.Add(Me.txtSpaceBetweenPlants)
        Me.tb1.Controls.Add(Me.cbStatus)
        Me.tb1.Controls.Add(Me.txtQuantity)
        Me.tb1.Controls.Add(Me.Label1)
        Me.tb1.Controls.Add(Me.Label2)
        Me.tb1.Controls.Add(Me.Label3)
        Me.tb1.Controls.Add(Me.txtSpaceBetweenRows)
        Me.tb1.Controls.Add(Me.Label4)
        Me.tb1.Controls.Add(Me.Label6)
        Me.tb1.Controls.Add(Me.Label5)
        Me.tb1.Location = New System.Drawing.Point(4, 24)
        Me.tb1.Name = "tb1"
        Me.tb1.Padding = New System.Windows.Forms.Padding(3)
        Me.tb1.Size = New System.Drawing.Size(521, 97)
        Me.tb1.TabIndex = 0
        Me.tb1.Text = "Plantation"
        Me.tb1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(216, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "plants"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(216, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "plants"
        '
        'tb2
        '
        Me.tb2.Controls.Add(Me.Label49)
        Me.tb2.Controls.Add(Me.cbSeedingProcess)
        Me.tb2.Controls.Add(Me.cbClimate)
        Me.tb2.Controls.Add(Me.Label50)
        Me.tb2.Controls.Add(Me.Label51)
        Me.tb2.Controls.Add(Me.cbAreaType)
        Me.tb2.Location = New System.Drawing.Point(4, 24)
        Me.tb2.Name = "tb2"
        Me.tb2.Padding = New System.Windows.Forms.Padding(3)
        Me.tb2.Size = New System.Drawing.Size(521, 97)
        Me.tb2.TabIndex = 1
        Me.tb2.Text = "Culture"
        Me.tb2.UseVisualStyleBackColor = True
        '
        'txtCultivationID
        '
        Me.txtCultivationID.Location = New System.Drawing.Point(310, 35)
        Me.txtCultivationID.Name = "txtCultivationID"
        Me.txtCultivationID.Size = New System.Drawing.Size(41, 23)
        Me.txtCultivationID.TabIndex = 69
        Me.txtCultivationID.Visible = False
        '
        'frmTimeline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 292)
        Me.Controls.Add(Me.txtCultivationID)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.txtRecurrenceID)
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.lblJan1)
        Me.Controls.Add(Me.txtTimelineID)
        Me.Controls.Add(Me.txtRecordType)
        Me.Controls.Add(Me.lblJan2)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblFeb1)
        Me.Controls.Add(Me.lblOct2)
        Me.Controls.Add(Me.lblFeb2)
        Me.Controls.Add(Me.lblOct1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.butReset)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblMar1)
        Me.Controls.Add(Me.lblNov1)
        Me.Controls.Add(Me.lblSep2)
        Me.Controls.Add(Me.lblMar2)
        Me.Controls.Add(Me.lblNov2)
        Me.Controls.Add(Me.lblSep1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.lblApr1)
        Me.Controls.Add(Me.lblDec1)
        Me.Controls.Add(Me.lblAug2)
        Me.Controls.Add(Me.lblApr2)
        Me.Controls.Add(Me.lblDec2)
        Me.Controls.Add(Me.lblAug1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lblMay1)
        Me.Controls.Add(Me.butSaveTimeline)
        Me.Controls.Add(Me.lblSelBlank)
        Me.Controls.Add(Me.lblJul2)
        Me.Controls.Add(Me.lblMay2)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.lblSelHarvest)
        Me.Controls.Add(Me.lblJul1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblSelSowingInside)
        Me.Controls.Add(Me.lblSelSowingOutside)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblJun1)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblSelPlant)
        Me.Controls.Add(Me.lblJun2)
        Me.Controls.Add(Me.lblNote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTimeline"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendrier de culture"
        Me.tcMain.ResumeLayout(False)
        Me.tb1.ResumeLayout(False)
        Me.tb1.PerformLayout()
        Me.tb2.ResumeLayout(False)
        Me.tb2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents lblJan1 As Label
    Friend WithEvents txtTimelineID As TextBox
    Friend WithEvents lblJan2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblFeb1 As Label
    Friend WithEvents lblFeb2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents butReset As Button
    Friend WithEvents lblMar1 As Label
    Friend WithEvents cbClimate As ComboBox
    Friend WithEvents lblMar2 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents cbAreaType As ComboBox
    Friend WithEvents lblApr1 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents lblApr2 As Label
    Friend WithEvents cbSeedingProcess As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents lblMay1 As Label
    Friend WithEvents lblSelBlank As Label
    Friend WithEvents lblMay2 As Label
    Friend WithEvents lblSelHarvest As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents lblSelSowingOutside As Label
    Friend WithEvents lblJun1 As Label
    Friend WithEvents lblSelPlant As Label
    Friend WithEvents lblJun2 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lblSelSowingInside As Label
    Friend WithEvents lblJul1 As Label
    Friend WithEvents lblJul2 As Label
    Friend WithEvents butSaveTimeline As Button
    Friend WithEvents Label40 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents lblAug1 As Label
    Friend WithEvents lblDec2 As Label
    Friend WithEvents lblAug2 As Label
    Friend WithEvents lblDec1 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents lblSep1 As Label
    Friend WithEvents lblNov2 As Label
    Friend WithEvents lblSep2 As Label
    Friend WithEvents lblNov1 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents lblOct1 As Label
    Friend WithEvents lblOct2 As Label
    Friend WithEvents txtRecordType As TextBox
    Friend WithEvents txtID As TextBox
    Friend WithEvents lblNote As Label
    Friend WithEvents txtLabel As TextBox
    Friend WithEvents butCancel As Button
    Friend WithEvents txtRecurrenceID As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtSpaceBetweenRows As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtSpaceBetweenPlants As TextBox
    Friend WithEvents txtBackup As TextBox
    Friend WithEvents txtQuantity As TextBox
    Friend WithEvents cbStatus As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tcMain As TabControl
    Friend WithEvents tb1 As TabPage
    Friend WithEvents tb2 As TabPage
    Friend WithEvents txtCultivationID As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label8 As Label
End Class
