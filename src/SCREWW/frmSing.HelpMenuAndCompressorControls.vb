Namespace SCREWW
Partial Class frmSing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field is declared WithEvents, so methods of this class can bind to its events with
    ''' Handles clauses. Assigning a different object to a field moves those bindings to the new
    ''' object. Every field holds Nothing until something assigns it.
    ''' </summary>
    Public WithEvents mnuKeisuu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a dividing line between the menu items on either side of it.
    ''' </summary>
    Public WithEvents mnuSO3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEv As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSEad As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSEis As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuob10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRefpropB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJKport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuaaa As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuManualB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSO2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCloseB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptiB As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuVi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRotor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOC1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuManualC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOC2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCloseC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptiC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuManual As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuH1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuVersion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These declarations do not decide which menu items this MenuStrip holds or how they nest;
    ''' that is set wherever the items are added to it.
    ''' </summary>
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents txtBkw As System.Windows.Forms.TextBox
    Public WithEvents txtRt As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The index suffix on these two group boxes is part of each field name. Code reaches them by
    ''' these two separate names, not as elements of one array.
    ''' </summary>
    Public WithEvents _fraSing_1 As System.Windows.Forms.GroupBox
    Public WithEvents _fraSing_0 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOilCooler As System.Windows.Forms.Button
    Public WithEvents cboRpm As System.Windows.Forms.ComboBox
    Public WithEvents cmdAModels As System.Windows.Forms.Button
    Public WithEvents chkElectromizer As System.Windows.Forms.CheckBox
    Public WithEvents txtIndiLo As System.Windows.Forms.TextBox
    Public WithEvents chkShortcutRotor As System.Windows.Forms.CheckBox
    Public WithEvents cboShortcutRotor As System.Windows.Forms.ComboBox
    Public WithEvents lblShortCutRotor As System.Windows.Forms.Label
    ''' <summary>
    ''' This field wraps an ActiveX image list through AxComctlLib rather than using a Windows Forms
    ''' ImageList. The underlying COM control must be registered on the machine before the form can
    ''' create it.
    ''' </summary>
    Public WithEvents ilsModel As AxComctlLib.AxImageList
    Public WithEvents lblSModel As System.Windows.Forms.Label
    Public WithEvents lblModelIndi As System.Windows.Forms.Label
    Public WithEvents lblUIndiLo As System.Windows.Forms.Label
    Public WithEvents lblURpm As System.Windows.Forms.Label
    Public WithEvents lblOilCooler As System.Windows.Forms.Label
    ''' <summary>
    ''' Because these fields are Public, code outside this class can read and replace these controls
    ''' directly, not only through the form's methods.
    ''' </summary>
    Public WithEvents fraComp As System.Windows.Forms.GroupBox
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdDetail As System.Windows.Forms.Button
    Public WithEvents txtWarning As System.Windows.Forms.TextBox
    Public WithEvents txtScm As System.Windows.Forms.TextBox
End Class
End Namespace
