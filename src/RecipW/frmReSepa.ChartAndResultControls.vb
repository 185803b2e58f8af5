Namespace RecipW
Partial Class frmReSepa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field is declared WithEvents, so any handler in this class with a Handles clause naming
    ''' it is attached to whatever control the field currently holds. Assigning another control to
    ''' the field moves those handlers to the new control. Being Public, the controls can also be
    ''' read or replaced from outside the form.
    ''' </summary>
    Public WithEvents cboSeriH As System.Windows.Forms.ComboBox
    Public WithEvents lblModelH As System.Windows.Forms.Label
    Public WithEvents lblModelL As System.Windows.Forms.Label
    Public WithEvents lblSeri As System.Windows.Forms.Label
    Public WithEvents lblCyl As System.Windows.Forms.Label
    Public WithEvents lblRpm As System.Windows.Forms.Label
    Public WithEvents lblURpm As System.Windows.Forms.Label
    Public WithEvents lblLoad As System.Windows.Forms.Label
    Public WithEvents lblULoad As System.Windows.Forms.Label
    ''' <summary>
    ''' fraComp is a GroupBox, so any control added to its Controls collection is positioned
    ''' relative to the group box rather than the form, and moves or hides with it.
    ''' </summary>
    Public WithEvents fraComp As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' PowerPacks LineShape objects are not Windows Forms controls. They are drawn only after being
    ''' added to the Shapes collection of a ShapeContainer, such as ShapeContainer1 at the end of
    ''' this class.
    ''' </summary>
    Public WithEvents linCongas As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsHint As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEvaB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linConB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpC As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' This label, _lblIndiH_1 below, and _lblIndiH_0 and _lblIndiL_0 further down are separate
    ''' fields. Nothing in these declarations groups them, so code that updates them together has to
    ''' name each one.
    ''' </summary>
    Public WithEvents _lblIndiL_1 As System.Windows.Forms.Label
    Public WithEvents _lblIndiH_1 As System.Windows.Forms.Label
    Public WithEvents lblKW As System.Windows.Forms.Label
    Public WithEvents lblRT As System.Windows.Forms.Label
    Public WithEvents lblRTIndi As System.Windows.Forms.Label
    Public WithEvents lblKwIndiL As System.Windows.Forms.Label
    Public WithEvents lblKwIndiH As System.Windows.Forms.Label
    Public WithEvents lblOc As System.Windows.Forms.Label
    Public WithEvents lblOcIndiH As System.Windows.Forms.Label
    Public WithEvents lblOcIndiL As System.Windows.Forms.Label
    Public WithEvents lblSpecial As System.Windows.Forms.Label
    Public WithEvents lblPm As System.Windows.Forms.Label
    Public WithEvents lblTm As System.Windows.Forms.Label
    Public WithEvents _lblIndiH_0 As System.Windows.Forms.Label
    Public WithEvents lblPmIndi As System.Windows.Forms.Label
    Public WithEvents lblTmIndi As System.Windows.Forms.Label
    Public WithEvents lblEdition As System.Windows.Forms.Label
    ''' <summary>
    ''' These line shapes follow the same rule as the earlier ones: each must be in
    ''' ShapeContainer1's Shapes collection to be visible, and each can raise events to Handles
    ''' clauses through its field.
    ''' </summary>
    Public WithEvents linPm As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linH As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linP As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEva As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linCon As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linInt As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents limGb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsHgas As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsL As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblPrs As System.Windows.Forms.Label
    Public WithEvents lblEnt As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label
    Public WithEvents lblModelIndiL As System.Windows.Forms.Label
    Public WithEvents lblModelIndiH As System.Windows.Forms.Label
    Public WithEvents _lblIndiL_0 As System.Windows.Forms.Label
    Public WithEvents lblResult As System.Windows.Forms.Label
    Public WithEvents lblRef As System.Windows.Forms.Label
    ''' <summary>
    ''' ShapeContainer1 is itself a control. It must be added to the form's Controls collection
    ''' before any of the line shapes above can appear, and it draws them in its own client
    ''' coordinates.
    ''' </summary>
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
End Namespace
