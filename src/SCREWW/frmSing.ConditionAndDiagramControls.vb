Namespace SCREWW
Partial Class frmSing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, so any handler in frmSing that names one of these controls in a Handles
    ''' clause is attached automatically, and assigning a new control to the field moves those
    ''' handlers to the new instance.
    ''' </summary>
    Public WithEvents txtShm As System.Windows.Forms.TextBox
    Public WithEvents cboScm As System.Windows.Forms.ComboBox
    Public WithEvents cboShm As System.Windows.Forms.ComboBox
    Public WithEvents cboKW As System.Windows.Forms.ComboBox
    Public WithEvents cboRT As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each of these six text boxes has a combo box with the same suffix declared just below it
    ''' (txtSc with cboSc, through txtTc with cboTc), so keep each pair in step when you add or
    ''' rename one.
    ''' </summary>
    Public WithEvents txtSc As System.Windows.Forms.TextBox
    Public WithEvents txtSh As System.Windows.Forms.TextBox
    Public WithEvents txtPs As System.Windows.Forms.TextBox
    Public WithEvents txtTe As System.Windows.Forms.TextBox
    Public WithEvents txtPd As System.Windows.Forms.TextBox
    Public WithEvents txtTc As System.Windows.Forms.TextBox
    Public WithEvents cboSc As System.Windows.Forms.ComboBox
    Public WithEvents cboSh As System.Windows.Forms.ComboBox
    Public WithEvents cboPs As System.Windows.Forms.ComboBox
    Public WithEvents cboTe As System.Windows.Forms.ComboBox
    Public WithEvents cboPd As System.Windows.Forms.ComboBox
    Public WithEvents cboTc As System.Windows.Forms.ComboBox
    Public WithEvents cboRef As System.Windows.Forms.ComboBox
    Public WithEvents lblSpecial As System.Windows.Forms.Label
    Public WithEvents _lblResult_1 As System.Windows.Forms.Label
    Public WithEvents lblEdition As System.Windows.Forms.Label
    Public WithEvents imgWarningF As System.Windows.Forms.PictureBox
    Public WithEvents imgWarning As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These LineShape fields come from Visual Basic PowerPacks, so they are shapes drawn on a
    ''' ShapeContainer rather than ordinary controls, and each one shows only once it is in that
    ''' container's shapes collection.
    ''' </summary>
    Public WithEvents linExpD As PowerPacks.LineShape
    Public WithEvents linPm As PowerPacks.LineShape
    Public WithEvents linAqaA As PowerPacks.LineShape
    Public WithEvents linEvaB As PowerPacks.LineShape
    Public WithEvents linConB As PowerPacks.LineShape
    Public WithEvents linExpC As PowerPacks.LineShape
    Public WithEvents linPrs As PowerPacks.LineShape
    Public WithEvents lblEnt As System.Windows.Forms.Label
    Public WithEvents lblPrs As System.Windows.Forms.Label
    Public WithEvents linPs As PowerPacks.LineShape
    Public WithEvents linPd As PowerPacks.LineShape
    Public WithEvents linLd As PowerPacks.LineShape
    Public WithEvents linGa As PowerPacks.LineShape
    Public WithEvents linGb As PowerPacks.LineShape
    Public WithEvents linGc As PowerPacks.LineShape
    Public WithEvents linLb As PowerPacks.LineShape
    Public WithEvents linLa As PowerPacks.LineShape
    Public WithEvents linLc As PowerPacks.LineShape
    Public WithEvents linInt As PowerPacks.LineShape
    Public WithEvents linExpB As PowerPacks.LineShape
    Public WithEvents linConA As PowerPacks.LineShape
    Public WithEvents linEvaA As PowerPacks.LineShape
    Public WithEvents linExpA As PowerPacks.LineShape
    Public WithEvents linP As PowerPacks.LineShape
    Public WithEvents linH As PowerPacks.LineShape

    ''' <summary>
    ''' The indexed result labels are separate fields, with _lblResult_1 declared above; nothing
    ''' here groups them into an array, so code must refer to each one by name.
    ''' </summary>
    Public WithEvents _lblResult_0 As System.Windows.Forms.Label
End Class
End Namespace
