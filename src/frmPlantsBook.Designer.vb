Partial Class frmPlantsBook
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantsBook))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuTreeViewSort = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTreeViewSortBySupplier = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTreeViewSortByPlantsClasses = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTreeViewSortByPlantsTypes = New System.Windows.Forms.ToolStripMenuItem()
        Me.AffichageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlantsUnselectedInGrey = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowNotArchivedOnly = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowInStockOnly = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.butSeeAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.butSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.butNewPlantType = New System.Windows.Forms.ToolStripButton()
        Me.butNewPlant = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.butDelete = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.tvPlants = New System.Windows.Forms.TreeView()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.butAddList = New System.Windows.Forms.ToolStripLabel()
        Me.butDeleteList = New System.Windows.Forms.ToolStripButton()
        Me.butRenameList = New System.Windows.Forms.ToolStripButton()
        Me.butRemoveItem = New System.Windows.Forms.ToolStripButton()
        Me.tvLists = New System.Windows.Forms.TreeView()
        Me.pbSowed = New System.Windows.Forms.PictureBox()
        Me.pbInstock = New System.Windows.Forms.PictureBox()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.txtRecordType = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.pbPlantType = New System.Windows.Forms.PictureBox()
        Me.tcDetails = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gbInsert = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cbAddToArea = New System.Windows.Forms.ComboBox()
        Me.lblAddToLocation = New System.Windows.Forms.Label()
        Me.cbAddToBed = New System.Windows.Forms.ComboBox()
        Me.cbAddToList = New System.Windows.Forms.ComboBox()
        Me.rbAddToBed = New System.Windows.Forms.RadioButton()
        Me.rbAddToList = New System.Windows.Forms.RadioButton()
        Me.butInsert = New System.Windows.Forms.Button()
        Me.txtAddToQuantities = New System.Windows.Forms.TextBox()
        Me.cbAddToBedCell = New System.Windows.Forms.ComboBox()
        Me.butImportTimelineFromPlantType = New System.Windows.Forms.Button()
        Me.butTimelineDelete = New System.Windows.Forms.Button()
        Me.butTimelineNew = New System.Windows.Forms.Button()
        Me.butTimelineEdit = New System.Windows.Forms.Button()
        Me.rbAllClimate = New System.Windows.Forms.RadioButton()
        Me.rbOnlyCurrentClimate = New System.Windows.Forms.RadioButton()
        Me.lvTimeline = New System.Windows.Forms.ListView()
        Me.colSeedingProcess = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAreaType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colClimate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colJan1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colJan2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFeb1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFeb2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMar1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMar2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colApr1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colApr2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMay1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMay2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colJun1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colJun2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colJul1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colJul2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAug1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAug2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSep1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSep2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colOct1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colOct2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNov1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNov2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDec1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDec2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTimelineID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.butSave = New System.Windows.Forms.ToolStripButton()
        Me.tslWarningSave_info = New System.Windows.Forms.ToolStripLabel()
        Me.sepArchived = New System.Windows.Forms.ToolStripSeparator()
        Me.butArchived = New System.Windows.Forms.ToolStripButton()
        Me.lblConversionToWeight_2 = New System.Windows.Forms.Label()
        Me.txtConversionToWeight = New System.Windows.Forms.TextBox()
        Me.lblConversionToWeight_1 = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.cbUnit = New System.Windows.Forms.ComboBox()
        Me.chkInStock = New System.Windows.Forms.CheckBox()
        Me.lblLabelCaption = New System.Windows.Forms.Label()
        Me.cbRecurrence = New System.Windows.Forms.ComboBox()
        Me.lblRecurrence = New System.Windows.Forms.Label()
        Me.cbPlantClass = New System.Windows.Forms.ComboBox()
        Me.lblPlantClass = New System.Windows.Forms.Label()
        Me.txtLabel = New System.Windows.Forms.TextBox()
        Me.cbSuppliers = New System.Windows.Forms.ComboBox()
        Me.lblSupplier = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSpaceBetweenPlants = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSpaceBetweenRows = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbPlantType = New System.Windows.Forms.ComboBox()
        Me.lblPlantType = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cbNegativeAssociationAdd = New System.Windows.Forms.ToolStripComboBox()
        Me.butNegativeAssociationAdd = New System.Windows.Forms.ToolStripButton()
        Me.butNegativeAssociationDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cbPositiveAssociationAdd = New System.Windows.Forms.ToolStripComboBox()
        Me.butPositiveAssociationAdd = New System.Windows.Forms.ToolStripButton()
        Me.butPositiveAssociationDelete = New System.Windows.Forms.ToolStripButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lvNegativeAssociation = New System.Windows.Forms.ListView()
        Me.colNegativeLabel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNegativeAssociationID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvPositiveAssociation = New System.Windows.Forms.ListView()
        Me.colPositiveLabel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPositiveAssociationID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lvHistory = New System.Windows.Forms.ListView()
        Me.colHistSeason = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colHistPlant = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colHistLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colHistHarvest = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pbSoldOut = New System.Windows.Forms.PictureBox()
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ofdImportPicture = New System.Windows.Forms.OpenFileDialog()
        Me.ttHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        CType(Me.pbSowed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbInstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPlantType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcDetails.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gbInsert.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.pbSoldOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTreeViewSort, Me.AffichageToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(933, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuTreeViewSort
        '
        Me.mnuTreeViewSort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTreeViewSortBySupplier, Me.mnuTreeViewSortByPlantsClasses, Me.mnuTreeViewSortByPlantsTypes})
        Me.mnuTreeViewSort.Name = "mnuTreeViewSort"
        Me.mnuTreeViewSort.Size = New System.Drawing.Size(61, 20)
        Me.mnuTreeViewSort.Text = "Trier par"
        '
        'mnuTreeViewSortBySupplier
        '
        Me.mnuTreeViewSortBySupplier.CheckOnClick = True
        Me.mnuTreeViewSortBySupplier.Name = "mnuTreeViewSortBySupplier"
        Me.mnuTreeViewSortBySupplier.Size = New System.Drawing.Size(180, 22)
        Me.mnuTreeViewSortBySupplier.Text = "Fournisseur"
        '
        'mnuTreeViewSortByPlantsClasses
        '
        Me.mnuTreeViewSortByPlantsClasses.Checked = True
        Me.mnuTreeViewSortByPlantsClasses.CheckOnClick = True
        Me.mnuTreeViewSortByPlantsClasses.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuTreeViewSortByPlantsClasses.Name = "mnuTreeViewSortByPlantsClasses"
        Me.mnuTreeViewSortByPlantsClasses.Size = New System.Drawing.Size(180, 22)
        Me.mnuTreeViewSortByPlantsClasses.Text = "Catégorie"
        '
        'mnuTreeViewSortByPlantsTypes
        '
        Me.mnuTreeViewSortByPlantsTypes.Checked = True
        Me.mnuTreeViewSortByPlantsTypes.CheckOnClick = True
        Me.mnuTreeViewSortByPlantsTypes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuTreeViewSortByPlantsTypes.Name = "mnuTreeViewSortByPlantsTypes"
        Me.mnuTreeViewSortByPlantsTypes.Size = New System.Drawing.Size(180, 22)
        Me.mnuTreeViewSortByPlantsTypes.Text = "Espèce"
        '
        'AffichageToolStripMenuItem
        '
        Me.AffichageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPlantsUnselectedInGrey, Me.mnuShowNotArchivedOnly, Me.mnuShowInStockOnly})
        Me.AffichageToolStripMenuItem.Name = "AffichageToolStripMenuItem"
        Me.AffichageToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.AffichageToolStripMenuItem.Text = "Affichage"
        '
        'mnuPlantsUnselectedInGrey
        '
        Me.mnuPlantsUnselectedInGrey.CheckOnClick = True
        Me.mnuPlantsUnselectedInGrey.Name = "mnuPlantsUnselectedInGrey"
        Me.mnuPlantsUnselectedInGrey.Size = New System.Drawing.Size(442, 22)
        Me.mnuPlantsUnselectedInGrey.Text = "Mettre en évidence les espèces et variétés sélectionnées pour la saison"
        '
        'mnuShowNotArchivedOnly
        '
        Me.mnuShowNotArchivedOnly.CheckOnClick = True
        Me.mnuShowNotArchivedOnly.Name = "mnuShowNotArchivedOnly"
        Me.mnuShowNotArchivedOnly.Size = New System.Drawing.Size(442, 22)
        Me.mnuShowNotArchivedOnly.Text = "N'afficher que les variétés courantes (qui n'ont pas été archivées)"
        '
        'mnuShowInStockOnly
        '
        Me.mnuShowInStockOnly.CheckOnClick = True
        Me.mnuShowInStockOnly.Name = "mnuShowInStockOnly"
        Me.mnuShowInStockOnly.Size = New System.Drawing.Size(442, 22)
        Me.mnuShowInStockOnly.Text = "N'afficher que les variétés en stock"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butSeeAll, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.butSearch, Me.ToolStripSeparator1, Me.butNewPlantType, Me.butNewPlant, Me.ToolStripSeparator4, Me.butDelete})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(933, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'butSeeAll
        '
        Me.butSeeAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.butSeeAll.Image = CType(resources.GetObject("butSeeAll.Image"), System.Drawing.Image)
        Me.butSeeAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSeeAll.Name = "butSeeAll"
        Me.butSeeAll.Size = New System.Drawing.Size(77, 22)
        Me.butSeeAll.Text = "Tout afficher"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(72, 22)
        Me.ToolStripLabel1.Text = "Rechercher :"
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 25)
        '
        'butSearch
        '
        Me.butSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSearch.Image = My.Resources.Resources.search
        Me.butSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(23, 22)
        Me.butSearch.Text = "R"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'butNewPlantType
        '
        Me.butNewPlantType.Image = My.Resources.Resources.add
        Me.butNewPlantType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNewPlantType.Name = "butNewPlantType"
        Me.butNewPlantType.Size = New System.Drawing.Size(113, 22)
        Me.butNewPlantType.Text = "Nouvelle espèce"
        '
        'butNewPlant
        '
        Me.butNewPlant.Image = My.Resources.Resources.add
        Me.butNewPlant.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNewPlant.Name = "butNewPlant"
        Me.butNewPlant.Size = New System.Drawing.Size(112, 22)
        Me.butNewPlant.Text = "Nouvelle variété"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'butDelete
        '
        Me.butDelete.Image = My.Resources.Resources.delete
        Me.butDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(82, 22)
        Me.butDelete.Text = "Supprimer"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 573)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(933, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 52)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pbSowed)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pbInstock)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblLabel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRecordType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtID)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblNote)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pbPlantType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tcDetails)
        Me.SplitContainer1.Panel2.Controls.Add(Me.pbSoldOut)
        Me.SplitContainer1.Size = New System.Drawing.Size(930, 519)
        Me.SplitContainer1.SplitterDistance = 307
        Me.SplitContainer1.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(307, 519)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.tvPlants)
        Me.TabPage8.Location = New System.Drawing.Point(4, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(299, 491)
        Me.TabPage8.TabIndex = 0
        Me.TabPage8.Text = "Catalogue"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'tvPlants
        '
        Me.tvPlants.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPlants.Location = New System.Drawing.Point(3, 3)
        Me.tvPlants.Name = "tvPlants"
        Me.tvPlants.Size = New System.Drawing.Size(293, 485)
        Me.tvPlants.TabIndex = 0
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.ToolStrip4)
        Me.TabPage9.Controls.Add(Me.tvLists)
        Me.TabPage9.Location = New System.Drawing.Point(4, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(299, 491)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "Mes listes"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butAddList, Me.butDeleteList, Me.butRenameList, Me.butRemoveItem})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(293, 25)
        Me.ToolStrip4.TabIndex = 2
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'butAddList
        '
        Me.butAddList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butAddList.Image = My.Resources.Resources.add
        Me.butAddList.Name = "butAddList"
        Me.butAddList.Size = New System.Drawing.Size(16, 22)
        Me.butAddList.Text = "Ajouter une liste"
        '
        'butDeleteList
        '
        Me.butDeleteList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butDeleteList.Image = My.Resources.Resources.delete
        Me.butDeleteList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDeleteList.Name = "butDeleteList"
        Me.butDeleteList.Size = New System.Drawing.Size(23, 22)
        Me.butDeleteList.Text = "Supprimer la liste"
        '
        'butRenameList
        '
        Me.butRenameList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butRenameList.Image = My.Resources.Resources.rename
        Me.butRenameList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRenameList.Name = "butRenameList"
        Me.butRenameList.Size = New System.Drawing.Size(23, 22)
        Me.butRenameList.Text = "ToolStripButton1"
        '
        'butRemoveItem
        '
        Me.butRemoveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butRemoveItem.Image = My.Resources.Resources.removefromlist
        Me.butRemoveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRemoveItem.Name = "butRemoveItem"
        Me.butRemoveItem.Size = New System.Drawing.Size(23, 22)
        Me.butRemoveItem.Text = "Retirer la variété de la liste"
        '
        'tvLists
        '
        Me.tvLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvLists.Location = New System.Drawing.Point(3, 34)
        Me.tvLists.Name = "tvLists"
        Me.tvLists.Size = New System.Drawing.Size(293, 454)
        Me.tvLists.TabIndex = 1
        '
        'pbSowed
        '
        Me.pbSowed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSowed.Image = My.Resources.Resources.sowed
        Me.pbSowed.Location = New System.Drawing.Point(583, 35)
        Me.pbSowed.Name = "pbSowed"
        Me.pbSowed.Size = New System.Drawing.Size(28, 28)
        Me.pbSowed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbSowed.TabIndex = 62
        Me.pbSowed.TabStop = False
        Me.ttHelper.SetToolTip(Me.pbSowed, "Cultivé cette saison")
        Me.pbSowed.Visible = False
        '
        'pbInstock
        '
        Me.pbInstock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbInstock.Image = My.Resources.Resources.instock
        Me.pbInstock.Location = New System.Drawing.Point(583, 7)
        Me.pbInstock.Name = "pbInstock"
        Me.pbInstock.Size = New System.Drawing.Size(28, 28)
        Me.pbInstock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbInstock.TabIndex = 61
        Me.pbInstock.TabStop = False
        Me.ttHelper.SetToolTip(Me.pbInstock, "En stock en suffisance")
        Me.pbInstock.Visible = False
        '
        'lblLabel
        '
        Me.lblLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lblLabel.Location = New System.Drawing.Point(60, 9)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(517, 23)
        Me.lblLabel.TabIndex = 10
        Me.lblLabel.Text = "Nom de la variété"
        '
        'txtRecordType
        '
        Me.txtRecordType.Location = New System.Drawing.Point(492, 38)
        Me.txtRecordType.Name = "txtRecordType"
        Me.txtRecordType.Size = New System.Drawing.Size(36, 23)
        Me.txtRecordType.TabIndex = 9
        Me.txtRecordType.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(531, 38)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(36, 23)
        Me.txtID.TabIndex = 8
        Me.txtID.Visible = False
        '
        'lblNote
        '
        Me.lblNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNote.Location = New System.Drawing.Point(60, 35)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(517, 22)
        Me.lblNote.TabIndex = 6
        Me.lblNote.Text = "De Semailles - Déjà planté en 2023."
        '
        'pbPlantType
        '
        Me.pbPlantType.BackColor = System.Drawing.Color.Transparent
        Me.pbPlantType.Image = My.Resources.Resources.vegetables
        Me.pbPlantType.Location = New System.Drawing.Point(4, 3)
        Me.pbPlantType.Name = "pbPlantType"
        Me.pbPlantType.Size = New System.Drawing.Size(50, 50)
        Me.pbPlantType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPlantType.TabIndex = 5
        Me.pbPlantType.TabStop = False
        '
        'tcDetails
        '
        Me.tcDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcDetails.Controls.Add(Me.TabPage1)
        Me.tcDetails.Controls.Add(Me.TabPage2)
        Me.tcDetails.Controls.Add(Me.TabPage3)
        Me.tcDetails.Controls.Add(Me.TabPage4)
        Me.tcDetails.Location = New System.Drawing.Point(0, 63)
        Me.tcDetails.Name = "tcDetails"
        Me.tcDetails.SelectedIndex = 0
        Me.tcDetails.Size = New System.Drawing.Size(619, 453)
        Me.tcDetails.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gbInsert)
        Me.TabPage1.Controls.Add(Me.butImportTimelineFromPlantType)
        Me.TabPage1.Controls.Add(Me.butTimelineDelete)
        Me.TabPage1.Controls.Add(Me.butTimelineNew)
        Me.TabPage1.Controls.Add(Me.butTimelineEdit)
        Me.TabPage1.Controls.Add(Me.rbAllClimate)
        Me.TabPage1.Controls.Add(Me.rbOnlyCurrentClimate)
        Me.TabPage1.Controls.Add(Me.lvTimeline)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(611, 425)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Calendrier"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gbInsert
        '
        Me.gbInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbInsert.Controls.Add(Me.PictureBox2)
        Me.gbInsert.Controls.Add(Me.cbAddToArea)
        Me.gbInsert.Controls.Add(Me.lblAddToLocation)
        Me.gbInsert.Controls.Add(Me.cbAddToBed)
        Me.gbInsert.Controls.Add(Me.cbAddToList)
        Me.gbInsert.Controls.Add(Me.rbAddToBed)
        Me.gbInsert.Controls.Add(Me.rbAddToList)
        Me.gbInsert.Controls.Add(Me.butInsert)
        Me.gbInsert.Controls.Add(Me.txtAddToQuantities)
        Me.gbInsert.Controls.Add(Me.cbAddToBedCell)
        Me.gbInsert.Location = New System.Drawing.Point(18, 282)
        Me.gbInsert.Name = "gbInsert"
        Me.gbInsert.Size = New System.Drawing.Size(577, 126)
        Me.gbInsert.TabIndex = 10
        Me.gbInsert.TabStop = False
        Me.gbInsert.Text = "Ajouter cette espèce"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.plantation
        Me.PictureBox2.Location = New System.Drawing.Point(17, 27)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'cbAddToArea
        '
        Me.cbAddToArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAddToArea.FormattingEnabled = True
        Me.cbAddToArea.Location = New System.Drawing.Point(180, 61)
        Me.cbAddToArea.Name = "cbAddToArea"
        Me.cbAddToArea.Size = New System.Drawing.Size(188, 23)
        Me.cbAddToArea.TabIndex = 11
        '
        'lblAddToLocation
        '
        Me.lblAddToLocation.AutoSize = True
        Me.lblAddToLocation.Location = New System.Drawing.Point(68, 93)
        Me.lblAddToLocation.Name = "lblAddToLocation"
        Me.lblAddToLocation.Size = New System.Drawing.Size(86, 15)
        Me.lblAddToLocation.TabIndex = 9
        Me.lblAddToLocation.Text = "Emplacement :"
        Me.lblAddToLocation.Visible = False
        '
        'cbAddToBed
        '
        Me.cbAddToBed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAddToBed.FormattingEnabled = True
        Me.cbAddToBed.Location = New System.Drawing.Point(377, 61)
        Me.cbAddToBed.Name = "cbAddToBed"
        Me.cbAddToBed.Size = New System.Drawing.Size(188, 23)
        Me.cbAddToBed.TabIndex = 8
        '
        'cbAddToList
        '
        Me.cbAddToList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAddToList.FormattingEnabled = True
        Me.cbAddToList.Location = New System.Drawing.Point(180, 26)
        Me.cbAddToList.Name = "cbAddToList"
        Me.cbAddToList.Size = New System.Drawing.Size(188, 23)
        Me.cbAddToList.TabIndex = 7
        '
        'rbAddToBed
        '
        Me.rbAddToBed.AutoSize = True
        Me.rbAddToBed.Location = New System.Drawing.Point(53, 62)
        Me.rbAddToBed.Name = "rbAddToBed"
        Me.rbAddToBed.Size = New System.Drawing.Size(107, 19)
        Me.rbAddToBed.TabIndex = 6
        Me.rbAddToBed.Text = "A une planche :"
        Me.rbAddToBed.UseVisualStyleBackColor = True
        '
        'rbAddToList
        '
        Me.rbAddToList.AutoSize = True
        Me.rbAddToList.Checked = True
        Me.rbAddToList.Location = New System.Drawing.Point(53, 27)
        Me.rbAddToList.Name = "rbAddToList"
        Me.rbAddToList.Size = New System.Drawing.Size(86, 19)
        Me.rbAddToList.TabIndex = 5
        Me.rbAddToList.TabStop = True
        Me.rbAddToList.Text = "A une liste :"
        Me.rbAddToList.UseVisualStyleBackColor = True
        '
        'butInsert
        '
        Me.butInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butInsert.Location = New System.Drawing.Point(444, 90)
        Me.butInsert.Name = "butInsert"
        Me.butInsert.Size = New System.Drawing.Size(121, 23)
        Me.butInsert.TabIndex = 2
        Me.butInsert.Text = "Insérer"
        Me.butInsert.UseVisualStyleBackColor = True
        '
        'txtAddToQuantities
        '
        Me.txtAddToQuantities.Location = New System.Drawing.Point(180, 90)
        Me.txtAddToQuantities.Name = "txtAddToQuantities"
        Me.txtAddToQuantities.Size = New System.Drawing.Size(46, 23)
        Me.txtAddToQuantities.TabIndex = 12
        Me.txtAddToQuantities.Text = "1"
        Me.txtAddToQuantities.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAddToQuantities.Visible = False
        '
        'cbAddToBedCell
        '
        Me.cbAddToBedCell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAddToBedCell.FormattingEnabled = True
        Me.cbAddToBedCell.Location = New System.Drawing.Point(180, 90)
        Me.cbAddToBedCell.Name = "cbAddToBedCell"
        Me.cbAddToBedCell.Size = New System.Drawing.Size(188, 23)
        Me.cbAddToBedCell.TabIndex = 10
        Me.cbAddToBedCell.Visible = False
        '
        'butImportTimelineFromPlantType
        '
        Me.butImportTimelineFromPlantType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butImportTimelineFromPlantType.Location = New System.Drawing.Point(18, 248)
        Me.butImportTimelineFromPlantType.Name = "butImportTimelineFromPlantType"
        Me.butImportTimelineFromPlantType.Size = New System.Drawing.Size(196, 23)
        Me.butImportTimelineFromPlantType.TabIndex = 60
        Me.butImportTimelineFromPlantType.Text = "Importer de l'espèce"
        Me.butImportTimelineFromPlantType.UseVisualStyleBackColor = True
        '
        'butTimelineDelete
        '
        Me.butTimelineDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTimelineDelete.Location = New System.Drawing.Point(217, 248)
        Me.butTimelineDelete.Name = "butTimelineDelete"
        Me.butTimelineDelete.Size = New System.Drawing.Size(121, 23)
        Me.butTimelineDelete.TabIndex = 59
        Me.butTimelineDelete.Text = "Supprimer"
        Me.butTimelineDelete.UseVisualStyleBackColor = True
        '
        'butTimelineNew
        '
        Me.butTimelineNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTimelineNew.Location = New System.Drawing.Point(344, 248)
        Me.butTimelineNew.Name = "butTimelineNew"
        Me.butTimelineNew.Size = New System.Drawing.Size(121, 23)
        Me.butTimelineNew.TabIndex = 58
        Me.butTimelineNew.Text = "Nouveau"
        Me.butTimelineNew.UseVisualStyleBackColor = True
        '
        'butTimelineEdit
        '
        Me.butTimelineEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTimelineEdit.Location = New System.Drawing.Point(471, 248)
        Me.butTimelineEdit.Name = "butTimelineEdit"
        Me.butTimelineEdit.Size = New System.Drawing.Size(121, 23)
        Me.butTimelineEdit.TabIndex = 57
        Me.butTimelineEdit.Text = "Modifier"
        Me.butTimelineEdit.UseVisualStyleBackColor = True
        '
        'rbAllClimate
        '
        Me.rbAllClimate.AutoSize = True
        Me.rbAllClimate.Location = New System.Drawing.Point(317, 19)
        Me.rbAllClimate.Name = "rbAllClimate"
        Me.rbAllClimate.Size = New System.Drawing.Size(170, 19)
        Me.rbAllClimate.TabIndex = 56
        Me.rbAllClimate.Text = "Afficher tous les calendriers"
        Me.rbAllClimate.UseVisualStyleBackColor = True
        '
        'rbOnlyCurrentClimate
        '
        Me.rbOnlyCurrentClimate.AutoSize = True
        Me.rbOnlyCurrentClimate.Checked = True
        Me.rbOnlyCurrentClimate.Location = New System.Drawing.Point(17, 19)
        Me.rbOnlyCurrentClimate.Name = "rbOnlyCurrentClimate"
        Me.rbOnlyCurrentClimate.Size = New System.Drawing.Size(289, 19)
        Me.rbOnlyCurrentClimate.TabIndex = 55
        Me.rbOnlyCurrentClimate.TabStop = True
        Me.rbOnlyCurrentClimate.Text = "Afficher seulements les calendriers de votre climat"
        Me.rbOnlyCurrentClimate.UseVisualStyleBackColor = True
        '
        'lvTimeline
        '
        Me.lvTimeline.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvTimeline.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSeedingProcess, Me.colAreaType, Me.colClimate, Me.colJan1, Me.colJan2, Me.colFeb1, Me.colFeb2, Me.colMar1, Me.colMar2, Me.colApr1, Me.colApr2, Me.colMay1, Me.colMay2, Me.colJun1, Me.colJun2, Me.colJul1, Me.colJul2, Me.colAug1, Me.colAug2, Me.colSep1, Me.colSep2, Me.colOct1, Me.colOct2, Me.colNov1, Me.colNov2, Me.colDec1, Me.colDec2, Me.colTimelineID})
        Me.lvTimeline.FullRowSelect = True
        Me.lvTimeline.GridLines = True
        Me.lvTimeline.Location = New System.Drawing.Point(17, 44)
        Me.lvTimeline.Name = "lvTimeline"
        Me.lvTimeline.Size = New System.Drawing.Size(577, 198)
        Me.lvTimeline.TabIndex = 54
        Me.lvTimeline.UseCompatibleStateImageBehavior = False
        Me.lvTimeline.View = System.Windows.Forms.View.Details
        '
        'colSeedingProcess
        '
        Me.colSeedingProcess.Text = "Semis"
        Me.colSeedingProcess.Width = 100
        '
        'colAreaType
        '
        Me.colAreaType.Text = "Emplacement"
        Me.colAreaType.Width = 100
        '
        'colClimate
        '
        Me.colClimate.Text = "Climat"
        Me.colClimate.Width = 100
        '
        'colJan1
        '
        Me.colJan1.Text = "J"
        Me.colJan1.Width = 25
        '
        'colJan2
        '
        Me.colJan2.Text = "J"
        Me.colJan2.Width = 25
        '
        'colFeb1
        '
        Me.colFeb1.Text = "F"
        Me.colFeb1.Width = 25
        '
        'colFeb2
        '
        Me.colFeb2.Text = "F"
        Me.colFeb2.Width = 25
        '
        'colMar1
        '
        Me.colMar1.Text = "M"
        Me.colMar1.Width = 25
        '
        'colMar2
        '
        Me.colMar2.Text = "M"
        Me.colMar2.Width = 25
        '
        'colApr1
        '
        Me.colApr1.Text = "A"
        Me.colApr1.Width = 25
        '
        'colApr2
        '
        Me.colApr2.Text = "A"
        Me.colApr2.Width = 25
        '
        'colMay1
        '
        Me.colMay1.Text = "M"
        Me.colMay1.Width = 25
        '
        'colMay2
        '
        Me.colMay2.Text = "M"
        Me.colMay2.Width = 25
        '
        'colJun1
        '
        Me.colJun1.Text = "J"
        Me.colJun1.Width = 25
        '
        'colJun2
        '
        Me.colJun2.Text = "J"
        Me.colJun2.Width = 25
        '
        'colJul1
        '
        Me.colJul1.Text = "J"
        Me.colJul1.Width = 25
        '
        'colJul2
        '
        Me.colJul2.Text = "J"
        Me.colJul2.Width = 25
        '
        'colAug1
        '
        Me.colAug1.Text = "A"
        Me.colAug1.Width = 25
        '
        'colAug2
        '
        Me.colAug2.Text = "A"
        Me.colAug2.Width = 25
        '
        'colSep1
        '
        Me.colSep1.Text = "S"
        Me.colSep1.Width = 25
        '
        'colSep2
        '
        Me.colSep2.Text = "S"
        Me.colSep2.Width = 25
        '
        'colOct1
        '
        Me.colOct1.Text = "O"
        Me.colOct1.Width = 25
        '
        'colOct2
        '
        Me.colOct2.Text = "O"
        Me.colOct2.Width = 25
        '
        'colNov1
        '
        Me.colNov1.Text = "N"
        Me.colNov1.Width = 25
        '
        'colNov2
        '
        Me.colNov2.Text = "N"
        Me.colNov2.Width = 25
        '
        'colDec1
        '
        Me.colDec1.Text = "D"
        Me.colDec1.Width = 25
        '
        'colDec2
        '
        Me.colDec2.Text = "D"
        Me.colDec2.Width = 25
        '
        'colTimelineID
        '
        Me.colTimelineID.Text = "ID"
        Me.colTimelineID.Width = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ToolStrip5)
        Me.TabPage2.Controls.Add(Me.lblConversionToWeight_2)
        Me.TabPage2.Controls.Add(Me.txtConversionToWeight)
        Me.TabPage2.Controls.Add(Me.lblConversionToWeight_1)
        Me.TabPage2.Controls.Add(Me.lblUnit)
        Me.TabPage2.Controls.Add(Me.cbUnit)
        Me.TabPage2.Controls.Add(Me.chkInStock)
        Me.TabPage2.Controls.Add(Me.lblLabelCaption)
        Me.TabPage2.Controls.Add(Me.cbRecurrence)
        Me.TabPage2.Controls.Add(Me.lblRecurrence)
        Me.TabPage2.Controls.Add(Me.cbPlantClass)
        Me.TabPage2.Controls.Add(Me.lblPlantClass)
        Me.TabPage2.Controls.Add(Me.txtLabel)
        Me.TabPage2.Controls.Add(Me.cbSuppliers)
        Me.TabPage2.Controls.Add(Me.lblSupplier)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtSpaceBetweenPlants)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtSpaceBetweenRows)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.cbPlantType)
        Me.TabPage2.Controls.Add(Me.lblPlantType)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(611, 425)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Signalétique"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butSave, Me.tslWarningSave_info, Me.sepArchived, Me.butArchived})
        Me.ToolStrip5.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(605, 25)
        Me.ToolStrip5.TabIndex = 21
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'butSave
        '
        Me.butSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.butSave.Image = My.Resources.Resources.save
        Me.butSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(66, 22)
        Me.butSave.Text = "Sauver"
        '
        'tslWarningSave_info
        '
        Me.tslWarningSave_info.Image = CType(resources.GetObject("tslWarningSave_info.Image"), System.Drawing.Image)
        Me.tslWarningSave_info.Name = "tslWarningSave_info"
        Me.tslWarningSave_info.Size = New System.Drawing.Size(147, 22)
        Me.tslWarningSave_info.Text = "N'oubliez pas de sauver"
        Me.tslWarningSave_info.Visible = False
        '
        'sepArchived
        '
        Me.sepArchived.Name = "sepArchived"
        Me.sepArchived.Size = New System.Drawing.Size(6, 25)
        Me.sepArchived.Visible = False
        '
        'butArchived
        '
        Me.butArchived.CheckOnClick = True
        Me.butArchived.Image = My.Resources.Resources.archive
        Me.butArchived.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butArchived.Name = "butArchived"
        Me.butArchived.Size = New System.Drawing.Size(67, 22)
        Me.butArchived.Text = "Archivé"
        Me.butArchived.Visible = False
        '
        'lblConversionToWeight_2
        '
        Me.lblConversionToWeight_2.AutoSize = True
        Me.lblConversionToWeight_2.Location = New System.Drawing.Point(423, 212)
        Me.lblConversionToWeight_2.Name = "lblConversionToWeight_2"
        Me.lblConversionToWeight_2.Size = New System.Drawing.Size(139, 15)
        Me.lblConversionToWeight_2.TabIndex = 20
        Me.lblConversionToWeight_2.Text = "kg en moyenne par unité"
        '
        'txtConversionToWeight
        '
        Me.txtConversionToWeight.Location = New System.Drawing.Point(356, 209)
        Me.txtConversionToWeight.Name = "txtConversionToWeight"
        Me.txtConversionToWeight.Size = New System.Drawing.Size(61, 23)
        Me.txtConversionToWeight.TabIndex = 7
        '
        'lblConversionToWeight_1
        '
        Me.lblConversionToWeight_1.AutoSize = True
        Me.lblConversionToWeight_1.Location = New System.Drawing.Point(271, 212)
        Me.lblConversionToWeight_1.Name = "lblConversionToWeight_1"
        Me.lblConversionToWeight_1.Size = New System.Drawing.Size(79, 15)
        Me.lblConversionToWeight_1.TabIndex = 18
        Me.lblConversionToWeight_1.Text = "correspond à "
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(6, 212)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(130, 15)
        Me.lblUnit.TabIndex = 17
        Me.lblUnit.Text = "Unité pour les récoltes :"
        '
        'cbUnit
        '
        Me.cbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnit.FormattingEnabled = True
        Me.cbUnit.Location = New System.Drawing.Point(181, 209)
        Me.cbUnit.Name = "cbUnit"
        Me.cbUnit.Size = New System.Drawing.Size(81, 23)
        Me.cbUnit.TabIndex = 6
        '
        'chkInStock
        '
        Me.chkInStock.AutoSize = True
        Me.chkInStock.Location = New System.Drawing.Point(181, 184)
        Me.chkInStock.Name = "chkInStock"
        Me.chkInStock.Size = New System.Drawing.Size(142, 19)
        Me.chkInStock.TabIndex = 5
        Me.chkInStock.Text = "En stock en suffisance"
        Me.chkInStock.UseVisualStyleBackColor = True
        '
        'lblLabelCaption
        '
        Me.lblLabelCaption.AutoSize = True
        Me.lblLabelCaption.Location = New System.Drawing.Point(6, 42)
        Me.lblLabelCaption.Name = "lblLabelCaption"
        Me.lblLabelCaption.Size = New System.Drawing.Size(106, 15)
        Me.lblLabelCaption.TabIndex = 14
        Me.lblLabelCaption.Text = "Nom de la variété :"
        '
        'cbRecurrence
        '
        Me.cbRecurrence.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRecurrence.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRecurrence.FormattingEnabled = True
        Me.cbRecurrence.Location = New System.Drawing.Point(181, 267)
        Me.cbRecurrence.Name = "cbRecurrence"
        Me.cbRecurrence.Size = New System.Drawing.Size(424, 23)
        Me.cbRecurrence.TabIndex = 9
        '
        'lblRecurrence
        '
        Me.lblRecurrence.AutoSize = True
        Me.lblRecurrence.Location = New System.Drawing.Point(6, 271)
        Me.lblRecurrence.Name = "lblRecurrence"
        Me.lblRecurrence.Size = New System.Drawing.Size(78, 15)
        Me.lblRecurrence.TabIndex = 12
        Me.lblRecurrence.Text = "Durée de vie :"
        '
        'cbPlantClass
        '
        Me.cbPlantClass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPlantClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPlantClass.FormattingEnabled = True
        Me.cbPlantClass.Location = New System.Drawing.Point(181, 238)
        Me.cbPlantClass.Name = "cbPlantClass"
        Me.cbPlantClass.Size = New System.Drawing.Size(424, 23)
        Me.cbPlantClass.TabIndex = 8
        '
        'lblPlantClass
        '
        Me.lblPlantClass.AutoSize = True
        Me.lblPlantClass.Location = New System.Drawing.Point(6, 242)
        Me.lblPlantClass.Name = "lblPlantClass"
        Me.lblPlantClass.Size = New System.Drawing.Size(64, 15)
        Me.lblPlantClass.TabIndex = 10
        Me.lblPlantClass.Text = "Catégorie :"
        '
        'txtLabel
        '
        Me.txtLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.txtLabel.Location = New System.Drawing.Point(181, 39)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(424, 23)
        Me.txtLabel.TabIndex = 0
        Me.txtLabel.Text = "Tomate Noire de Crimée"
        '
        'cbSuppliers
        '
        Me.cbSuppliers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSuppliers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSuppliers.FormattingEnabled = True
        Me.cbSuppliers.Location = New System.Drawing.Point(181, 155)
        Me.cbSuppliers.Name = "cbSuppliers"
        Me.cbSuppliers.Size = New System.Drawing.Size(424, 23)
        Me.cbSuppliers.TabIndex = 4
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.Location = New System.Drawing.Point(6, 159)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(74, 15)
        Me.lblSupplier.TabIndex = 8
        Me.lblSupplier.Text = "Fournisseur :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(271, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "cm"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(271, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "cm"
        '
        'txtSpaceBetweenPlants
        '
        Me.txtSpaceBetweenPlants.Location = New System.Drawing.Point(181, 126)
        Me.txtSpaceBetweenPlants.Name = "txtSpaceBetweenPlants"
        Me.txtSpaceBetweenPlants.Size = New System.Drawing.Size(81, 23)
        Me.txtSpaceBetweenPlants.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Espace entre les plantes :"
        '
        'txtSpaceBetweenRows
        '
        Me.txtSpaceBetweenRows.Location = New System.Drawing.Point(181, 97)
        Me.txtSpaceBetweenRows.Name = "txtSpaceBetweenRows"
        Me.txtSpaceBetweenRows.Size = New System.Drawing.Size(81, 23)
        Me.txtSpaceBetweenRows.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Espace entre les lignes :"
        '
        'cbPlantType
        '
        Me.cbPlantType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPlantType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPlantType.FormattingEnabled = True
        Me.cbPlantType.Location = New System.Drawing.Point(181, 68)
        Me.cbPlantType.Name = "cbPlantType"
        Me.cbPlantType.Size = New System.Drawing.Size(424, 23)
        Me.cbPlantType.TabIndex = 1
        '
        'lblPlantType
        '
        Me.lblPlantType.AutoSize = True
        Me.lblPlantType.Location = New System.Drawing.Point(6, 72)
        Me.lblPlantType.Name = "lblPlantType"
        Me.lblPlantType.Size = New System.Drawing.Size(101, 15)
        Me.lblPlantType.TabIndex = 0
        Me.lblPlantType.Text = "Espèce de plante :"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ToolStrip3)
        Me.TabPage3.Controls.Add(Me.ToolStrip2)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.lvNegativeAssociation)
        Me.TabPage3.Controls.Add(Me.lvPositiveAssociation)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(611, 425)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Associations"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ToolStrip3
        '
        Me.ToolStrip3.AutoSize = False
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.cbNegativeAssociationAdd, Me.butNegativeAssociationAdd, Me.butNegativeAssociationDelete})
        Me.ToolStrip3.Location = New System.Drawing.Point(313, 9)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(285, 25)
        Me.ToolStrip3.TabIndex = 14
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Image = My.Resources.Resources.bad
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel3.Text = "Mauvaise"
        '
        'cbNegativeAssociationAdd
        '
        Me.cbNegativeAssociationAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNegativeAssociationAdd.Name = "cbNegativeAssociationAdd"
        Me.cbNegativeAssociationAdd.Size = New System.Drawing.Size(121, 25)
        '
        'butNegativeAssociationAdd
        '
        Me.butNegativeAssociationAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNegativeAssociationAdd.Image = My.Resources.Resources.addtolist
        Me.butNegativeAssociationAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNegativeAssociationAdd.Name = "butNegativeAssociationAdd"
        Me.butNegativeAssociationAdd.Size = New System.Drawing.Size(23, 22)
        Me.butNegativeAssociationAdd.Text = "Ajouter mauvaise association"
        '
        'butNegativeAssociationDelete
        '
        Me.butNegativeAssociationDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNegativeAssociationDelete.Image = My.Resources.Resources.removefromlist
        Me.butNegativeAssociationDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNegativeAssociationDelete.Name = "butNegativeAssociationDelete"
        Me.butNegativeAssociationDelete.Size = New System.Drawing.Size(23, 22)
        Me.butNegativeAssociationDelete.Text = "Supprime la mauvaise association sélectionnée"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.cbPositiveAssociationAdd, Me.butPositiveAssociationAdd, Me.butPositiveAssociationDelete})
        Me.ToolStrip2.Location = New System.Drawing.Point(14, 9)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(285, 25)
        Me.ToolStrip2.TabIndex = 13
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Image = My.Resources.Resources.good
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel2.Text = "Bonne"
        '
        'cbPositiveAssociationAdd
        '
        Me.cbPositiveAssociationAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPositiveAssociationAdd.Name = "cbPositiveAssociationAdd"
        Me.cbPositiveAssociationAdd.Size = New System.Drawing.Size(121, 25)
        '
        'butPositiveAssociationAdd
        '
        Me.butPositiveAssociationAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butPositiveAssociationAdd.Image = My.Resources.Resources.addtolist
        Me.butPositiveAssociationAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butPositiveAssociationAdd.Name = "butPositiveAssociationAdd"
        Me.butPositiveAssociationAdd.Size = New System.Drawing.Size(23, 22)
        Me.butPositiveAssociationAdd.Text = "Ajouter bonne association"
        '
        'butPositiveAssociationDelete
        '
        Me.butPositiveAssociationDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butPositiveAssociationDelete.Image = My.Resources.Resources.removefromlist
        Me.butPositiveAssociationDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butPositiveAssociationDelete.Name = "butPositiveAssociationDelete"
        Me.butPositiveAssociationDelete.Size = New System.Drawing.Size(23, 22)
        Me.butPositiveAssociationDelete.Text = "Supprimer la bonne association sélectionnée"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(16, 369)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(582, 39)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "ATTENTION : Les associations sont héritées de l'espèce. Si vous effectuez des modi" &
    "fications, elles seront appliquées à toutes les variétés de l'espèce."
        '
        'lvNegativeAssociation
        '
        Me.lvNegativeAssociation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvNegativeAssociation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNegativeLabel, Me.colNegativeAssociationID})
        Me.lvNegativeAssociation.Location = New System.Drawing.Point(313, 37)
        Me.lvNegativeAssociation.Name = "lvNegativeAssociation"
        Me.lvNegativeAssociation.Size = New System.Drawing.Size(285, 316)
        Me.lvNegativeAssociation.TabIndex = 11
        Me.lvNegativeAssociation.UseCompatibleStateImageBehavior = False
        Me.lvNegativeAssociation.View = System.Windows.Forms.View.Details
        '
        'colNegativeLabel
        '
        Me.colNegativeLabel.Text = "Espèce en mauvaise association"
        Me.colNegativeLabel.Width = 250
        '
        'colNegativeAssociationID
        '
        Me.colNegativeAssociationID.Text = "ID"
        Me.colNegativeAssociationID.Width = 0
        '
        'lvPositiveAssociation
        '
        Me.lvPositiveAssociation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvPositiveAssociation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPositiveLabel, Me.colPositiveAssociationID})
        Me.lvPositiveAssociation.Location = New System.Drawing.Point(14, 37)
        Me.lvPositiveAssociation.Name = "lvPositiveAssociation"
        Me.lvPositiveAssociation.Size = New System.Drawing.Size(285, 316)
        Me.lvPositiveAssociation.TabIndex = 10
        Me.lvPositiveAssociation.UseCompatibleStateImageBehavior = False
        Me.lvPositiveAssociation.View = System.Windows.Forms.View.Details
        '
        'colPositiveLabel
        '
        Me.colPositiveLabel.Text = "Espèce en bonne association"
        Me.colPositiveLabel.Width = 250
        '
        'colPositiveAssociationID
        '
        Me.colPositiveAssociationID.Text = "ID"
        Me.colPositiveAssociationID.Width = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lvHistory)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(611, 425)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Historique"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lvHistory
        '
        Me.lvHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHistSeason, Me.colHistPlant, Me.colHistLocation, Me.colHistHarvest})
        Me.lvHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvHistory.GridLines = True
        Me.lvHistory.Location = New System.Drawing.Point(0, 0)
        Me.lvHistory.Name = "lvHistory"
        Me.lvHistory.Size = New System.Drawing.Size(611, 425)
        Me.lvHistory.TabIndex = 0
        Me.lvHistory.UseCompatibleStateImageBehavior = False
        Me.lvHistory.View = System.Windows.Forms.View.Details
        '
        'colHistSeason
        '
        Me.colHistSeason.Text = "Saison"
        Me.colHistSeason.Width = 100
        '
        'colHistPlant
        '
        Me.colHistPlant.Text = "Variété"
        Me.colHistPlant.Width = 200
        '
        'colHistLocation
        '
        Me.colHistLocation.Text = "Localisation"
        Me.colHistLocation.Width = 200
        '
        'colHistHarvest
        '
        Me.colHistHarvest.Text = "Récolte"
        '
        'pbSoldOut
        '
        Me.pbSoldOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSoldOut.Image = My.Resources.Resources.soldout
        Me.pbSoldOut.Location = New System.Drawing.Point(583, 7)
        Me.pbSoldOut.Name = "pbSoldOut"
        Me.pbSoldOut.Size = New System.Drawing.Size(28, 28)
        Me.pbSoldOut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbSoldOut.TabIndex = 63
        Me.pbSoldOut.TabStop = False
        Me.ttHelper.SetToolTip(Me.pbSoldOut, "A racheter si besoin")
        Me.pbSoldOut.Visible = False
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AccessibleName = "Nouvelle sélection d'élément"
        Me.miniToolStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.[Hidden]
        Me.miniToolStrip.Location = New System.Drawing.Point(235, 3)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.Size = New System.Drawing.Size(285, 25)
        Me.miniToolStrip.TabIndex = 13
        '
        'ofdImportPicture
        '
        Me.ofdImportPicture.Filter = "Images PNG (*.png)|*.png"
        '
        'ttHelper
        '
        Me.ttHelper.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmPlantsBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(933, 595)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmPlantsBook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Catalogue de plantes"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.pbSowed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbInstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPlantType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcDetails.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.gbInsert.ResumeLayout(False)
        Me.gbInsert.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.pbSoldOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
