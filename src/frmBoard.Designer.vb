Partial Class frmBoard
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmBoard))
        Dim ListViewItem7 As ListViewItem = New ListViewItem("Taille")
        Dim ListViewItem8 As ListViewItem = New ListViewItem("Surface")
        Dim ListViewItem9 As ListViewItem = New ListViewItem("Nb de cultures prévues")
        Dim ListViewItem10 As ListViewItem = New ListViewItem("Nb de cultures en bonne association")
        Dim ListViewItem11 As ListViewItem = New ListViewItem("Nb de cultures en mauvaise association")
        Dim ListViewItem12 As ListViewItem = New ListViewItem("Nb de plants")
        Dim ListViewItem13 As ListViewItem = New ListViewItem("Premier semi/plantation")
        Dim ListViewItem14 As ListViewItem = New ListViewItem("Dernière récolte")
        Dim ListViewItem15 As ListViewItem = New ListViewItem("Total récolte planche")
        Dim ListViewItem16 As ListViewItem = New ListViewItem("Total récolte zone")
        Dim ListViewItem17 As ListViewItem = New ListViewItem("Total récolte potager")
        MenuStrip1 = New MenuStrip()
        PotagerToolStripMenuItem = New ToolStripMenuItem()
        mnuPlantBook = New ToolStripMenuItem()
        mnuPlanning = New ToolStripMenuItem()
        mnuShopList = New ToolStripMenuItem()
        mnuGroups = New ToolStripMenuItem()
        AffichageToolStripMenuItem = New ToolStripMenuItem()
        mnuDisplayBedLabel = New ToolStripMenuItem()
        mnuDisplayPlannedOptions = New ToolStripMenuItem()
        mnuDisplayPlannedOptionsStatus = New ToolStripMenuItem()
        mnuDisplayDrawAllCultivations = New ToolStripMenuItem()
        mnuDisplayShowDistances = New ToolStripMenuItem()
        ToolStripSeparator5 = New ToolStripSeparator()
        ListeDesCulturesToolStripMenuItem = New ToolStripMenuItem()
        mnuLVCult_ShowOnlyBed = New ToolStripMenuItem()
        mnuLVCult_ShowOnlyArea = New ToolStripMenuItem()
        mnuLVCult_ShowAll = New ToolStripMenuItem()
        ParamétrageToolStripMenuItem = New ToolStripMenuItem()
        mnuSuppliersFile = New ToolStripMenuItem()
        mnuClimates = New ToolStripMenuItem()
        mnuUnits = New ToolStripMenuItem()
        mnuPlantsClasses = New ToolStripMenuItem()
        ToolStripSeparator3 = New ToolStripSeparator()
        mnuSettings = New ToolStripMenuItem()
        ToolStripSeparator6 = New ToolStripSeparator()
        CorbeilleToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator18 = New ToolStripSeparator()
        mnuDBExport = New ToolStripMenuItem()
        mnuDBImport = New ToolStripMenuItem()
        mnuInfo = New ToolStripMenuItem()
        ToolStrip1 = New ToolStrip()
        butEditGarden = New ToolStripButton()
        ToolStripSeparator1 = New ToolStripSeparator()
        ToolStripLabel9 = New ToolStripLabel()
        cbGarden = New ToolStripComboBox()
        butAddGarden = New ToolStripButton()
        butDeleteGarden = New ToolStripButton()
        butRenameGarden = New ToolStripButton()
        butDuplicateGarden = New ToolStripButton()
        butEdit = New ToolStripButton()
        ToolStripSeparator15 = New ToolStripSeparator()
        ToolStripLabel1 = New ToolStripLabel()
        cbSeason = New ToolStripComboBox()
        butAddSeason = New ToolStripButton()
        scDesgin = New SplitContainer()
        drawingZoneArea = New PictureBox()
        ToolStrip2 = New ToolStrip()
        ToolStripLabel2 = New ToolStripLabel()
        cbAreas = New ToolStripComboBox()
        butEditArea = New ToolStripButton()
        drawingZoneBed = New PictureBox()
        cmsBedDrawingZone = New ContextMenuStrip(components)
        CollerToolStripMenuItem1 = New ToolStripMenuItem()
        SupprimerToutToolStripMenuItem = New ToolStripMenuItem()
        ToolStrip6 = New ToolStrip()
        ToolStripLabel4 = New ToolStripLabel()
        cbBeds = New ToolStripComboBox()
        butEditBed = New ToolStripButton()
        scMain = New SplitContainer()
        scCultivation = New SplitContainer()
        ToolStrip8 = New ToolStrip()
        ToolStripLabel5 = New ToolStripLabel()
        ToolStripSeparator17 = New ToolStripSeparator()
        butLVCult_addLine = New ToolStripButton()
        butLVCult_removeLine = New ToolStripButton()
        butLVCult_moveUp = New ToolStripButton()
        butLVCult_moveDown = New ToolStripButton()
        sepAddPlant = New ToolStripSeparator()
        butDeletePlant = New ToolStripButton()
        butEditPlant = New ToolStripButton()
        butPlantHarvest = New ToolStripButton()
        ToolStripSeparator16 = New ToolStripSeparator()
        butAddPlant = New ToolStripButton()
        lvCultivations = New ListView()
        colLabel = New ColumnHeader()
        colLocation = New ColumnHeader()
        colRowsCount = New ColumnHeader()
        colQuantity = New ColumnHeader()
        colDistance = New ColumnHeader()
        colStatus = New ColumnHeader()
        colSupplier = New ColumnHeader()
        colJan1 = New ColumnHeader()
        colJan2 = New ColumnHeader()
        colFev1 = New ColumnHeader()
        colFev2 = New ColumnHeader()
        colMar1 = New ColumnHeader()
        colMar2 = New ColumnHeader()
        colApr1 = New ColumnHeader()
        colApr2 = New ColumnHeader()
        colMay1 = New ColumnHeader()
        colMay2 = New ColumnHeader()
        colJun1 = New ColumnHeader()
        colJun2 = New ColumnHeader()
        colJul1 = New ColumnHeader()
        colJul2 = New ColumnHeader()
        colAug1 = New ColumnHeader()
        colAug2 = New ColumnHeader()
        colSep1 = New ColumnHeader()
        colSep2 = New ColumnHeader()
        colOct1 = New ColumnHeader()
        colOct2 = New ColumnHeader()
        colNov1 = New ColumnHeader()
        colNov2 = New ColumnHeader()
        colDec1 = New ColumnHeader()
        colDec2 = New ColumnHeader()
        colCultivationID = New ColumnHeader()
        colTimelineID = New ColumnHeader()
        colPlantID = New ColumnHeader()
        colPlantTypeID = New ColumnHeader()
        cmsCultivationsListview = New ContextMenuStrip(components)
        mnuCultivationLV_showBed = New ToolStripMenuItem()
        mnuCultivationLV_editCultivation = New ToolStripMenuItem()
        mnuCultivationLV_showPlantDetail = New ToolStripMenuItem()
        mnuCultivationLV_addHarvest = New ToolStripMenuItem()
        ToolStripSeparator8 = New ToolStripSeparator()
        mnuCultivationLV_addCultivation = New ToolStripMenuItem()
        ToolStripSeparator2 = New ToolStripSeparator()
        mnuCultivationLV_backLWishList = New ToolStripMenuItem()
        mnuCultivationLV_Delete = New ToolStripMenuItem()
        ToolStripSeparator4 = New ToolStripSeparator()
        mnuCultivationLV_Cut = New ToolStripMenuItem()
        mnuCultivationLV_Copy = New ToolStripMenuItem()
        mnuCultivationLV_Paste_Superpose = New ToolStripMenuItem()
        mnuCultivationLV_Paste_Insert = New ToolStripMenuItem()
        tcBottom = New TabControl()
        TabPage1 = New TabPage()
        ToolStrip10 = New ToolStrip()
        lblCurrentBedLabel = New ToolStripLabel()
        ToolStripSeparator19 = New ToolStripSeparator()
        butUpdateBedLayout = New ToolStripButton()
        tslWarningSave_seasonBed = New ToolStripLabel()
        lvBedsPlantsTypesPlanned = New ListView()
        colBedPlantTypeLabel = New ColumnHeader()
        colBedPlantTypeID = New ColumnHeader()
        colSeasonM1 = New ColumnHeader()
        colSeasonM2 = New ColumnHeader()
        rbPlantsTypesPlanned = New RadioButton()
        cbGroupPlanned = New ComboBox()
        rbGroupPlanned = New RadioButton()
        rbNoPlanification = New RadioButton()
        Label3 = New Label()
        lblLayoutRowsColCount = New Label()
        txtLayoutColCount = New TextBox()
        txtLayoutRowsCount = New TextBox()
        cbCultivationsLayouts = New ComboBox()
        Label1 = New Label()
        TabPage5 = New TabPage()
        ToolStrip9 = New ToolStrip()
        butUpdateBedSeasonNote = New ToolStripButton()
        tslWarningSave_bedNote = New ToolStripLabel()
        txtSeasonBedNote = New TextBox()
        TabPage2 = New TabPage()
        ToolStrip7 = New ToolStrip()
        butBedTaskAdd = New ToolStripButton()
        butBedTaskDelete = New ToolStripButton()
        butBedPlanning = New ToolStripButton()
        lvBedTaskHistory = New ListView()
        colScheduleTaskType = New ColumnHeader()
        colSchedulePlant = New ColumnHeader()
        colScheduleID = New ColumnHeader()
        colScheduleTaskTypeCode = New ColumnHeader()
        TabPage6 = New TabPage()
        lvHarvest = New ListView()
        colHarvetPlantLabel = New ColumnHeader()
        colHarvetQty = New ColumnHeader()
        colHarvetWeightEquiv = New ColumnHeader()
        colHarvetFrom = New ColumnHeader()
        colHarvetTo = New ColumnHeader()
        colHarvetTaskID = New ColumnHeader()
        tsHarvest = New ToolStrip()
        butAddHarvest = New ToolStripButton()
        ToolStripSeparator14 = New ToolStripSeparator()
        ToolStripLabel7 = New ToolStripLabel()
        lblTotalHarvest = New ToolStripLabel()
        TabPage7 = New TabPage()
        ToolStrip4 = New ToolStrip()
        butRefreshStats = New ToolStripButton()
        lvStats = New ListView()
        ColumnHeader1 = New ColumnHeader()
        ColumnHeader2 = New ColumnHeader()
        TabPage3 = New TabPage()
        lvListContent = New ListView()
        colListLabel = New ColumnHeader()
        colListDistance = New ColumnHeader()
        colListSupplier = New ColumnHeader()
        colListJan1 = New ColumnHeader()
        colListJan2 = New ColumnHeader()
        colListFeb1 = New ColumnHeader()
        colListFeb2 = New ColumnHeader()
        colListMar1 = New ColumnHeader()
        colListMar2 = New ColumnHeader()
        colListApr1 = New ColumnHeader()
        colListApr2 = New ColumnHeader()
        colListMay1 = New ColumnHeader()
        colListMay2 = New ColumnHeader()
        colListJun1 = New ColumnHeader()
        colListJun2 = New ColumnHeader()
        colListJul1 = New ColumnHeader()
        colListJul2 = New ColumnHeader()
        colListAug1 = New ColumnHeader()
        colListAug2 = New ColumnHeader()
        colListSep1 = New ColumnHeader()
        colListSep2 = New ColumnHeader()
        colListOct1 = New ColumnHeader()
        colListOct2 = New ColumnHeader()
        colListNov1 = New ColumnHeader()
        colListNov2 = New ColumnHeader()
        colListDec1 = New ColumnHeader()
        colListDec2 = New ColumnHeader()
        colListListPlantID = New ColumnHeader()
        colListListID = New ColumnHeader()
        colListPlantID = New ColumnHeader()
        colListTimelineID = New ColumnHeader()
        colListPlantTypeID = New ColumnHeader()
        cmsListsContentListview = New ContextMenuStrip(components)
        mnuListsContentLV_moveToSelectedBed = New ToolStripMenuItem()
        mnuListsContentLV_copyToSelectedBed = New ToolStripMenuItem()
        mnuListsContentLV_ShowPlantDetail = New ToolStripMenuItem()
        ToolStripSeparator7 = New ToolStripSeparator()
        mnuListsContentLV_Remove = New ToolStripMenuItem()
        ToolStrip5 = New ToolStrip()
        ToolStripLabel3 = New ToolStripLabel()
        cbLists = New ToolStripComboBox()
        ToolStripSeparator10 = New ToolStripSeparator()
        mnuList = New ToolStripDropDownButton()
        mnuList_New = New ToolStripMenuItem()
        mnuList_Rename = New ToolStripMenuItem()
        mnuList_Delete = New ToolStripMenuItem()
        ToolStripSeparator11 = New ToolStripSeparator()
        mnuListSearch = New ToolStripButton()
        ToolStripSeparator12 = New ToolStripSeparator()
        ToolStripDropDownButton1 = New ToolStripDropDownButton()
        NomToolStripMenuItem = New ToolStripMenuItem()
        FournisseurToolStripMenuItem = New ToolStripMenuItem()
        PlanningToolStripMenuItem = New ToolStripMenuItem()
        TabPage4 = New TabPage()
        lvSearchContent = New ListView()
        colSearchLabel = New ColumnHeader()
        colSearchDistance = New ColumnHeader()
        colSearchSupplier = New ColumnHeader()
        colSearchJan1 = New ColumnHeader()
        colSearchJan2 = New ColumnHeader()
        colSearchFeb1 = New ColumnHeader()
        colSearchFeb2 = New ColumnHeader()
        colSearchMar1 = New ColumnHeader()
        colSearchMar2 = New ColumnHeader()
        colSearchApr1 = New ColumnHeader()
        colSearchApr2 = New ColumnHeader()
        colSearchMay1 = New ColumnHeader()
        colSearchMay2 = New ColumnHeader()
        colSearchJun1 = New ColumnHeader()
        colSearchJun2 = New ColumnHeader()
        colSearchJul1 = New ColumnHeader()
        colSearchJul2 = New ColumnHeader()
        colSearchAug1 = New ColumnHeader()
        colSearchAug2 = New ColumnHeader()
        colSearchSep1 = New ColumnHeader()
        colSearchSep2 = New ColumnHeader()
        colSearchOct1 = New ColumnHeader()
        colSearchOct2 = New ColumnHeader()
        colSearchNov1 = New ColumnHeader()
        colSearchNov2 = New ColumnHeader()
        colSearchDec1 = New ColumnHeader()
        colSearchDec2 = New ColumnHeader()
        colSearchPlantID = New ColumnHeader()
        colSearchTimelineID = New ColumnHeader()
        colSearchPlantTypeID = New ColumnHeader()
        ToolStrip3 = New ToolStrip()
        mnuSearchCriteria = New ToolStripButton()
        mnuSearchRefresh = New ToolStripButton()
        ToolStripSeparator13 = New ToolStripSeparator()
        lblSearchResultCount = New ToolStripLabel()
        TabPage8 = New TabPage()
        cbAssociationPlantTypeID = New ComboBox()
        cbShowAssociation = New ComboBox()
        PictureBox1 = New PictureBox()
        Label2 = New Label()
        StatusStrip1 = New StatusStrip()
        tslLocalInfo = New ToolStripStatusLabel()
        lblNote = New ToolStripStatusLabel()
        sfdExportDB = New SaveFileDialog()
        ofdImportDB = New OpenFileDialog()
        ttHelper = New ToolTip(components)
        MenuStrip1.SuspendLayout()
        ToolStrip1.SuspendLayout()
        CType(scDesgin, ComponentModel.ISupportInitialize).BeginInit()
        scDesgin.Panel1.SuspendLayout()
        scDesgin.Panel2.SuspendLayout()
        scDesgin.SuspendLayout()
        CType(drawingZoneArea, ComponentModel.ISupportInitialize).BeginInit()
        ToolStrip2.SuspendLayout()
        CType(drawingZoneBed, ComponentModel.ISupportInitialize).BeginInit()
        cmsBedDrawingZone.SuspendLayout()
        ToolStrip6.SuspendLayout()
        CType(scMain, ComponentModel.ISupportInitialize).BeginInit()
        scMain.Panel1.SuspendLayout()
        scMain.Panel2.SuspendLayout()
        scMain.SuspendLayout()
        CType(scCultivation, ComponentModel.ISupportInitialize).BeginInit()
        scCultivation.Panel1.SuspendLayout()
        scCultivation.Panel2.SuspendLayout()
        scCultivation.SuspendLayout()
        ToolStrip8.SuspendLayout()
        cmsCultivationsListview.SuspendLayout()
        tcBottom.SuspendLayout()
        TabPage1.SuspendLayout()
        ToolStrip10.SuspendLayout()
        TabPage5.SuspendLayout()
        ToolStrip9.SuspendLayout()
        TabPage2.SuspendLayout()
        ToolStrip7.SuspendLayout()
        TabPage6.SuspendLayout()
        tsHarvest.SuspendLayout()
        TabPage7.SuspendLayout()
        ToolStrip4.SuspendLayout()
        TabPage3.SuspendLayout()
        cmsListsContentListview.SuspendLayout()
        ToolStrip5.SuspendLayout()
        TabPage4.SuspendLayout()
        ToolStrip3.SuspendLayout()
        TabPage8.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        StatusStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.ImageScalingSize = New Size(24, 24)
        MenuStrip1.Items.AddRange(New ToolStripItem() {PotagerToolStripMenuItem, AffichageToolStripMenuItem, ParamétrageToolStripMenuItem, mnuInfo})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Padding = New Padding(4, 1, 0, 1)
        MenuStrip1.Size = New Size(1184, 24)
        MenuStrip1.TabIndex = 1
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' PotagerToolStripMenuItem
        ' 
        PotagerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {mnuPlantBook, mnuPlanning, mnuShopList, mnuGroups})
        PotagerToolStripMenuItem.Name = "PotagerToolStripMenuItem"
        PotagerToolStripMenuItem.Size = New Size(88, 22)
        PotagerToolStripMenuItem.Text = "Mon potager"
        ' 
        ' mnuPlantBook
        ' 
        mnuPlantBook.Image = My.Resources.Resources.book
        mnuPlantBook.Name = "mnuPlantBook"
        mnuPlantBook.Size = New Size(202, 30)
        mnuPlantBook.Text = "Catalogue de plantes"
        ' 
        ' mnuPlanning
        ' 
        mnuPlanning.Image = My.Resources.Resources.calendar
        mnuPlanning.Name = "mnuPlanning"
        mnuPlanning.Size = New Size(202, 30)
        mnuPlanning.Text = "Ma journée au potager"
        ' 
        ' mnuShopList
        ' 
        mnuShopList.Image = My.Resources.Resources.shopping
        mnuShopList.Name = "mnuShopList"
        mnuShopList.Size = New Size(202, 30)
        mnuShopList.Text = "Ma liste d'achats"
        ' 
        ' mnuGroups
        ' 
        mnuGroups.Image = My.Resources.Resources.list
        mnuGroups.Name = "mnuGroups"
        mnuGroups.Size = New Size(202, 30)
        mnuGroups.Text = "Mes groupes favoris"
        ' 
        ' AffichageToolStripMenuItem
        ' 
        AffichageToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {mnuDisplayBedLabel, mnuDisplayPlannedOptions, mnuDisplayPlannedOptionsStatus, mnuDisplayDrawAllCultivations, mnuDisplayShowDistances, ToolStripSeparator5, ListeDesCulturesToolStripMenuItem})
        AffichageToolStripMenuItem.Name = "AffichageToolStripMenuItem"
        AffichageToolStripMenuItem.Size = New Size(70, 22)
        AffichageToolStripMenuItem.Text = "Affichage"
        ' 
        ' mnuDisplayBedLabel
        ' 
        mnuDisplayBedLabel.Checked = True
        mnuDisplayBedLabel.CheckOnClick = True
        mnuDisplayBedLabel.CheckState = CheckState.Checked
        mnuDisplayBedLabel.Name = "mnuDisplayBedLabel"
        mnuDisplayBedLabel.Size = New Size(359, 22)
        mnuDisplayBedLabel.Text = "Afficher le nom des planches de la zone"
        ' 
        ' mnuDisplayPlannedOptions
        ' 
        mnuDisplayPlannedOptions.Checked = True
        mnuDisplayPlannedOptions.CheckOnClick = True
        mnuDisplayPlannedOptions.CheckState = CheckState.Checked
        mnuDisplayPlannedOptions.Name = "mnuDisplayPlannedOptions"
        mnuDisplayPlannedOptions.Size = New Size(359, 22)
        mnuDisplayPlannedOptions.Text = "Afficher les espèces planifiées pour la zone"
        ' 
        ' mnuDisplayPlannedOptionsStatus
        ' 
        mnuDisplayPlannedOptionsStatus.Checked = True
        mnuDisplayPlannedOptionsStatus.CheckOnClick = True
        mnuDisplayPlannedOptionsStatus.CheckState = CheckState.Checked
        mnuDisplayPlannedOptionsStatus.Name = "mnuDisplayPlannedOptionsStatus"
        mnuDisplayPlannedOptionsStatus.Size = New Size(359, 22)
        mnuDisplayPlannedOptionsStatus.Text = "Afficher le statut des espèces planifiées sur la zone"
        ' 
        ' mnuDisplayDrawAllCultivations
        ' 
        mnuDisplayDrawAllCultivations.Checked = True
        mnuDisplayDrawAllCultivations.CheckOnClick = True
        mnuDisplayDrawAllCultivations.CheckState = CheckState.Checked
        mnuDisplayDrawAllCultivations.Name = "mnuDisplayDrawAllCultivations"
        mnuDisplayDrawAllCultivations.Size = New Size(359, 22)
        mnuDisplayDrawAllCultivations.Text = "Afficher toutes les cultures sur la planche sélectionnée"
        ' 
        ' mnuDisplayShowDistances
        ' 
        mnuDisplayShowDistances.CheckOnClick = True
        mnuDisplayShowDistances.Name = "mnuDisplayShowDistances"
        mnuDisplayShowDistances.Size = New Size(359, 22)
        mnuDisplayShowDistances.Text = "Afficher les mesures"
        ' 
        ' ToolStripSeparator5
        ' 
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New Size(356, 6)
        ' 
        ' ListeDesCulturesToolStripMenuItem
        ' 
        ListeDesCulturesToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {mnuLVCult_ShowOnlyBed, mnuLVCult_ShowOnlyArea, mnuLVCult_ShowAll})
        ListeDesCulturesToolStripMenuItem.Name = "ListeDesCulturesToolStripMenuItem"
        ListeDesCulturesToolStripMenuItem.Size = New Size(359, 22)
        ListeDesCulturesToolStripMenuItem.Text = "Liste des cultures"
        ' 
        ' mnuLVCult_ShowOnlyBed
        ' 
        mnuLVCult_ShowOnlyBed.Checked = True
        mnuLVCult_ShowOnlyBed.CheckOnClick = True
        mnuLVCult_ShowOnlyBed.CheckState = CheckState.Checked
        mnuLVCult_ShowOnlyBed.Name = "mnuLVCult_ShowOnlyBed"
        mnuLVCult_ShowOnlyBed.Size = New Size(320, 22)
        mnuLVCult_ShowOnlyBed.Text = "Afficher les cultures de la planche sélectionnée"
        ' 
        ' mnuLVCult_ShowOnlyArea
        ' 
        mnuLVCult_ShowOnlyArea.CheckOnClick = True
        mnuLVCult_ShowOnlyArea.Name = "mnuLVCult_ShowOnlyArea"
        mnuLVCult_ShowOnlyArea.Size = New Size(320, 22)
        mnuLVCult_ShowOnlyArea.Text = "Afficher les cultutres de la zone sélectionnée"
        ' 
        ' mnuLVCult_ShowAll
        ' 
        mnuLVCult_ShowAll.CheckOnClick = True
        mnuLVCult_ShowAll.Name = "mnuLVCult_ShowAll"
        mnuLVCult_ShowAll.Size = New Size(320, 22)
        mnuLVCult_ShowAll.Text = "Afficher toutes les cultures pour la saison"
        ' 
        ' ParamétrageToolStripMenuItem
        ' 
        ParamétrageToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {mnuSuppliersFile, mnuClimates, mnuUnits, mnuPlantsClasses, ToolStripSeparator3, mnuSettings, ToolStripSeparator6, CorbeilleToolStripMenuItem, ToolStripSeparator18, mnuDBExport, mnuDBImport})
        ParamétrageToolStripMenuItem.Name = "ParamétrageToolStripMenuItem"
        ParamétrageToolStripMenuItem.Size = New Size(86, 22)
        ParamétrageToolStripMenuItem.Text = "Paramétrage"
        ' 
        ' mnuSuppliersFile
        ' 
        mnuSuppliersFile.Name = "mnuSuppliersFile"
        mnuSuppliersFile.Size = New Size(229, 22)
        mnuSuppliersFile.Text = "Mes fournisseurs"
        ' 
        ' mnuClimates
        ' 
        mnuClimates.Name = "mnuClimates"
        mnuClimates.Size = New Size(229, 22)
        mnuClimates.Text = "Climats"
        ' 
        ' mnuUnits
        ' 
        mnuUnits.Name = "mnuUnits"
        mnuUnits.Size = New Size(229, 22)
        mnuUnits.Text = "Unités"
        ' 
        ' mnuPlantsClasses
        ' 
        mnuPlantsClasses.Name = "mnuPlantsClasses"
        mnuPlantsClasses.Size = New Size(229, 22)
        mnuPlantsClasses.Text = "Catégories d'espèces"
        ' 
        ' ToolStripSeparator3
        ' 
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(226, 6)
        ' 
        ' mnuSettings
        ' 
        mnuSettings.Name = "mnuSettings"
        mnuSettings.Size = New Size(229, 22)
        mnuSettings.Text = "Préférences du programme"
        ' 
        ' ToolStripSeparator6
        ' 
        ToolStripSeparator6.Name = "ToolStripSeparator6"
        ToolStripSeparator6.Size = New Size(226, 6)
        ' 
        ' CorbeilleToolStripMenuItem
        ' 
        CorbeilleToolStripMenuItem.Name = "CorbeilleToolStripMenuItem"
        CorbeilleToolStripMenuItem.Size = New Size(229, 22)
        CorbeilleToolStripMenuItem.Text = "Corbeille"
        CorbeilleToolStripMenuItem.Visible = False
        ' 
        ' ToolStripSeparator18
        ' 
        ToolStripSeparator18.Name = "ToolStripSeparator18"
        ToolStripSeparator18.Size = New Size(226, 6)
        ToolStripSeparator18.Visible = False
        ' 
        ' mnuDBExport
        ' 
        mnuDBExport.Name = "mnuDBExport"
        mnuDBExport.Size = New Size(229, 22)
        mnuDBExport.Text = "Exporter la base de donnée"
        ' 
        ' mnuDBImport
        ' 
        mnuDBImport.Name = "mnuDBImport"
        mnuDBImport.Size = New Size(229, 22)
        mnuDBImport.Text = "Importer une base de donnée"
        ' 
        ' mnuInfo
        ' 
        mnuInfo.Name = "mnuInfo"
        mnuInfo.Size = New Size(24, 22)
        mnuInfo.Text = "?"
        ' 
        ' ToolStrip1
        ' 
        ToolStrip1.Items.AddRange(New ToolStripItem() {butEditGarden, ToolStripSeparator1, ToolStripLabel9, cbGarden, butAddGarden, butDeleteGarden, butRenameGarden, butDuplicateGarden, butEdit, ToolStripSeparator15, ToolStripLabel1, cbSeason, butAddSeason})
        ToolStrip1.Location = New Point(0, 24)
        ToolStrip1.Name = "ToolStrip1"
        ToolStrip1.Size = New Size(1184, 25)
        ToolStrip1.TabIndex = 2
        ToolStrip1.Text = "ToolStrip1"
        ' 
        ' butEditGarden
        ' 
        butEditGarden.Image = CType(resources.GetObject("butEditGarden.Image"), Image)
        butEditGarden.ImageTransparentColor = Color.Magenta
        butEditGarden.Name = "butEditGarden"
        butEditGarden.Size = New Size(85, 22)
        butEditGarden.Text = "Mon jardin"
        butEditGarden.Visible = False
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(6, 25)
        ToolStripSeparator1.Visible = False
        ' 
        ' ToolStripLabel9
        ' 
        ToolStripLabel9.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ToolStripLabel9.ForeColor = SystemColors.Highlight
        ToolStripLabel9.Image = My.Resources.Resources.draw
        ToolStripLabel9.Name = "ToolStripLabel9"
        ToolStripLabel9.Size = New Size(94, 22)
        ToolStripLabel9.Text = "Plan affiché :"
        ' 
        ' cbGarden
        ' 
        cbGarden.DropDownStyle = ComboBoxStyle.DropDownList
        cbGarden.Name = "cbGarden"
        cbGarden.Size = New Size(121, 25)
        ' 
        ' butAddGarden
        ' 
        butAddGarden.DisplayStyle = ToolStripItemDisplayStyle.Image
        butAddGarden.Image = My.Resources.Resources.add
        butAddGarden.ImageTransparentColor = Color.Magenta
        butAddGarden.Name = "butAddGarden"
        butAddGarden.Size = New Size(23, 22)
        butAddGarden.Text = "Ajouter un plan"
        ' 
        ' butDeleteGarden
        ' 
        butDeleteGarden.DisplayStyle = ToolStripItemDisplayStyle.Image
        butDeleteGarden.Image = My.Resources.Resources.delete
        butDeleteGarden.ImageTransparentColor = Color.Magenta
        butDeleteGarden.Name = "butDeleteGarden"
        butDeleteGarden.Size = New Size(23, 22)
        butDeleteGarden.Text = "Supprimer un plan"
        ' 
        ' butRenameGarden
        ' 
        butRenameGarden.DisplayStyle = ToolStripItemDisplayStyle.Image
        butRenameGarden.Image = My.Resources.Resources.rename
        butRenameGarden.ImageTransparentColor = Color.Magenta
        butRenameGarden.Name = "butRenameGarden"
        butRenameGarden.Size = New Size(23, 22)
        butRenameGarden.Text = "Renommer le plan"
        ' 
        ' butDuplicateGarden
        ' 
        butDuplicateGarden.DisplayStyle = ToolStripItemDisplayStyle.Image
        butDuplicateGarden.Image = My.Resources.Resources.duplicate
        butDuplicateGarden.ImageTransparentColor = Color.Magenta
        butDuplicateGarden.Name = "butDuplicateGarden"
        butDuplicateGarden.Size = New Size(23, 22)
        butDuplicateGarden.Text = "Dupliquer le plan"
        ' 
        ' butEdit
        ' 
        butEdit.Image = My.Resources.Resources.map_edit
        butEdit.ImageTransparentColor = Color.Magenta
        butEdit.Name = "butEdit"
        butEdit.Size = New Size(64, 22)
        butEdit.Text = "Editeur"
        ' 
        ' ToolStripSeparator15
        ' 
        ToolStripSeparator15.Name = "ToolStripSeparator15"
        ToolStripSeparator15.Size = New Size(6, 25)
        ' 
        ' ToolStripLabel1
        ' 
        ToolStripLabel1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ToolStripLabel1.ForeColor = SystemColors.Highlight
        ToolStripLabel1.Image = My.Resources.Resources.season
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New Size(64, 22)
        ToolStripLabel1.Text = "Saison :"
        ' 
        ' cbSeason
        ' 
        cbSeason.DropDownStyle = ComboBoxStyle.DropDownList
        cbSeason.Name = "cbSeason"
        cbSeason.Size = New Size(121, 25)
        ' 
        ' butAddSeason
        ' 
        butAddSeason.DisplayStyle = ToolStripItemDisplayStyle.Image
        butAddSeason.Image = My.Resources.Resources.add
        butAddSeason.ImageTransparentColor = Color.Magenta
        butAddSeason.Name = "butAddSeason"
        butAddSeason.Size = New Size(23, 22)
        butAddSeason.Text = "Ajouter une saison"
        ' 
        ' scDesgin
        ' 
        scDesgin.Dock = DockStyle.Fill
        scDesgin.Location = New Point(0, 0)
        scDesgin.Margin = New Padding(2)
        scDesgin.Name = "scDesgin"
        scDesgin.Orientation = Orientation.Horizontal
        ' 
        ' scDesgin.Panel1
        ' 
        scDesgin.Panel1.Controls.Add(drawingZoneArea)
        scDesgin.Panel1.Controls.Add(ToolStrip2)
        ' 
        ' scDesgin.Panel2
        ' 
        scDesgin.Panel2.Controls.Add(drawingZoneBed)
        scDesgin.Panel2.Controls.Add(ToolStrip6)
        scDesgin.Size = New Size(442, 590)
        scDesgin.SplitterDistance = 347
        scDesgin.SplitterWidth = 2
        scDesgin.TabIndex = 0
        ' 
        ' drawingZoneArea
        ' 
        drawingZoneArea.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        drawingZoneArea.BackColor = Color.White
        drawingZoneArea.BackgroundImageLayout = ImageLayout.None
        drawingZoneArea.Location = New Point(1, 25)
        drawingZoneArea.Margin = New Padding(1)
        drawingZoneArea.Name = "drawingZoneArea"
        drawingZoneArea.Size = New Size(440, 311)
        drawingZoneArea.SizeMode = PictureBoxSizeMode.Zoom
        drawingZoneArea.TabIndex = 1
        drawingZoneArea.TabStop = False
        ' 
        ' ToolStrip2
        ' 
        ToolStrip2.Items.AddRange(New ToolStripItem() {ToolStripLabel2, cbAreas, butEditArea})
        ToolStrip2.Location = New Point(0, 0)
        ToolStrip2.Name = "ToolStrip2"
        ToolStrip2.Size = New Size(442, 25)
        ToolStrip2.TabIndex = 0
        ToolStrip2.Text = "ToolStrip2"
        ' 
        ' ToolStripLabel2
        ' 
        ToolStripLabel2.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ToolStripLabel2.ForeColor = SystemColors.Highlight
        ToolStripLabel2.Image = My.Resources.Resources.area
        ToolStripLabel2.Name = "ToolStripLabel2"
        ToolStripLabel2.Size = New Size(121, 22)
        ToolStripLabel2.Text = "Zone du potager :"
        ' 
        ' cbAreas
        ' 
        cbAreas.DropDownStyle = ComboBoxStyle.DropDownList
        cbAreas.Name = "cbAreas"
        cbAreas.Size = New Size(121, 25)
        ' 
        ' butEditArea
        ' 
        butEditArea.Image = My.Resources.Resources.map_edit
        butEditArea.ImageTransparentColor = Color.Magenta
        butEditArea.Name = "butEditArea"
        butEditArea.Size = New Size(64, 22)
        butEditArea.Text = "Editeur"
        ' 
        ' drawingZoneBed
        ' 
        drawingZoneBed.BackColor = Color.White
        drawingZoneBed.BackgroundImageLayout = ImageLayout.None
        drawingZoneBed.ContextMenuStrip = cmsBedDrawingZone
        drawingZoneBed.Dock = DockStyle.Fill
        drawingZoneBed.Location = New Point(0, 25)
        drawingZoneBed.Margin = New Padding(1)
        drawingZoneBed.Name = "drawingZoneBed"
        drawingZoneBed.Size = New Size(442, 216)
        drawingZoneBed.TabIndex = 2
        drawingZoneBed.TabStop = False
        ' 
        ' cmsBedDrawingZone
        ' 
        cmsBedDrawingZone.Items.AddRange(New ToolStripItem() {CollerToolStripMenuItem1, SupprimerToutToolStripMenuItem})
        cmsBedDrawingZone.Name = "cmsBedDrawingZone"
        cmsBedDrawingZone.Size = New Size(155, 48)
        ' 
        ' CollerToolStripMenuItem1
        ' 
        CollerToolStripMenuItem1.Name = "CollerToolStripMenuItem1"
        CollerToolStripMenuItem1.Size = New Size(154, 22)
        CollerToolStripMenuItem1.Text = "Coller"
        ' 
        ' SupprimerToutToolStripMenuItem
        ' 
        SupprimerToutToolStripMenuItem.Name = "SupprimerToutToolStripMenuItem"
        SupprimerToutToolStripMenuItem.Size = New Size(154, 22)
        SupprimerToutToolStripMenuItem.Text = "Supprimer tout"
        ' 
        ' ToolStrip6
        ' 
        ToolStrip6.Items.AddRange(New ToolStripItem() {ToolStripLabel4, cbBeds, butEditBed})
        ToolStrip6.Location = New Point(0, 0)
        ToolStrip6.Name = "ToolStrip6"
        ToolStrip6.Size = New Size(442, 25)
        ToolStrip6.TabIndex = 0
        ToolStrip6.Text = "ToolStrip6"
        ' 
        ' ToolStripLabel4
        ' 
        ToolStripLabel4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ToolStripLabel4.ForeColor = SystemColors.Highlight
        ToolStripLabel4.Image = My.Resources.Resources.bed
        ToolStripLabel4.Name = "ToolStripLabel4"
        ToolStripLabel4.Size = New Size(72, 22)
        ToolStripLabel4.Text = "Planche :"
        ' 
        ' cbBeds
        ' 
        cbBeds.DropDownStyle = ComboBoxStyle.DropDownList
        cbBeds.Name = "cbBeds"
        cbBeds.Size = New Size(121, 25)
        ' 
        ' butEditBed
        ' 
        butEditBed.Image = My.Resources.Resources.map_edit
        butEditBed.ImageTransparentColor = Color.Magenta
        butEditBed.Name = "butEditBed"
        butEditBed.Size = New Size(64, 22)
        butEditBed.Text = "Editeur"
        ' 
        ' scMain
        ' 
        scMain.Dock = DockStyle.Fill
        scMain.Location = New Point(0, 49)
        scMain.Margin = New Padding(2)
        scMain.Name = "scMain"
        ' 
        ' scMain.Panel1
        ' 
        scMain.Panel1.Controls.Add(scDesgin)
        ' 
        ' scMain.Panel2
        ' 
        scMain.Panel2.Controls.Add(scCultivation)
        scMain.Size = New Size(1184, 590)
        scMain.SplitterDistance = 442
        scMain.SplitterWidth = 3
        scMain.TabIndex = 5
        ' 
        ' scCultivation
        ' 
        scCultivation.Dock = DockStyle.Fill
        scCultivation.Location = New Point(0, 0)
        scCultivation.Margin = New Padding(2)
        scCultivation.Name = "scCultivation"
        scCultivation.Orientation = Orientation.Horizontal
        ' 
        ' scCultivation.Panel1
        ' 
        scCultivation.Panel1.Controls.Add(ToolStrip8)
        scCultivation.Panel1.Controls.Add(lvCultivations)
        ' 
        ' scCultivation.Panel2
        ' 
        scCultivation.Panel2.Controls.Add(tcBottom)
        scCultivation.Size = New Size(739, 590)
        scCultivation.SplitterDistance = 347
        scCultivation.SplitterWidth = 2
        scCultivation.TabIndex = 0
        ' 
        ' ToolStrip8
        ' 
        ToolStrip8.Items.AddRange(New ToolStripItem() {ToolStripLabel5, ToolStripSeparator17, butLVCult_addLine, butLVCult_removeLine, butLVCult_moveUp, butLVCult_moveDown, sepAddPlant, butDeletePlant, butEditPlant, butPlantHarvest, ToolStripSeparator16, butAddPlant})
        ToolStrip8.Location = New Point(0, 0)
        ToolStrip8.Name = "ToolStrip8"
        ToolStrip8.Size = New Size(739, 25)
        ToolStrip8.TabIndex = 2
        ToolStrip8.Text = "ToolStrip8"
        ' 
        ' ToolStripLabel5
        ' 
        ToolStripLabel5.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        ToolStripLabel5.ForeColor = SystemColors.Highlight
        ToolStripLabel5.Image = My.Resources.Resources.cultivation
        ToolStripLabel5.Name = "ToolStripLabel5"
        ToolStripLabel5.Size = New Size(69, 22)
        ToolStripLabel5.Text = "Cultures"
        ' 
        ' ToolStripSeparator17
        ' 
        ToolStripSeparator17.Name = "ToolStripSeparator17"
        ToolStripSeparator17.Size = New Size(6, 25)
        ' 
        ' butLVCult_addLine
        ' 
        butLVCult_addLine.DisplayStyle = ToolStripItemDisplayStyle.Image
        butLVCult_addLine.Image = My.Resources.Resources.plus
        butLVCult_addLine.ImageTransparentColor = Color.Magenta
        butLVCult_addLine.Name = "butLVCult_addLine"
        butLVCult_addLine.Size = New Size(23, 22)
        butLVCult_addLine.Text = "Ajouter une ligne"
        ' 
        ' butLVCult_removeLine
        ' 
        butLVCult_removeLine.DisplayStyle = ToolStripItemDisplayStyle.Image
        butLVCult_removeLine.Image = My.Resources.Resources.minus
        butLVCult_removeLine.ImageTransparentColor = Color.Magenta
        butLVCult_removeLine.Name = "butLVCult_removeLine"
        butLVCult_removeLine.Size = New Size(23, 22)
        butLVCult_removeLine.Text = "Retirer une ligne"
        ' 
        ' butLVCult_moveUp
        ' 
        butLVCult_moveUp.DisplayStyle = ToolStripItemDisplayStyle.Image
        butLVCult_moveUp.Image = My.Resources.Resources.arrowup
        butLVCult_moveUp.ImageTransparentColor = Color.Magenta
        butLVCult_moveUp.Name = "butLVCult_moveUp"
        butLVCult_moveUp.Size = New Size(23, 22)
        butLVCult_moveUp.Text = "Monter la culture"
        ' 
        ' butLVCult_moveDown
        ' 
        butLVCult_moveDown.DisplayStyle = ToolStripItemDisplayStyle.Image
        butLVCult_moveDown.Image = My.Resources.Resources.arrowdown
        butLVCult_moveDown.ImageTransparentColor = Color.Magenta
        butLVCult_moveDown.Name = "butLVCult_moveDown"
        butLVCult_moveDown.Size = New Size(23, 22)
        butLVCult_moveDown.Text = "Descendre la culture"
        ' 
        ' sepAddPlant
        ' 
        sepAddPlant.Name = "sepAddPlant"
        sepAddPlant.Size = New Size(6, 25)
        ' 
        ' butDeletePlant
        ' 
        butDeletePlant.DisplayStyle = ToolStripItemDisplayStyle.Image
        butDeletePlant.Image = My.Resources.Resources.delete
        butDeletePlant.ImageTransparentColor = Color.Magenta
        butDeletePlant.Name = "butDeletePlant"
        butDeletePlant.Size = New Size(23, 22)
        butDeletePlant.Text = "Supprimer cultures sélectionnées"
        ' 
        ' butEditPlant
        ' 
        butEditPlant.DisplayStyle = ToolStripItemDisplayStyle.Image
        butEditPlant.Image = My.Resources.Resources.modify
        butEditPlant.ImageTransparentColor = Color.Magenta
        butEditPlant.Name = "butEditPlant"
        butEditPlant.Size = New Size(23, 22)
        butEditPlant.Text = "Editer la culture"
        ' 
        ' butPlantHarvest
        ' 
        butPlantHarvest.DisplayStyle = ToolStripItemDisplayStyle.Image
        butPlantHarvest.Image = My.Resources.Resources.basket
        butPlantHarvest.ImageTransparentColor = Color.Magenta
        butPlantHarvest.Name = "butPlantHarvest"
        butPlantHarvest.Size = New Size(23, 22)
        butPlantHarvest.Text = "Ajouter une récolte"
        ' 
        ' ToolStripSeparator16
        ' 
        ToolStripSeparator16.Name = "ToolStripSeparator16"
        ToolStripSeparator16.Size = New Size(6, 25)
        ' 
        ' butAddPlant
        ' 
        butAddPlant.Image = My.Resources.Resources.plantation
        butAddPlant.ImageTransparentColor = Color.Magenta
        butAddPlant.Name = "butAddPlant"
        butAddPlant.Size = New Size(96, 22)
        butAddPlant.Text = "Ajout culture"
        ' 
        ' lvCultivations
        ' 
        lvCultivations.AllowDrop = True
        lvCultivations.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvCultivations.Columns.AddRange(New ColumnHeader() {colLabel, colLocation, colRowsCount, colQuantity, colDistance, colStatus, colSupplier, colJan1, colJan2, colFev1, colFev2, colMar1, colMar2, colApr1, colApr2, colMay1, colMay2, colJun1, colJun2, colJul1, colJul2, colAug1, colAug2, colSep1, colSep2, colOct1, colOct2, colNov1, colNov2, colDec1, colDec2, colCultivationID, colTimelineID, colPlantID, colPlantTypeID})
        lvCultivations.ContextMenuStrip = cmsCultivationsListview
        lvCultivations.FullRowSelect = True
        lvCultivations.Location = New Point(3, 25)
        lvCultivations.Name = "lvCultivations"
        lvCultivations.Size = New Size(730, 311)
        lvCultivations.TabIndex = 1
        lvCultivations.UseCompatibleStateImageBehavior = False
        lvCultivations.View = View.Details
        ' 
        ' colLabel
        ' 
        colLabel.Text = "Variété"
        colLabel.Width = 250
        ' 
        ' colLocation
        ' 
        colLocation.Text = "Position"
        ' 
        ' colRowsCount
        ' 
        colRowsCount.Text = "# rangs"
        ' 
        ' colQuantity
        ' 
        colQuantity.Text = "# plants"
        ' 
        ' colDistance
        ' 
        colDistance.Text = "Distance"
        ' 
        ' colStatus
        ' 
        colStatus.Text = "Statut"
        colStatus.Width = 100
        ' 
        ' colSupplier
        ' 
        colSupplier.Text = "Fournisseur"
        colSupplier.Width = 100
        ' 
        ' colJan1
        ' 
        colJan1.Text = "J"
        colJan1.Width = 25
        ' 
        ' colJan2
        ' 
        colJan2.Text = "J"
        colJan2.Width = 25
        ' 
        ' colFev1
        ' 
        colFev1.Text = "F"
        colFev1.Width = 25
        ' 
        ' colFev2
        ' 
        colFev2.Text = "F"
        colFev2.Width = 25
        ' 
        ' colMar1
        ' 
        colMar1.Text = "M"
        colMar1.Width = 25
        ' 
        ' colMar2
        ' 
        colMar2.Text = "M"
        colMar2.Width = 25
        ' 
        ' colApr1
        ' 
        colApr1.Text = "A"
        colApr1.Width = 25
        ' 
        ' colApr2
        ' 
        colApr2.Text = "A"
        colApr2.Width = 25
        ' 
        ' colMay1
        ' 
        colMay1.Text = "M"
        colMay1.Width = 25
        ' 
        ' colMay2
        ' 
        colMay2.Text = "M"
        colMay2.Width = 25
        ' 
        ' colJun1
        ' 
        colJun1.Text = "J"
        colJun1.Width = 25
        ' 
        ' colJun2
        ' 
        colJun2.Text = "J"
        colJun2.Width = 25
        ' 
        ' colJul1
        ' 
        colJul1.Text = "J"
        colJul1.Width = 25
        ' 
        ' colJul2
        ' 
        colJul2.Text = "J"
        colJul2.Width = 25
        ' 
        ' colAug1
        ' 
        colAug1.Text = "A"
        colAug1.Width = 25
        ' 
        ' colAug2
        ' 
        colAug2.Text = "A"
        colAug2.Width = 25
        ' 
        ' colSep1
        ' 
        colSep1.Text = "S"
        colSep1.Width = 25
        ' 
        ' colSep2
        ' 
        colSep2.Text = "S"
        colSep2.Width = 25
        ' 
        ' colOct1
        ' 
        colOct1.Text = "O"
        colOct1.Width = 25
        ' 
        ' colOct2
        ' 
        colOct2.Text = "O"
        colOct2.Width = 25
        ' 
        ' colNov1
        ' 
        colNov1.Text = "N"
        colNov1.Width = 25
        ' 
        ' colNov2
        ' 
        colNov2.Text = "N"
        colNov2.Width = 25
        ' 
        ' colDec1
        ' 
        colDec1.Text = "D"
        colDec1.Width = 25
        ' 
        ' colDec2
        ' 
        colDec2.Text = "D"
        colDec2.Width = 25
        ' 
        ' colCultivationID
        ' 
        colCultivationID.Text = "CultivationID"
        colCultivationID.Width = 0
        ' 
        ' colTimelineID
        ' 
        colTimelineID.Text = "TimelineID"
        colTimelineID.Width = 0
        ' 
        ' colPlantID
        ' 
        colPlantID.Text = "PlantID"
        colPlantID.Width = 0
        ' 
        ' colPlantTypeID
        ' 
        colPlantTypeID.Text = "PlantTypeID"
        colPlantTypeID.Width = 0
        ' 
        ' cmsCultivationsListview
        ' 
        cmsCultivationsListview.Items.AddRange(New ToolStripItem() {mnuCultivationLV_showBed, mnuCultivationLV_editCultivation, mnuCultivationLV_showPlantDetail, mnuCultivationLV_addHarvest, ToolStripSeparator8, mnuCultivationLV_addCultivation, ToolStripSeparator2, mnuCultivationLV_backLWishList, mnuCultivationLV_Delete, ToolStripSeparator4, mnuCultivationLV_Cut, mnuCultivationLV_Copy, mnuCultivationLV_Paste_Superpose, mnuCultivationLV_Paste_Insert})
        cmsCultivationsListview.Name = "cmsCultivationsListview"
        cmsCultivationsListview.Size = New Size(273, 264)
        ' 
        ' mnuCultivationLV_showBed
        ' 
        mnuCultivationLV_showBed.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        mnuCultivationLV_showBed.Image = My.Resources.Resources.bed
        mnuCultivationLV_showBed.Name = "mnuCultivationLV_showBed"
        mnuCultivationLV_showBed.Size = New Size(272, 22)
        mnuCultivationLV_showBed.Text = "Afficher la planche"
        ' 
        ' mnuCultivationLV_editCultivation
        ' 
        mnuCultivationLV_editCultivation.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point)
        mnuCultivationLV_editCultivation.Image = My.Resources.Resources.modify
        mnuCultivationLV_editCultivation.Name = "mnuCultivationLV_editCultivation"
        mnuCultivationLV_editCultivation.Size = New Size(272, 22)
        mnuCultivationLV_editCultivation.Text = "Editer la culture"
        ' 
        ' mnuCultivationLV_showPlantDetail
        ' 
        mnuCultivationLV_showPlantDetail.Image = My.Resources.Resources.book
        mnuCultivationLV_showPlantDetail.Name = "mnuCultivationLV_showPlantDetail"
        mnuCultivationLV_showPlantDetail.Size = New Size(272, 22)
        mnuCultivationLV_showPlantDetail.Text = "Affiche la fiche de la plante"
        ' 
        ' mnuCultivationLV_addHarvest
        ' 
        mnuCultivationLV_addHarvest.Image = My.Resources.Resources.basket
        mnuCultivationLV_addHarvest.Name = "mnuCultivationLV_addHarvest"
        mnuCultivationLV_addHarvest.Size = New Size(272, 22)
        mnuCultivationLV_addHarvest.Text = "Ajouter une récolte pour cette culture"
        ' 
        ' ToolStripSeparator8
        ' 
        ToolStripSeparator8.Name = "ToolStripSeparator8"
        ToolStripSeparator8.Size = New Size(269, 6)
        ' 
        ' mnuCultivationLV_addCultivation
        ' 
        mnuCultivationLV_addCultivation.Image = My.Resources.Resources.plantation
        mnuCultivationLV_addCultivation.Name = "mnuCultivationLV_addCultivation"
        mnuCultivationLV_addCultivation.Size = New Size(272, 22)
        mnuCultivationLV_addCultivation.Text = "Ajouter une culture"
        ' 
        ' ToolStripSeparator2
        ' 
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(269, 6)
        ' 
        ' mnuCultivationLV_backLWishList
        ' 
        mnuCultivationLV_backLWishList.Image = My.Resources.Resources.removefromlist
        mnuCultivationLV_backLWishList.Name = "mnuCultivationLV_backLWishList"
        mnuCultivationLV_backLWishList.Size = New Size(272, 22)
        mnuCultivationLV_backLWishList.Text = "Remettre dans ma liste de souhait"
        ' 
        ' mnuCultivationLV_Delete
        ' 
        mnuCultivationLV_Delete.Image = My.Resources.Resources.delete
        mnuCultivationLV_Delete.Name = "mnuCultivationLV_Delete"
        mnuCultivationLV_Delete.Size = New Size(272, 22)
        mnuCultivationLV_Delete.Text = "Supprimer"
        ' 
        ' ToolStripSeparator4
        ' 
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New Size(269, 6)
        ' 
        ' mnuCultivationLV_Cut
        ' 
        mnuCultivationLV_Cut.Name = "mnuCultivationLV_Cut"
        mnuCultivationLV_Cut.Size = New Size(272, 22)
        mnuCultivationLV_Cut.Text = "Couper"
        ' 
        ' mnuCultivationLV_Copy
        ' 
        mnuCultivationLV_Copy.Name = "mnuCultivationLV_Copy"
        mnuCultivationLV_Copy.Size = New Size(272, 22)
        mnuCultivationLV_Copy.Text = "Copier"
        ' 
        ' mnuCultivationLV_Paste_Superpose
        ' 
        mnuCultivationLV_Paste_Superpose.Name = "mnuCultivationLV_Paste_Superpose"
        mnuCultivationLV_Paste_Superpose.Size = New Size(272, 22)
        mnuCultivationLV_Paste_Superpose.Text = "Coller en superposant"
        ' 
        ' mnuCultivationLV_Paste_Insert
        ' 
        mnuCultivationLV_Paste_Insert.Name = "mnuCultivationLV_Paste_Insert"
        mnuCultivationLV_Paste_Insert.Size = New Size(272, 22)
        mnuCultivationLV_Paste_Insert.Text = "Coller en insérant"
        ' 
        ' tcBottom
        ' 
        tcBottom.Controls.Add(TabPage1)
        tcBottom.Controls.Add(TabPage5)
        tcBottom.Controls.Add(TabPage2)
        tcBottom.Controls.Add(TabPage6)
        tcBottom.Controls.Add(TabPage7)
        tcBottom.Controls.Add(TabPage3)
        tcBottom.Controls.Add(TabPage4)
        tcBottom.Controls.Add(TabPage8)
        tcBottom.Dock = DockStyle.Fill
        tcBottom.Location = New Point(0, 0)
        tcBottom.Margin = New Padding(2)
        tcBottom.Name = "tcBottom"
        tcBottom.SelectedIndex = 0
        tcBottom.Size = New Size(739, 241)
        tcBottom.TabIndex = 0
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(ToolStrip10)
        TabPage1.Controls.Add(lvBedsPlantsTypesPlanned)
        TabPage1.Controls.Add(rbPlantsTypesPlanned)
        TabPage1.Controls.Add(cbGroupPlanned)
        TabPage1.Controls.Add(rbGroupPlanned)
        TabPage1.Controls.Add(rbNoPlanification)
        TabPage1.Controls.Add(Label3)
        TabPage1.Controls.Add(lblLayoutRowsColCount)
        TabPage1.Controls.Add(txtLayoutColCount)
        TabPage1.Controls.Add(txtLayoutRowsCount)
        TabPage1.Controls.Add(cbCultivationsLayouts)
        TabPage1.Controls.Add(Label1)
        TabPage1.Location = New Point(4, 24)
        TabPage1.Margin = New Padding(2)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(2)
        TabPage1.Size = New Size(731, 213)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Planification"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' ToolStrip10
        ' 
        ToolStrip10.Items.AddRange(New ToolStripItem() {lblCurrentBedLabel, ToolStripSeparator19, butUpdateBedLayout, tslWarningSave_seasonBed})
        ToolStrip10.Location = New Point(2, 2)
        ToolStrip10.Name = "ToolStrip10"
        ToolStrip10.Size = New Size(727, 25)
        ToolStrip10.TabIndex = 27
        ToolStrip10.Text = "ToolStrip10"
        ' 
        ' lblCurrentBedLabel
        ' 
        lblCurrentBedLabel.BackColor = Color.Transparent
        lblCurrentBedLabel.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point)
        lblCurrentBedLabel.Name = "lblCurrentBedLabel"
        lblCurrentBedLabel.Size = New Size(168, 22)
        lblCurrentBedLabel.Text = "(aucune planche sélectionnée)"
        ' 
        ' ToolStripSeparator19
        ' 
        ToolStripSeparator19.Name = "ToolStripSeparator19"
        ToolStripSeparator19.Size = New Size(6, 25)
        ' 
        ' butUpdateBedLayout
        ' 
        butUpdateBedLayout.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        butUpdateBedLayout.Image = My.Resources.Resources.save
        butUpdateBedLayout.ImageTransparentColor = Color.Magenta
        butUpdateBedLayout.Name = "butUpdateBedLayout"
        butUpdateBedLayout.Size = New Size(66, 22)
        butUpdateBedLayout.Text = "Sauver"
        ' 
        ' tslWarningSave_seasonBed
        ' 
        tslWarningSave_seasonBed.Image = CType(resources.GetObject("tslWarningSave_seasonBed.Image"), Image)
        tslWarningSave_seasonBed.Name = "tslWarningSave_seasonBed"
        tslWarningSave_seasonBed.Size = New Size(147, 22)
        tslWarningSave_seasonBed.Text = "N'oubliez pas de sauver"
        tslWarningSave_seasonBed.Visible = False
        ' 
        ' lvBedsPlantsTypesPlanned
        ' 
        lvBedsPlantsTypesPlanned.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        lvBedsPlantsTypesPlanned.CheckBoxes = True
        lvBedsPlantsTypesPlanned.Columns.AddRange(New ColumnHeader() {colBedPlantTypeLabel, colBedPlantTypeID, colSeasonM1, colSeasonM2})
        lvBedsPlantsTypesPlanned.GridLines = True
        lvBedsPlantsTypesPlanned.HeaderStyle = ColumnHeaderStyle.Nonclickable
        lvBedsPlantsTypesPlanned.Location = New Point(317, 116)
        lvBedsPlantsTypesPlanned.Name = "lvBedsPlantsTypesPlanned"
        lvBedsPlantsTypesPlanned.Size = New Size(406, 66)
        lvBedsPlantsTypesPlanned.TabIndex = 25
        lvBedsPlantsTypesPlanned.UseCompatibleStateImageBehavior = False
        lvBedsPlantsTypesPlanned.View = View.Details
        ' 
        ' colBedPlantTypeLabel
        ' 
        colBedPlantTypeLabel.Text = "Espèce"
        colBedPlantTypeLabel.Width = 180
        ' 
        ' colBedPlantTypeID
        ' 
        colBedPlantTypeID.Width = 0
        ' 
        ' colSeasonM1
        ' 
        colSeasonM1.Text = "Déjà planté S-1"
        colSeasonM1.Width = 95
        ' 
        ' colSeasonM2
        ' 
        colSeasonM2.Text = "Déjà planté S-2"
        colSeasonM2.Width = 95
        ' 
        ' rbPlantsTypesPlanned
        ' 
        rbPlantsTypesPlanned.AutoSize = True
        rbPlantsTypesPlanned.Location = New Point(130, 113)
        rbPlantsTypesPlanned.Name = "rbPlantsTypesPlanned"
        rbPlantsTypesPlanned.Size = New Size(146, 19)
        rbPlantsTypesPlanned.TabIndex = 24
        rbPlantsTypesPlanned.TabStop = True
        rbPlantsTypesPlanned.Text = "Espèces sélectionnées :"
        rbPlantsTypesPlanned.UseVisualStyleBackColor = True
        ' 
        ' cbGroupPlanned
        ' 
        cbGroupPlanned.DropDownStyle = ComboBoxStyle.DropDownList
        cbGroupPlanned.FormattingEnabled = True
        cbGroupPlanned.Location = New Point(317, 87)
        cbGroupPlanned.Name = "cbGroupPlanned"
        cbGroupPlanned.Size = New Size(406, 23)
        cbGroupPlanned.TabIndex = 22
        ' 
        ' rbGroupPlanned
        ' 
        rbGroupPlanned.AutoSize = True
        rbGroupPlanned.Location = New Point(130, 88)
        rbGroupPlanned.Name = "rbGroupPlanned"
        rbGroupPlanned.Size = New Size(125, 19)
        rbGroupPlanned.TabIndex = 20
        rbGroupPlanned.TabStop = True
        rbGroupPlanned.Text = "Un groupe favoris :"
        rbGroupPlanned.UseVisualStyleBackColor = True
        ' 
        ' rbNoPlanification
        ' 
        rbNoPlanification.AutoSize = True
        rbNoPlanification.Location = New Point(130, 63)
        rbNoPlanification.Name = "rbNoPlanification"
        rbNoPlanification.Size = New Size(75, 19)
        rbNoPlanification.TabIndex = 18
        rbNoPlanification.TabStop = True
        rbNoPlanification.Text = "Désactivé"
        rbNoPlanification.UseVisualStyleBackColor = True
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(6, 63)
        Label3.Name = "Label3"
        Label3.Size = New Size(100, 15)
        Label3.TabIndex = 17
        Label3.Text = "Culture planifiée :"
        ' 
        ' lblLayoutRowsColCount
        ' 
        lblLayoutRowsColCount.AutoSize = True
        lblLayoutRowsColCount.Location = New Point(353, 37)
        lblLayoutRowsColCount.Name = "lblLayoutRowsColCount"
        lblLayoutRowsColCount.Size = New Size(13, 15)
        lblLayoutRowsColCount.TabIndex = 14
        lblLayoutRowsColCount.Text = "x"
        lblLayoutRowsColCount.Visible = False
        ' 
        ' txtLayoutColCount
        ' 
        txtLayoutColCount.Location = New Point(370, 33)
        txtLayoutColCount.Name = "txtLayoutColCount"
        txtLayoutColCount.Size = New Size(30, 23)
        txtLayoutColCount.TabIndex = 5
        txtLayoutColCount.TextAlign = HorizontalAlignment.Center
        txtLayoutColCount.Visible = False
        ' 
        ' txtLayoutRowsCount
        ' 
        txtLayoutRowsCount.Location = New Point(317, 33)
        txtLayoutRowsCount.Name = "txtLayoutRowsCount"
        txtLayoutRowsCount.Size = New Size(30, 23)
        txtLayoutRowsCount.TabIndex = 3
        txtLayoutRowsCount.TextAlign = HorizontalAlignment.Center
        txtLayoutRowsCount.Visible = False
        ' 
        ' cbCultivationsLayouts
        ' 
        cbCultivationsLayouts.DropDownStyle = ComboBoxStyle.DropDownList
        cbCultivationsLayouts.Enabled = False
        cbCultivationsLayouts.FormattingEnabled = True
        cbCultivationsLayouts.Location = New Point(130, 33)
        cbCultivationsLayouts.Name = "cbCultivationsLayouts"
        cbCultivationsLayouts.Size = New Size(181, 23)
        cbCultivationsLayouts.TabIndex = 1
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(5, 36)
        Label1.Name = "Label1"
        Label1.Size = New Size(72, 15)
        Label1.TabIndex = 0
        Label1.Text = "Disposition :"
        ' 
        ' TabPage5
        ' 
        TabPage5.Controls.Add(ToolStrip9)
        TabPage5.Controls.Add(txtSeasonBedNote)
        TabPage5.Location = New Point(4, 24)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New Padding(3)
        TabPage5.Size = New Size(731, 213)
        TabPage5.TabIndex = 4
        TabPage5.Text = "Notes"
        TabPage5.UseVisualStyleBackColor = True
        ' 
        ' ToolStrip9
        ' 
        ToolStrip9.Items.AddRange(New ToolStripItem() {butUpdateBedSeasonNote, tslWarningSave_bedNote})
        ToolStrip9.Location = New Point(3, 3)
        ToolStrip9.Name = "ToolStrip9"
        ToolStrip9.Size = New Size(725, 25)
        ToolStrip9.TabIndex = 17
        ToolStrip9.Text = "ToolStrip9"
        ' 
        ' butUpdateBedSeasonNote
        ' 
        butUpdateBedSeasonNote.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point)
        butUpdateBedSeasonNote.Image = My.Resources.Resources.save
        butUpdateBedSeasonNote.ImageTransparentColor = Color.Magenta
        butUpdateBedSeasonNote.Name = "butUpdateBedSeasonNote"
        butUpdateBedSeasonNote.Size = New Size(66, 22)
        butUpdateBedSeasonNote.Text = "Sauver"
        ' 
        ' tslWarningSave_bedNote
        ' 
        tslWarningSave_bedNote.Image = CType(resources.GetObject("tslWarningSave_bedNote.Image"), Image)
        tslWarningSave_bedNote.Name = "tslWarningSave_bedNote"
        tslWarningSave_bedNote.Size = New Size(147, 22)
        tslWarningSave_bedNote.Text = "N'oubliez pas de sauver"
        tslWarningSave_bedNote.Visible = False
        ' 
        ' txtSeasonBedNote
        ' 
        txtSeasonBedNote.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        txtSeasonBedNote.Location = New Point(3, 31)
        txtSeasonBedNote.Multiline = True
        txtSeasonBedNote.Name = "txtSeasonBedNote"
        txtSeasonBedNote.ScrollBars = ScrollBars.Vertical
        txtSeasonBedNote.Size = New Size(725, 179)
        txtSeasonBedNote.TabIndex = 16
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(ToolStrip7)
        TabPage2.Controls.Add(lvBedTaskHistory)
        TabPage2.Location = New Point(4, 24)
        TabPage2.Margin = New Padding(2)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(2)
        TabPage2.Size = New Size(731, 213)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Historique"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' ToolStrip7
        ' 
        ToolStrip7.Items.AddRange(New ToolStripItem() {butBedTaskAdd, butBedTaskDelete, butBedPlanning})
        ToolStrip7.Location = New Point(2, 2)
        ToolStrip7.Name = "ToolStrip7"
        ToolStrip7.Size = New Size(727, 25)
        ToolStrip7.TabIndex = 3
        ToolStrip7.Text = "ToolStrip7"
        ' 
        ' butBedTaskAdd
        ' 
        butBedTaskAdd.Image = My.Resources.Resources.add
        butBedTaskAdd.ImageTransparentColor = Color.Magenta
        butBedTaskAdd.Name = "butBedTaskAdd"
        butBedTaskAdd.Size = New Size(121, 22)
        butBedTaskAdd.Text = "Ajouter une tâche"
        ' 
        ' butBedTaskDelete
        ' 
        butBedTaskDelete.Image = My.Resources.Resources.delete
        butBedTaskDelete.ImageTransparentColor = Color.Magenta
        butBedTaskDelete.Name = "butBedTaskDelete"
        butBedTaskDelete.Size = New Size(85, 22)
        butBedTaskDelete.Text = "Supprimer "
        ' 
        ' butBedPlanning
        ' 
        butBedPlanning.Image = My.Resources.Resources.calendar
        butBedPlanning.ImageTransparentColor = Color.Magenta
        butBedPlanning.Name = "butBedPlanning"
        butBedPlanning.Size = New Size(74, 22)
        butBedPlanning.Text = "Planning"
        ' 
        ' lvBedTaskHistory
        ' 
        lvBedTaskHistory.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvBedTaskHistory.Columns.AddRange(New ColumnHeader() {colScheduleTaskType, colSchedulePlant, colScheduleID, colScheduleTaskTypeCode})
        lvBedTaskHistory.FullRowSelect = True
        lvBedTaskHistory.GridLines = True
        lvBedTaskHistory.Location = New Point(0, 30)
        lvBedTaskHistory.Name = "lvBedTaskHistory"
        lvBedTaskHistory.Size = New Size(726, 178)
        lvBedTaskHistory.TabIndex = 2
        lvBedTaskHistory.UseCompatibleStateImageBehavior = False
        lvBedTaskHistory.View = View.Details
        ' 
        ' colScheduleTaskType
        ' 
        colScheduleTaskType.Text = "Tâche"
        colScheduleTaskType.Width = 200
        ' 
        ' colSchedulePlant
        ' 
        colSchedulePlant.Text = "Culture"
        colSchedulePlant.Width = 200
        ' 
        ' colScheduleID
        ' 
        colScheduleID.Text = "ID"
        colScheduleID.Width = 0
        ' 
        ' colScheduleTaskTypeCode
        ' 
        colScheduleTaskTypeCode.Text = "Type"
        colScheduleTaskTypeCode.Width = 0
        ' 
        ' TabPage6
        ' 
        TabPage6.Controls.Add(lvHarvest)
        TabPage6.Controls.Add(tsHarvest)
        TabPage6.Location = New Point(4, 24)
        TabPage6.Name = "TabPage6"
        TabPage6.Size = New Size(731, 213)
        TabPage6.TabIndex = 5
        TabPage6.Text = "Récoltes"
        TabPage6.UseVisualStyleBackColor = True
        ' 
        ' lvHarvest
        ' 
        lvHarvest.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvHarvest.Columns.AddRange(New ColumnHeader() {colHarvetPlantLabel, colHarvetQty, colHarvetWeightEquiv, colHarvetFrom, colHarvetTo, colHarvetTaskID})
        lvHarvest.GridLines = True
        lvHarvest.Location = New Point(3, 28)
        lvHarvest.Name = "lvHarvest"
        lvHarvest.Size = New Size(725, 182)
        lvHarvest.TabIndex = 1
        lvHarvest.UseCompatibleStateImageBehavior = False
        lvHarvest.View = View.Details
        ' 
        ' colHarvetPlantLabel
        ' 
        colHarvetPlantLabel.Text = "Culture"
        colHarvetPlantLabel.Width = 150
        ' 
        ' colHarvetQty
        ' 
        colHarvetQty.Text = "Qté"
        colHarvetQty.TextAlign = HorizontalAlignment.Right
        colHarvetQty.Width = 100
        ' 
        ' colHarvetWeightEquiv
        ' 
        colHarvetWeightEquiv.Text = "Poids équiv."
        colHarvetWeightEquiv.TextAlign = HorizontalAlignment.Right
        colHarvetWeightEquiv.Width = 100
        ' 
        ' colHarvetFrom
        ' 
        colHarvetFrom.Text = "Première récolte"
        colHarvetFrom.Width = 100
        ' 
        ' colHarvetTo
        ' 
        colHarvetTo.Text = "Dernière récolte"
        colHarvetTo.Width = 100
        ' 
        ' colHarvetTaskID
        ' 
        colHarvetTaskID.Text = "ID"
        colHarvetTaskID.Width = 0
        ' 
        ' tsHarvest
        ' 
        tsHarvest.Items.AddRange(New ToolStripItem() {butAddHarvest, ToolStripSeparator14, ToolStripLabel7, lblTotalHarvest})
        tsHarvest.Location = New Point(0, 0)
        tsHarvest.Name = "tsHarvest"
        tsHarvest.Size = New Size(731, 25)
        tsHarvest.TabIndex = 0
        tsHarvest.Text = "ToolStrip8"
        ' 
        ' butAddHarvest
        ' 
        butAddHarvest.Image = My.Resources.Resources.basket
        butAddHarvest.ImageTransparentColor = Color.Magenta
        butAddHarvest.Name = "butAddHarvest"
        butAddHarvest.Size = New Size(113, 22)
        butAddHarvest.Text = "Nouvelle récolte"
        ' 
        ' ToolStripSeparator14
        ' 
        ToolStripSeparator14.Name = "ToolStripSeparator14"
        ToolStripSeparator14.Size = New Size(6, 25)
        ' 
        ' ToolStripLabel7
        ' 
        ToolStripLabel7.Name = "ToolStripLabel7"
        ToolStripLabel7.Size = New Size(71, 22)
        ToolStripLabel7.Text = "Total récolte"
        ' 
        ' lblTotalHarvest
        ' 
        lblTotalHarvest.Name = "lblTotalHarvest"
        lblTotalHarvest.Size = New Size(29, 22)
        lblTotalHarvest.Text = "0 kg"
        ' 
        ' TabPage7
        ' 
        TabPage7.Controls.Add(ToolStrip4)
        TabPage7.Controls.Add(lvStats)
        TabPage7.Location = New Point(4, 24)
        TabPage7.Name = "TabPage7"
        TabPage7.Size = New Size(731, 213)
        TabPage7.TabIndex = 7
        TabPage7.Text = "Statistiques"
        TabPage7.UseVisualStyleBackColor = True
        ' 
        ' ToolStrip4
        ' 
        ToolStrip4.Items.AddRange(New ToolStripItem() {butRefreshStats})
        ToolStrip4.Location = New Point(0, 0)
        ToolStrip4.Name = "ToolStrip4"
        ToolStrip4.Size = New Size(731, 25)
        ToolStrip4.TabIndex = 17
        ToolStrip4.Text = "ToolStrip4"
        ' 
        ' butRefreshStats
        ' 
        butRefreshStats.Image = My.Resources.Resources.refresh
        butRefreshStats.ImageTransparentColor = Color.Magenta
        butRefreshStats.Name = "butRefreshStats"
        butRefreshStats.Size = New Size(77, 22)
        butRefreshStats.Text = "Rafraichir"
        ' 
        ' lvStats
        ' 
        lvStats.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvStats.BorderStyle = BorderStyle.None
        lvStats.Columns.AddRange(New ColumnHeader() {ColumnHeader1, ColumnHeader2})
        lvStats.GridLines = True
        lvStats.HeaderStyle = ColumnHeaderStyle.None
        lvStats.Items.AddRange(New ListViewItem() {ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17})
        lvStats.Location = New Point(3, 28)
        lvStats.MultiSelect = False
        lvStats.Name = "lvStats"
        lvStats.Size = New Size(725, 182)
        lvStats.TabIndex = 16
        lvStats.UseCompatibleStateImageBehavior = False
        lvStats.View = View.Details
        ' 
        ' ColumnHeader1
        ' 
        ColumnHeader1.Text = "Info"
        ColumnHeader1.Width = 250
        ' 
        ' ColumnHeader2
        ' 
        ColumnHeader2.Text = "Valeur"
        ColumnHeader2.TextAlign = HorizontalAlignment.Right
        ColumnHeader2.Width = 150
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(lvListContent)
        TabPage3.Controls.Add(ToolStrip5)
        TabPage3.Location = New Point(4, 24)
        TabPage3.Margin = New Padding(2)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(731, 213)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Listes"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' lvListContent
        ' 
        lvListContent.AllowDrop = True
        lvListContent.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvListContent.Columns.AddRange(New ColumnHeader() {colListLabel, colListDistance, colListSupplier, colListJan1, colListJan2, colListFeb1, colListFeb2, colListMar1, colListMar2, colListApr1, colListApr2, colListMay1, colListMay2, colListJun1, colListJun2, colListJul1, colListJul2, colListAug1, colListAug2, colListSep1, colListSep2, colListOct1, colListOct2, colListNov1, colListNov2, colListDec1, colListDec2, colListListPlantID, colListListID, colListPlantID, colListTimelineID, colListPlantTypeID})
        lvListContent.ContextMenuStrip = cmsListsContentListview
        lvListContent.FullRowSelect = True
        lvListContent.Location = New Point(3, 28)
        lvListContent.Name = "lvListContent"
        lvListContent.Size = New Size(725, 182)
        lvListContent.TabIndex = 2
        lvListContent.UseCompatibleStateImageBehavior = False
        lvListContent.View = View.Details
        ' 
        ' colListLabel
        ' 
        colListLabel.Text = "Variété"
        colListLabel.Width = 250
        ' 
        ' colListDistance
        ' 
        colListDistance.Text = "Distance"
        ' 
        ' colListSupplier
        ' 
        colListSupplier.Text = "Fournisseur"
        colListSupplier.Width = 100
        ' 
        ' colListJan1
        ' 
        colListJan1.Text = "J"
        colListJan1.Width = 25
        ' 
        ' colListJan2
        ' 
        colListJan2.Text = "J"
        colListJan2.Width = 25
        ' 
        ' colListFeb1
        ' 
        colListFeb1.Text = "F"
        colListFeb1.Width = 25
        ' 
        ' colListFeb2
        ' 
        colListFeb2.Text = "F"
        colListFeb2.Width = 25
        ' 
        ' colListMar1
        ' 
        colListMar1.Text = "M"
        colListMar1.Width = 25
        ' 
        ' colListMar2
        ' 
        colListMar2.Text = "M"
        colListMar2.Width = 25
        ' 
        ' colListApr1
        ' 
        colListApr1.Text = "A"
        colListApr1.Width = 25
        ' 
        ' colListApr2
        ' 
        colListApr2.Text = "A"
        colListApr2.Width = 25
        ' 
        ' colListMay1
        ' 
        colListMay1.Text = "M"
        colListMay1.Width = 25
        ' 
        ' colListMay2
        ' 
        colListMay2.Text = "M"
        colListMay2.Width = 25
        ' 
        ' colListJun1
        ' 
        colListJun1.Text = "J"
        colListJun1.Width = 25
        ' 
        ' colListJun2
        ' 
        colListJun2.Text = "J"
        colListJun2.Width = 25
        ' 
        ' colListJul1
        ' 
        colListJul1.Text = "J"
        colListJul1.Width = 25
        ' 
        ' colListJul2
        ' 
        colListJul2.Text = "J"
        colListJul2.Width = 25
        ' 
        ' colListAug1
        ' 
        colListAug1.Text = "A"
        colListAug1.Width = 25
        ' 
        ' colListAug2
        ' 
        colListAug2.Text = "A"
        colListAug2.Width = 25
        ' 
        ' colListSep1
        ' 
        colListSep1.Text = "S"
        colListSep1.Width = 25
        ' 
        ' colListSep2
        ' 
        colListSep2.Text = "S"
        colListSep2.Width = 25
        ' 
        ' colListOct1
        ' 
        colListOct1.Text = "O"
        colListOct1.Width = 25
        ' 
        ' colListOct2
        ' 
        colListOct2.Text = "O"
        colListOct2.Width = 25
        ' 
        ' colListNov1
        ' 
        colListNov1.Text = "N"
        colListNov1.Width = 25
        ' 
        ' colListNov2
        ' 
        colListNov2.Text = "N"
        colListNov2.Width = 25
        ' 
        ' colListDec1
        ' 
        colListDec1.Text = "D"
        colListDec1.Width = 25
        ' 
        ' colListDec2
        ' 
        colListDec2.Text = "D"
        colListDec2.Width = 25
        ' 
        ' colListListPlantID
        ' 
        colListListPlantID.Text = "ListPlantID"
        colListListPlantID.Width = 0
        ' 
        ' colListListID
        ' 
        colListListID.Text = "ListID"
        colListListID.Width = 0
        ' 
        ' colListPlantID
        ' 
        colListPlantID.Text = "PlantID"
        colListPlantID.Width = 0
        ' 
        ' colListTimelineID
        ' 
        colListTimelineID.Text = "TimelineID"
        colListTimelineID.Width = 0
        ' 
        ' colListPlantTypeID
        ' 
        colListPlantTypeID.Text = "PlantTypeID"
        colListPlantTypeID.Width = 0
        ' 
        ' cmsListsContentListview
        ' 
        cmsListsContentListview.Items.AddRange(New ToolStripItem() {mnuListsContentLV_moveToSelectedBed, mnuListsContentLV_copyToSelectedBed, mnuListsContentLV_ShowPlantDetail, ToolStripSeparator7, mnuListsContentLV_Remove})
        cmsListsContentListview.Name = "cmsListsContentListview"
        cmsListsContentListview.Size = New Size(236, 98)
        ' 
        ' mnuListsContentLV_moveToSelectedBed
        ' 
        mnuListsContentLV_moveToSelectedBed.Name = "mnuListsContentLV_moveToSelectedBed"
        mnuListsContentLV_moveToSelectedBed.Size = New Size(235, 22)
        mnuListsContentLV_moveToSelectedBed.Text = "Déplacer vers la planche active"
        ' 
        ' mnuListsContentLV_copyToSelectedBed
        ' 
        mnuListsContentLV_copyToSelectedBed.Name = "mnuListsContentLV_copyToSelectedBed"
        mnuListsContentLV_copyToSelectedBed.Size = New Size(235, 22)
        mnuListsContentLV_copyToSelectedBed.Text = "Copier vers la planche active"
        ' 
        ' mnuListsContentLV_ShowPlantDetail
        ' 
        mnuListsContentLV_ShowPlantDetail.Name = "mnuListsContentLV_ShowPlantDetail"
        mnuListsContentLV_ShowPlantDetail.Size = New Size(235, 22)
        mnuListsContentLV_ShowPlantDetail.Text = "Afficher la fiche de la plante"
        ' 
        ' ToolStripSeparator7
        ' 
        ToolStripSeparator7.Name = "ToolStripSeparator7"
        ToolStripSeparator7.Size = New Size(232, 6)
        ' 
        ' mnuListsContentLV_Remove
        ' 
        mnuListsContentLV_Remove.Name = "mnuListsContentLV_Remove"
        mnuListsContentLV_Remove.Size = New Size(235, 22)
        mnuListsContentLV_Remove.Text = "Retirer de la liste"
        ' 
        ' ToolStrip5
        ' 
        ToolStrip5.Items.AddRange(New ToolStripItem() {ToolStripLabel3, cbLists, ToolStripSeparator10, mnuList, ToolStripSeparator11, mnuListSearch, ToolStripSeparator12, ToolStripDropDownButton1})
        ToolStrip5.Location = New Point(0, 0)
        ToolStrip5.Name = "ToolStrip5"
        ToolStrip5.Size = New Size(731, 25)
        ToolStrip5.TabIndex = 1
        ToolStrip5.Text = "ToolStrip5"
        ' 
        ' ToolStripLabel3
        ' 
        ToolStripLabel3.Image = My.Resources.Resources.list
        ToolStripLabel3.Name = "ToolStripLabel3"
        ToolStripLabel3.Size = New Size(98, 22)
        ToolStripLabel3.Text = "Liste affichée :"
        ' 
        ' cbLists
        ' 
        cbLists.DropDownStyle = ComboBoxStyle.DropDownList
        cbLists.Name = "cbLists"
        cbLists.Size = New Size(200, 25)
        ' 
        ' ToolStripSeparator10
        ' 
        ToolStripSeparator10.Name = "ToolStripSeparator10"
        ToolStripSeparator10.Size = New Size(6, 25)
        ' 
        ' mnuList
        ' 
        mnuList.DropDownItems.AddRange(New ToolStripItem() {mnuList_New, mnuList_Rename, mnuList_Delete})
        mnuList.Image = My.Resources.Resources.edit
        mnuList.ImageTransparentColor = Color.Magenta
        mnuList.Name = "mnuList"
        mnuList.Size = New Size(152, 22)
        mnuList.Text = "Personnaliser les listes"
        ' 
        ' mnuList_New
        ' 
        mnuList_New.Image = My.Resources.Resources.add
        mnuList_New.Name = "mnuList_New"
        mnuList_New.Size = New Size(238, 22)
        mnuList_New.Text = "Créer une nouvelle liste"
        ' 
        ' mnuList_Rename
        ' 
        mnuList_Rename.Image = My.Resources.Resources.rename
        mnuList_Rename.Name = "mnuList_Rename"
        mnuList_Rename.Size = New Size(238, 22)
        mnuList_Rename.Text = "Renommer la liste sélectionnée"
        ' 
        ' mnuList_Delete
        ' 
        mnuList_Delete.Image = My.Resources.Resources.delete
        mnuList_Delete.Name = "mnuList_Delete"
        mnuList_Delete.Size = New Size(238, 22)
        mnuList_Delete.Text = "Supprimer la liste sélectionnée"
        ' 
        ' ToolStripSeparator11
        ' 
        ToolStripSeparator11.Name = "ToolStripSeparator11"
        ToolStripSeparator11.Size = New Size(6, 25)
        ' 
        ' mnuListSearch
        ' 
        mnuListSearch.Image = My.Resources.Resources.search
        mnuListSearch.ImageTransparentColor = Color.Magenta
        mnuListSearch.Name = "mnuListSearch"
        mnuListSearch.Size = New Size(86, 22)
        mnuListSearch.Text = "Rechercher"
        ' 
        ' ToolStripSeparator12
        ' 
        ToolStripSeparator12.Name = "ToolStripSeparator12"
        ToolStripSeparator12.Size = New Size(6, 25)
        ' 
        ' ToolStripDropDownButton1
        ' 
        ToolStripDropDownButton1.DropDownItems.AddRange(New ToolStripItem() {NomToolStripMenuItem, FournisseurToolStripMenuItem, PlanningToolStripMenuItem})
        ToolStripDropDownButton1.Image = My.Resources.Resources.sort
        ToolStripDropDownButton1.ImageTransparentColor = Color.Magenta
        ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        ToolStripDropDownButton1.Size = New Size(78, 22)
        ToolStripDropDownButton1.Text = "Trier par"
        ' 
        ' NomToolStripMenuItem
        ' 
        NomToolStripMenuItem.Name = "NomToolStripMenuItem"
        NomToolStripMenuItem.Size = New Size(135, 22)
        NomToolStripMenuItem.Text = "Nom"
        ' 
        ' FournisseurToolStripMenuItem
        ' 
        FournisseurToolStripMenuItem.Name = "FournisseurToolStripMenuItem"
        FournisseurToolStripMenuItem.Size = New Size(135, 22)
        FournisseurToolStripMenuItem.Text = "Fournisseur"
        ' 
        ' PlanningToolStripMenuItem
        ' 
        PlanningToolStripMenuItem.Name = "PlanningToolStripMenuItem"
        PlanningToolStripMenuItem.Size = New Size(135, 22)
        PlanningToolStripMenuItem.Text = "Planning"
        ' 
        ' TabPage4
        ' 
        TabPage4.Controls.Add(lvSearchContent)
        TabPage4.Controls.Add(ToolStrip3)
        TabPage4.Location = New Point(4, 24)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New Padding(3)
        TabPage4.Size = New Size(731, 213)
        TabPage4.TabIndex = 6
        TabPage4.Text = "Recherche"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' lvSearchContent
        ' 
        lvSearchContent.AllowDrop = True
        lvSearchContent.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lvSearchContent.Columns.AddRange(New ColumnHeader() {colSearchLabel, colSearchDistance, colSearchSupplier, colSearchJan1, colSearchJan2, colSearchFeb1, colSearchFeb2, colSearchMar1, colSearchMar2, colSearchApr1, colSearchApr2, colSearchMay1, colSearchMay2, colSearchJun1, colSearchJun2, colSearchJul1, colSearchJul2, colSearchAug1, colSearchAug2, colSearchSep1, colSearchSep2, colSearchOct1, colSearchOct2, colSearchNov1, colSearchNov2, colSearchDec1, colSearchDec2, colSearchPlantID, colSearchTimelineID, colSearchPlantTypeID})
        lvSearchContent.ContextMenuStrip = cmsListsContentListview
        lvSearchContent.FullRowSelect = True
        lvSearchContent.Location = New Point(3, 31)
        lvSearchContent.Name = "lvSearchContent"
        lvSearchContent.Size = New Size(725, 179)
        lvSearchContent.TabIndex = 3
        lvSearchContent.UseCompatibleStateImageBehavior = False
        lvSearchContent.View = View.Details
        ' 
        ' colSearchLabel
        ' 
        colSearchLabel.Text = "Variété"
        colSearchLabel.Width = 250
        ' 
        ' colSearchDistance
        ' 
        colSearchDistance.Text = "Distance"
        ' 
        ' colSearchSupplier
        ' 
        colSearchSupplier.Text = "Fournisseur"
        colSearchSupplier.Width = 100
        ' 
        ' colSearchJan1
        ' 
        colSearchJan1.Text = "J"
        colSearchJan1.Width = 25
        ' 
        ' colSearchJan2
        ' 
        colSearchJan2.Text = "J"
        colSearchJan2.Width = 25
        ' 
        ' colSearchFeb1
        ' 
        colSearchFeb1.Text = "F"
        colSearchFeb1.Width = 25
        ' 
        ' colSearchFeb2
        ' 
        colSearchFeb2.Text = "F"
        colSearchFeb2.Width = 25
        ' 
        ' colSearchMar1
        ' 
        colSearchMar1.Text = "M"
        colSearchMar1.Width = 25
        ' 
        ' colSearchMar2
        ' 
        colSearchMar2.Text = "M"
        colSearchMar2.Width = 25
        ' 
        ' colSearchApr1
        ' 
        colSearchApr1.Text = "A"
        colSearchApr1.Width = 25
        ' 
        ' colSearchApr2
        ' 
        colSearchApr2.Text = "A"
        colSearchApr2.Width = 25
        ' 
        ' colSearchMay1
        ' 
        colSearchMay1.Text = "M"
        colSearchMay1.Width = 25
        ' 
        ' colSearchMay2
        ' 
        colSearchMay2.Text = "M"
        colSearchMay2.Width = 25
        ' 
        ' colSearchJun1
        ' 
        colSearchJun1.Text = "J"
        colSearchJun1.Width = 25
        ' 
        ' colSearchJun2
        ' 
        colSearchJun2.Text = "J"
        colSearchJun2.Width = 25
        ' 
        ' colSearchJul1
        ' 
        colSearchJul1.Text = "J"
        colSearchJul1.Width = 25
        ' 
        ' colSearchJul2
        ' 
        colSearchJul2.Text = "J"
        colSearchJul2.Width = 25
        ' 
        ' colSearchAug1
        ' 
        colSearchAug1.Text = "A"
        colSearchAug1.Width = 25
        ' 
        ' colSearchAug2
        ' 
        colSearchAug2.Text = "A"
        colSearchAug2.Width = 25
        ' 
        ' colSearchSep1
        ' 
        colSearchSep1.Text = "S"
        colSearchSep1.Width = 25
        ' 
        ' colSearchSep2
        ' 
        colSearchSep2.Text = "S"
        colSearchSep2.Width = 25
        ' 
        ' colSearchOct1
        ' 
        colSearchOct1.Text = "O"
        colSearchOct1.Width = 25
        ' 
        ' colSearchOct2
        ' 
        colSearchOct2.Text = "O"
        colSearchOct2.Width = 25
        ' 
        ' colSearchNov1
        ' 
        colSearchNov1.Text = "N"
        colSearchNov1.Width = 25
        ' 
        ' colSearchNov2
        ' 
        colSearchNov2.Text = "N"
        colSearchNov2.Width = 25
        ' 
        ' colSearchDec1
        ' 
        colSearchDec1.Text = "D"
        colSearchDec1.Width = 25
        ' 
        ' colSearchDec2
        ' 
        colSearchDec2.Text = "D"
        colSearchDec2.Width = 25
        ' 
        ' colSearchPlantID
        ' 
        colSearchPlantID.Text = "PlantID"
        colSearchPlantID.Width = 0
        ' 
        ' colSearchTimelineID
        ' 
        colSearchTimelineID.Text = "TimelineID"
        colSearchTimelineID.Width = 0
        ' 
        ' colSearchPlantTypeID
        ' 
        colSearchPlantTypeID.Text = "PlantTypeID"
        colSearchPlantTypeID.Width = 0
        ' 
        ' ToolStrip3
        ' 
        ToolStrip3.Items.AddRange(New ToolStripItem() {mnuSearchCriteria, mnuSearchRefresh, ToolStripSeparator13, lblSearchResultCount})
        ToolStrip3.Location = New Point(3, 3)
        ToolStrip3.Name = "ToolStrip3"
        ToolStrip3.Size = New Size(725, 25)
        ToolStrip3.TabIndex = 0
        ToolStrip3.Text = "ToolStrip3"
        ' 
        ' mnuSearchCriteria
        ' 
        mnuSearchCriteria.Image = My.Resources.Resources.search
        mnuSearchCriteria.ImageTransparentColor = Color.Magenta
        mnuSearchCriteria.Name = "mnuSearchCriteria"
        mnuSearchCriteria.Size = New Size(174, 22)
        mnuSearchCriteria.Text = "Définir critères de recherche"
        ' 
        ' mnuSearchRefresh
        ' 
        mnuSearchRefresh.DisplayStyle = ToolStripItemDisplayStyle.Image
        mnuSearchRefresh.Image = My.Resources.Resources.refresh
        mnuSearchRefresh.ImageTransparentColor = Color.Magenta
        mnuSearchRefresh.Name = "mnuSearchRefresh"
        mnuSearchRefresh.Size = New Size(23, 22)
        mnuSearchRefresh.Text = "R"
        ' 
        ' ToolStripSeparator13
        ' 
        ToolStripSeparator13.Name = "ToolStripSeparator13"
        ToolStripSeparator13.Size = New Size(6, 25)
        ' 
        ' lblSearchResultCount
        ' 
        lblSearchResultCount.ForeColor = Color.Gray
        lblSearchResultCount.Name = "lblSearchResultCount"
        lblSearchResultCount.Size = New Size(68, 22)
        lblSearchResultCount.Text = "0 résultat(s)"
        ' 
        ' TabPage8
        ' 
        TabPage8.Controls.Add(cbAssociationPlantTypeID)
        TabPage8.Controls.Add(cbShowAssociation)
        TabPage8.Controls.Add(PictureBox1)
        TabPage8.Controls.Add(Label2)
        TabPage8.Location = New Point(4, 24)
        TabPage8.Name = "TabPage8"
        TabPage8.Padding = New Padding(3)
        TabPage8.Size = New Size(731, 213)
        TabPage8.TabIndex = 8
        TabPage8.Text = "Associations"
        TabPage8.UseVisualStyleBackColor = True
        ' 
        ' cbAssociationPlantTypeID
        ' 
        cbAssociationPlantTypeID.DropDownStyle = ComboBoxStyle.DropDownList
        cbAssociationPlantTypeID.FormattingEnabled = True
        cbAssociationPlantTypeID.Location = New Point(336, 24)
        cbAssociationPlantTypeID.Name = "cbAssociationPlantTypeID"
        cbAssociationPlantTypeID.Size = New Size(304, 23)
        cbAssociationPlantTypeID.TabIndex = 3
        ' 
        ' cbShowAssociation
        ' 
        cbShowAssociation.DropDownStyle = ComboBoxStyle.DropDownList
        cbShowAssociation.FormattingEnabled = True
        cbShowAssociation.Items.AddRange(New Object() {"Désactivé", "De toute la planche active", "Seulement des cultures en contact", "D'une espèce en particulier"})
        cbShowAssociation.Location = New Point(26, 24)
        cbShowAssociation.Name = "cbShowAssociation"
        cbShowAssociation.Size = New Size(304, 23)
        cbShowAssociation.TabIndex = 2
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = My.Resources.Resources.association
        PictureBox1.Location = New Point(6, 6)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(16, 16)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 1
        PictureBox1.TabStop = False
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(26, 6)
        Label2.Name = "Label2"
        Label2.Size = New Size(139, 15)
        Label2.TabIndex = 0
        Label2.Text = "Afficher les associations :"
        ' 
        ' StatusStrip1
        ' 
        StatusStrip1.ImageScalingSize = New Size(24, 24)
        StatusStrip1.Items.AddRange(New ToolStripItem() {tslLocalInfo, lblNote})
        StatusStrip1.Location = New Point(0, 639)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Padding = New Padding(1, 0, 10, 0)
        StatusStrip1.Size = New Size(1184, 22)
        StatusStrip1.TabIndex = 4
        StatusStrip1.Text = "StatusStrip1"
        ' 
        ' tslLocalInfo
        ' 
        tslLocalInfo.Name = "tslLocalInfo"
        tslLocalInfo.Size = New Size(34, 17)
        tslLocalInfo.Text = "INFO"
        tslLocalInfo.Visible = False
        ' 
        ' lblNote
        ' 
        lblNote.Name = "lblNote"
        lblNote.Size = New Size(236, 17)
        lblNote.Text = "Bienvenue dans l'éditeur de zone de culture"
        lblNote.Visible = False
        ' 
        ' sfdExportDB
        ' 
        sfdExportDB.FileName = "MyGardens.mdb"
        sfdExportDB.Filter = "Base de donnée (*.mdb)|*.mdb"
        sfdExportDB.Title = "Exporter la base de données"
        ' 
        ' ofdImportDB
        ' 
        ofdImportDB.FileName = "MyGardens.mdb"
        ofdImportDB.Filter = "Base de donnée (*.mdb)|*.mdb"
        ' 
        ' ttHelper
        ' 
        ttHelper.AutoPopDelay = 4000
        ttHelper.InitialDelay = 1500
        ttHelper.ReshowDelay = 100
        ttHelper.ToolTipIcon = ToolTipIcon.Info
        ' 
        ' frmBoard
        ' 
        AllowDrop = True
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1184, 661)
        Controls.Add(scMain)
        Controls.Add(StatusStrip1)
        Controls.Add(ToolStrip1)
        Controls.Add(MenuStrip1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "frmBoard"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Mes cultures"
        WindowState = FormWindowState.Maximized
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        scDesgin.Panel1.ResumeLayout(False)
        scDesgin.Panel1.PerformLayout()
        scDesgin.Panel2.ResumeLayout(False)
        scDesgin.Panel2.PerformLayout()
        CType(scDesgin, ComponentModel.ISupportInitialize).EndInit()
        scDesgin.ResumeLayout(False)
        CType(drawingZoneArea, ComponentModel.ISupportInitialize).EndInit()
        ToolStrip2.ResumeLayout(False)
        ToolStrip2.PerformLayout()
        CType(drawingZoneBed, ComponentModel.ISupportInitialize).EndInit()
        cmsBedDrawingZone.ResumeLayout(False)
        ToolStrip6.ResumeLayout(False)
        ToolStrip6.PerformLayout()
        scMain.Panel1.ResumeLayout(False)
        scMain.Panel2.ResumeLayout(False)
        CType(scMain, ComponentModel.ISupportInitialize).EndInit()
        scMain.ResumeLayout(False)
        scCultivation.Panel1.ResumeLayout(False)
        scCultivation.Panel1.PerformLayout()
        scCultivation.Panel2.ResumeLayout(False)
        CType(scCultivation, ComponentModel.ISupportInitialize).EndInit()
        scCultivation.ResumeLayout(False)
        ToolStrip8.ResumeLayout(False)
        ToolStrip8.PerformLayout()
        cmsCultivationsListview.ResumeLayout(False)
        tcBottom.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        ToolStrip10.ResumeLayout(False)
        ToolStrip10.PerformLayout()
        TabPage5.ResumeLayout(False)
        TabPage5.PerformLayout()
        ToolStrip9.ResumeLayout(False)
        ToolStrip9.PerformLayout()
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        ToolStrip7.ResumeLayout(False)
        ToolStrip7.PerformLayout()
        TabPage6.ResumeLayout(False)
        TabPage6.PerformLayout()
        tsHarvest.ResumeLayout(False)
        tsHarvest.PerformLayout()
        TabPage7.ResumeLayout(False)
        TabPage7.PerformLayout()
        ToolStrip4.ResumeLayout(False)
        ToolStrip4.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        cmsListsContentListview.ResumeLayout(False)
        ToolStrip5.ResumeLayout(False)
        ToolStrip5.PerformLayout()
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        ToolStrip3.ResumeLayout(False)
        ToolStrip3.PerformLayout()
        TabPage8.ResumeLayout(False)
        TabPage8.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
