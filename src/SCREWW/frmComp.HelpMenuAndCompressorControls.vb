Namespace SCREWW
Partial Class frmComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are declared WithEvents, any method with a Handles clause naming one of
    ''' them is attached when a control is assigned to the field and detached from the control it
    ''' held before, so replacing a field carries its event wiring across.
    ''' </summary>
    Public WithEvents _mnuSpecialB_Oilsup_0 As ToolStripMenuItem
    Public WithEvents _mnuSpecialB_Oilsup_1 As ToolStripMenuItem
    Public WithEvents _mnuSpecialB_Oilsup_2 As ToolStripMenuItem
    ''' <summary>
    ''' This entry shares the _mnuSpecialB_Oilsup name with suffixes 0 to 2 but is a
    ''' ToolStripSeparator rather than a ToolStripMenuItem.
    ''' </summary>
    Public WithEvents _mnuSpecialB_Oilsup_3 As ToolStripSeparator
    Public WithEvents _mnuENA_1 As ToolStripMenuItem
    Public WithEvents mnuOB5 As ToolStripSeparator
    Public WithEvents mnuKeisuu As ToolStripMenuItem
    Public WithEvents mnuOB2 As ToolStripSeparator
    Public WithEvents mnuEv As ToolStripMenuItem
    Public WithEvents mnuSEad As ToolStripMenuItem
    Public WithEvents mnuSEis As ToolStripMenuItem
    Public WithEvents mnuOB3 As ToolStripSeparator
    Public WithEvents mnuRefpropB As ToolStripMenuItem
    Public WithEvents mnuJKport As ToolStripMenuItem
    Public WithEvents mnukkk As ToolStripSeparator
    Public WithEvents mnuManualB As ToolStripMenuItem
    Public WithEvents mnuOB4 As ToolStripSeparator
    Public WithEvents mnuCloseB As ToolStripMenuItem
    Public WithEvents mnuOptiB As ToolStripMenuItem
    Public WithEvents mnuVi As ToolStripMenuItem
    Public WithEvents mnuRotor As ToolStripMenuItem
    Public WithEvents mnuOC1 As ToolStripSeparator
    Public WithEvents mnuManualC As ToolStripMenuItem
    Public WithEvents mnuOC2 As ToolStripSeparator
    Public WithEvents mnuCloseC As ToolStripMenuItem
    Public WithEvents mnuOptiC As ToolStripMenuItem
    Public WithEvents mnuManual As ToolStripMenuItem
    Public WithEvents mnuH1 As ToolStripSeparator
    Public WithEvents mnuVersion As ToolStripMenuItem
    Public WithEvents mnuHelp As ToolStripMenuItem
    ''' <summary>
    ''' MainMenu1 is the form's only MenuStrip field; the ToolStripMenuItem and ToolStripSeparator
    ''' fields above are entries of the kinds a MenuStrip holds.
    ''' </summary>
    Public WithEvents MainMenu1 As MenuStrip
    ''' <summary>
    ''' These fields are Public, so any code holding a frmComp reference can read or reassign the
    ''' controls, not only this class.
    ''' </summary>
    Public WithEvents txtBkw As System.Windows.Forms.TextBox
    Public WithEvents txtRt As System.Windows.Forms.TextBox
    Public WithEvents chkOilSeparator As System.Windows.Forms.CheckBox
    Public WithEvents _fraLine_1 As System.Windows.Forms.GroupBox
    Public WithEvents _fraLine_0 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCalc As System.Windows.Forms.Button
    ''' <summary>
    ''' The rotor shortcut check boxes and combo boxes come in pairs that share the suffixes 0 and
    ''' 1.
    ''' </summary>
    Public WithEvents _chkShortcutRotor_1 As System.Windows.Forms.CheckBox
    Public WithEvents _cboShortcutRotor_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboShortcutRotor_0 As System.Windows.Forms.ComboBox
    Public WithEvents _chkShortcutRotor_0 As System.Windows.Forms.CheckBox
    Public WithEvents cboRpmL As System.Windows.Forms.ComboBox
    Public WithEvents cboRpmH As System.Windows.Forms.ComboBox
    Public WithEvents txtIndiLoL As System.Windows.Forms.TextBox
End Class
End Namespace
