Namespace SCREWW
Partial Class frmSing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in frmSing bind to these labels' events.
    ''' </summary>
    Public WithEvents lblBKW As System.Windows.Forms.Label
    Public WithEvents lblRT As System.Windows.Forms.Label
    ''' <summary>
    ''' PowerPacks host for drawn line and shape controls on the form.
    ''' </summary>
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
End Namespace
