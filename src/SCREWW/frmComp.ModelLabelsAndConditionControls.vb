Namespace SCREWW
Partial Class frmComp
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Declared WithEvents, so a handler with a Handles clause on one of these fields is hooked to
	''' whatever control the field holds; assigning a different control moves the handler to it, and
	''' setting the field to Nothing unhooks it.
	''' </summary>
	Public WithEvents txtIndiLoH As System.Windows.Forms.TextBox
    Public WithEvents _lblShortCutRotor_1 As System.Windows.Forms.Label
    Public WithEvents _lblShortCutRotor_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' AxImageList wraps an ActiveX control through AxHost, so the COM control it hosts must be
    ''' registered on the machine running the form; the _0 and _1 suffixes only tell the two
    ''' instances apart.
    ''' </summary>
    Public WithEvents _ilsModel_1 As AxComctlLib.AxImageList
    Public WithEvents _ilsModel_0 As AxComctlLib.AxImageList
	Public WithEvents lblRpm As System.Windows.Forms.Label
	Public WithEvents _lblURpm_1 As System.Windows.Forms.Label
	Public WithEvents lblIndiLoL As System.Windows.Forms.Label
	Public WithEvents lblIndiLoH As System.Windows.Forms.Label
	Public WithEvents lblUIndiLoL As System.Windows.Forms.Label
	Public WithEvents lblUIndiLoH As System.Windows.Forms.Label
	Public WithEvents _lblURpm_0 As System.Windows.Forms.Label
    Public WithEvents lblModelIndiL As System.Windows.Forms.Label
    Public WithEvents lblSModelL As System.Windows.Forms.Label
    Public WithEvents lblSModelH As System.Windows.Forms.Label
    Public WithEvents lblModelIndiH As System.Windows.Forms.Label
	Public WithEvents fraComp As System.Windows.Forms.GroupBox
	Public WithEvents cmdDetail As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents txtWarning As System.Windows.Forms.TextBox
	Public WithEvents cboRT As System.Windows.Forms.ComboBox
    Public WithEvents cboKW As System.Windows.Forms.ComboBox
    Public WithEvents cboRef As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The combo boxes from cboTc to cboScm share name suffixes with the text boxes txtTc to
    ''' txtScm, but nothing here ties a combo to its text box, so any pairing is made by code that
    ''' reads both.
    ''' </summary>
    Public WithEvents cboTc As System.Windows.Forms.ComboBox
    Public WithEvents cboPd As System.Windows.Forms.ComboBox
    Public WithEvents cboTe As System.Windows.Forms.ComboBox
    Public WithEvents cboPs As System.Windows.Forms.ComboBox
    Public WithEvents cboSh As System.Windows.Forms.ComboBox
    Public WithEvents cboSc As System.Windows.Forms.ComboBox
    Public WithEvents cboShm As System.Windows.Forms.ComboBox
    Public WithEvents cboScm As System.Windows.Forms.ComboBox
    Public WithEvents txtTc As System.Windows.Forms.TextBox
    Public WithEvents txtPd As System.Windows.Forms.TextBox
    Public WithEvents txtTe As System.Windows.Forms.TextBox
    Public WithEvents txtPs As System.Windows.Forms.TextBox
    Public WithEvents txtSh As System.Windows.Forms.TextBox
    Public WithEvents txtSc As System.Windows.Forms.TextBox
    Public WithEvents txtShm As System.Windows.Forms.TextBox
    Public WithEvents txtScm As System.Windows.Forms.TextBox
    ''' <summary>
    ''' All of these fields are Public, so any code holding a frmComp instance can reach them;
    ''' renaming one breaks those references as well as its Handles clauses.
    ''' </summary>
    Public WithEvents _lbltm_1 As System.Windows.Forms.Label
#End Region 
End Class
End Namespace
