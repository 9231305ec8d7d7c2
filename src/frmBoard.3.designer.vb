Partial Class frmBoard
    Inherits System.Windows.Forms.Form

    Friend WithEvents colLocation As ColumnHeader
    Friend WithEvents txtLayoutColCount As TextBox
    Friend WithEvents txtLayoutRowsCount As TextBox
    Friend WithEvents drawingZoneBed As PictureBox
    Friend WithEvents colDistance As ColumnHeader
    Friend WithEvents mnuPlantBook As ToolStripMenuItem
    Friend WithEvents lblLayoutRowsColCount As Label
    Friend WithEvents AffichageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuDisplayDrawAllCultivations As ToolStripMenuItem
    Friend WithEvents mnuDisplayShowDistances As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents cmsCultivationsListview As ContextMenuStrip
    Friend WithEvents mnuCultivationLV_backLWishList As ToolStripMenuItem
    Friend WithEvents mnuCultivationLV_Delete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuCultivationLV_Cut As ToolStripMenuItem
    Friend WithEvents mnuCultivationLV_Copy As ToolStripMenuItem
    Friend WithEvents mnuCultivationLV_Paste_Insert As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mnuCultivationLV_addCultivation As ToolStripMenuItem
    Friend WithEvents cmsBedDrawingZone As ContextMenuStrip
    Friend WithEvents CollerToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SupprimerToutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuCultivationLV_Paste_Superpose As ToolStripMenuItem
    Friend WithEvents mnuCultivationLV_editCultivation As ToolStripMenuItem
    Friend WithEvents mnuCultivationLV_showBed As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ListeDesCulturesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuLVCult_ShowOnlyBed As ToolStripMenuItem
    Friend WithEvents mnuLVCult_ShowOnlyArea As ToolStripMenuItem
    Friend WithEvents mnuLVCult_ShowAll As ToolStripMenuItem
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents txtSeasonBedNote As TextBox
    Friend WithEvents lvListContent As ListView
    Friend WithEvents colListLabel As ColumnHeader
    Friend WithEvents colListDistance As ColumnHeader
    Friend WithEvents colListSupplier As ColumnHeader
    Friend WithEvents colListJan1 As ColumnHeader
    Friend WithEvents colListJan2 As ColumnHeader
    Friend WithEvents colListFeb1 As ColumnHeader
    Friend WithEvents colListFeb2 As ColumnHeader
    Friend WithEvents colListMar1 As ColumnHeader
    Friend WithEvents colListMar2 As ColumnHeader
    Friend WithEvents colListApr1 As ColumnHeader
End Class
