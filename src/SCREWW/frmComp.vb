' Declares one part of a designer-generated Windows Forms dialog: its tooltip, project control,
' two panels, two image lists, and private fields for edit-state flags, memo strings and selected
' tree nodes. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtlProject1 As CalroLio.Project.ctlProject
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents imgList0 As System.Windows.Forms.ImageList
    Friend WithEvents imgList1 As System.Windows.Forms.ImageList

    Private mblnFlgCChange As Boolean       'データ変更中フラグ
    Private mblnFlgCInputPress As Boolean   '圧力手入力済みフラグ
    Private mstrRefMemo As String
    Private mstrSeriMemo As String
    Private mstrDiamMemo As String
    Private mstrCompSeri As String
    Private mstrCompModel As String
    Private mstrCompSpeedReg As String
    ''' <summary>
    ''' Upper bound 2 gives three slots, indexes 0 through 2.
    ''' </summary>
    Private mnodModel(2) As TreeNode    '各ノードの選択中フラグ

    Private Const cmstrOPEN As String = "open"
    Private Const cmstrCLOSED As String = "closed"
    Private Const cmstrLEAF As String = "leaf"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Only an explicit Dispose call passes True; the finalizer path skips releasing managed
        ' components.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whatever the flag, so the base form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub

End Class
End Namespace
