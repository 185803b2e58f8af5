Namespace RecipW
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuReCom As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuReSepa As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuScrew As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuScroll As System.Windows.Forms.ToolStripMenuItem
	Public MnuScrollC As New System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuf1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuUnit_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuUnit_1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctlProject1 As CalroLio.Project.ctlProject
#End Region 
	Private mintCalcCount As Short
	Private mflgBooster As Short
	Private mflgWithOC As Short
	Private mflgDXOC As Short
	Private mflgWOC As Short
	Private msngToil As Single
	Private mstrRef As String
	Private msngPc As Single
	Private msngTc As Single
	Private msngTe As Single
	Private msngSh As Single
	Private msngShIn As Single
	Private msngSc As Single
	Private msngPe As Single
	Private msngRpm As Single
	Private mstrSeri As String
	Private mintCyl As Short
	Private mintLoad As Short
	Private msngDrPs As Single
	Private msngDrPd As Single
	Private msngEvCoeff As Single
	Private msngKwCoeff As Single
	Private msngGcOut As Single
	Private msngdTPinch As Single
	Private msngTwIn As Single
	Private msngTwOut As Single
	Private msngdTapro As Single
	Private mstrModel As String
	Private msngTs As Single
	Private msngTd As Single
	Private msngPs As Single
	Private msngPd As Single
	Private msngVTH As Single
	Private msngRT As Single
	Private msngRTh As Single
	Private msngKw As Single
	Private msngGL As Single
	Private msngEv As Single
	Private msngEad As Single
	Private msngOHR As Single
	Private msngQvs As Single
	Private msngQvd As Single
	Private msngQmd As Single
	Private msngCOP As Single
	Private msngCOPh As Single
	Private msngCOPt As Single
	Private msngJHR As Single
	Private msngOilconsumption As Single
	Private mstrJHR As String
	Private msngGD2 As Single
	Private msngOilaftersepa As Single
	Private mflgTotalErr As Short
	Private mstrLimitMsg As String = String.Empty
	Private msngResult(,) As Single
	Private msngResultmsg(,) As String
End Class
End Namespace
