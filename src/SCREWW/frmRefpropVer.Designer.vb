Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRefpropVer
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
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
	Public WithEvents _optRefVer_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optRefVer_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optRefVer_1 As System.Windows.Forms.RadioButton
	Public WithEvents _cmdRefVer_0 As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRefpropVer))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._optRefVer_2 = New System.Windows.Forms.RadioButton
		Me._optRefVer_0 = New System.Windows.Forms.RadioButton
		Me._optRefVer_1 = New System.Windows.Forms.RadioButton
		Me._cmdRefVer_0 = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'_optRefVer_2
		'
		Me._optRefVer_2.BackColor = System.Drawing.SystemColors.Control
		Me._optRefVer_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optRefVer_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optRefVer_2.Location = New System.Drawing.Point(16, 64)
		Me._optRefVer_2.Name = "_optRefVer_2"
		Me._optRefVer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optRefVer_2.Size = New System.Drawing.Size(245, 23)
		Me._optRefVer_2.TabIndex = 3
		Me._optRefVer_2.TabStop = True
		Me._optRefVer_2.Text = "800"
		Me._optRefVer_2.UseVisualStyleBackColor = False
		'
		'_optRefVer_0
		'
		Me._optRefVer_0.BackColor = System.Drawing.SystemColors.Control
		Me._optRefVer_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optRefVer_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optRefVer_0.Location = New System.Drawing.Point(17, 12)
		Me._optRefVer_0.Name = "_optRefVer_0"
		Me._optRefVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optRefVer_0.Size = New System.Drawing.Size(241, 21)
		Me._optRefVer_0.TabIndex = 2
		Me._optRefVer_0.TabStop = True
		Me._optRefVer_0.Text = "601"
		Me._optRefVer_0.UseVisualStyleBackColor = False
		'
		'_optRefVer_1
		'
		Me._optRefVer_1.BackColor = System.Drawing.SystemColors.Control
		Me._optRefVer_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optRefVer_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optRefVer_1.Location = New System.Drawing.Point(16, 39)
		Me._optRefVer_1.Name = "_optRefVer_1"
		Me._optRefVer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optRefVer_1.Size = New System.Drawing.Size(245, 23)
		Me._optRefVer_1.TabIndex = 1
		Me._optRefVer_1.TabStop = True
		Me._optRefVer_1.Text = "700"
		Me._optRefVer_1.UseVisualStyleBackColor = False
		'
		'_cmdRefVer_0
		'
		Me._cmdRefVer_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdRefVer_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdRefVer_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdRefVer_0.Location = New System.Drawing.Point(272, 40)
		Me._cmdRefVer_0.Name = "_cmdRefVer_0"
		Me._cmdRefVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdRefVer_0.Size = New System.Drawing.Size(77, 22)
		Me._cmdRefVer_0.TabIndex = 0
		Me._cmdRefVer_0.Text = "o"
		Me._cmdRefVer_0.UseVisualStyleBackColor = False
		'
		'frmRefpropVer
		'
		Me.AcceptButton = Me._cmdRefVer_0
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(354, 99)
		Me.Controls.Add(Me._optRefVer_2)
		Me.Controls.Add(Me._optRefVer_0)
		Me.Controls.Add(Me._optRefVer_1)
		Me.Controls.Add(Me._cmdRefVer_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmRefpropVer"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "frmRefpropVer"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
End Namespace
