<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTask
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
        Me.rbToDo = New System.Windows.Forms.RadioButton()
        Me.rbScheduled = New System.Windows.Forms.RadioButton()
        Me.lblJan1 = New System.Windows.Forms.Label()
        Me.lblJan2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblFeb1 = New System.Windows.Forms.Label()
        Me.lblOct2 = New System.Windows.Forms.Label()
        Me.lblFeb2 = New System.Windows.Forms.Label()
        Me.lblOct1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblMar1 = New System.Windows.Forms.Label()
        Me.lblNov1 = New System.Windows.Forms.Label()
        Me.lblSep2 = New System.Windows.Forms.Label()
        Me.lblMar2 = New System.Windows.Forms.Label()
        Me.lblNov2 = New System.Windows.Forms.Label()
        Me.lblSep1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblApr1 = New System.Windows.Forms.Label()
        Me.lblDec1 = New System.Windows.Forms.Label()
        Me.lblAug2 = New System.Windows.Forms.Label()
        Me.lblApr2 = New System.Windows.Forms.Label()
        Me.lblDec2 = New System.Windows.Forms.Label()
        Me.lblAug1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblMay1 = New System.Windows.Forms.Label()
        Me.lblJul2 = New System.Windows.Forms.Label()
        Me.lblMay2 = New System.Windows.Forms.Label()
        Me.lblJul1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblJun1 = New System.Windows.Forms.Label()
        Me.lblJun2 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbTaskType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbArea = New System.Windows.Forms.ComboBox()
        Me.cbBed = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbCultivation = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.gbPeriod = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblUnitID = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.butDeleteTaskType = New System.Windows.Forms.Button()
        Me.butAddTaskType = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.gbPeriod.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbToDo
        '
        Me.rbToDo.AutoSize = True
        Me.rbToDo.Location = New System.Drawing.Point(53, 38)
        Me.rbToDo.Name = "rbToDo"
        Me.rbToDo.Size = New System.Drawing.Size(129, 19)
        Me.rbToDo.TabIndex = 0
        Me.rbToDo.TabStop = True
        Me.rbToDo.Text = "Tâche restant à faire"
        Me.rbToDo.UseVisualStyleBackColor = True
        '
        'rbScheduled
        '
        Me.rbScheduled.AutoSize = True
        Me.rbScheduled.Location = New System.Drawing.Point(53, 76)
        Me.rbScheduled.Name = "rbScheduled"
        Me.rbScheduled.Size = New System.Drawing.Size(127, 19)
        Me.rbScheduled.TabIndex = 1
        Me.rbScheduled.TabStop = True
        Me.rbScheduled.Text = "Tâche programmée"
        Me.rbScheduled.UseVisualStyleBackColor = True
        '
        'lblJan1
        '
        Me.lblJan1.BackColor = System.Drawing.Color.White
        Me.lblJan1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJan1.Location = New System.Drawing.Point(199, 36)
        Me.lblJan1.Name = "lblJan1"
        Me.lblJan1.Size = New System.Drawing.Size(23, 23)
        Me.lblJan1.TabIndex = 122
        Me.lblJan1.Tag = "1"
        Me.lblJan1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJan2
        '
        Me.lblJan2.BackColor = System.Drawing.Color.White
        Me.lblJan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJan2.Location = New System.Drawing.Point(221, 36)
        Me.lblJan2.Name = "lblJan2"
        Me.lblJan2.Size = New System.Drawing.Size(23, 23)
        Me.lblJan2.TabIndex = 123
        Me.lblJan2.Tag = "2"
        Me.lblJan2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(199, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 15)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Jan."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFeb1
        '
        Me.lblFeb1.BackColor = System.Drawing.Color.White
        Me.lblFeb1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFeb1.Location = New System.Drawing.Point(243, 36)
        Me.lblFeb1.Name = "lblFeb1"
        Me.lblFeb1.Size = New System.Drawing.Size(23, 23)
        Me.lblFeb1.TabIndex = 125
        Me.lblFeb1.Tag = "3"
        Me.lblFeb1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOct2
        '
        Me.lblOct2.BackColor = System.Drawing.Color.White
        Me.lblOct2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOct2.Location = New System.Drawing.Point(617, 36)
        Me.lblOct2.Name = "lblOct2"
        Me.lblOct2.Size = New System.Drawing.Size(23, 23)
        Me.lblOct2.TabIndex = 150
        Me.lblOct2.Tag = "20"
        Me.lblOct2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFeb2
        '
        Me.lblFeb2.BackColor = System.Drawing.Color.White
        Me.lblFeb2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFeb2.Location = New System.Drawing.Point(265, 36)
        Me.lblFeb2.Name = "lblFeb2"
        Me.lblFeb2.Size = New System.Drawing.Size(23, 23)
        Me.lblFeb2.TabIndex = 126
        Me.lblFeb2.Tag = "4"
        Me.lblFeb2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOct1
        '
        Me.lblOct1.BackColor = System.Drawing.Color.White
        Me.lblOct1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOct1.Location = New System.Drawing.Point(595, 36)
        Me.lblOct1.Name = "lblOct1"
        Me.lblOct1.Size = New System.Drawing.Size(23, 23)
        Me.lblOct1.TabIndex = 149
        Me.lblOct1.Tag = "19"
        Me.lblOct1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(243, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "Fév."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(595, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 15)
        Me.Label31.TabIndex = 151
        Me.Label31.Text = "Oct."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(551, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 15)
        Me.Label34.TabIndex = 148
        Me.Label34.Text = "Sept."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMar1
        '
        Me.lblMar1.BackColor = System.Drawing.Color.White
        Me.lblMar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMar1.Location = New System.Drawing.Point(287, 36)
        Me.lblMar1.Name = "lblMar1"
        Me.lblMar1.Size = New System.Drawing.Size(23, 23)
        Me.lblMar1.TabIndex = 128
        Me.lblMar1.Tag = "5"
        Me.lblMar1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNov1
        '
        Me.lblNov1.BackColor = System.Drawing.Color.White
        Me.lblNov1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNov1.Location = New System.Drawing.Point(639, 36)
        Me.lblNov1.Name = "lblNov1"
        Me.lblNov1.Size = New System.Drawing.Size(23, 23)
        Me.lblNov1.TabIndex = 152
        Me.lblNov1.Tag = "21"
        Me.lblNov1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSep2
        '
        Me.lblSep2.BackColor = System.Drawing.Color.White
        Me.lblSep2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSep2.Location = New System.Drawing.Point(573, 36)
        Me.lblSep2.Name = "lblSep2"
        Me.lblSep2.Size = New System.Drawing.Size(23, 23)
        Me.lblSep2.TabIndex = 147
        Me.lblSep2.Tag = "18"
        Me.lblSep2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMar2
        '
        Me.lblMar2.BackColor = System.Drawing.Color.White
        Me.lblMar2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMar2.Location = New System.Drawing.Point(309, 36)
        Me.lblMar2.Name = "lblMar2"
        Me.lblMar2.Size = New System.Drawing.Size(23, 23)
        Me.lblMar2.TabIndex = 129
        Me.lblMar2.Tag = "6"
        Me.lblMar2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNov2
        '
        Me.lblNov2.BackColor = System.Drawing.Color.White
        Me.lblNov2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNov2.Location = New System.Drawing.Point(661, 36)
        Me.lblNov2.Name = "lblNov2"
        Me.lblNov2.Size = New System.Drawing.Size(23, 23)
        Me.lblNov2.TabIndex = 153
        Me.lblNov2.Tag = "22"
        Me.lblNov2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSep1
        '
        Me.lblSep1.BackColor = System.Drawing.Color.White
        Me.lblSep1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSep1.Location = New System.Drawing.Point(551, 36)
        Me.lblSep1.Name = "lblSep1"
        Me.lblSep1.Size = New System.Drawing.Size(23, 23)
        Me.lblSep1.TabIndex = 146
        Me.lblSep1.Tag = "17"
        Me.lblSep1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(287, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 15)
        Me.Label13.TabIndex = 130
        Me.Label13.Text = "Mars"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(639, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 15)
        Me.Label28.TabIndex = 154
        Me.Label28.Text = "Nov."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(507, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(45, 15)
        Me.Label37.TabIndex = 145
        Me.Label37.Text = "Août"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblApr1
        '
        Me.lblApr1.BackColor = System.Drawing.Color.White
        Me.lblApr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblApr1.Location = New System.Drawing.Point(331, 36)
        Me.lblApr1.Name = "lblApr1"
        Me.lblApr1.Size = New System.Drawing.Size(23, 23)
        Me.lblApr1.TabIndex = 131
        Me.lblApr1.Tag = "7"
        Me.lblApr1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDec1
        '
        Me.lblDec1.BackColor = System.Drawing.Color.White
        Me.lblDec1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDec1.Location = New System.Drawing.Point(683, 36)
        Me.lblDec1.Name = "lblDec1"
        Me.lblDec1.Size = New System.Drawing.Size(23, 23)
        Me.lblDec1.TabIndex = 155
        Me.lblDec1.Tag = "23"
        Me.lblDec1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAug2
        '
        Me.lblAug2.BackColor = System.Drawing.Color.White
        Me.lblAug2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAug2.Location = New System.Drawing.Point(529, 36)
        Me.lblAug2.Name = "lblAug2"
        Me.lblAug2.Size = New System.Drawing.Size(23, 23)
        Me.lblAug2.TabIndex = 144
        Me.lblAug2.Tag = "16"
        Me.lblAug2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblApr2
        '
        Me.lblApr2.BackColor = System.Drawing.Color.White
        Me.lblApr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblApr2.Location = New System.Drawing.Point(353, 36)
        Me.lblApr2.Name = "lblApr2"
        Me.lblApr2.Size = New System.Drawing.Size(23, 23)
        Me.lblApr2.TabIndex = 132
        Me.lblApr2.Tag = "8"
        Me.lblApr2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDec2
        '
        Me.lblDec2.BackColor = System.Drawing.Color.White
        Me.lblDec2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDec2.Location = New System.Drawing.Point(705, 36)
        Me.lblDec2.Name = "lblDec2"
        Me.lblDec2.Size = New System.Drawing.Size(23, 23)
        Me.lblDec2.TabIndex = 156
        Me.lblDec2.Tag = "24"
        Me.lblDec2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAug1
        '
        Me.lblAug1.BackColor = System.Drawing.Color.White
        Me.lblAug1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAug1.Location = New System.Drawing.Point(507, 36)
        Me.lblAug1.Name = "lblAug1"
        Me.lblAug1.Size = New System.Drawing.Size(23, 23)
        Me.lblAug1.TabIndex = 143
        Me.lblAug1.Tag = "15"
        Me.lblAug1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(331, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 133
        Me.Label22.Text = "Avril"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(683, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 15)
        Me.Label25.TabIndex = 157
        Me.Label25.Text = "Déc."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(463, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 15)
        Me.Label40.TabIndex = 142
        Me.Label40.Text = "Juil."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMay1
        '
        Me.lblMay1.BackColor = System.Drawing.Color.White
        Me.lblMay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMay1.Location = New System.Drawing.Point(375, 36)
        Me.lblMay1.Name = "lblMay1"
        Me.lblMay1.Size = New System.Drawing.Size(23, 23)
        Me.lblMay1.TabIndex = 134
        Me.lblMay1.Tag = "9"
        Me.lblMay1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJul2
        '
        Me.lblJul2.BackColor = System.Drawing.Color.White
        Me.lblJul2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJul2.Location = New System.Drawing.Point(485, 36)
        Me.lblJul2.Name = "lblJul2"
        Me.lblJul2.Size = New System.Drawing.Size(23, 23)
        Me.lblJul2.TabIndex = 141
        Me.lblJul2.Tag = "14"
        Me.lblJul2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMay2
        '
        Me.lblMay2.BackColor = System.Drawing.Color.White
        Me.lblMay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMay2.Location = New System.Drawing.Point(397, 36)
        Me.lblMay2.Name = "lblMay2"
        Me.lblMay2.Size = New System.Drawing.Size(23, 23)
        Me.lblMay2.TabIndex = 135
        Me.lblMay2.Tag = "10"
        Me.lblMay2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJul1
        '
        Me.lblJul1.BackColor = System.Drawing.Color.White
        Me.lblJul1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJul1.Location = New System.Drawing.Point(463, 36)
        Me.lblJul1.Name = "lblJul1"
        Me.lblJul1.Size = New System.Drawing.Size(23, 23)
        Me.lblJul1.TabIndex = 140
        Me.lblJul1.Tag = "13"
        Me.lblJul1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(375, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 15)
        Me.Label19.TabIndex = 136
        Me.Label19.Text = "Mai"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(419, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 15)
        Me.Label16.TabIndex = 139
        Me.Label16.Text = "Juin"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblJun1
        '
        Me.lblJun1.BackColor = System.Drawing.Color.White
        Me.lblJun1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJun1.Location = New System.Drawing.Point(419, 36)
        Me.lblJun1.Name = "lblJun1"
        Me.lblJun1.Size = New System.Drawing.Size(23, 23)
        Me.lblJun1.TabIndex = 137
        Me.lblJun1.Tag = "11"
        Me.lblJun1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJun2
        '
        Me.lblJun2.BackColor = System.Drawing.Color.White
        Me.lblJun2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJun2.Location = New System.Drawing.Point(441, 36)
        Me.lblJun2.Name = "lblJun2"
        Me.lblJun2.Size = New System.Drawing.Size(23, 23)
        Me.lblJun2.TabIndex = 138
        Me.lblJun2.Tag = "12"
        Me.lblJun2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(199, 74)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(266, 23)
        Me.dtpDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "Type :"
        '
        'cbTaskType
        '
        Me.cbTaskType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTaskType.FormattingEnabled = True
        Me.cbTaskType.Location = New System.Drawing.Point(199, 28)
        Me.cbTaskType.Name = "cbTaskType"
        Me.cbTaskType.Size = New System.Drawing.Size(265, 23)
        Me.cbTaskType.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 15)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "Zone du potager :"
        '
        'cbArea
        '
        Me.cbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArea.FormattingEnabled = True
        Me.cbArea.Location = New System.Drawing.Point(199, 29)
        Me.cbArea.Name = "cbArea"
        Me.cbArea.Size = New System.Drawing.Size(266, 23)
        Me.cbArea.TabIndex = 0
        '
        'cbBed
        '
        Me.cbBed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBed.FormattingEnabled = True
        Me.cbBed.Location = New System.Drawing.Point(199, 58)
        Me.cbBed.Name = "cbBed"
        Me.cbBed.Size = New System.Drawing.Size(266, 23)
        Me.cbBed.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "Planche :"
        '
        'cbCultivation
        '
        Me.cbCultivation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCultivation.FormattingEnabled = True
        Me.cbCultivation.Location = New System.Drawing.Point(199, 87)
        Me.cbCultivation.Name = "cbCultivation"
        Me.cbCultivation.Size = New System.Drawing.Size(267, 23)
        Me.cbCultivation.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(53, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 15)
        Me.Label4.TabIndex = 165
        Me.Label4.Text = "Culture :"
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(625, 443)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(85, 25)
        Me.butCancel.TabIndex = 4
        Me.butCancel.Text = "Fermer"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(716, 443)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(85, 25)
        Me.butOK.TabIndex = 3
        Me.butOK.Text = "Ajouter"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(53, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 15)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "Notes :"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(199, 57)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(526, 74)
        Me.txtNote.TabIndex = 3
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(562, 27)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(100, 23)
        Me.txtQuantity.TabIndex = 1
        '
        'gbPeriod
        '
        Me.gbPeriod.Controls.Add(Me.PictureBox4)
        Me.gbPeriod.Controls.Add(Me.rbToDo)
        Me.gbPeriod.Controls.Add(Me.rbScheduled)
        Me.gbPeriod.Controls.Add(Me.lblJun2)
        Me.gbPeriod.Controls.Add(Me.lblJun1)
        Me.gbPeriod.Controls.Add(Me.Label16)
        Me.gbPeriod.Controls.Add(Me.Label19)
        Me.gbPeriod.Controls.Add(Me.lblJul1)
        Me.gbPeriod.Controls.Add(Me.lblMay2)
        Me.gbPeriod.Controls.Add(Me.lblJul2)
        Me.gbPeriod.Controls.Add(Me.lblMay1)
        Me.gbPeriod.Controls.Add(Me.Label40)
        Me.gbPeriod.Controls.Add(Me.Label25)
        Me.gbPeriod.Controls.Add(Me.Label22)
        Me.gbPeriod.Controls.Add(Me.lblAug1)
        Me.gbPeriod.Controls.Add(Me.lblDec2)
        Me.gbPeriod.Controls.Add(Me.dtpDate)
        Me.gbPeriod.Controls.Add(Me.lblApr2)
        Me.gbPeriod.Controls.Add(Me.lblJan1)
        Me.gbPeriod.Controls.Add(Me.lblAug2)
        Me.gbPeriod.Controls.Add(Me.lblJan2)
        Me.gbPeriod.Controls.Add(Me.lblDec1)
        Me.gbPeriod.Controls.Add(Me.Label9)
        Me.gbPeriod.Controls.Add(Me.lblApr1)
        Me.gbPeriod.Controls.Add(Me.lblFeb1)
        Me.gbPeriod.Controls.Add(Me.Label37)
        Me.gbPeriod.Controls.Add(Me.lblOct2)
        Me.gbPeriod.Controls.Add(Me.Label28)
        Me.gbPeriod.Controls.Add(Me.lblFeb2)
        Me.gbPeriod.Controls.Add(Me.Label13)
        Me.gbPeriod.Controls.Add(Me.lblOct1)
        Me.gbPeriod.Controls.Add(Me.lblSep1)
        Me.gbPeriod.Controls.Add(Me.Label10)
        Me.gbPeriod.Controls.Add(Me.lblNov2)
        Me.gbPeriod.Controls.Add(Me.Label31)
        Me.gbPeriod.Controls.Add(Me.lblMar2)
        Me.gbPeriod.Controls.Add(Me.Label34)
        Me.gbPeriod.Controls.Add(Me.lblSep2)
        Me.gbPeriod.Controls.Add(Me.lblMar1)
        Me.gbPeriod.Controls.Add(Me.lblNov1)
        Me.gbPeriod.Location = New System.Drawing.Point(65, 307)
        Me.gbPeriod.Name = "gbPeriod"
        Me.gbPeriod.Size = New System.Drawing.Size(736, 120)
        Me.gbPeriod.TabIndex = 1
        Me.gbPeriod.TabStop = False
        Me.gbPeriod.Text = "Période"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cbArea)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cbBed)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbCultivation)
        Me.GroupBox2.Location = New System.Drawing.Point(65, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(736, 132)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Localisation"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.lblUnitID)
        Me.GroupBox3.Controls.Add(Me.lblUnit)
        Me.GroupBox3.Controls.Add(Me.butDeleteTaskType)
        Me.GroupBox3.Controls.Add(Me.butAddTaskType)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.cbTaskType)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtNote)
        Me.GroupBox3.Controls.Add(Me.txtQuantity)
        Me.GroupBox3.Location = New System.Drawing.Point(65, 152)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(736, 149)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tâche"
        '
        'lblUnitID
        '
        Me.lblUnitID.AutoSize = True
        Me.lblUnitID.Location = New System.Drawing.Point(723, 17)
        Me.lblUnitID.Name = "lblUnitID"
        Me.lblUnitID.Size = New System.Drawing.Size(13, 15)
        Me.lblUnitID.TabIndex = 173
        Me.lblUnitID.Text = "1"
        Me.lblUnitID.Visible = False
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.BackColor = System.Drawing.Color.White
        Me.lblUnit.Location = New System.Drawing.Point(668, 31)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(21, 15)
        Me.lblUnit.TabIndex = 172
        Me.lblUnit.Text = "Kg"
        Me.lblUnit.Visible = False
        '
        'butDeleteTaskType
        '
        Me.butDeleteTaskType.Location = New System.Drawing.Point(489, 28)
        Me.butDeleteTaskType.Name = "butDeleteTaskType"
        Me.butDeleteTaskType.Size = New System.Drawing.Size(23, 23)
        Me.butDeleteTaskType.TabIndex = 171
        Me.butDeleteTaskType.Text = "-"
        Me.butDeleteTaskType.UseVisualStyleBackColor = True
        '
        'butAddTaskType
        '
        Me.butAddTaskType.Location = New System.Drawing.Point(466, 28)
        Me.butAddTaskType.Name = "butAddTaskType"
        Me.butAddTaskType.Size = New System.Drawing.Size(23, 23)
        Me.butAddTaskType.TabIndex = 170
        Me.butAddTaskType.Text = "+"
        Me.butAddTaskType.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.todo
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.area
        Me.PictureBox2.Location = New System.Drawing.Point(19, 29)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 166
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.note
        Me.PictureBox3.Location = New System.Drawing.Point(19, 28)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 174
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.calendar
        Me.PictureBox4.Location = New System.Drawing.Point(19, 28)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 175
        Me.PictureBox4.TabStop = False
        '
        'frmTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 487)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gbPeriod)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nouvelle tâche"
        Me.gbPeriod.ResumeLayout(False)
        Me.gbPeriod.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rbToDo As RadioButton
    Friend WithEvents rbScheduled As RadioButton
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
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents cbTaskType As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cbArea As ComboBox
    Friend WithEvents cbBed As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbCultivation As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents butCancel As Button
    Friend WithEvents butOK As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtNote As TextBox
    Friend WithEvents txtQuantity As TextBox
    Friend WithEvents gbPeriod As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents butDeleteTaskType As Button
    Friend WithEvents butAddTaskType As Button
    Friend WithEvents lblUnit As Label
    Friend WithEvents lblUnitID As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
End Class
