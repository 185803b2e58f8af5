Namespace SCREWW
Partial Class frmComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares the form's labels, PowerPacks line shapes, picture boxes and shape container as
    ''' public WithEvents fields. Other code in the class and outside the form can reach them
    ''' directly, and any Handles clauses can bind to their events. Because they are WithEvents,
    ''' assigning a new object to one of these fields moves its Handles handlers from the old object
    ''' to the new one.
    ''' </summary>
    Public WithEvents _lbltm_0 As System.Windows.Forms.Label
    Public WithEvents _lblpm_1 As System.Windows.Forms.Label
    Public WithEvents _lblpm_0 As System.Windows.Forms.Label
    Public WithEvents lblSpecial As System.Windows.Forms.Label
    ''' <summary>
    ''' PowerPacks line shapes are drawn only when a ShapeContainer is their parent, so each
    ''' LineShape field needs its parent set, usually to ShapeContainer1, before it appears on the
    ''' form.
    ''' </summary>
    Public WithEvents linPrs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linConB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEvaB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpC As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' The _0 and _1 suffixes pair fields under one base name, such as _lblResult_0 and
    ''' _lblResult_1; treat them as separate controls, not as an array.
    ''' </summary>
    Public WithEvents _lblResult_1 As System.Windows.Forms.Label
    Public WithEvents lblEdition As System.Windows.Forms.Label
    Public WithEvents imgWarningF As System.Windows.Forms.PictureBox
    Public WithEvents imgWarning As System.Windows.Forms.PictureBox
    Public WithEvents linPm As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linH As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linP As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEvaA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linConA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linInt As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsH As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsL As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblPrs As System.Windows.Forms.Label
    Public WithEvents lblEnt As System.Windows.Forms.Label
    Public WithEvents lblRT As System.Windows.Forms.Label
    Public WithEvents lblBKW As System.Windows.Forms.Label
    Public WithEvents _lblResult_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShapeContainer1 is itself a control; it hosts only the shapes whose parent is set to it, and
    ''' it must be in the form's Controls collection for them to render.
    ''' </summary>
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
End Namespace
