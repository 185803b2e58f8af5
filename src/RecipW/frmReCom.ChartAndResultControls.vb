Namespace RecipW
Partial Class frmReCom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares, as one part of the partial form class, the public WithEvents fields for the form's
    ''' controls: two buttons, two combo boxes, a text box, a group box, many labels, and PowerPacks
    ''' line shapes with one shape container. Every part of the partial class shares these fields,
    ''' and code outside the form can reach them because they are Public.
    ''' </summary>
    Public WithEvents _btnSelect_0 As System.Windows.Forms.Button
    ''' <summary>
    ''' Because each field is declared WithEvents, assigning a new control to it detaches any
    ''' Handles-clause handlers in the class from the old instance and attaches them to the new one.
    ''' </summary>
    Public WithEvents txtRequiredRT As System.Windows.Forms.TextBox
    Public WithEvents cboRequiredRT As System.Windows.Forms.ComboBox
    Public WithEvents _btnSelect_1 As System.Windows.Forms.Button
    Public WithEvents cboSelectModel As System.Windows.Forms.ComboBox
    Public WithEvents lblSelectModel As System.Windows.Forms.Label
    Public WithEvents lblRquiredRT As System.Windows.Forms.Label
    Public WithEvents fraSelect As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' PowerPacks line shapes are drawn only once they are placed in a ShapeContainer's shapes
    ''' collection, not by being declared.
    ''' </summary>
    Public WithEvents linEvaB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpC As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblSpecial As System.Windows.Forms.Label
    Public WithEvents lblOcIndi As System.Windows.Forms.Label
    Public WithEvents lblOc As System.Windows.Forms.Label
    Public WithEvents lblKwIndi As System.Windows.Forms.Label
    Public WithEvents lblPmIndi As System.Windows.Forms.Label
    Public WithEvents lblTmIndi As System.Windows.Forms.Label
    Public WithEvents lblEdition As System.Windows.Forms.Label
    Public WithEvents linPm As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linH As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linP As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExpB As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblPrs As System.Windows.Forms.Label
    Public WithEvents lblEnt As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label
    Public WithEvents lblRTIndi As System.Windows.Forms.Label
    Public WithEvents lblRT As System.Windows.Forms.Label
    Public WithEvents lblKW As System.Windows.Forms.Label
    Public WithEvents lblModelIndi As System.Windows.Forms.Label
    Public WithEvents lblResult As System.Windows.Forms.Label
    Public WithEvents lblRef As System.Windows.Forms.Label
    Public WithEvents linConB As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' This is the only shape container declared here, and a ShapeContainer is the control that
    ''' hosts PowerPacks shapes on a form.
    ''' </summary>
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
End Namespace
