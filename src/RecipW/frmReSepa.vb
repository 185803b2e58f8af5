' Holds the designer-generated half of a Windows Forms dialog together with the private state it
' works from. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base form. Besides a tooltip, five
' menu strip items and a project control, the class keeps many Short flags and Single values:
' temperatures, pressures, flow volumes, refrigerating capacity, shaft power, oil carry-over rates
' and COP. Most of these come in L and H pairs, and two Single result grids sit alongside them.
' All of them are instance fields, so their values persist on each form instance between calls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until it does every
    ''' control reference declared below is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しが必要です。
        InitializeComponent()

    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the call comes from the finalizer, so the managed components are
        ' released only on the explicit Dispose path.
        If Disposing Then
            ' components stays Nothing when the designer created no container-owned component, and
            ' this check avoids a NullReferenceException in that case.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base Form always releases its window handle and child
        ' controls.
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets procedures bind to these items through Handles clauses, and assigning a new
    ''' item to the field moves those bindings to it.
    ''' </summary>
    Public WithEvents mnuResin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReCom As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScrew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScroll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtlProject1 As CalroLio.Project.ctlProject
#End Region

    ''' <summary>
    ''' The flags are Short rather than Boolean and follow the numeric convention of the commented
    ''' fields, such as 0 or 1 in mflgIntCooler and -1 in mflgTotalErr.
    ''' </summary>
    Private mflgwithOCH As Short
    Private mflgwithOCL As Short
    Private mflgDXOCL As Short        '対象DX+OC時のLoad状態設定(L)
    Private mflgWOCL As Short         '対象DXのみ 時のLoad状態設定(L)
    Private mflgDXOCH As Short        '対象DX+OC時のLoad状態設定(H)
    Private mflgWOCH As Short         '対象DXのみ 時のLoad状態設定(H)
    Private mflgBooster As Short      '過給時のLoad状態設定(L)
    Private mflgDXOC As Short
    Private mflgNotCalc As Short      '自動計算を行わない
    Private msngToilL As Single       '油の密度計算のための温度(L)
    Private msngToilH As Single       '油の密度計算のための温度(H)
    Private mflgIntCooler As Short    '中間冷却装置が正規品の時 0／市販品の時 1
    Private mflgGusCooler As Short     'ガス冷却装置が正規品の時 0／市販品の時 1

    'Subsc圧縮機ごとの計算に使用する変数

    Private mstrRef As String
    Private msngTc As Single          '凝縮温度
    Private msngTe As Single          '蒸発温度
    Private msngTm As Single
    Private msngSh As Single
    Private msngShIn As Single
    Private msngShm As Single
    Private msngSc As Single
    Private msngScm As Single
    Private msngPc As Single          '凝縮圧力
    Private msngPe As Single          '蒸発圧力
    Private msngDrPs As Single        '吸込圧力損失
    Private msngDrPd As Single        '吐出圧力損失
    Private msngCSL As Single         '平均ピストンスピード
    Private msngRpmL As Single        '実運転回転数(L)
    Private msngRpmH As Single        '実運転回転数(H)
    Private mstrSeriH As String       'シリーズ(H)
    Private mstrSeriL As String       'シリーズ(L)
    Private mintCylH As Short
    Private mintCylL As Short
    Private mintLoadL As Short        '実負荷率(L)
    Private mintLoadH As Short        '実負荷率(H)
    Private msngEvCoeff As Single     'Evaporate Coeff.
    Private msngKwCoeff As Single     'unit KW coefficient
    ''' <summary>
    ''' As a Short this counter can hold at most 32767, and incrementing past that raises an
    ''' OverflowException under default overflow checking.
    ''' </summary>
    Private mintCalcCount As Short    '計算のための吐出温度ルーチンのカウント
    ''' <summary>
    ''' Only the two model strings start as String.Empty. mstrRef, mstrSeriH, mstrSeriL, mstrJHR and
    ''' mstrLimitMsg start as Nothing, so instance members such as Length throw on them until they
    ''' are assigned.
    ''' </summary>
    Private mstrModelL As String = String.Empty
    Private mstrModelH As String = String.Empty
    Private msngTs As Single          '比エントロピーが等しいときの吐出温度
    Private msngT2L As Single         'シリンダジャケットでの損失を考慮したときの吐出温度(L)
    Private msngT2S As Single         'DXOCの吐出温度
    Private msngT2 As Single          'シリンダジャケットでの損失を考慮したときの吐出温度
    Private msngPs As Single          '吸込圧力
    Private msngPm As Single
    Private msngPd As Single          '実運転負荷での吐出圧力
    Private msngVTHL As Single        '理論吐出量(L)
    Private msngVTHH As Single        '理論吐出量(H)
    Private msngRT As Single          '冷凍能力
    Private msngRTh As Single         '蒸発器の仕様による冷凍能力
    Private msngKwL As Single         '軸動力(L)
    Private msngKwH As Single         '軸動力(H)
    Private msngGL As Single          '冷媒循環量(L)
    Private msngGM As Single          '冷媒循環量
    Private msngGH As Single          '冷媒循環量(H)
    Private msngEvH As Single         '容積効率(H)
    Private msngEvL As Single         '容積効率(L)
    Private msngOHRL As Single        '油移動率(L)
    Private msngOHRH As Single        '油移動率(H)
    Private msngRTM As Single         '中間冷却時 Ton換算冷凍能力
    '体積流量
    Private msngQvs As Single         '吸込体積流量
    Private msngQvm As Single         '中間冷却時 吐出体積流量
    Private msngQvd As Single         '冷却時吐出体積流量

    Private msngCOP As Single         'COP
    Private msngCOPh As Single        '中間冷却装置をもつ場合のCOP
    Private msngCOPt As Single        'Indicated Basis COP
    Private msngRTIC As Single
    Private msngRTGC As Single
    Private msngGmIc As Single        'Icの冷媒循環量(中間冷却時)
    Private msngGmGc As Single        'Gcの冷媒循環量(中間冷却時)
    Private msngGmDxOcL As Single
    Private msngGmDxOcH As Single
    Private msngGmSL As Single

    'Subsc プレート部で使用する変数

    Private msngQvIc As Single        'Icの吐出体積流量(中間冷却時)
    Private msngQvGc As Single        'Gcの吐出体積流量
    Private msngQvDxOcL As Single        'DxOcの吐出体積流量
    Private msngQvDxOcH As Single        'DxOcの吐出体積流量
    Private msngQvSL As Single
    Private msngJHRH As Single        '補足曲線油中希釈度(上)
    Private msngJHRL As Single        '補足曲線油中希釈度(下)
    Private msngOilconsumptionH As Single 'CSAガスにおける油の消費量(H)
    Private msngOilconsumptionL As Single 'CSAガスにおける油の消費量(L)
    Private mstrJHR As String         'JHRフラグ
    Private msngOilaftersepaH As Single
    Private msngOilaftersepaL As Single

    Private mflgTotalErr As Short     '重大なエラーの時 -1
    Private mstrLimitMsg As String    'Limitmessage

    ''' <summary>
    ''' Both grids are Nothing until they are given bounds with ReDim, and indexing them before that
    ''' throws a NullReferenceException.
    ''' </summary>
    Private msngResult(,) As Single
    Private msngResultmsg(,) As Single
End Class
End Namespace
