<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        lblJan1 = New Label()
        lblJan2 = New Label()
        Label9 = New Label()
        lblFeb1 = New Label()
        lblOct2 = New Label()
        lblFeb2 = New Label()
        lblOct1 = New Label()
        Label10 = New Label()
        Label31 = New Label()
        Label34 = New Label()
        lblMar1 = New Label()
        lblNov1 = New Label()
        lblSep2 = New Label()
        lblMar2 = New Label()
        lblNov2 = New Label()
        lblSep1 = New Label()
        Label13 = New Label()
        Label28 = New Label()
        Label37 = New Label()
        lblApr1 = New Label()
        lblDec1 = New Label()
        lblAug2 = New Label()
        lblApr2 = New Label()
        lblDec2 = New Label()
        lblAug1 = New Label()
        Label22 = New Label()
        Label25 = New Label()
        Label40 = New Label()
        lblMay1 = New Label()
        lblJul2 = New Label()
        lblMay2 = New Label()
        lblJul1 = New Label()
        Label19 = New Label()
        Label16 = New Label()
        lblJun1 = New Label()
        lblJun2 = New Label()
        chkOnTimeline = New CheckBox()
        butOK = New Button()
        txtOnLabel = New TextBox()
        chkOnLabel = New CheckBox()
        cbOnPlantType = New ComboBox()
        chkOnPlantType = New CheckBox()
        chkOnAssociation = New CheckBox()
        rbOnAssociationWithBed = New RadioButton()
        rbOnAssociationWithPlant = New RadioButton()
        chkInStock = New CheckBox()
        lblSelHarvest = New Label()
        lblSelSowingInside = New Label()
        lblSelSowingOutside = New Label()
        lblSelPlant = New Label()
        cbOnList = New ComboBox()
        chkOnList = New CheckBox()
        butCancel = New Button()
        chkOnAssociation_neutralIncluded = New CheckBox()
        lblSelBlank = New Label()
        Panel1 = New Panel()
        Panel2 = New Panel()
        rbOnTimelineFrom = New RadioButton()
        rbOnTimelineUntil = New RadioButton()
        ComboBox1 = New ComboBox()
        chkOnGroup = New CheckBox()
        PictureBox1 = New PictureBox()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' lblJan1
        ' 
        lblJan1.BackColor = Color.White
        lblJan1.BorderStyle = BorderStyle.FixedSingle
        lblJan1.Location = New Point(69, 254)
        lblJan1.Name = "lblJan1"
        lblJan1.Size = New Size(23, 23)
        lblJan1.TabIndex = 86
        lblJan1.Tag = "1"
        lblJan1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblJan2
        ' 
        lblJan2.BackColor = Color.White
        lblJan2.BorderStyle = BorderStyle.FixedSingle
        lblJan2.Location = New Point(91, 254)
        lblJan2.Name = "lblJan2"
        lblJan2.Size = New Size(23, 23)
        lblJan2.TabIndex = 87
        lblJan2.Tag = "2"
        lblJan2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label9
        ' 
        Label9.Location = New Point(69, 239)
        Label9.Name = "Label9"
        Label9.Size = New Size(45, 15)
        Label9.TabIndex = 88
        Label9.Text = "Jan."
        Label9.TextAlign = ContentAlignment.TopCenter
        ' 
        ' lblFeb1
        ' 
        lblFeb1.BackColor = Color.White
        lblFeb1.BorderStyle = BorderStyle.FixedSingle
        lblFeb1.Location = New Point(113, 254)
        lblFeb1.Name = "lblFeb1"
        lblFeb1.Size = New Size(23, 23)
        lblFeb1.TabIndex = 89
        lblFeb1.Tag = "3"
        lblFeb1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblOct2
        ' 
        lblOct2.BackColor = Color.White
        lblOct2.BorderStyle = BorderStyle.FixedSingle
        lblOct2.Location = New Point(487, 254)
        lblOct2.Name = "lblOct2"
        lblOct2.Size = New Size(23, 23)
        lblOct2.TabIndex = 114
        lblOct2.Tag = "20"
        lblOct2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblFeb2
        ' 
        lblFeb2.BackColor = Color.White
        lblFeb2.BorderStyle = BorderStyle.FixedSingle
        lblFeb2.Location = New Point(135, 254)
        lblFeb2.Name = "lblFeb2"
        lblFeb2.Size = New Size(23, 23)
        lblFeb2.TabIndex = 90
        lblFeb2.Tag = "4"
        lblFeb2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblOct1
        ' 
        lblOct1.BackColor = Color.White
        lblOct1.BorderStyle = BorderStyle.FixedSingle
        lblOct1.Location = New Point(465, 254)
        lblOct1.Name = "lblOct1"
        lblOct1.Size = New Size(23, 23)
        lblOct1.TabIndex = 113
        lblOct1.Tag = "19"
        lblOct1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label10
        ' 
        Label10.Location = New Point(113, 239)
        Label10.Name = "Label10"
        Label10.Size = New Size(45, 15)
        Label10.TabIndex = 91
        Label10.Text = "Fév."
        Label10.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label31
        ' 
        Label31.Location = New Point(465, 239)
        Label31.Name = "Label31"
        Label31.Size = New Size(45, 15)
        Label31.TabIndex = 115
        Label31.Text = "Oct."
        Label31.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label34
        ' 
        Label34.Location = New Point(421, 239)
        Label34.Name = "Label34"
        Label34.Size = New Size(45, 15)
        Label34.TabIndex = 112
        Label34.Text = "Sept."
        Label34.TextAlign = ContentAlignment.TopCenter
        ' 
        ' lblMar1
        ' 
        lblMar1.BackColor = Color.White
        lblMar1.BorderStyle = BorderStyle.FixedSingle
        lblMar1.Location = New Point(157, 254)
        lblMar1.Name = "lblMar1"
        lblMar1.Size = New Size(23, 23)
        lblMar1.TabIndex = 92
        lblMar1.Tag = "5"
        lblMar1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblNov1
        ' 
        lblNov1.BackColor = Color.White
        lblNov1.BorderStyle = BorderStyle.FixedSingle
        lblNov1.Location = New Point(509, 254)
        lblNov1.Name = "lblNov1"
        lblNov1.Size = New Size(23, 23)
        lblNov1.TabIndex = 116
        lblNov1.Tag = "21"
        lblNov1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblSep2
        ' 
        lblSep2.BackColor = Color.White
        lblSep2.BorderStyle = BorderStyle.FixedSingle
        lblSep2.Location = New Point(443, 254)
        lblSep2.Name = "lblSep2"
        lblSep2.Size = New Size(23, 23)
        lblSep2.TabIndex = 111
        lblSep2.Tag = "18"
        lblSep2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblMar2
        ' 
        lblMar2.BackColor = Color.White
        lblMar2.BorderStyle = BorderStyle.FixedSingle
        lblMar2.Location = New Point(179, 254)
        lblMar2.Name = "lblMar2"
        lblMar2.Size = New Size(23, 23)
        lblMar2.TabIndex = 93
        lblMar2.Tag = "6"
        lblMar2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblNov2
        ' 
        lblNov2.BackColor = Color.White
        lblNov2.BorderStyle = BorderStyle.FixedSingle
        lblNov2.Location = New Point(531, 254)
        lblNov2.Name = "lblNov2"
        lblNov2.Size = New Size(23, 23)
        lblNov2.TabIndex = 117
        lblNov2.Tag = "22"
        lblNov2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblSep1
        ' 
        lblSep1.BackColor = Color.White
        lblSep1.BorderStyle = BorderStyle.FixedSingle
        lblSep1.Location = New Point(421, 254)
        lblSep1.Name = "lblSep1"
        lblSep1.Size = New Size(23, 23)
        lblSep1.TabIndex = 110
        lblSep1.Tag = "17"
        lblSep1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label13
        ' 
        Label13.Location = New Point(157, 239)
        Label13.Name = "Label13"
        Label13.Size = New Size(45, 15)
        Label13.TabIndex = 94
        Label13.Text = "Mars"
        Label13.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label28
        ' 
        Label28.Location = New Point(509, 239)
        Label28.Name = "Label28"
        Label28.Size = New Size(45, 15)
        Label28.TabIndex = 118
        Label28.Text = "Nov."
        Label28.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label37
        ' 
        Label37.Location = New Point(377, 239)
        Label37.Name = "Label37"
        Label37.Size = New Size(45, 15)
        Label37.TabIndex = 109
        Label37.Text = "Août"
        Label37.TextAlign = ContentAlignment.TopCenter
        ' 
        ' lblApr1
        ' 
        lblApr1.BackColor = Color.White
        lblApr1.BorderStyle = BorderStyle.FixedSingle
        lblApr1.Location = New Point(201, 254)
        lblApr1.Name = "lblApr1"
        lblApr1.Size = New Size(23, 23)
        lblApr1.TabIndex = 95
        lblApr1.Tag = "7"
        lblApr1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblDec1
        ' 
        lblDec1.BackColor = Color.White
        lblDec1.BorderStyle = BorderStyle.FixedSingle
        lblDec1.Location = New Point(553, 254)
        lblDec1.Name = "lblDec1"
        lblDec1.Size = New Size(23, 23)
        lblDec1.TabIndex = 119
        lblDec1.Tag = "23"
        lblDec1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblAug2
        ' 
        lblAug2.BackColor = Color.White
        lblAug2.BorderStyle = BorderStyle.FixedSingle
        lblAug2.Location = New Point(399, 254)
        lblAug2.Name = "lblAug2"
        lblAug2.Size = New Size(23, 23)
        lblAug2.TabIndex = 108
        lblAug2.Tag = "16"
        lblAug2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblApr2
        ' 
        lblApr2.BackColor = Color.White
        lblApr2.BorderStyle = BorderStyle.FixedSingle
        lblApr2.Location = New Point(223, 254)
        lblApr2.Name = "lblApr2"
        lblApr2.Size = New Size(23, 23)
        lblApr2.TabIndex = 96
        lblApr2.Tag = "8"
        lblApr2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblDec2
        ' 
        lblDec2.BackColor = Color.White
        lblDec2.BorderStyle = BorderStyle.FixedSingle
        lblDec2.Location = New Point(575, 254)
        lblDec2.Name = "lblDec2"
        lblDec2.Size = New Size(23, 23)
        lblDec2.TabIndex = 120
        lblDec2.Tag = "24"
        lblDec2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblAug1
        ' 
        lblAug1.BackColor = Color.White
        lblAug1.BorderStyle = BorderStyle.FixedSingle
        lblAug1.Location = New Point(377, 254)
        lblAug1.Name = "lblAug1"
        lblAug1.Size = New Size(23, 23)
        lblAug1.TabIndex = 107
        lblAug1.Tag = "15"
        lblAug1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label22
        ' 
        Label22.Location = New Point(201, 239)
        Label22.Name = "Label22"
        Label22.Size = New Size(45, 15)
        Label22.TabIndex = 97
        Label22.Text = "Avril"
        Label22.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label25
        ' 
        Label25.Location = New Point(553, 239)
        Label25.Name = "Label25"
        Label25.Size = New Size(45, 15)
        Label25.TabIndex = 121
        Label25.Text = "Déc."
        Label25.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label40
        ' 
        Label40.Location = New Point(333, 239)
        Label40.Name = "Label40"
        Label40.Size = New Size(45, 15)
        Label40.TabIndex = 106
        Label40.Text = "Juil."
        Label40.TextAlign = ContentAlignment.TopCenter
        ' 
        ' lblMay1
        ' 
        lblMay1.BackColor = Color.White
        lblMay1.BorderStyle = BorderStyle.FixedSingle
        lblMay1.Location = New Point(245, 254)
        lblMay1.Name = "lblMay1"
        lblMay1.Size = New Size(23, 23)
        lblMay1.TabIndex = 98
        lblMay1.Tag = "9"
        lblMay1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblJul2
        ' 
        lblJul2.BackColor = Color.White
        lblJul2.BorderStyle = BorderStyle.FixedSingle
        lblJul2.Location = New Point(355, 254)
        lblJul2.Name = "lblJul2"
        lblJul2.Size = New Size(23, 23)
        lblJul2.TabIndex = 105
        lblJul2.Tag = "14"
        lblJul2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblMay2
        ' 
        lblMay2.BackColor = Color.White
        lblMay2.BorderStyle = BorderStyle.FixedSingle
        lblMay2.Location = New Point(267, 254)
        lblMay2.Name = "lblMay2"
        lblMay2.Size = New Size(23, 23)
        lblMay2.TabIndex = 99
        lblMay2.Tag = "10"
        lblMay2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblJul1
        ' 
        lblJul1.BackColor = Color.White
        lblJul1.BorderStyle = BorderStyle.FixedSingle
        lblJul1.Location = New Point(333, 254)
        lblJul1.Name = "lblJul1"
        lblJul1.Size = New Size(23, 23)
        lblJul1.TabIndex = 104
        lblJul1.Tag = "13"
        lblJul1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label19
        ' 
        Label19.Location = New Point(245, 239)
        Label19.Name = "Label19"
        Label19.Size = New Size(45, 15)
        Label19.TabIndex = 100
        Label19.Text = "Mai"
        Label19.TextAlign = ContentAlignment.TopCenter
        ' 
        ' Label16
        ' 
        Label16.Location = New Point(289, 239)
        Label16.Name = "Label16"
        Label16.Size = New Size(45, 15)
        Label16.TabIndex = 103
        Label16.Text = "Juin"
        Label16.TextAlign = ContentAlignment.TopCenter
        ' 
        ' lblJun1
        ' 
        lblJun1.BackColor = Color.White
        lblJun1.BorderStyle = BorderStyle.FixedSingle
        lblJun1.Location = New Point(289, 254)
        lblJun1.Name = "lblJun1"
        lblJun1.Size = New Size(23, 23)
        lblJun1.TabIndex = 101
        lblJun1.Tag = "11"
        lblJun1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblJun2
        ' 
        lblJun2.BackColor = Color.White
        lblJun2.BorderStyle = BorderStyle.FixedSingle
        lblJun2.Location = New Point(311, 254)
        lblJun2.Name = "lblJun2"
        lblJun2.Size = New Size(23, 23)
        lblJun2.TabIndex = 102
        lblJun2.Tag = "12"
        lblJun2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' chkOnTimeline
        ' 
        chkOnTimeline.AutoSize = True
        chkOnTimeline.Location = New Point(69, 210)
        chkOnTimeline.Name = "chkOnTimeline"
        chkOnTimeline.Size = New Size(132, 19)
        chkOnTimeline.TabIndex = 6
        chkOnTimeline.Text = "D'après le calendrier"
        chkOnTimeline.UseVisualStyleBackColor = True
        ' 
        ' butOK
        ' 
        butOK.Location = New Point(513, 297)
        butOK.Name = "butOK"
        butOK.Size = New Size(85, 25)
        butOK.TabIndex = 7
        butOK.Text = "Chercher"
        butOK.UseVisualStyleBackColor = True
        ' 
        ' txtOnLabel
        ' 
        txtOnLabel.Location = New Point(242, 12)
        txtOnLabel.Name = "txtOnLabel"
        txtOnLabel.Size = New Size(351, 23)
        txtOnLabel.TabIndex = 0
        ' 
        ' chkOnLabel
        ' 
        chkOnLabel.AutoSize = True
        chkOnLabel.Location = New Point(69, 14)
        chkOnLabel.Name = "chkOnLabel"
        chkOnLabel.Size = New Size(83, 19)
        chkOnLabel.TabIndex = 9
        chkOnLabel.Text = "Sur le nom"
        chkOnLabel.UseVisualStyleBackColor = True
        ' 
        ' cbOnPlantType
        ' 
        cbOnPlantType.DropDownStyle = ComboBoxStyle.DropDownList
        cbOnPlantType.FormattingEnabled = True
        cbOnPlantType.Location = New Point(242, 41)
        cbOnPlantType.Name = "cbOnPlantType"
        cbOnPlantType.Size = New Size(351, 23)
        cbOnPlantType.TabIndex = 1
        ' 
        ' chkOnPlantType
        ' 
        chkOnPlantType.AutoSize = True
        chkOnPlantType.Location = New Point(69, 43)
        chkOnPlantType.Name = "chkOnPlantType"
        chkOnPlantType.Size = New Size(130, 19)
        chkOnPlantType.TabIndex = 10
        chkOnPlantType.Text = "Espèce particulière :"
        chkOnPlantType.UseVisualStyleBackColor = True
        ' 
        ' chkOnAssociation
        ' 
        chkOnAssociation.AutoSize = True
        chkOnAssociation.Location = New Point(69, 132)
        chkOnAssociation.Name = "chkOnAssociation"
        chkOnAssociation.Size = New Size(148, 19)
        chkOnAssociation.TabIndex = 12
        chkOnAssociation.Text = "Association conseillée :"
        chkOnAssociation.UseVisualStyleBackColor = True
        ' 
        ' rbOnAssociationWithBed
        ' 
        rbOnAssociationWithBed.AutoSize = True
        rbOnAssociationWithBed.Location = New Point(179, 5)
        rbOnAssociationWithBed.Name = "rbOnAssociationWithBed"
        rbOnAssociationWithBed.Size = New Size(177, 19)
        rbOnAssociationWithBed.TabIndex = 4
        rbOnAssociationWithBed.TabStop = True
        rbOnAssociationWithBed.Text = "Avec la planche sélectionnée"
        rbOnAssociationWithBed.UseVisualStyleBackColor = True
        ' 
        ' rbOnAssociationWithPlant
        ' 
        rbOnAssociationWithPlant.AutoSize = True
        rbOnAssociationWithPlant.Location = New Point(5, 5)
        rbOnAssociationWithPlant.Name = "rbOnAssociationWithPlant"
        rbOnAssociationWithPlant.Size = New Size(170, 19)
        rbOnAssociationWithPlant.TabIndex = 3
        rbOnAssociationWithPlant.TabStop = True
        rbOnAssociationWithPlant.Text = "Avec la sélection de plantes"
        rbOnAssociationWithPlant.UseVisualStyleBackColor = True
        ' 
        ' chkInStock
        ' 
        chkInStock.AutoSize = True
        chkInStock.Location = New Point(69, 183)
        chkInStock.Name = "chkInStock"
        chkInStock.Size = New Size(121, 19)
        chkInStock.TabIndex = 5
        chkInStock.Text = "Semence en stock"
        chkInStock.UseVisualStyleBackColor = True
        ' 
        ' lblSelHarvest
        ' 
        lblSelHarvest.BackColor = Color.PaleGreen
        lblSelHarvest.BorderStyle = BorderStyle.FixedSingle
        lblSelHarvest.Location = New Point(71, 3)
        lblSelHarvest.Name = "lblSelHarvest"
        lblSelHarvest.Size = New Size(23, 23)
        lblSelHarvest.TabIndex = 126
        lblSelHarvest.Text = "R"
        lblSelHarvest.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblSelSowingInside
        ' 
        lblSelSowingInside.BackColor = Color.LightSkyBlue
        lblSelSowingInside.BorderStyle = BorderStyle.FixedSingle
        lblSelSowingInside.Location = New Point(5, 3)
        lblSelSowingInside.Name = "lblSelSowingInside"
        lblSelSowingInside.Size = New Size(23, 23)
        lblSelSowingInside.TabIndex = 123
        lblSelSowingInside.Text = "S"
        lblSelSowingInside.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblSelSowingOutside
        ' 
        lblSelSowingOutside.BackColor = Color.PaleGreen
        lblSelSowingOutside.BorderStyle = BorderStyle.FixedSingle
        lblSelSowingOutside.Location = New Point(27, 3)
        lblSelSowingOutside.Name = "lblSelSowingOutside"
        lblSelSowingOutside.Size = New Size(23, 23)
        lblSelSowingOutside.TabIndex = 125
        lblSelSowingOutside.Text = "S"
        lblSelSowingOutside.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblSelPlant
        ' 
        lblSelPlant.BackColor = Color.PaleGreen
        lblSelPlant.BorderStyle = BorderStyle.FixedSingle
        lblSelPlant.Location = New Point(49, 3)
        lblSelPlant.Name = "lblSelPlant"
        lblSelPlant.Size = New Size(23, 23)
        lblSelPlant.TabIndex = 124
        lblSelPlant.Text = "P"
        lblSelPlant.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' cbOnList
        ' 
        cbOnList.DropDownStyle = ComboBoxStyle.DropDownList
        cbOnList.FormattingEnabled = True
        cbOnList.Location = New Point(242, 70)
        cbOnList.Name = "cbOnList"
        cbOnList.Size = New Size(351, 23)
        cbOnList.TabIndex = 2
        ' 
        ' chkOnList
        ' 
        chkOnList.AutoSize = True
        chkOnList.Location = New Point(69, 72)
        chkOnList.Name = "chkOnList"
        chkOnList.Size = New Size(152, 19)
        chkOnList.TabIndex = 11
        chkOnList.Text = "Seulement dans la liste :"
        chkOnList.UseVisualStyleBackColor = True
        ' 
        ' butCancel
        ' 
        butCancel.Location = New Point(422, 297)
        butCancel.Name = "butCancel"
        butCancel.Size = New Size(85, 25)
        butCancel.TabIndex = 8
        butCancel.Text = "Fermer"
        butCancel.UseVisualStyleBackColor = True
        ' 
        ' chkOnAssociation_neutralIncluded
        ' 
        chkOnAssociation_neutralIncluded.AutoSize = True
        chkOnAssociation_neutralIncluded.Location = New Point(242, 156)
        chkOnAssociation_neutralIncluded.Name = "chkOnAssociation_neutralIncluded"
        chkOnAssociation_neutralIncluded.Size = New Size(188, 19)
        chkOnAssociation_neutralIncluded.TabIndex = 127
        chkOnAssociation_neutralIncluded.Text = "Inclure les associations neutres"
        chkOnAssociation_neutralIncluded.UseVisualStyleBackColor = True
        ' 
        ' lblSelBlank
        ' 
        lblSelBlank.BackColor = Color.White
        lblSelBlank.BorderStyle = BorderStyle.FixedSingle
        lblSelBlank.ImageAlign = ContentAlignment.MiddleLeft
        lblSelBlank.Location = New Point(93, 3)
        lblSelBlank.Name = "lblSelBlank"
        lblSelBlank.Size = New Size(23, 23)
        lblSelBlank.TabIndex = 128
        lblSelBlank.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Panel1
        ' 
        Panel1.Controls.Add(rbOnAssociationWithPlant)
        Panel1.Controls.Add(rbOnAssociationWithBed)
        Panel1.Location = New Point(238, 126)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(369, 29)
        Panel1.TabIndex = 129
        ' 
        ' Panel2
        ' 
        Panel2.Controls.Add(rbOnTimelineFrom)
        Panel2.Controls.Add(rbOnTimelineUntil)
        Panel2.Controls.Add(lblSelBlank)
        Panel2.Controls.Add(lblSelSowingInside)
        Panel2.Controls.Add(lblSelPlant)
        Panel2.Controls.Add(lblSelSowingOutside)
        Panel2.Controls.Add(lblSelHarvest)
        Panel2.Location = New Point(238, 204)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(369, 29)
        Panel2.TabIndex = 130
        ' 
        ' rbOnTimelineFrom
        ' 
        rbOnTimelineFrom.AutoSize = True
        rbOnTimelineFrom.Checked = True
        rbOnTimelineFrom.Location = New Point(179, 5)
        rbOnTimelineFrom.Name = "rbOnTimelineFrom"
        rbOnTimelineFrom.Size = New Size(55, 19)
        rbOnTimelineFrom.TabIndex = 3
        rbOnTimelineFrom.TabStop = True
        rbOnTimelineFrom.Text = "Après"
        rbOnTimelineFrom.UseVisualStyleBackColor = True
        ' 
        ' rbOnTimelineUntil
        ' 
        rbOnTimelineUntil.AutoSize = True
        rbOnTimelineUntil.Location = New Point(275, 5)
        rbOnTimelineUntil.Name = "rbOnTimelineUntil"
        rbOnTimelineUntil.Size = New Size(56, 19)
        rbOnTimelineUntil.TabIndex = 4
        rbOnTimelineUntil.TabStop = True
        rbOnTimelineUntil.Text = "Avant"
        rbOnTimelineUntil.UseVisualStyleBackColor = True
        ' 
        ' ComboBox1
        ' 
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.FormattingEnabled = True
        ComboBox1.Location = New Point(242, 99)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New Size(351, 23)
        ComboBox1.TabIndex = 131
        ' 
        ' chkOnGroup
        ' 
        chkOnGroup.AutoSize = True
        chkOnGroup.Location = New Point(69, 101)
        chkOnGroup.Name = "chkOnGroup"
        chkOnGroup.Size = New Size(168, 19)
        chkOnGroup.TabIndex = 132
        chkOnGroup.Text = "Correspondant au groupe :"
        chkOnGroup.UseVisualStyleBackColor = True
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = My.Resources.search
        PictureBox1.Location = New Point(14, 16)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(40, 40)
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox1.TabIndex = 133
        PictureBox1.TabStop = False
        ' 
        ' frmSearch
        ' 
        AcceptButton = butOK
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        CancelButton = butCancel
        ClientSize = New Size(610, 333)
        Controls.Add(PictureBox1)
        Controls.Add(ComboBox1)
        Controls.Add(chkOnGroup)
        Controls.Add(Panel2)
        Controls.Add(Panel1)
        Controls.Add(chkOnAssociation_neutralIncluded)
        Controls.Add(butCancel)
        Controls.Add(cbOnList)
        Controls.Add(chkOnList)
        Controls.Add(lblJan1)
        Controls.Add(lblJan2)
        Controls.Add(Label9)
        Controls.Add(lblFeb1)
        Controls.Add(lblOct2)
        Controls.Add(lblFeb2)
        Controls.Add(lblOct1)
        Controls.Add(Label10)
        Controls.Add(Label31)
        Controls.Add(Label34)
        Controls.Add(lblMar1)
        Controls.Add(lblNov1)
        Controls.Add(lblSep2)
        Controls.Add(lblMar2)
        Controls.Add(lblNov2)
        Controls.Add(lblSep1)
        Controls.Add(Label13)
        Controls.Add(Label28)
        Controls.Add(Label37)
        Controls.Add(lblApr1)
        Controls.Add(lblDec1)
        Controls.Add(lblAug2)
        Controls.Add(lblApr2)
        Controls.Add(lblDec2)
        Controls.Add(lblAug1)
        Controls.Add(Label22)
        Controls.Add(Label25)
        Controls.Add(Label40)
        Controls.Add(lblMay1)
        Controls.Add(lblJul2)
        Controls.Add(lblMay2)
        Controls.Add(lblJul1)
        Controls.Add(Label19)
        Controls.Add(Label16)
        Controls.Add(lblJun1)
        Controls.Add(lblJun2)
        Controls.Add(chkOnTimeline)
        Controls.Add(butOK)
        Controls.Add(txtOnLabel)
        Controls.Add(chkOnLabel)
        Controls.Add(cbOnPlantType)
        Controls.Add(chkOnPlantType)
        Controls.Add(chkOnAssociation)
        Controls.Add(chkInStock)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Name = "frmSearch"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Recherche d'une culture"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents lblJan1 As Label
    Friend WithEvents lblJan2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblFeb1 As Label
    Friend WithEvents lblOct2 As Label
    Friend WithEvents lblFeb2 As Label
    Friend WithEvents lblOct1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents lblMar1 As Label
    Friend WithEvents lblNov1 As Label
    Friend WithEvents lblSep2 As Label
    Friend WithEvents lblMar2 As Label
    Friend WithEvents lblNov2 As Label
    Friend WithEvents lblSep1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents lblApr1 As Label
    Friend WithEvents lblDec1 As Label
    Friend WithEvents lblAug2 As Label
    Friend WithEvents lblApr2 As Label
    Friend WithEvents lblDec2 As Label
    Friend WithEvents lblAug1 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents lblMay1 As Label
    Friend WithEvents lblJul2 As Label
    Friend WithEvents lblMay2 As Label
    Friend WithEvents lblJul1 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lblJun1 As Label
    Friend WithEvents lblJun2 As Label
    Friend WithEvents chkOnTimeline As CheckBox
    Friend WithEvents butOK As Button
    Friend WithEvents txtOnLabel As TextBox
    Friend WithEvents chkOnLabel As CheckBox
    Friend WithEvents cbOnPlantType As ComboBox
    Friend WithEvents chkOnPlantType As CheckBox
    Friend WithEvents chkOnAssociation As CheckBox
    Friend WithEvents rbOnAssociationWithBed As RadioButton
    Friend WithEvents rbOnAssociationWithPlant As RadioButton
    Friend WithEvents chkInStock As CheckBox
    Friend WithEvents lblSelHarvest As Label
    Friend WithEvents lblSelSowingInside As Label
    Friend WithEvents lblSelSowingOutside As Label
    Friend WithEvents lblSelPlant As Label
    Friend WithEvents cbOnList As ComboBox
    Friend WithEvents chkOnList As CheckBox
    Friend WithEvents butCancel As Button
    Friend WithEvents chkOnAssociation_neutralIncluded As CheckBox
    Friend WithEvents lblSelBlank As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents rbOnTimelineFrom As RadioButton
    Friend WithEvents rbOnTimelineUntil As RadioButton
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents chkOnGroup As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
End Class
