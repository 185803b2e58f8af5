Namespace RecipW
Partial Class frmResin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seven separate LineShape fields share one name stem with suffixes 0 through 6, declared from
    ''' 6 down to 1 with 0 second. They are not an array, so code that wants all seven must name
    ''' each field. WithEvents lets handlers bind through Handles clauses, and assigning a new
    ''' object to a field moves those bindings to it.
    ''' </summary>
    Public WithEvents _cliticalLine_6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _cliticalLine_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _cliticalLine_5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _cliticalLine_4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _cliticalLine_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _cliticalLine_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _cliticalLine_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' In the PowerPacks library, a LineShape is drawn only once it belongs to a ShapeContainer's
    ''' shapes collection, so adding one to the form's own controls is not enough.
    ''' </summary>
    Public WithEvents Linint As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' The labels, like the lines, are Public, so code outside the form can change their text or
    ''' visibility directly.
    ''' </summary>
    Public WithEvents lblSpecial As System.Windows.Forms.Label
    Public WithEvents lblOcIndi As System.Windows.Forms.Label
    Public WithEvents lblOc As System.Windows.Forms.Label
    Public WithEvents lblEdition As System.Windows.Forms.Label
    Public WithEvents linPrs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblEnt As System.Windows.Forms.Label
    Public WithEvents lblPrs As System.Windows.Forms.Label
    Public WithEvents linPe As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linL4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linG1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linG2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linG3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linL2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linL1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linL3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExp As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linCon As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEva As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linP As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linH As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblResult As System.Windows.Forms.Label
    Public WithEvents lblKW As System.Windows.Forms.Label
    Public WithEvents lblRT As System.Windows.Forms.Label
    Public WithEvents lblRTIndi As System.Windows.Forms.Label
    Public WithEvents lblKwIndi As System.Windows.Forms.Label
    Public WithEvents lblModelIndi As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label
    Public WithEvents lblRef As System.Windows.Forms.Label
    ''' <summary>
    ''' ShapeContainer1 is a control that can host LineShape objects on the form; the form never
    ''' paints a line itself.
    ''' </summary>
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
End Namespace
