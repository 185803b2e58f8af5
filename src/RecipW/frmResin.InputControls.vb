Namespace RecipW
Partial Class frmResin
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Each field is declared WithEvents, so any handler with a Handles clause naming it is bound
    ''' to whatever control the field holds, and reassigning the field moves those handlers from the
    ''' old control to the new one.
    ''' </summary>
    Public WithEvents _fraLine_1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdIndi As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 when nothing is selected, so code reading these boxes
    ''' must handle that case.
    ''' </summary>
    Public WithEvents cboKW As System.Windows.Forms.ComboBox
    Public WithEvents cboRT As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These fields are Public, so code outside the form can read or replace the controls; until
    ''' they are assigned they are Nothing, and any access throws a NullReferenceException.
    ''' </summary>
    Public WithEvents txtSc As System.Windows.Forms.TextBox
    Public WithEvents txtSh As System.Windows.Forms.TextBox
    Public WithEvents txtPe As System.Windows.Forms.TextBox
    Public WithEvents txtTe As System.Windows.Forms.TextBox
    Public WithEvents txtPc As System.Windows.Forms.TextBox
    Public WithEvents txtTc As System.Windows.Forms.TextBox
    Public WithEvents cboSc As System.Windows.Forms.ComboBox
    Public WithEvents cboSh As System.Windows.Forms.ComboBox
    Public WithEvents cboPe As System.Windows.Forms.ComboBox
    Public WithEvents cboTe As System.Windows.Forms.ComboBox
    Public WithEvents cboPc As System.Windows.Forms.ComboBox
    Public WithEvents cboTc As System.Windows.Forms.ComboBox
    Public WithEvents cboRef As System.Windows.Forms.ComboBox
    Public WithEvents cboSeri As System.Windows.Forms.ComboBox
    Public WithEvents cboCyl As System.Windows.Forms.ComboBox
    Public WithEvents txtRpm As System.Windows.Forms.TextBox
    Public WithEvents cboLoad As System.Windows.Forms.ComboBox
    Public WithEvents cmdCalc As System.Windows.Forms.Button
    Public WithEvents lblRpm As System.Windows.Forms.Label
    Public WithEvents lblLoad As System.Windows.Forms.Label
    Public WithEvents lblURpm As System.Windows.Forms.Label
    Public WithEvents lblULoad As System.Windows.Forms.Label
    Public WithEvents lblCyl As System.Windows.Forms.Label
    Public WithEvents lblSeri As System.Windows.Forms.Label
    ''' <summary>
    ''' A GroupBox is a container, so disabling or hiding it also disables or hides every control
    ''' placed inside it.
    ''' </summary>
    Public WithEvents fraComp As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These are two separate Button fields, so a shared handler must list both in its Handles
    ''' clause.
    ''' </summary>
    Public WithEvents _btnSelect_1 As System.Windows.Forms.Button
    Public WithEvents _btnSelect_0 As System.Windows.Forms.Button
    Public WithEvents cboRequiredRT As System.Windows.Forms.ComboBox
    Public WithEvents txtRequiredRT As System.Windows.Forms.TextBox
    Public WithEvents cboSelectModel As System.Windows.Forms.ComboBox
    Public WithEvents lblRquiredRT As System.Windows.Forms.Label
    Public WithEvents lblSelectModel As System.Windows.Forms.Label
    Public WithEvents fraSelect As System.Windows.Forms.GroupBox
    Public WithEvents cboGCout As System.Windows.Forms.ComboBox
    Public WithEvents txtGCOut As System.Windows.Forms.TextBox
#End Region 
End Class
End Namespace
