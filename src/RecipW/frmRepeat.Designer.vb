Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepeat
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
	Public WithEvents _optHorL_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optHorL_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraUnload As System.Windows.Forms.GroupBox
	Public WithEvents cboTe As System.Windows.Forms.ComboBox
	Public WithEvents cboTc As System.Windows.Forms.ComboBox
	Public WithEvents _btnAct_2 As System.Windows.Forms.Button
	Public WithEvents _btnAct_1 As System.Windows.Forms.Button
	Public WithEvents _btnAct_0 As System.Windows.Forms.Button
	Public WithEvents chkUnload As System.Windows.Forms.CheckBox
	Public WithEvents txtTeD As System.Windows.Forms.TextBox
	Public WithEvents txtTeE As System.Windows.Forms.TextBox
	Public WithEvents txtTeS As System.Windows.Forms.TextBox
	Public WithEvents txtTcD As System.Windows.Forms.TextBox
	Public WithEvents txtTcE As System.Windows.Forms.TextBox
	Public WithEvents txtTcS As System.Windows.Forms.TextBox
	Public WithEvents txtRpmD As System.Windows.Forms.TextBox
	Public WithEvents txtRpmE As System.Windows.Forms.TextBox
	Public WithEvents txtRpmS As System.Windows.Forms.TextBox
	Public WithEvents lblRpmUnit As System.Windows.Forms.Label
	Public WithEvents lblTe As System.Windows.Forms.Label
	Public WithEvents lblTc As System.Windows.Forms.Label
	Public WithEvents lblRpm As System.Windows.Forms.Label
	Public WithEvents lblDist As System.Windows.Forms.Label
	Public WithEvents lblEnd As System.Windows.Forms.Label
	Public WithEvents lblStat As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRepeat))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.fraUnload = New System.Windows.Forms.GroupBox
Me._optHorL_1 = New System.Windows.Forms.RadioButton
Me._optHorL_0 = New System.Windows.Forms.RadioButton
Me.cboTe = New System.Windows.Forms.ComboBox
Me.cboTc = New System.Windows.Forms.ComboBox
Me._btnAct_2 = New System.Windows.Forms.Button
Me._btnAct_1 = New System.Windows.Forms.Button
Me._btnAct_0 = New System.Windows.Forms.Button
Me.chkUnload = New System.Windows.Forms.CheckBox
Me.txtTeD = New System.Windows.Forms.TextBox
Me.txtTeE = New System.Windows.Forms.TextBox
Me.txtTeS = New System.Windows.Forms.TextBox
Me.txtTcD = New System.Windows.Forms.TextBox
Me.txtTcE = New System.Windows.Forms.TextBox
Me.txtTcS = New System.Windows.Forms.TextBox
Me.txtRpmD = New System.Windows.Forms.TextBox
Me.txtRpmE = New System.Windows.Forms.TextBox
Me.txtRpmS = New System.Windows.Forms.TextBox
Me.lblRpmUnit = New System.Windows.Forms.Label
Me.lblTe = New System.Windows.Forms.Label
Me.lblTc = New System.Windows.Forms.Label
Me.lblRpm = New System.Windows.Forms.Label
Me.lblDist = New System.Windows.Forms.Label
Me.lblEnd = New System.Windows.Forms.Label
Me.lblStat = New System.Windows.Forms.Label
Me.fraUnload.SuspendLayout()
Me.SuspendLayout()
'
'fraUnload
'
Me.fraUnload.BackColor = System.Drawing.SystemColors.Control
Me.fraUnload.Controls.Add(Me._optHorL_1)
Me.fraUnload.Controls.Add(Me._optHorL_0)
Me.fraUnload.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraUnload.Location = New System.Drawing.Point(8, 96)
Me.fraUnload.Name = "fraUnload"
Me.fraUnload.Padding = New System.Windows.Forms.Padding(0)
Me.fraUnload.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraUnload.Size = New System.Drawing.Size(109, 53)
Me.fraUnload.TabIndex = 10
Me.fraUnload.TabStop = False
Me.fraUnload.Text = "回転,ｱﾝﾛｰﾄﾞ"
'
'_optHorL_1
'
Me._optHorL_1.BackColor = System.Drawing.SystemColors.Control
Me._optHorL_1.Checked = True
Me._optHorL_1.Cursor = System.Windows.Forms.Cursors.Default
Me._optHorL_1.ForeColor = System.Drawing.SystemColors.ControlText
Me._optHorL_1.Location = New System.Drawing.Point(4, 32)
Me._optHorL_1.Name = "_optHorL_1"
Me._optHorL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._optHorL_1.Size = New System.Drawing.Size(61, 17)
Me._optHorL_1.TabIndex = 12
Me._optHorL_1.TabStop = True
Me._optHorL_1.Text = "低段機"
Me._optHorL_1.UseVisualStyleBackColor = False
'
'_optHorL_0
'
Me._optHorL_0.BackColor = System.Drawing.SystemColors.Control
Me._optHorL_0.Cursor = System.Windows.Forms.Cursors.Default
Me._optHorL_0.ForeColor = System.Drawing.SystemColors.ControlText
Me._optHorL_0.Location = New System.Drawing.Point(4, 16)
Me._optHorL_0.Name = "_optHorL_0"
Me._optHorL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._optHorL_0.Size = New System.Drawing.Size(61, 17)
Me._optHorL_0.TabIndex = 11
Me._optHorL_0.TabStop = True
Me._optHorL_0.Text = "高段機"
Me._optHorL_0.UseVisualStyleBackColor = False
'
'cboTe
'
Me.cboTe.BackColor = System.Drawing.SystemColors.Window
Me.cboTe.Cursor = System.Windows.Forms.Cursors.Default
Me.cboTe.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboTe.Location = New System.Drawing.Point(272, 48)
Me.cboTe.Name = "cboTe"
Me.cboTe.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboTe.Size = New System.Drawing.Size(57, 20)
Me.cboTe.TabIndex = 23
Me.cboTe.TabStop = False
Me.cboTe.Text = "Te"
'
'cboTc
'
Me.cboTc.BackColor = System.Drawing.SystemColors.Window
Me.cboTc.Cursor = System.Windows.Forms.Cursors.Default
Me.cboTc.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboTc.Location = New System.Drawing.Point(272, 24)
Me.cboTc.Name = "cboTc"
Me.cboTc.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboTc.Size = New System.Drawing.Size(57, 20)
Me.cboTc.TabIndex = 22
Me.cboTc.TabStop = False
Me.cboTc.Text = "Tc"
'
'_btnAct_2
'
Me._btnAct_2.BackColor = System.Drawing.SystemColors.Control
Me._btnAct_2.Cursor = System.Windows.Forms.Cursors.Default
Me._btnAct_2.ForeColor = System.Drawing.SystemColors.ControlText
Me._btnAct_2.Location = New System.Drawing.Point(280, 128)
Me._btnAct_2.Name = "_btnAct_2"
Me._btnAct_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._btnAct_2.Size = New System.Drawing.Size(73, 24)
Me._btnAct_2.TabIndex = 15
Me._btnAct_2.Text = "ﾍﾙﾌﾟ"
Me._btnAct_2.UseVisualStyleBackColor = False
'
'_btnAct_1
'
Me._btnAct_1.BackColor = System.Drawing.SystemColors.Control
Me._btnAct_1.Cursor = System.Windows.Forms.Cursors.Default
Me._btnAct_1.ForeColor = System.Drawing.SystemColors.ControlText
Me._btnAct_1.Location = New System.Drawing.Point(200, 128)
Me._btnAct_1.Name = "_btnAct_1"
Me._btnAct_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._btnAct_1.Size = New System.Drawing.Size(73, 24)
Me._btnAct_1.TabIndex = 14
Me._btnAct_1.Text = "ｷｬﾝｾﾙ"
Me._btnAct_1.UseVisualStyleBackColor = False
'
'_btnAct_0
'
Me._btnAct_0.BackColor = System.Drawing.SystemColors.Control
Me._btnAct_0.Cursor = System.Windows.Forms.Cursors.Default
Me._btnAct_0.ForeColor = System.Drawing.SystemColors.ControlText
Me._btnAct_0.Location = New System.Drawing.Point(120, 128)
Me._btnAct_0.Name = "_btnAct_0"
Me._btnAct_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._btnAct_0.Size = New System.Drawing.Size(73, 24)
Me._btnAct_0.TabIndex = 13
Me._btnAct_0.Text = "計算"
Me._btnAct_0.UseVisualStyleBackColor = False
'
'chkUnload
'
Me.chkUnload.BackColor = System.Drawing.SystemColors.Control
Me.chkUnload.Cursor = System.Windows.Forms.Cursors.Default
Me.chkUnload.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkUnload.Location = New System.Drawing.Point(124, 104)
Me.chkUnload.Name = "chkUnload"
Me.chkUnload.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkUnload.Size = New System.Drawing.Size(191, 18)
Me.chkUnload.TabIndex = 9
Me.chkUnload.Text = "アンロード負荷計算"
Me.chkUnload.UseVisualStyleBackColor = False
'
'txtTeD
'
Me.txtTeD.AcceptsReturn = True
Me.txtTeD.BackColor = System.Drawing.SystemColors.Window
Me.txtTeD.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTeD.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTeD.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtTeD.Location = New System.Drawing.Point(212, 48)
Me.txtTeD.MaxLength = 0
Me.txtTeD.Name = "txtTeD"
Me.txtTeD.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTeD.Size = New System.Drawing.Size(53, 19)
Me.txtTeD.TabIndex = 5
Me.txtTeD.Text = "TeD"
'
'txtTeE
'
Me.txtTeE.AcceptsReturn = True
Me.txtTeE.BackColor = System.Drawing.SystemColors.Window
Me.txtTeE.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTeE.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTeE.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtTeE.Location = New System.Drawing.Point(152, 48)
Me.txtTeE.MaxLength = 0
Me.txtTeE.Name = "txtTeE"
Me.txtTeE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTeE.Size = New System.Drawing.Size(53, 19)
Me.txtTeE.TabIndex = 4
Me.txtTeE.Text = "TeE"
'
'txtTeS
'
Me.txtTeS.AcceptsReturn = True
Me.txtTeS.BackColor = System.Drawing.SystemColors.Window
Me.txtTeS.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTeS.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTeS.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtTeS.Location = New System.Drawing.Point(92, 48)
Me.txtTeS.MaxLength = 0
Me.txtTeS.Name = "txtTeS"
Me.txtTeS.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTeS.Size = New System.Drawing.Size(53, 19)
Me.txtTeS.TabIndex = 3
Me.txtTeS.Text = "TeS"
'
'txtTcD
'
Me.txtTcD.AcceptsReturn = True
Me.txtTcD.BackColor = System.Drawing.SystemColors.Window
Me.txtTcD.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTcD.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTcD.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtTcD.Location = New System.Drawing.Point(212, 24)
Me.txtTcD.MaxLength = 0
Me.txtTcD.Name = "txtTcD"
Me.txtTcD.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTcD.Size = New System.Drawing.Size(53, 19)
Me.txtTcD.TabIndex = 2
Me.txtTcD.Text = "TcD"
'
'txtTcE
'
Me.txtTcE.AcceptsReturn = True
Me.txtTcE.BackColor = System.Drawing.SystemColors.Window
Me.txtTcE.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTcE.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTcE.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtTcE.Location = New System.Drawing.Point(152, 24)
Me.txtTcE.MaxLength = 0
Me.txtTcE.Name = "txtTcE"
Me.txtTcE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTcE.Size = New System.Drawing.Size(53, 19)
Me.txtTcE.TabIndex = 1
Me.txtTcE.Text = "TcE"
'
'txtTcS
'
Me.txtTcS.AcceptsReturn = True
Me.txtTcS.BackColor = System.Drawing.SystemColors.Window
Me.txtTcS.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTcS.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTcS.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtTcS.Location = New System.Drawing.Point(92, 24)
Me.txtTcS.MaxLength = 0
Me.txtTcS.Name = "txtTcS"
Me.txtTcS.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTcS.Size = New System.Drawing.Size(53, 19)
Me.txtTcS.TabIndex = 0
Me.txtTcS.Text = "TcS"
'
'txtRpmD
'
Me.txtRpmD.AcceptsReturn = True
Me.txtRpmD.BackColor = System.Drawing.SystemColors.Window
Me.txtRpmD.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRpmD.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRpmD.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtRpmD.Location = New System.Drawing.Point(212, 72)
Me.txtRpmD.MaxLength = 0
Me.txtRpmD.Name = "txtRpmD"
Me.txtRpmD.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRpmD.Size = New System.Drawing.Size(53, 19)
Me.txtRpmD.TabIndex = 8
Me.txtRpmD.Text = "RpmD"
'
'txtRpmE
'
Me.txtRpmE.AcceptsReturn = True
Me.txtRpmE.BackColor = System.Drawing.SystemColors.Window
Me.txtRpmE.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRpmE.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRpmE.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtRpmE.Location = New System.Drawing.Point(152, 72)
Me.txtRpmE.MaxLength = 0
Me.txtRpmE.Name = "txtRpmE"
Me.txtRpmE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRpmE.Size = New System.Drawing.Size(53, 19)
Me.txtRpmE.TabIndex = 7
Me.txtRpmE.Text = "RpmE"
'
'txtRpmS
'
Me.txtRpmS.AcceptsReturn = True
Me.txtRpmS.BackColor = System.Drawing.SystemColors.Window
Me.txtRpmS.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRpmS.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRpmS.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtRpmS.Location = New System.Drawing.Point(92, 72)
Me.txtRpmS.MaxLength = 0
Me.txtRpmS.Name = "txtRpmS"
Me.txtRpmS.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRpmS.Size = New System.Drawing.Size(53, 19)
Me.txtRpmS.TabIndex = 6
Me.txtRpmS.Text = "RpmS"
'
'lblRpmUnit
'
Me.lblRpmUnit.BackColor = System.Drawing.Color.Transparent
Me.lblRpmUnit.Cursor = System.Windows.Forms.Cursors.Default
Me.lblRpmUnit.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblRpmUnit.Location = New System.Drawing.Point(272, 76)
Me.lblRpmUnit.Name = "lblRpmUnit"
Me.lblRpmUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblRpmUnit.Size = New System.Drawing.Size(57, 17)
Me.lblRpmUnit.TabIndex = 21
Me.lblRpmUnit.Text = "min-1"
'
'lblTe
'
Me.lblTe.BackColor = System.Drawing.Color.Transparent
Me.lblTe.Cursor = System.Windows.Forms.Cursors.Default
Me.lblTe.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblTe.Location = New System.Drawing.Point(4, 46)
Me.lblTe.Name = "lblTe"
Me.lblTe.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblTe.Size = New System.Drawing.Size(84, 30)
Me.lblTe.TabIndex = 20
Me.lblTe.Text = "蒸発温度："
Me.lblTe.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblTc
'
Me.lblTc.BackColor = System.Drawing.Color.Transparent
Me.lblTc.Cursor = System.Windows.Forms.Cursors.Default
Me.lblTc.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblTc.Location = New System.Drawing.Point(4, 21)
Me.lblTc.Name = "lblTc"
Me.lblTc.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblTc.Size = New System.Drawing.Size(84, 33)
Me.lblTc.TabIndex = 19
Me.lblTc.Text = "凝縮温度："
Me.lblTc.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblRpm
'
Me.lblRpm.BackColor = System.Drawing.Color.Transparent
Me.lblRpm.Cursor = System.Windows.Forms.Cursors.Default
Me.lblRpm.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblRpm.Location = New System.Drawing.Point(4, 76)
Me.lblRpm.Name = "lblRpm"
Me.lblRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblRpm.Size = New System.Drawing.Size(84, 21)
Me.lblRpm.TabIndex = 18
Me.lblRpm.Text = "回転数　："
Me.lblRpm.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblDist
'
Me.lblDist.AutoSize = True
Me.lblDist.BackColor = System.Drawing.Color.Transparent
Me.lblDist.Cursor = System.Windows.Forms.Cursors.Default
Me.lblDist.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblDist.Location = New System.Drawing.Point(226, 8)
Me.lblDist.Name = "lblDist"
Me.lblDist.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblDist.Size = New System.Drawing.Size(29, 12)
Me.lblDist.TabIndex = 17
Me.lblDist.Text = "間隔"
Me.lblDist.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'lblEnd
'
Me.lblEnd.AutoSize = True
Me.lblEnd.BackColor = System.Drawing.Color.Transparent
Me.lblEnd.Cursor = System.Windows.Forms.Cursors.Default
Me.lblEnd.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblEnd.Location = New System.Drawing.Point(160, 8)
Me.lblEnd.Name = "lblEnd"
Me.lblEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblEnd.Size = New System.Drawing.Size(41, 12)
Me.lblEnd.TabIndex = 16
Me.lblEnd.Text = "終了値"
Me.lblEnd.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'lblStat
'
Me.lblStat.AutoSize = True
Me.lblStat.BackColor = System.Drawing.Color.Transparent
Me.lblStat.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStat.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblStat.Location = New System.Drawing.Point(100, 8)
Me.lblStat.Name = "lblStat"
Me.lblStat.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStat.Size = New System.Drawing.Size(41, 12)
Me.lblStat.TabIndex = 15
Me.lblStat.Text = "初期値"
Me.lblStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'frmRepeat
'
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(359, 158)
Me.ControlBox = False
Me.Controls.Add(Me.fraUnload)
Me.Controls.Add(Me.cboTe)
Me.Controls.Add(Me.cboTc)
Me.Controls.Add(Me._btnAct_2)
Me.Controls.Add(Me._btnAct_1)
Me.Controls.Add(Me._btnAct_0)
Me.Controls.Add(Me.chkUnload)
Me.Controls.Add(Me.txtTeD)
Me.Controls.Add(Me.txtTeE)
Me.Controls.Add(Me.txtTeS)
Me.Controls.Add(Me.txtTcD)
Me.Controls.Add(Me.txtTcE)
Me.Controls.Add(Me.txtTcS)
Me.Controls.Add(Me.txtRpmD)
Me.Controls.Add(Me.txtRpmE)
Me.Controls.Add(Me.txtRpmS)
Me.Controls.Add(Me.lblRpmUnit)
Me.Controls.Add(Me.lblTe)
Me.Controls.Add(Me.lblTc)
Me.Controls.Add(Me.lblRpm)
Me.Controls.Add(Me.lblDist)
Me.Controls.Add(Me.lblEnd)
Me.Controls.Add(Me.lblStat)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.ForeColor = System.Drawing.SystemColors.WindowText
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(148, 166)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmRepeat"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "繰り返し計算"
Me.fraUnload.ResumeLayout(False)
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
End Namespace
