Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReCom
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuResin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReSepa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScrew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScroll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctlProject1 As CalroLio.Project.ctlProject

    Private mflgWithOC As Short
    Private mflgDXOC As Short
    Private mflgWOC As Short
    Private mflgBooster As Short
    Private msngToil As Single
    Private mflgNotCalc As Short
    Private mflgIntCooler As Short
    Private mflgGusCooler As Short
    Private mstrRef As String
    Private msngTc As Single
    Private msngTe As Single
    Private msngTm As Single
    Private msngSh As Single
    Private msngShIn As Single
    Private msngShm As Single
    Private msngSc As Single
    Private msngScm As Single
    Private msngPc As Single
    Private msngPe As Single
    Private msngDrPs As Single
    Private msngDrPd As Single
    Private msngCSL As Single
    Private msngRpm As Single
    Private mstrSeri As String
    Private mintCyl As Short
    Private mintLoad As Short
    Private msngEvCoeff As Single
    Private msngKwCoeff As Single
    Private mintCalcCount As Short
    Private mstrModel As String
    Private msngTs As Single
    Private msngT2L As Single
    Private msngT2S As Single
    Private msngT2 As Single
    Private msngPs As Single
    Private msngPm As Single
    Private msngPd As Single
    Private msngVTHL As Single
    Private msngVTHH As Single
    Private msngRT As Single
    Private msngRTh As Single
    Private msngKw As Single
    Private msngGL As Single
    Private msngGM As Single
    Private msngGH As Single
    Private msngEvH As Single
    Private msngEvL As Single
    Private msngOHR As Single
    Private msngRTM As Single
    Private msngQvs As Single
    Private msngQvm As Single
    Private msngQvd As Single
    Private msngCOP As Single
    Private msngCOPh As Single
    Private msngCOPt As Single
    Private msngRTIC As Single
    Private msngRTGC As Single
    Private msngGmIc As Single
    Private msngGmGc As Single
    Private msngGmDxOc As Single
    Private msngGmSL As Single
    Private msngQvIc As Single
    Private msngQvGc As Single
    Private msngQvDxOc As Single
    Private msngQvSL As Single
    Private msngJHR As Single
    Private msngOilconsumption As Single
    Private mstrJHR As String
    Private msngGD2 As Single
    Private msngOilaftersepa As Single
    Private mflgTotalErr As Short
    Private mstrLimitMsg As String = String.Empty
    Private msngResult As Single(,)
    Private msngResultmsg As String(,)
End Class
End Namespace
