<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlanning))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.infoDragDrop = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cbSeason = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.cbArea = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.cbBed = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.butRefresh = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.calTasks = New System.Windows.Forms.MonthCalendar()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.butReport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.butScheduledTaskAdd = New System.Windows.Forms.ToolStripButton()
        Me.mnuScheduledTaskActions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuReschedule = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackToToDo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScheduledTaskDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvScheduled = New System.Windows.Forms.ListView()
        Me.colScheduleTaskType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colScheduleBed = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSchedulePlant = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colScheduleDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colScheduleID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colScheduleTaskTypeCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lvTodo = New System.Windows.Forms.ListView()
        Me.colTodoTaskType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoBed = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoPlant = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoJan1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoJan2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoFeb1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoFeb2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoMar1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoMar2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoApr1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoApr2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoMay1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoMay2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoJun1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoJun2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoJul1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoJul2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoAug1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoAug2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoSep1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoSep2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoOct1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoOct2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoNov1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoNov2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoDec1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoDec2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoFortnightNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.butSchedule = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.butTodoTaskAdd = New System.Windows.Forms.ToolStripButton()
        Me.butToDoTaskDelete = New System.Windows.Forms.ToolStripButton()
        Me.colScheduledNote = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTodoNote = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.infoDragDrop})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 495)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(950, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'infoDragDrop
        '
        Me.infoDragDrop.BackColor = System.Drawing.Color.Lavender
        Me.infoDragDrop.Name = "infoDragDrop"
        Me.infoDragDrop.Size = New System.Drawing.Size(590, 17)
        Me.infoDragDrop.Text = "Faites glisser des tâches restant à faire vers une date pour les programmer à un " &
    "jour précis dans votre calendrier"
        Me.infoDragDrop.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.cbSeason, Me.ToolStripLabel4, Me.cbArea, Me.ToolStripLabel5, Me.cbBed, Me.ToolStripSeparator1, Me.butRefresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(950, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Image = My.Resources.Resources.season
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripLabel3.Text = "Saison :"
        '
        'cbSeason
        '
        Me.cbSeason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeason.Name = "cbSeason"
        Me.cbSeason.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Image = My.Resources.Resources.area
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel4.Text = "Zone :"
        '
        'cbArea
        '
        Me.cbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArea.Name = "cbArea"
        Me.cbArea.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Image = My.Resources.Resources.bed
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(71, 22)
        Me.ToolStripLabel5.Text = "Planche :"
        '
        'cbBed
        '
        Me.cbBed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBed.Name = "cbBed"
        Me.cbBed.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'butRefresh
        '
        Me.butRefresh.Image = My.Resources.Resources.refresh
        Me.butRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Size = New System.Drawing.Size(101, 22)
        Me.butRefresh.Text = "Voir les tâches"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.calTasks)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(950, 470)
        Me.SplitContainer1.SplitterDistance = 245
        Me.SplitContainer1.TabIndex = 2
        '
        'calTasks
        '
        Me.calTasks.AllowDrop = True
        Me.calTasks.BackColor = System.Drawing.SystemColors.Window
        Me.calTasks.CalendarDimensions = New System.Drawing.Size(1, 3)
        Me.calTasks.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.calTasks.Location = New System.Drawing.Point(9, 9)
        Me.calTasks.MaxSelectionCount = 1
        Me.calTasks.Name = "calTasks"
        Me.calTasks.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 9)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(695, 456)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Controls.Add(Me.lvScheduled)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(687, 428)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Mes tâches programmées"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butReport, Me.ToolStripSeparator2, Me.butScheduledTaskAdd, Me.mnuScheduledTaskActions})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(681, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'butReport
        '
        Me.butReport.Image = My.Resources.Resources.print
        Me.butReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butReport.Name = "butReport"
        Me.butReport.Size = New System.Drawing.Size(76, 22)
        Me.butReport.Text = "Imprimer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'butScheduledTaskAdd
        '
        Me.butScheduledTaskAdd.Image = My.Resources.Resources.add
        Me.butScheduledTaskAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butScheduledTaskAdd.Name = "butScheduledTaskAdd"
        Me.butScheduledTaskAdd.Size = New System.Drawing.Size(121, 22)
        Me.butScheduledTaskAdd.Text = "Ajouter une tâche"
        '
        'mnuScheduledTaskActions
        '
        Me.mnuScheduledTaskActions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuScheduledTaskActions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReschedule, Me.mnuBackToToDo, Me.mnuScheduledTaskDelete})
        Me.mnuScheduledTaskActions.Image = CType(resources.GetObject("mnuScheduledTaskActions.Image"), System.Drawing.Image)
        Me.mnuScheduledTaskActions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuScheduledTaskActions.Name = "mnuScheduledTaskActions"
        Me.mnuScheduledTaskActions.Size = New System.Drawing.Size(90, 22)
        Me.mnuScheduledTaskActions.Text = "Autres action"
        '
        'mnuReschedule
        '
        Me.mnuReschedule.Image = My.Resources.Resources.schedule
        Me.mnuReschedule.Name = "mnuReschedule"
        Me.mnuReschedule.Size = New System.Drawing.Size(278, 22)
        Me.mnuReschedule.Text = "Reprogrammer à la date sélectionnée"
        '
        'mnuBackToToDo
        '
        Me.mnuBackToToDo.Image = My.Resources.Resources.todo
        Me.mnuBackToToDo.Name = "mnuBackToToDo"
        Me.mnuBackToToDo.Size = New System.Drawing.Size(278, 22)
        Me.mnuBackToToDo.Text = "Remettre dans les tâches restant à faire"
        '
        'mnuScheduledTaskDelete
        '
        Me.mnuScheduledTaskDelete.Image = My.Resources.Resources.delete
        Me.mnuScheduledTaskDelete.Name = "mnuScheduledTaskDelete"
        Me.mnuScheduledTaskDelete.Size = New System.Drawing.Size(278, 22)
        Me.mnuScheduledTaskDelete.Text = "Supprimer"
        '
        'lvScheduled
        '
        Me.lvScheduled.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvScheduled.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colScheduleTaskType, Me.colScheduleBed, Me.colSchedulePlant, Me.colScheduleDate, Me.colScheduleID, Me.colScheduleTaskTypeCode, Me.colScheduledNote})
        Me.lvScheduled.FullRowSelect = True
        Me.lvScheduled.GridLines = True
        Me.lvScheduled.Location = New System.Drawing.Point(3, 31)
        Me.lvScheduled.Name = "lvScheduled"
        Me.lvScheduled.Size = New System.Drawing.Size(681, 391)
        Me.lvScheduled.TabIndex = 1
        Me.lvScheduled.UseCompatibleStateImageBehavior = False
        Me.lvScheduled.View = System.Windows.Forms.View.Details
        '
        'colScheduleTaskType
        '
        Me.colScheduleTaskType.Text = "Tâche"
        Me.colScheduleTaskType.Width = 200
        '
        'colScheduleBed
        '
        Me.colScheduleBed.Text = "Planche"
        Me.colScheduleBed.Width = 120
        '
        'colSchedulePlant
        '
        Me.colSchedulePlant.Text = "Culture"
        Me.colSchedulePlant.Width = 120
        '
        'colScheduleDate
        '
        Me.colScheduleDate.Text = "Date"
        Me.colScheduleDate.Width = 120
        '
        'colScheduleID
        '
        Me.colScheduleID.Text = "ID"
        Me.colScheduleID.Width = 0
        '
        'colScheduleTaskTypeCode
        '
        Me.colScheduleTaskTypeCode.Text = "Type"
        Me.colScheduleTaskTypeCode.Width = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvTodo)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(687, 428)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tâches restant à faire"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lvTodo
        '
        Me.lvTodo.AllowDrop = True
        Me.lvTodo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvTodo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTodoTaskType, Me.colTodoBed, Me.colTodoPlant, Me.colTodoJan1, Me.colTodoJan2, Me.colTodoFeb1, Me.colTodoFeb2, Me.colTodoMar1, Me.colTodoMar2, Me.colTodoApr1, Me.colTodoApr2, Me.colTodoMay1, Me.colTodoMay2, Me.colTodoJun1, Me.colTodoJun2, Me.colTodoJul1, Me.colTodoJul2, Me.colTodoAug1, Me.colTodoAug2, Me.colTodoSep1, Me.colTodoSep2, Me.colTodoOct1, Me.colTodoOct2, Me.colTodoNov1, Me.colTodoNov2, Me.colTodoDec1, Me.colTodoDec2, Me.colTodoFortnightNumber, Me.colTodoID, Me.colTodoType, Me.colTodoStatus, Me.colTodoNote})
        Me.lvTodo.FullRowSelect = True
        Me.lvTodo.GridLines = True
        Me.lvTodo.Location = New System.Drawing.Point(6, 31)
        Me.lvTodo.Name = "lvTodo"
        Me.lvTodo.Size = New System.Drawing.Size(652, 375)
        Me.lvTodo.TabIndex = 1
        Me.lvTodo.UseCompatibleStateImageBehavior = False
        Me.lvTodo.View = System.Windows.Forms.View.Details
        '
        'colTodoTaskType
        '
        Me.colTodoTaskType.Text = "Tâche"
        Me.colTodoTaskType.Width = 200
        '
        'colTodoBed
        '
        Me.colTodoBed.Text = "Planche"
        Me.colTodoBed.Width = 120
        '
        'colTodoPlant
        '
        Me.colTodoPlant.Text = "Culture"
        Me.colTodoPlant.Width = 120
        '
        'colTodoJan1
        '
        Me.colTodoJan1.Text = "J"
        Me.colTodoJan1.Width = 25
        '
        'colTodoJan2
        '
        Me.colTodoJan2.Text = "J"
        Me.colTodoJan2.Width = 25
        '
        'colTodoFeb1
        '
        Me.colTodoFeb1.Text = "F"
        Me.colTodoFeb1.Width = 25
        '
        'colTodoFeb2
        '
        Me.colTodoFeb2.Text = "F"
        Me.colTodoFeb2.Width = 25
        '
        'colTodoMar1
        '
        Me.colTodoMar1.Text = "M"
        Me.colTodoMar1.Width = 25
        '
        'colTodoMar2
        '
        Me.colTodoMar2.Text = "M"
        Me.colTodoMar2.Width = 25
        '
        'colTodoApr1
        '
        Me.colTodoApr1.Text = "A"
        Me.colTodoApr1.Width = 25
        '
        'colTodoApr2
        '
        Me.colTodoApr2.Text = "A"
        Me.colTodoApr2.Width = 25
        '
        'colTodoMay1
        '
        Me.colTodoMay1.Text = "M"
        Me.colTodoMay1.Width = 25
        '
        'colTodoMay2
        '
        Me.colTodoMay2.Text = "M"
        Me.colTodoMay2.Width = 25
        '
        'colTodoJun1
        '
        Me.colTodoJun1.Text = "J"
        Me.colTodoJun1.Width = 25
        '
        'colTodoJun2
        '
        Me.colTodoJun2.Text = "J"
        Me.colTodoJun2.Width = 25
        '
        'colTodoJul1
        '
        Me.colTodoJul1.Text = "J"
        Me.colTodoJul1.Width = 25
        '
        'colTodoJul2
        '
        Me.colTodoJul2.Text = "J"
        Me.colTodoJul2.Width = 25
        '
        'colTodoAug1
        '
        Me.colTodoAug1.Text = "A"
        Me.colTodoAug1.Width = 25
        '
        'colTodoAug2
        '
        Me.colTodoAug2.Text = "A"
        Me.colTodoAug2.Width = 25
        '
        'colTodoSep1
        '
        Me.colTodoSep1.Text = "S"
        Me.colTodoSep1.Width = 25
        '
        'colTodoSep2
        '
        Me.colTodoSep2.Text = "S"
        Me.colTodoSep2.Width = 25
        '
        'colTodoOct1
        '
        Me.colTodoOct1.Text = "O"
        Me.colTodoOct1.Width = 25
        '
        'colTodoOct2
        '
        Me.colTodoOct2.Text = "O"
        Me.colTodoOct2.Width = 25
        '
        'colTodoNov1
        '
        Me.colTodoNov1.Text = "N"
        Me.colTodoNov1.Width = 25
        '
        'colTodoNov2
        '
        Me.colTodoNov2.Text = "N"
        Me.colTodoNov2.Width = 25
        '
        'colTodoDec1
        '
        Me.colTodoDec1.Text = "D"
        Me.colTodoDec1.Width = 25
        '
        'colTodoDec2
        '
        Me.colTodoDec2.Text = "D"
        Me.colTodoDec2.Width = 25
        '
        'colTodoFortnightNumber
        '
        Me.colTodoFortnightNumber.Width = 0
        '
        'colTodoID
        '
        Me.colTodoID.Width = 0
        '
        'colTodoType
        '
        Me.colTodoType.Width = 0
        '
        'colTodoStatus
        '
        Me.colTodoStatus.Width = 0
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butSchedule, Me.ToolStripSeparator4, Me.butTodoTaskAdd, Me.butToDoTaskDelete})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(681, 25)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'butSchedule
        '
        Me.butSchedule.Image = My.Resources.Resources.schedule
        Me.butSchedule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSchedule.Name = "butSchedule"
        Me.butSchedule.Size = New System.Drawing.Size(210, 22)
        Me.butSchedule.Text = "Programmer à la date sélectionnée"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'butTodoTaskAdd
        '
        Me.butTodoTaskAdd.Image = My.Resources.Resources.add
        Me.butTodoTaskAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butTodoTaskAdd.Name = "butTodoTaskAdd"
        Me.butTodoTaskAdd.Size = New System.Drawing.Size(121, 22)
        Me.butTodoTaskAdd.Text = "Ajouter une tâche"
        '
        'butToDoTaskDelete
        '
        Me.butToDoTaskDelete.Image = My.Resources.Resources.delete
        Me.butToDoTaskDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butToDoTaskDelete.Name = "butToDoTaskDelete"
        Me.butToDoTaskDelete.Size = New System.Drawing.Size(82, 22)
        Me.butToDoTaskDelete.Text = "Supprimer"
        '
        'colScheduledNote
        '
        Me.colScheduledNote.Text = "Note"
        Me.colScheduledNote.Width = 200
        '
        'colTodoNote
        '
        Me.colTodoNote.Text = "Note"
        Me.colTodoNote.Width = 200
        '
        'frmPlanning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 517)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlanning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ma journée au potager"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents calTasks As MonthCalendar
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents cbSeason As ToolStripComboBox
    Friend WithEvents colTodoActionType As ColumnHeader
    Friend WithEvents infoDragDrop As ToolStripStatusLabel
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents cbArea As ToolStripComboBox
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents cbBed As ToolStripComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents butReport As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents butScheduledTaskAdd As ToolStripButton
    Friend WithEvents mnuScheduledTaskActions As ToolStripDropDownButton
    Friend WithEvents mnuReschedule As ToolStripMenuItem
    Friend WithEvents mnuBackToToDo As ToolStripMenuItem
    Friend WithEvents mnuScheduledTaskDelete As ToolStripMenuItem
    Friend WithEvents lvScheduled As ListView
    Friend WithEvents colScheduleTaskType As ColumnHeader
    Friend WithEvents colScheduleBed As ColumnHeader
    Friend WithEvents colSchedulePlant As ColumnHeader
    Friend WithEvents colScheduleDate As ColumnHeader
    Friend WithEvents colScheduleID As ColumnHeader
    Friend WithEvents colScheduleTaskTypeCode As ColumnHeader
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents lvTodo As ListView
    Friend WithEvents colTodoTaskType As ColumnHeader
    Friend WithEvents colTodoBed As ColumnHeader
    Friend WithEvents colTodoPlant As ColumnHeader
    Friend WithEvents colTodoJan1 As ColumnHeader
    Friend WithEvents colTodoJan2 As ColumnHeader
    Friend WithEvents colTodoFeb1 As ColumnHeader
    Friend WithEvents colTodoFeb2 As ColumnHeader
    Friend WithEvents colTodoMar1 As ColumnHeader
    Friend WithEvents colTodoMar2 As ColumnHeader
    Friend WithEvents colTodoApr1 As ColumnHeader
    Friend WithEvents colTodoApr2 As ColumnHeader
    Friend WithEvents colTodoMay1 As ColumnHeader
    Friend WithEvents colTodoMay2 As ColumnHeader
    Friend WithEvents colTodoJun1 As ColumnHeader
    Friend WithEvents colTodoJun2 As ColumnHeader
    Friend WithEvents colTodoJul1 As ColumnHeader
    Friend WithEvents colTodoJul2 As ColumnHeader
    Friend WithEvents colTodoAug1 As ColumnHeader
    Friend WithEvents colTodoAug2 As ColumnHeader
    Friend WithEvents colTodoSep1 As ColumnHeader
    Friend WithEvents colTodoSep2 As ColumnHeader
    Friend WithEvents colTodoOct1 As ColumnHeader
    Friend WithEvents colTodoOct2 As ColumnHeader
    Friend WithEvents colTodoNov1 As ColumnHeader
    Friend WithEvents colTodoNov2 As ColumnHeader
    Friend WithEvents colTodoDec1 As ColumnHeader
    Friend WithEvents colTodoDec2 As ColumnHeader
    Friend WithEvents colTodoFortnightNumber As ColumnHeader
    Friend WithEvents colTodoID As ColumnHeader
    Friend WithEvents colTodoType As ColumnHeader
    Friend WithEvents colTodoStatus As ColumnHeader
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents butSchedule As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents butTodoTaskAdd As ToolStripButton
    Friend WithEvents butToDoTaskDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents butRefresh As ToolStripButton
    Friend WithEvents colScheduledNote As ColumnHeader
    Friend WithEvents colTodoNote As ColumnHeader
End Class
