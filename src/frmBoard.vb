''' <summary>
''' The main window of the application
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBoard
    Inherits System.Windows.Forms.Form

    'Requise par le concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents butDeletePlant As ToolStripButton
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents butEditPlant As ToolStripButton
    Friend WithEvents butPlantHarvest As ToolStripButton
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents cbAssociationPlantTypeID As ComboBox
    Friend WithEvents cbShowAssociation As ComboBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tslWarningSave_seasonBed As ToolStripLabel
    Friend WithEvents tslWarningSave_bedNote As ToolStripLabel
    Friend WithEvents mnuInfo As ToolStripMenuItem

    ''' <summary>
    ''' Graphic object to draw the bed map
    ''' </summary>
    Dim gBedDrawing As Graphics

    ''' <summary>
    ''' Graphic object to draw the area map
    ''' </summary>
    Dim gAreaDrawing As Graphics

    ''' <summary>
    ''' The list is declared without New, so it stays Nothing until first assigned. Reading Count or
    ''' iterating it before then throws a NullReferenceException. A class-level Dim is Private, so
    ''' only this form's partial files can reach it.
    ''' </summary>
    Dim cultivationsClipboard As List(Of Integer)

    Public searchEngine_associationWithBed As Boolean
    Public searchEngine_associationWithPlant As Boolean
    Public searchEngine_associationIncludeNeutrals As Boolean

End Class
