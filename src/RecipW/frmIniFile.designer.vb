Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIniFile
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents _btnFile_1 As System.Windows.Forms.Button
	Public WithEvents _cndPosi_1 As System.Windows.Forms.Button
	Public WithEvents _cndPosi_0 As System.Windows.Forms.Button
	Public WithEvents _btnManu_1 As System.Windows.Forms.Button
	Public WithEvents _btnManu_2 As System.Windows.Forms.Button
	Public WithEvents _btnManu_0 As System.Windows.Forms.Button
	Public WithEvents _optBorC_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optBorC_0 As System.Windows.Forms.RadioButton
	Public WithEvents chkReSep As System.Windows.Forms.CheckBox
	Public WithEvents chkRecom As System.Windows.Forms.CheckBox
	Public WithEvents chkResin As System.Windows.Forms.CheckBox
	Public WithEvents lblTotalRec As System.Windows.Forms.Label
	Public WithEvents lblS As System.Windows.Forms.Label
	Public WithEvents lblNowRec As System.Windows.Forms.Label
	Public WithEvents lblRec As System.Windows.Forms.Label
	Public WithEvents frmManu As System.Windows.Forms.GroupBox
	Public WithEvents btnDisp As System.Windows.Forms.Button
	Public WithEvents cboTitl As System.Windows.Forms.ComboBox
	Public WithEvents txtManu As System.Windows.Forms.TextBox
	Public WithEvents _optCalc_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optCalc_0 As System.Windows.Forms.RadioButton
	Public WithEvents frmCalc As System.Windows.Forms.GroupBox
	Public WithEvents _btnFile_0 As System.Windows.Forms.Button
	Public WithEvents _optIndi_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optIndi_0 As System.Windows.Forms.RadioButton
	Public WithEvents frmEdit As System.Windows.Forms.GroupBox
	Public WithEvents _optPerf_4 As System.Windows.Forms.RadioButton
	Public WithEvents _optPerf_3 As System.Windows.Forms.RadioButton
	Public WithEvents _optPerf_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optPerf_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optPerf_0 As System.Windows.Forms.RadioButton
	Public WithEvents frmUser As System.Windows.Forms.GroupBox
	Public WithEvents lblTitl As System.Windows.Forms.Label
	'注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して修正できます。
	'コード エディタを使って修正しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIniFile))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me._btnFile_1 = New System.Windows.Forms.Button()
        Me.frmManu = New System.Windows.Forms.GroupBox()
        Me._cndPosi_1 = New System.Windows.Forms.Button()
        Me._cndPosi_0 = New System.Windows.Forms.Button()
        Me._btnManu_1 = New System.Windows.Forms.Button()
        Me._btnManu_2 = New System.Windows.Forms.Button()
        Me._btnManu_0 = New System.Windows.Forms.Button()
        Me._optBorC_1 = New System.Windows.Forms.RadioButton()
        Me._optBorC_0 = New System.Windows.Forms.RadioButton()
        Me.chkReSep = New System.Windows.Forms.CheckBox()
        Me.chkRecom = New System.Windows.Forms.CheckBox()
        Me.chkResin = New System.Windows.Forms.CheckBox()
        Me.lblTotalRec = New System.Windows.Forms.Label()
        Me.lblS = New System.Windows.Forms.Label()
        Me.lblNowRec = New System.Windows.Forms.Label()
        Me.lblRec = New System.Windows.Forms.Label()
        Me.btnDisp = New System.Windows.Forms.Button()
        Me.cboTitl = New System.Windows.Forms.ComboBox()
        Me.txtManu = New System.Windows.Forms.TextBox()
        Me.frmCalc = New System.Windows.Forms.GroupBox()
        Me._optCalc_1 = New System.Windows.Forms.RadioButton()
        Me._optCalc_0 = New System.Windows.Forms.RadioButton()
        Me._btnFile_0 = New System.Windows.Forms.Button()
        Me.frmEdit = New System.Windows.Forms.GroupBox()
        Me._optIndi_1 = New System.Windows.Forms.RadioButton()
        Me._optIndi_0 = New System.Windows.Forms.RadioButton()
        Me.frmUser = New System.Windows.Forms.GroupBox()
        Me._optPerf_4 = New System.Windows.Forms.RadioButton()
        Me._optPerf_3 = New System.Windows.Forms.RadioButton()
        Me._optPerf_2 = New System.Windows.Forms.RadioButton()
        Me._optPerf_1 = New System.Windows.Forms.RadioButton()
        Me._optPerf_0 = New System.Windows.Forms.RadioButton()
        Me.lblTitl = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout
        Me.frmManu.SuspendLayout
        Me.frmCalc.SuspendLayout
        Me.frmEdit.SuspendLayout
        Me.frmUser.SuspendLayout
        Me.SuspendLayout
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(440, 24)
        Me.MainMenu1.TabIndex = 27
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(45, 20)
        Me.mnuFile.Text = "ﾌｧｲﾙ"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(94, 22)
        Me.mnuExit.Text = "終了"
        '
        '_btnFile_1
        '
        Me._btnFile_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnFile_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFile_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFile_1.Location = New System.Drawing.Point(4, 298)
        Me._btnFile_1.Name = "_btnFile_1"
        Me._btnFile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFile_1.Size = New System.Drawing.Size(101, 21)
        Me._btnFile_1.TabIndex = 26
        Me._btnFile_1.Text = "ｷｬﾝｾﾙ"
        Me._btnFile_1.UseVisualStyleBackColor = false
        '
        'frmManu
        '
        Me.frmManu.BackColor = System.Drawing.SystemColors.Control
        Me.frmManu.Controls.Add(Me._cndPosi_1)
        Me.frmManu.Controls.Add(Me._cndPosi_0)
        Me.frmManu.Controls.Add(Me._btnManu_1)
        Me.frmManu.Controls.Add(Me._btnManu_2)
        Me.frmManu.Controls.Add(Me._btnManu_0)
        Me.frmManu.Controls.Add(Me._optBorC_1)
        Me.frmManu.Controls.Add(Me._optBorC_0)
        Me.frmManu.Controls.Add(Me.chkReSep)
        Me.frmManu.Controls.Add(Me.chkRecom)
        Me.frmManu.Controls.Add(Me.chkResin)
        Me.frmManu.Controls.Add(Me.lblTotalRec)
        Me.frmManu.Controls.Add(Me.lblS)
        Me.frmManu.Controls.Add(Me.lblNowRec)
        Me.frmManu.Controls.Add(Me.lblRec)
        Me.frmManu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmManu.Location = New System.Drawing.Point(256, 174)
        Me.frmManu.Name = "frmManu"
        Me.frmManu.Padding = New System.Windows.Forms.Padding(0)
        Me.frmManu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmManu.Size = New System.Drawing.Size(181, 146)
        Me.frmManu.TabIndex = 17
        Me.frmManu.TabStop = false
        Me.frmManu.Text = "ﾏﾆｭｱﾙ操作"
        '
        '_cndPosi_1
        '
        Me._cndPosi_1.BackColor = System.Drawing.SystemColors.Control
        Me._cndPosi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cndPosi_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cndPosi_1.Location = New System.Drawing.Point(96, 96)
        Me._cndPosi_1.Name = "_cndPosi_1"
        Me._cndPosi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cndPosi_1.Size = New System.Drawing.Size(81, 21)
        Me._cndPosi_1.TabIndex = 28
        Me._cndPosi_1.Text = "進む"
        Me._cndPosi_1.UseVisualStyleBackColor = false
        '
        '_cndPosi_0
        '
        Me._cndPosi_0.BackColor = System.Drawing.SystemColors.Control
        Me._cndPosi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cndPosi_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cndPosi_0.Location = New System.Drawing.Point(4, 96)
        Me._cndPosi_0.Name = "_cndPosi_0"
        Me._cndPosi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cndPosi_0.Size = New System.Drawing.Size(85, 21)
        Me._cndPosi_0.TabIndex = 27
        Me._cndPosi_0.Text = "戻る"
        Me._cndPosi_0.UseVisualStyleBackColor = false
        '
        '_btnManu_1
        '
        Me._btnManu_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnManu_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnManu_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnManu_1.Location = New System.Drawing.Point(60, 117)
        Me._btnManu_1.Name = "_btnManu_1"
        Me._btnManu_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnManu_1.Size = New System.Drawing.Size(61, 20)
        Me._btnManu_1.TabIndex = 25
        Me._btnManu_1.Text = "修正"
        Me._btnManu_1.UseVisualStyleBackColor = false
        '
        '_btnManu_2
        '
        Me._btnManu_2.BackColor = System.Drawing.SystemColors.Control
        Me._btnManu_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnManu_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnManu_2.Location = New System.Drawing.Point(124, 117)
        Me._btnManu_2.Name = "_btnManu_2"
        Me._btnManu_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnManu_2.Size = New System.Drawing.Size(53, 20)
        Me._btnManu_2.TabIndex = 24
        Me._btnManu_2.Text = "削除"
        Me._btnManu_2.UseVisualStyleBackColor = false
        '
        '_btnManu_0
        '
        Me._btnManu_0.BackColor = System.Drawing.SystemColors.Control
        Me._btnManu_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnManu_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnManu_0.Location = New System.Drawing.Point(4, 117)
        Me._btnManu_0.Name = "_btnManu_0"
        Me._btnManu_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnManu_0.Size = New System.Drawing.Size(53, 20)
        Me._btnManu_0.TabIndex = 23
        Me._btnManu_0.Text = "設定"
        Me._btnManu_0.UseVisualStyleBackColor = false
        '
        '_optBorC_1
        '
        Me._optBorC_1.BackColor = System.Drawing.SystemColors.Control
        Me._optBorC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optBorC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optBorC_1.Location = New System.Drawing.Point(88, 36)
        Me._optBorC_1.Name = "_optBorC_1"
        Me._optBorC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optBorC_1.Size = New System.Drawing.Size(89, 17)
        Me._optBorC_1.TabIndex = 22
        Me._optBorC_1.TabStop = true
        Me._optBorC_1.Text = "ｵﾌﾟｼｮﾝＣ"
        Me._optBorC_1.UseVisualStyleBackColor = false
        Me._optBorC_1.Visible = false
        '
        '_optBorC_0
        '
        Me._optBorC_0.BackColor = System.Drawing.SystemColors.Control
        Me._optBorC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optBorC_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optBorC_0.Location = New System.Drawing.Point(88, 15)
        Me._optBorC_0.Name = "_optBorC_0"
        Me._optBorC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optBorC_0.Size = New System.Drawing.Size(89, 18)
        Me._optBorC_0.TabIndex = 21
        Me._optBorC_0.TabStop = true
        Me._optBorC_0.Text = "ｵﾌﾟｼｮﾝＢ"
        Me._optBorC_0.UseVisualStyleBackColor = false
        Me._optBorC_0.Visible = false
        '
        'chkReSep
        '
        Me.chkReSep.BackColor = System.Drawing.SystemColors.Control
        Me.chkReSep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReSep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReSep.Location = New System.Drawing.Point(8, 56)
        Me.chkReSep.Name = "chkReSep"
        Me.chkReSep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReSep.Size = New System.Drawing.Size(77, 17)
        Me.chkReSep.TabIndex = 20
        Me.chkReSep.Text = "組合２段"
        Me.chkReSep.UseVisualStyleBackColor = false
        '
        'chkRecom
        '
        Me.chkRecom.BackColor = System.Drawing.SystemColors.Control
        Me.chkRecom.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRecom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRecom.Location = New System.Drawing.Point(8, 36)
        Me.chkRecom.Name = "chkRecom"
        Me.chkRecom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRecom.Size = New System.Drawing.Size(77, 17)
        Me.chkRecom.TabIndex = 19
        Me.chkRecom.Text = "単機２段"
        Me.chkRecom.UseVisualStyleBackColor = false
        '
        'chkResin
        '
        Me.chkResin.BackColor = System.Drawing.SystemColors.Control
        Me.chkResin.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkResin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResin.Location = New System.Drawing.Point(8, 15)
        Me.chkResin.Name = "chkResin"
        Me.chkResin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkResin.Size = New System.Drawing.Size(77, 18)
        Me.chkResin.TabIndex = 18
        Me.chkResin.Text = "単段"
        Me.chkResin.UseVisualStyleBackColor = false
        '
        'lblTotalRec
        '
        Me.lblTotalRec.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalRec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTotalRec.Location = New System.Drawing.Point(136, 84)
        Me.lblTotalRec.Name = "lblTotalRec"
        Me.lblTotalRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalRec.Size = New System.Drawing.Size(37, 13)
        Me.lblTotalRec.TabIndex = 32
        Me.lblTotalRec.Text = "Total"
        Me.lblTotalRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblS
        '
        Me.lblS.BackColor = System.Drawing.Color.Transparent
        Me.lblS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblS.Location = New System.Drawing.Point(116, 84)
        Me.lblS.Name = "lblS"
        Me.lblS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblS.Size = New System.Drawing.Size(13, 13)
        Me.lblS.TabIndex = 31
        Me.lblS.Text = "/"
        Me.lblS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNowRec
        '
        Me.lblNowRec.BackColor = System.Drawing.Color.Transparent
        Me.lblNowRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNowRec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNowRec.Location = New System.Drawing.Point(72, 84)
        Me.lblNowRec.Name = "lblNowRec"
        Me.lblNowRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNowRec.Size = New System.Drawing.Size(37, 13)
        Me.lblNowRec.TabIndex = 30
        Me.lblNowRec.Text = "Now"
        Me.lblNowRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRec
        '
        Me.lblRec.BackColor = System.Drawing.Color.Transparent
        Me.lblRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRec.Location = New System.Drawing.Point(4, 84)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRec.Size = New System.Drawing.Size(53, 13)
        Me.lblRec.TabIndex = 29
        Me.lblRec.Text = "ﾚｺｰﾄﾞNo:"
        '
        'btnDisp
        '
        Me.btnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.btnDisp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDisp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDisp.Location = New System.Drawing.Point(372, 2)
        Me.btnDisp.Name = "btnDisp"
        Me.btnDisp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDisp.Size = New System.Drawing.Size(65, 20)
        Me.btnDisp.TabIndex = 15
        Me.btnDisp.Text = "表示"
        Me.btnDisp.UseVisualStyleBackColor = false
        '
        'cboTitl
        '
        Me.cboTitl.BackColor = System.Drawing.SystemColors.Window
        Me.cboTitl.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTitl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTitl.Location = New System.Drawing.Point(48, 3)
        Me.cboTitl.Name = "cboTitl"
        Me.cboTitl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTitl.Size = New System.Drawing.Size(321, 20)
        Me.cboTitl.TabIndex = 14
        '
        'txtManu
        '
        Me.txtManu.AcceptsReturn = true
        Me.txtManu.BackColor = System.Drawing.SystemColors.Window
        Me.txtManu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtManu.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtManu.Location = New System.Drawing.Point(4, 30)
        Me.txtManu.MaxLength = 0
        Me.txtManu.Multiline = true
        Me.txtManu.Name = "txtManu"
        Me.txtManu.ReadOnly = true
        Me.txtManu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtManu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtManu.Size = New System.Drawing.Size(433, 141)
        Me.txtManu.TabIndex = 13
        '
        'frmCalc
        '
        Me.frmCalc.BackColor = System.Drawing.SystemColors.Control
        Me.frmCalc.Controls.Add(Me._optCalc_1)
        Me.frmCalc.Controls.Add(Me._optCalc_0)
        Me.frmCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCalc.Location = New System.Drawing.Point(4, 225)
        Me.frmCalc.Name = "frmCalc"
        Me.frmCalc.Padding = New System.Windows.Forms.Padding(0)
        Me.frmCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCalc.Size = New System.Drawing.Size(101, 49)
        Me.frmCalc.TabIndex = 10
        Me.frmCalc.TabStop = false
        Me.frmCalc.Text = "計算"
        '
        '_optCalc_1
        '
        Me._optCalc_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCalc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCalc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCalc_1.Location = New System.Drawing.Point(8, 31)
        Me._optCalc_1.Name = "_optCalc_1"
        Me._optCalc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCalc_1.Size = New System.Drawing.Size(89, 17)
        Me._optCalc_1.TabIndex = 12
        Me._optCalc_1.TabStop = true
        Me._optCalc_1.Text = "指定時のみ"
        Me._optCalc_1.UseVisualStyleBackColor = false
        '
        '_optCalc_0
        '
        Me._optCalc_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCalc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCalc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCalc_0.Location = New System.Drawing.Point(8, 13)
        Me._optCalc_0.Name = "_optCalc_0"
        Me._optCalc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCalc_0.Size = New System.Drawing.Size(89, 16)
        Me._optCalc_0.TabIndex = 11
        Me._optCalc_0.TabStop = true
        Me._optCalc_0.Text = "毎時実行"
        Me._optCalc_0.UseVisualStyleBackColor = false
        '
        '_btnFile_0
        '
        Me._btnFile_0.BackColor = System.Drawing.SystemColors.Control
        Me._btnFile_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFile_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFile_0.Location = New System.Drawing.Point(4, 278)
        Me._btnFile_0.Name = "_btnFile_0"
        Me._btnFile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFile_0.Size = New System.Drawing.Size(101, 21)
        Me._btnFile_0.TabIndex = 9
        Me._btnFile_0.Text = "設定"
        Me._btnFile_0.UseVisualStyleBackColor = false
        '
        'frmEdit
        '
        Me.frmEdit.BackColor = System.Drawing.SystemColors.Control
        Me.frmEdit.Controls.Add(Me._optIndi_1)
        Me.frmEdit.Controls.Add(Me._optIndi_0)
        Me.frmEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmEdit.Location = New System.Drawing.Point(4, 174)
        Me.frmEdit.Name = "frmEdit"
        Me.frmEdit.Padding = New System.Windows.Forms.Padding(0)
        Me.frmEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmEdit.Size = New System.Drawing.Size(101, 49)
        Me.frmEdit.TabIndex = 6
        Me.frmEdit.TabStop = false
        Me.frmEdit.Text = "ｴﾃﾞｨｼｮﾝ"
        '
        '_optIndi_1
        '
        Me._optIndi_1.BackColor = System.Drawing.SystemColors.Control
        Me._optIndi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optIndi_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optIndi_1.Location = New System.Drawing.Point(8, 29)
        Me._optIndi_1.Name = "_optIndi_1"
        Me._optIndi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optIndi_1.Size = New System.Drawing.Size(89, 18)
        Me._optIndi_1.TabIndex = 8
        Me._optIndi_1.TabStop = true
        Me._optIndi_1.Text = "消去"
        Me._optIndi_1.UseVisualStyleBackColor = false
        '
        '_optIndi_0
        '
        Me._optIndi_0.BackColor = System.Drawing.SystemColors.Control
        Me._optIndi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optIndi_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optIndi_0.Location = New System.Drawing.Point(8, 13)
        Me._optIndi_0.Name = "_optIndi_0"
        Me._optIndi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optIndi_0.Size = New System.Drawing.Size(89, 19)
        Me._optIndi_0.TabIndex = 7
        Me._optIndi_0.TabStop = true
        Me._optIndi_0.Text = "表示"
        Me._optIndi_0.UseVisualStyleBackColor = false
        '
        'frmUser
        '
        Me.frmUser.BackColor = System.Drawing.SystemColors.Control
        Me.frmUser.Controls.Add(Me._optPerf_4)
        Me.frmUser.Controls.Add(Me._optPerf_3)
        Me.frmUser.Controls.Add(Me._optPerf_2)
        Me.frmUser.Controls.Add(Me._optPerf_1)
        Me.frmUser.Controls.Add(Me._optPerf_0)
        Me.frmUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmUser.Location = New System.Drawing.Point(108, 174)
        Me.frmUser.Name = "frmUser"
        Me.frmUser.Padding = New System.Windows.Forms.Padding(0)
        Me.frmUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmUser.Size = New System.Drawing.Size(145, 145)
        Me.frmUser.TabIndex = 0
        Me.frmUser.TabStop = false
        Me.frmUser.Text = "性能値"
        '
        '_optPerf_4
        '
        Me._optPerf_4.BackColor = System.Drawing.SystemColors.Control
        Me._optPerf_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPerf_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPerf_4.Location = New System.Drawing.Point(8, 96)
        Me._optPerf_4.Name = "_optPerf_4"
        Me._optPerf_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPerf_4.Size = New System.Drawing.Size(133, 17)
        Me._optPerf_4.TabIndex = 5
        Me._optPerf_4.TabStop = true
        Me._optPerf_4.Text = "日本版ｶﾀﾛｸﾞ値"
        Me._optPerf_4.UseVisualStyleBackColor = false
        '
        '_optPerf_3
        '
        Me._optPerf_3.BackColor = System.Drawing.SystemColors.Control
        Me._optPerf_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPerf_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPerf_3.Location = New System.Drawing.Point(8, 76)
        Me._optPerf_3.Name = "_optPerf_3"
        Me._optPerf_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPerf_3.Size = New System.Drawing.Size(133, 17)
        Me._optPerf_3.TabIndex = 4
        Me._optPerf_3.TabStop = true
        Me._optPerf_3.Text = "ｱｰｽﾄﾗﾘｱ版ｶﾀﾛｸﾞ値"
        Me._optPerf_3.UseVisualStyleBackColor = false
        '
        '_optPerf_2
        '
        Me._optPerf_2.BackColor = System.Drawing.SystemColors.Control
        Me._optPerf_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPerf_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPerf_2.Location = New System.Drawing.Point(8, 56)
        Me._optPerf_2.Name = "_optPerf_2"
        Me._optPerf_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPerf_2.Size = New System.Drawing.Size(133, 17)
        Me._optPerf_2.TabIndex = 3
        Me._optPerf_2.TabStop = true
        Me._optPerf_2.Text = "ﾖｰﾛｯﾊﾟ版ｶﾀﾛｸﾞ値"
        Me._optPerf_2.UseVisualStyleBackColor = false
        '
        '_optPerf_1
        '
        Me._optPerf_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPerf_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPerf_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPerf_1.Location = New System.Drawing.Point(8, 36)
        Me._optPerf_1.Name = "_optPerf_1"
        Me._optPerf_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPerf_1.Size = New System.Drawing.Size(129, 17)
        Me._optPerf_1.TabIndex = 2
        Me._optPerf_1.TabStop = true
        Me._optPerf_1.Text = "北米版ｶﾀﾛｸﾞ値"
        Me._optPerf_1.UseVisualStyleBackColor = false
        '
        '_optPerf_0
        '
        Me._optPerf_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPerf_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPerf_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPerf_0.Location = New System.Drawing.Point(8, 19)
        Me._optPerf_0.Name = "_optPerf_0"
        Me._optPerf_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPerf_0.Size = New System.Drawing.Size(133, 17)
        Me._optPerf_0.TabIndex = 1
        Me._optPerf_0.TabStop = true
        Me._optPerf_0.Text = "実験式値"
        Me._optPerf_0.UseVisualStyleBackColor = false
        '
        'lblTitl
        '
        Me.lblTitl.BackColor = System.Drawing.Color.Transparent
        Me.lblTitl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTitl.Location = New System.Drawing.Point(8, 5)
        Me.lblTitl.Name = "lblTitl"
        Me.lblTitl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitl.Size = New System.Drawing.Size(34, 17)
        Me.lblTitl.TabIndex = 16
        Me.lblTitl.Text = "項目:"
        '
        'frmIniFile
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(440, 341)
        Me.ControlBox = false
        Me.Controls.Add(Me._btnFile_1)
        Me.Controls.Add(Me.frmManu)
        Me.Controls.Add(Me.btnDisp)
        Me.Controls.Add(Me.cboTitl)
        Me.Controls.Add(Me.txtManu)
        Me.Controls.Add(Me.frmCalc)
        Me.Controls.Add(Me._btnFile_0)
        Me.Controls.Add(Me.frmEdit)
        Me.Controls.Add(Me.frmUser)
        Me.Controls.Add(Me.lblTitl)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(104, 142)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmIniFile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ﾕｰｻﾞ初期設定ﾌｧｲﾙ"
        Me.MainMenu1.ResumeLayout(false)
        Me.MainMenu1.PerformLayout
        Me.frmManu.ResumeLayout(false)
        Me.frmCalc.ResumeLayout(false)
        Me.frmEdit.ResumeLayout(false)
        Me.frmUser.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
#End Region 
End Class
End Namespace
