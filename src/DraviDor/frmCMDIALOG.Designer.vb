Namespace DraviDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCMDIALOG
#Region "Windows フォーム デザイナで必要です。"
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCMDIALOG))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tvwOpening = New AxComctlLib.AxTreeView()
        Me.grdOpening = New AxMSFlexGridLib.AxMSFlexGrid()
        CType(Me.tvwOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvwOpening
        '
        Me.tvwOpening.Location = New System.Drawing.Point(92, 32)
        Me.tvwOpening.Name = "tvwOpening"
        Me.tvwOpening.OcxState = CType(resources.GetObject("tvwOpening.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tvwOpening.Size = New System.Drawing.Size(41, 33)
        Me.tvwOpening.TabIndex = 1
        '
        'grdOpening
        '
        Me.grdOpening.Location = New System.Drawing.Point(136, 76)
        Me.grdOpening.Name = "grdOpening"
        Me.grdOpening.OcxState = CType(resources.GetObject("grdOpening.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdOpening.Size = New System.Drawing.Size(41, 29)
        Me.grdOpening.TabIndex = 0
        '
        'frmCMDIALOG
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(259, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.tvwOpening)
        Me.Controls.Add(Me.grdOpening)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(142, 261)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCMDIALOG"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.tvwOpening, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOpening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents tvwOpening As AxComctlLib.AxTreeView
    Public WithEvents grdOpening As AxMSFlexGridLib.AxMSFlexGrid
End Class
End Namespace
