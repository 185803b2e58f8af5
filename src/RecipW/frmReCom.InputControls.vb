Namespace RecipW
Partial Class frmReCom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is declared WithEvents, so a Handles clause in this partial class binds to
    ''' it automatically. Assigning a different control to one of these fields moves those handlers
    ''' from the old control to the new one.
    ''' </summary>
    Public WithEvents mnuInitFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpVersionInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' These fields are Public, so any code holding a reference to the form can read them or
    ''' replace them. Replacing one also rewires its WithEvents handlers.
    ''' </summary>
    Public WithEvents _fraLine_1 As System.Windows.Forms.GroupBox
    Public WithEvents _fraLine_0 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' cboPm and cboTm have no text box with a matching suffix, unlike the eight combo boxes
    ''' declared below them.
    ''' </summary>
    Public WithEvents cboPm As System.Windows.Forms.ComboBox
    Public WithEvents cboTm As System.Windows.Forms.ComboBox
    Public WithEvents cmdIndi As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cboRT As System.Windows.Forms.ComboBox
    Public WithEvents cboKW As System.Windows.Forms.ComboBox
    Public WithEvents cboRef As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The eight combo boxes from cboTc to cboScm use the same suffixes, in the same order, as the
    ''' eight text boxes from txtTc to txtScm. Keep the two lists aligned when adding, removing or
    ''' renaming a member of either.
    ''' </summary>
    Public WithEvents cboTc As System.Windows.Forms.ComboBox
    Public WithEvents cboPc As System.Windows.Forms.ComboBox
    Public WithEvents cboTe As System.Windows.Forms.ComboBox
    Public WithEvents cboPe As System.Windows.Forms.ComboBox
    Public WithEvents cboSh As System.Windows.Forms.ComboBox
    Public WithEvents cboSc As System.Windows.Forms.ComboBox
    Public WithEvents cboShm As System.Windows.Forms.ComboBox
    Public WithEvents cboScm As System.Windows.Forms.ComboBox
    Public WithEvents txtTc As System.Windows.Forms.TextBox
    Public WithEvents txtPc As System.Windows.Forms.TextBox
    Public WithEvents txtTe As System.Windows.Forms.TextBox
    Public WithEvents txtPe As System.Windows.Forms.TextBox
    Public WithEvents txtSh As System.Windows.Forms.TextBox
    Public WithEvents txtSc As System.Windows.Forms.TextBox
    Public WithEvents txtShm As System.Windows.Forms.TextBox
    Public WithEvents txtScm As System.Windows.Forms.TextBox
    Public WithEvents cboLoad As System.Windows.Forms.ComboBox
    Public WithEvents txtRpm As System.Windows.Forms.TextBox
    Public WithEvents cboCyl As System.Windows.Forms.ComboBox
    Public WithEvents cboSeri As System.Windows.Forms.ComboBox
    Public WithEvents lblSeri As System.Windows.Forms.Label
    Public WithEvents lblCyl As System.Windows.Forms.Label
    Public WithEvents lblRpm As System.Windows.Forms.Label
    Public WithEvents lblURpm As System.Windows.Forms.Label
    Public WithEvents lblLoad As System.Windows.Forms.Label
    Public WithEvents lblULoad As System.Windows.Forms.Label
    Public WithEvents fraComp As System.Windows.Forms.GroupBox
End Class
End Namespace
