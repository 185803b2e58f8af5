' Declares the controls of a Windows Forms dialog as public fields of a partial form class: a menu
' strip with help items, group boxes, combo boxes, text boxes and buttons. Every field is
' WithEvents, so handlers can attach through Handles clauses, and assigning a different control to
' a field moves those handlers to it. Because the fields are Public, code outside the form can
' also reach them.
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form
    Public WithEvents mnuHelpVersionInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As ToolStripMenuItem
    Public WithEvents MainMenu1 As MenuStrip
    Public WithEvents cboKW As System.Windows.Forms.ComboBox
    Public WithEvents cboRT As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The two group boxes are separate fields numbered 0 and 1, not elements of an array.
    ''' </summary>
    Public WithEvents _fraLine_1 As System.Windows.Forms.GroupBox
    Public WithEvents _fraLine_0 As System.Windows.Forms.GroupBox
    Public WithEvents cboPm As System.Windows.Forms.ComboBox
    Public WithEvents cboTm As System.Windows.Forms.ComboBox
    Public WithEvents cmdIndi As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cboRef As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each combo box from cboTc through cboScm has a text box with the same suffix declared below.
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
    Public WithEvents cmdCalc As System.Windows.Forms.Button
    ''' <summary>
    ''' Load, cylinder and rpm fields come in L and H variants; cboSeriL has no H partner here.
    ''' </summary>
    Public WithEvents cboLoadL As System.Windows.Forms.ComboBox
    Public WithEvents cboLoadH As System.Windows.Forms.ComboBox
    Public WithEvents txtRpmH As System.Windows.Forms.TextBox
    Public WithEvents cboCylL As System.Windows.Forms.ComboBox
    Public WithEvents cboSeriL As System.Windows.Forms.ComboBox
    Public WithEvents txtRpmL As System.Windows.Forms.TextBox
    Public WithEvents cboCylH As System.Windows.Forms.ComboBox
End Class
End Namespace
