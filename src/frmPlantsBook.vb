' Designer-marked partial Windows form exposing public fields for a frmBoard and an integer list.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPlantsBook
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public formSender As frmBoard
    ''' <summary>
    ''' Declared without an initializer, so it is Nothing until assigned.
    ''' </summary>
    Public listPlantsTypeToHighlight As List(Of Integer)
End Class
