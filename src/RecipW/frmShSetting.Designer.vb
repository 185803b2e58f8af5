Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShSetting
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
	Public WithEvents cboSh As System.Windows.Forms.ComboBox
	Public WithEvents BtnHelp As System.Windows.Forms.Button
	Public WithEvents BtnCncl As System.Windows.Forms.Button
	Public WithEvents BtnOK As System.Windows.Forms.Button
	Public WithEvents TxtPipPct As System.Windows.Forms.TextBox
	Public WithEvents TxtEvaPct As System.Windows.Forms.TextBox
	Public WithEvents SclShPct As System.Windows.Forms.HScrollBar
	Public WithEvents TxtPipDeg As System.Windows.Forms.TextBox
	Public WithEvents TxtEvaDeg As System.Windows.Forms.TextBox
	Public WithEvents TxtTtlDeg As System.Windows.Forms.TextBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents lbl5 As System.Windows.Forms.Label
	Public WithEvents lbl4 As System.Windows.Forms.Label
	Public WithEvents lbl1 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShSetting))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cboSh = New System.Windows.Forms.ComboBox
		Me.BtnHelp = New System.Windows.Forms.Button
		Me.BtnCncl = New System.Windows.Forms.Button
		Me.BtnOK = New System.Windows.Forms.Button
		Me.TxtPipPct = New System.Windows.Forms.TextBox
		Me.TxtEvaPct = New System.Windows.Forms.TextBox
		Me.SclShPct = New System.Windows.Forms.HScrollBar
		Me.TxtPipDeg = New System.Windows.Forms.TextBox
		Me.TxtEvaDeg = New System.Windows.Forms.TextBox
		Me.TxtTtlDeg = New System.Windows.Forms.TextBox
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.lbl5 = New System.Windows.Forms.Label
		Me.lbl4 = New System.Windows.Forms.Label
		Me.lbl1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cboSh.BackColor = System.Drawing.SystemColors.Window
		Me.cboSh.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSh.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboSh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSh.Location = New System.Drawing.Point(180, 17)
		Me.cboSh.Name = "cboSh"
		Me.cboSh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSh.Size = New System.Drawing.Size(57, 20)
		Me.cboSh.TabIndex = 14
		Me.cboSh.TabStop = False
		Me.cboSh.Text = "Combo1"
		Me.BtnHelp.BackColor = System.Drawing.SystemColors.Control
		Me.BtnHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnHelp.Location = New System.Drawing.Point(172, 157)
		Me.BtnHelp.Name = "BtnHelp"
		Me.BtnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnHelp.Size = New System.Drawing.Size(67, 24)
		Me.BtnHelp.TabIndex = 3
		Me.BtnHelp.Text = "ﾍﾙﾌﾟ"
		Me.BtnHelp.UseVisualStyleBackColor = False
		Me.BtnCncl.BackColor = System.Drawing.SystemColors.Control
		Me.BtnCncl.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnCncl.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnCncl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnCncl.Location = New System.Drawing.Point(91, 157)
		Me.BtnCncl.Name = "BtnCncl"
		Me.BtnCncl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnCncl.Size = New System.Drawing.Size(74, 24)
		Me.BtnCncl.TabIndex = 2
		Me.BtnCncl.Text = "ｷｬﾝｾﾙ"
		Me.BtnCncl.UseVisualStyleBackColor = False
		Me.BtnOK.BackColor = System.Drawing.SystemColors.Control
		Me.BtnOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.BtnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.BtnOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BtnOK.Location = New System.Drawing.Point(16, 157)
		Me.BtnOK.Name = "BtnOK"
		Me.BtnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BtnOK.Size = New System.Drawing.Size(67, 24)
		Me.BtnOK.TabIndex = 1
		Me.BtnOK.Text = "設定"
		Me.BtnOK.UseVisualStyleBackColor = False
		Me.TxtPipPct.AcceptsReturn = True
		Me.TxtPipPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TxtPipPct.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TxtPipPct.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPipPct.ForeColor = System.Drawing.Color.Black
		Me.TxtPipPct.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.TxtPipPct.Location = New System.Drawing.Point(208, 122)
		Me.TxtPipPct.MaxLength = 0
		Me.TxtPipPct.Name = "TxtPipPct"
		Me.TxtPipPct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPipPct.Size = New System.Drawing.Size(41, 12)
		Me.TxtPipPct.TabIndex = 13
		Me.TxtPipPct.TabStop = False
		Me.TxtPipPct.Text = "100"
		Me.TxtEvaPct.AcceptsReturn = True
		Me.TxtEvaPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TxtEvaPct.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TxtEvaPct.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEvaPct.ForeColor = System.Drawing.Color.Black
		Me.TxtEvaPct.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.TxtEvaPct.Location = New System.Drawing.Point(36, 122)
		Me.TxtEvaPct.MaxLength = 0
		Me.TxtEvaPct.Name = "TxtEvaPct"
		Me.TxtEvaPct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEvaPct.Size = New System.Drawing.Size(41, 12)
		Me.TxtEvaPct.TabIndex = 11
		Me.TxtEvaPct.TabStop = False
		Me.TxtEvaPct.Text = "0"
		Me.SclShPct.Cursor = System.Windows.Forms.Cursors.Default
		Me.SclShPct.Location = New System.Drawing.Point(16, 79)
		Me.SclShPct.Maximum = 109
		Me.SclShPct.Name = "SclShPct"
		Me.SclShPct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SclShPct.Size = New System.Drawing.Size(217, 17)
		Me.SclShPct.TabIndex = 0
		Me.SclShPct.TabStop = True
		Me.TxtPipDeg.AcceptsReturn = True
		Me.TxtPipDeg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TxtPipDeg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TxtPipDeg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPipDeg.ForeColor = System.Drawing.Color.Black
		Me.TxtPipDeg.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.TxtPipDeg.Location = New System.Drawing.Point(208, 105)
		Me.TxtPipDeg.MaxLength = 0
		Me.TxtPipDeg.Name = "TxtPipDeg"
		Me.TxtPipDeg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPipDeg.Size = New System.Drawing.Size(41, 12)
		Me.TxtPipDeg.TabIndex = 10
		Me.TxtPipDeg.TabStop = False
		Me.TxtPipDeg.Text = "15.0"
		Me.TxtEvaDeg.AcceptsReturn = True
		Me.TxtEvaDeg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TxtEvaDeg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TxtEvaDeg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEvaDeg.ForeColor = System.Drawing.Color.Black
		Me.TxtEvaDeg.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.TxtEvaDeg.Location = New System.Drawing.Point(36, 105)
		Me.TxtEvaDeg.MaxLength = 0
		Me.TxtEvaDeg.Name = "TxtEvaDeg"
		Me.TxtEvaDeg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEvaDeg.Size = New System.Drawing.Size(41, 12)
		Me.TxtEvaDeg.TabIndex = 4
		Me.TxtEvaDeg.TabStop = False
		Me.TxtEvaDeg.Text = "0.0"
		Me.TxtTtlDeg.AcceptsReturn = True
		Me.TxtTtlDeg.BackColor = System.Drawing.Color.White
		Me.TxtTtlDeg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtTtlDeg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TxtTtlDeg.ForeColor = System.Drawing.Color.Black
		Me.TxtTtlDeg.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.TxtTtlDeg.Location = New System.Drawing.Point(120, 17)
		Me.TxtTtlDeg.MaxLength = 0
		Me.TxtTtlDeg.Name = "TxtTtlDeg"
		Me.TxtTtlDeg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtTtlDeg.Size = New System.Drawing.Size(57, 19)
		Me.TxtTtlDeg.TabIndex = 6
		Me.TxtTtlDeg.TabStop = False
		Me.TxtTtlDeg.Text = "15.0"
		Me.Lbl3.AutoSize = True
		Me.Lbl3.BackColor = System.Drawing.Color.Transparent
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl3.Location = New System.Drawing.Point(196, 57)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(44, 12)
		Me.Lbl3.TabIndex = 8
		Me.Lbl3.Text = "配管内"
		Me.Lbl2.AutoSize = True
		Me.Lbl2.BackColor = System.Drawing.Color.Transparent
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl2.Location = New System.Drawing.Point(20, 57)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(57, 12)
		Me.Lbl2.TabIndex = 7
		Me.Lbl2.Text = "蒸発器内"
		Me.lbl5.AutoSize = True
		Me.lbl5.BackColor = System.Drawing.Color.Transparent
		Me.lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lbl5.ForeColor = System.Drawing.Color.Black
		Me.lbl5.Location = New System.Drawing.Point(104, 122)
		Me.lbl5.Name = "lbl5"
		Me.lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5.Size = New System.Drawing.Size(53, 12)
		Me.lbl5.TabIndex = 12
		Me.lbl5.Text = "← ％ →"
		Me.lbl5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl4.AutoSize = True
		Me.lbl4.BackColor = System.Drawing.Color.Transparent
		Me.lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl4.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lbl4.ForeColor = System.Drawing.Color.Black
		Me.lbl4.Location = New System.Drawing.Point(104, 105)
		Me.lbl4.Name = "lbl4"
		Me.lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl4.Size = New System.Drawing.Size(53, 12)
		Me.lbl4.TabIndex = 9
		Me.lbl4.Text = "←温度→"
		Me.lbl4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl1.BackColor = System.Drawing.Color.Transparent
		Me.lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lbl1.ForeColor = System.Drawing.Color.Black
		Me.lbl1.Location = New System.Drawing.Point(16, 19)
		Me.lbl1.Name = "lbl1"
		Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl1.Size = New System.Drawing.Size(101, 27)
		Me.lbl1.TabIndex = 5
		Me.lbl1.Text = "全過熱度"
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(254, 215)
		Me.ControlBox = False
		Me.Controls.Add(Me.cboSh)
		Me.Controls.Add(Me.BtnHelp)
		Me.Controls.Add(Me.BtnCncl)
		Me.Controls.Add(Me.BtnOK)
		Me.Controls.Add(Me.TxtPipPct)
		Me.Controls.Add(Me.TxtEvaPct)
		Me.Controls.Add(Me.SclShPct)
		Me.Controls.Add(Me.TxtPipDeg)
		Me.Controls.Add(Me.TxtEvaDeg)
		Me.Controls.Add(Me.TxtTtlDeg)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.lbl5)
		Me.Controls.Add(Me.lbl4)
		Me.Controls.Add(Me.lbl1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(34, 199)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmShSetting"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "SUPER-HEAT Setting"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
