Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionClear
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents _cmdOpEnd_1 As System.Windows.Forms.Button
	Public WithEvents _cmdOpEnd_0 As System.Windows.Forms.Button
	Public WithEvents lblOp As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptionClear))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._cmdOpEnd_1 = New System.Windows.Forms.Button
		Me._cmdOpEnd_0 = New System.Windows.Forms.Button
		Me.lblOp = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me._cmdOpEnd_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdOpEnd_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOpEnd_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me._cmdOpEnd_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOpEnd_1.Location = New System.Drawing.Point(60, 92)
		Me._cmdOpEnd_1.Name = "_cmdOpEnd_1"
		Me._cmdOpEnd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOpEnd_1.Size = New System.Drawing.Size(77, 22)
		Me._cmdOpEnd_1.TabIndex = 1
		Me._cmdOpEnd_1.Text = "c"
		Me._cmdOpEnd_1.UseVisualStyleBackColor = False
		Me._cmdOpEnd_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdOpEnd_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdOpEnd_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdOpEnd_0.Location = New System.Drawing.Point(152, 92)
		Me._cmdOpEnd_0.Name = "_cmdOpEnd_0"
		Me._cmdOpEnd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdOpEnd_0.Size = New System.Drawing.Size(77, 22)
		Me._cmdOpEnd_0.TabIndex = 0
		Me._cmdOpEnd_0.Text = "o"
		Me._cmdOpEnd_0.UseVisualStyleBackColor = False
		Me.lblOp.BackColor = System.Drawing.Color.Transparent
		Me.lblOp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblOp.Location = New System.Drawing.Point(12, 20)
		Me.lblOp.Name = "lblOp"
		Me.lblOp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOp.Size = New System.Drawing.Size(229, 69)
		Me.lblOp.TabIndex = 2
		Me.lblOp.Text = "オプションメニューを非表示にします。同時にオプションメニュー内の項目に関する内容も総て無効にします。"
		Me.AcceptButton = Me._cmdOpEnd_0
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me._cmdOpEnd_1
		Me.ClientSize = New System.Drawing.Size(242, 128)
		Me.ControlBox = False
		Me.Controls.Add(Me._cmdOpEnd_1)
		Me.Controls.Add(Me._cmdOpEnd_0)
		Me.Controls.Add(Me.lblOp)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(88, 126)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOptionClear"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "CanselSpecial"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
End Namespace
