Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSing
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuSComp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSSepa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRecip As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuscroll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctlProject1 As CalroLio.Project.ctlProject
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imgList As System.Windows.Forms.ImageList
#End Region
    '変数宣言
    Dim mblnFlgSLoad As Boolean
    Dim mblnFlgSChange As Boolean
    Dim mblnFlgSInputPress As Boolean '吐出側・吸入側の圧力取得フラグ(trueなら圧力値を取得する、falseなら取得しない)
    Dim mintNextFormNo As Short 'psBiの場合：(高圧液貯留なし=0、高圧液貯留あり=1)　psSi,psGIの場合(standard=0、Performance=　1,high efficiency=2 、high efficiency＋1　＝　3)
    Dim mstrDiamMemo As String
    Dim mstrSeriMemo As String
    Dim mstrRefMemo As String
    Dim mfrmAModelsInstance As frmAModels = New frmAModels()
    Dim mnodModel As Windows.Forms.TreeNode

    '**-----------------------------------------------------------------------
    Const cmstrOPEN As String = "open"
    Const cmstrCLOSED As String = "closed"
    Const cmstrLEAF As String = "leaf"
End Class
End Namespace
