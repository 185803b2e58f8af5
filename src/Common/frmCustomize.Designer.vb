Namespace Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomize
#Region "Windows フォーム デザイナーで生成されたコード "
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
	Public WithEvents _optFrequency_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optFrequency_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraFrequency As System.Windows.Forms.GroupBox
	Public WithEvents _optUnit_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optUnit_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optUnit_2 As System.Windows.Forms.RadioButton
	Public WithEvents fraUnit As System.Windows.Forms.GroupBox
	Public WithEvents _chkItem_4 As System.Windows.Forms.CheckBox
	Public WithEvents _chkItem_3 As System.Windows.Forms.CheckBox
	Public WithEvents _chkItem_2 As System.Windows.Forms.CheckBox
	Public WithEvents _chkItem_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkItem_0 As System.Windows.Forms.CheckBox
	Public WithEvents _cmdCustomize_2 As System.Windows.Forms.Button
	Public WithEvents _cmdCustomize_1 As System.Windows.Forms.Button
	Public WithEvents _cmdCustomize_0 As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomize))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraFrequency = New System.Windows.Forms.GroupBox
        Me._optFrequency_1 = New System.Windows.Forms.RadioButton
        Me._optFrequency_0 = New System.Windows.Forms.RadioButton
        Me.fraUnit = New System.Windows.Forms.GroupBox
        Me._optUnit_0 = New System.Windows.Forms.RadioButton
        Me._optUnit_1 = New System.Windows.Forms.RadioButton
        Me._optUnit_2 = New System.Windows.Forms.RadioButton
        Me._chkItem_4 = New System.Windows.Forms.CheckBox
        Me._chkItem_3 = New System.Windows.Forms.CheckBox
        Me._chkItem_2 = New System.Windows.Forms.CheckBox
        Me._chkItem_1 = New System.Windows.Forms.CheckBox
        Me._chkItem_0 = New System.Windows.Forms.CheckBox
        Me._cmdCustomize_2 = New System.Windows.Forms.Button
        Me._cmdCustomize_1 = New System.Windows.Forms.Button
        Me._cmdCustomize_0 = New System.Windows.Forms.Button
        Me.fraFristValue = New System.Windows.Forms.GroupBox
        Me.txtToil = New System.Windows.Forms.TextBox
        Me.cboToil = New System.Windows.Forms.ComboBox
        Me.lblToil = New System.Windows.Forms.Label
        Me.txtScm = New System.Windows.Forms.TextBox
        Me.cboScm = New System.Windows.Forms.ComboBox
        Me.lblScm = New System.Windows.Forms.Label
        Me.txtSc = New System.Windows.Forms.TextBox
        Me.cboSc = New System.Windows.Forms.ComboBox
        Me.lblSc = New System.Windows.Forms.Label
        Me.txtShm = New System.Windows.Forms.TextBox
        Me.cboShm = New System.Windows.Forms.ComboBox
        Me.lblShm = New System.Windows.Forms.Label
        Me.txtSh = New System.Windows.Forms.TextBox
        Me.cboSh = New System.Windows.Forms.ComboBox
        Me.lblSh = New System.Windows.Forms.Label
        Me.txtTe = New System.Windows.Forms.TextBox
        Me.cboTe = New System.Windows.Forms.ComboBox
        Me.lblTe = New System.Windows.Forms.Label
        Me.txtTc = New System.Windows.Forms.TextBox
        Me.cboTc = New System.Windows.Forms.ComboBox
        Me.lblTc = New System.Windows.Forms.Label
        Me.fraFrequency.SuspendLayout()
        Me.fraUnit.SuspendLayout()
        Me.fraFristValue.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraFrequency
        '
        Me.fraFrequency.BackColor = System.Drawing.SystemColors.Control
        Me.fraFrequency.Controls.Add(Me._optFrequency_1)
        Me.fraFrequency.Controls.Add(Me._optFrequency_0)
        Me.fraFrequency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFrequency.Location = New System.Drawing.Point(10, 107)
        Me.fraFrequency.Name = "fraFrequency"
        Me.fraFrequency.Padding = New System.Windows.Forms.Padding(0)
        Me.fraFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFrequency.Size = New System.Drawing.Size(177, 65)
        Me.fraFrequency.TabIndex = 12
        Me.fraFrequency.TabStop = False
        Me.fraFrequency.Text = "Frequency"
        '
        '_optFrequency_1
        '
        Me._optFrequency_1.BackColor = System.Drawing.SystemColors.Control
        Me._optFrequency_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optFrequency_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optFrequency_1.Location = New System.Drawing.Point(8, 40)
        Me._optFrequency_1.Name = "_optFrequency_1"
        Me._optFrequency_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optFrequency_1.Size = New System.Drawing.Size(160, 20)
        Me._optFrequency_1.TabIndex = 14
        Me._optFrequency_1.Text = "60"
        Me._optFrequency_1.UseVisualStyleBackColor = False
        '
        '_optFrequency_0
        '
        Me._optFrequency_0.BackColor = System.Drawing.SystemColors.Control
        Me._optFrequency_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optFrequency_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optFrequency_0.Location = New System.Drawing.Point(8, 20)
        Me._optFrequency_0.Name = "_optFrequency_0"
        Me._optFrequency_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optFrequency_0.Size = New System.Drawing.Size(160, 20)
        Me._optFrequency_0.TabIndex = 13
        Me._optFrequency_0.Text = "50"
        Me._optFrequency_0.UseVisualStyleBackColor = False
        '
        'fraUnit
        '
        Me.fraUnit.BackColor = System.Drawing.SystemColors.Control
        Me.fraUnit.Controls.Add(Me._optUnit_0)
        Me.fraUnit.Controls.Add(Me._optUnit_1)
        Me.fraUnit.Controls.Add(Me._optUnit_2)
        Me.fraUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraUnit.Location = New System.Drawing.Point(10, 12)
        Me.fraUnit.Name = "fraUnit"
        Me.fraUnit.Padding = New System.Windows.Forms.Padding(0)
        Me.fraUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraUnit.Size = New System.Drawing.Size(177, 89)
        Me.fraUnit.TabIndex = 8
        Me.fraUnit.TabStop = False
        Me.fraUnit.Text = "unit"
        '
        '_optUnit_0
        '
        Me._optUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._optUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUnit_0.Location = New System.Drawing.Point(8, 20)
        Me._optUnit_0.Name = "_optUnit_0"
        Me._optUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUnit_0.Size = New System.Drawing.Size(160, 20)
        Me._optUnit_0.TabIndex = 11
        Me._optUnit_0.Text = "s"
        Me._optUnit_0.UseVisualStyleBackColor = False
        '
        '_optUnit_1
        '
        Me._optUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._optUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUnit_1.Location = New System.Drawing.Point(8, 40)
        Me._optUnit_1.Name = "_optUnit_1"
        Me._optUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUnit_1.Size = New System.Drawing.Size(160, 20)
        Me._optUnit_1.TabIndex = 10
        Me._optUnit_1.Text = "g"
        Me._optUnit_1.UseVisualStyleBackColor = False
        '
        '_optUnit_2
        '
        Me._optUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._optUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUnit_2.Location = New System.Drawing.Point(8, 60)
        Me._optUnit_2.Name = "_optUnit_2"
        Me._optUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUnit_2.Size = New System.Drawing.Size(160, 20)
        Me._optUnit_2.TabIndex = 9
        Me._optUnit_2.Text = "f"
        Me._optUnit_2.UseVisualStyleBackColor = False
        '
        '_chkItem_4
        '
        Me._chkItem_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkItem_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItem_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkItem_4.Location = New System.Drawing.Point(18, 271)
        Me._chkItem_4.Name = "_chkItem_4"
        Me._chkItem_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItem_4.Size = New System.Drawing.Size(133, 20)
        Me._chkItem_4.TabIndex = 7
        Me._chkItem_4.TabStop = False
        Me._chkItem_4.Text = "Check5"
        Me._chkItem_4.UseVisualStyleBackColor = False
        Me._chkItem_4.Visible = False
        '
        '_chkItem_3
        '
        Me._chkItem_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkItem_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItem_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkItem_3.Location = New System.Drawing.Point(18, 249)
        Me._chkItem_3.Name = "_chkItem_3"
        Me._chkItem_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItem_3.Size = New System.Drawing.Size(133, 20)
        Me._chkItem_3.TabIndex = 6
        Me._chkItem_3.TabStop = False
        Me._chkItem_3.Text = "Check4"
        Me._chkItem_3.UseVisualStyleBackColor = False
        Me._chkItem_3.Visible = False
        '
        '_chkItem_2
        '
        Me._chkItem_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkItem_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItem_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkItem_2.Location = New System.Drawing.Point(18, 183)
        Me._chkItem_2.Name = "_chkItem_2"
        Me._chkItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItem_2.Size = New System.Drawing.Size(321, 20)
        Me._chkItem_2.TabIndex = 5
        Me._chkItem_2.TabStop = False
        Me._chkItem_2.Text = "Check3"
        Me._chkItem_2.UseVisualStyleBackColor = False
        '
        '_chkItem_1
        '
        Me._chkItem_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkItem_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItem_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkItem_1.Location = New System.Drawing.Point(18, 227)
        Me._chkItem_1.Name = "_chkItem_1"
        Me._chkItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItem_1.Size = New System.Drawing.Size(133, 20)
        Me._chkItem_1.TabIndex = 4
        Me._chkItem_1.TabStop = False
        Me._chkItem_1.Text = "Check2"
        Me._chkItem_1.UseVisualStyleBackColor = False
        '
        '_chkItem_0
        '
        Me._chkItem_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkItem_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItem_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkItem_0.Location = New System.Drawing.Point(18, 205)
        Me._chkItem_0.Name = "_chkItem_0"
        Me._chkItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItem_0.Size = New System.Drawing.Size(133, 20)
        Me._chkItem_0.TabIndex = 3
        Me._chkItem_0.TabStop = False
        Me._chkItem_0.Text = "Check1"
        Me._chkItem_0.UseVisualStyleBackColor = False
        '
        '_cmdCustomize_2
        '
        Me._cmdCustomize_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._cmdCustomize_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCustomize_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCustomize_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCustomize_2.Location = New System.Drawing.Point(16, 362)
        Me._cmdCustomize_2.Name = "_cmdCustomize_2"
        Me._cmdCustomize_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCustomize_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdCustomize_2.TabIndex = 2
        Me._cmdCustomize_2.Text = "h"
        Me._cmdCustomize_2.UseVisualStyleBackColor = False
        '
        '_cmdCustomize_1
        '
        Me._cmdCustomize_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cmdCustomize_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCustomize_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCustomize_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdCustomize_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCustomize_1.Location = New System.Drawing.Point(188, 362)
        Me._cmdCustomize_1.Name = "_cmdCustomize_1"
        Me._cmdCustomize_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCustomize_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdCustomize_1.TabIndex = 1
        Me._cmdCustomize_1.Text = "c"
        Me._cmdCustomize_1.UseVisualStyleBackColor = False
        '
        '_cmdCustomize_0
        '
        Me._cmdCustomize_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cmdCustomize_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCustomize_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCustomize_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCustomize_0.Location = New System.Drawing.Point(276, 362)
        Me._cmdCustomize_0.Name = "_cmdCustomize_0"
        Me._cmdCustomize_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCustomize_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdCustomize_0.TabIndex = 0
        Me._cmdCustomize_0.Text = "o"
        Me._cmdCustomize_0.UseVisualStyleBackColor = False
        '
        'fraFristValue
        '
        Me.fraFristValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraFristValue.Controls.Add(Me.txtToil)
        Me.fraFristValue.Controls.Add(Me.cboToil)
        Me.fraFristValue.Controls.Add(Me.lblToil)
        Me.fraFristValue.Controls.Add(Me.txtScm)
        Me.fraFristValue.Controls.Add(Me.cboScm)
        Me.fraFristValue.Controls.Add(Me.lblScm)
        Me.fraFristValue.Controls.Add(Me.txtSc)
        Me.fraFristValue.Controls.Add(Me.cboSc)
        Me.fraFristValue.Controls.Add(Me.lblSc)
        Me.fraFristValue.Controls.Add(Me.txtShm)
        Me.fraFristValue.Controls.Add(Me.cboShm)
        Me.fraFristValue.Controls.Add(Me.lblShm)
        Me.fraFristValue.Controls.Add(Me.txtSh)
        Me.fraFristValue.Controls.Add(Me.cboSh)
        Me.fraFristValue.Controls.Add(Me.lblSh)
        Me.fraFristValue.Controls.Add(Me.txtTe)
        Me.fraFristValue.Controls.Add(Me.cboTe)
        Me.fraFristValue.Controls.Add(Me.lblTe)
        Me.fraFristValue.Controls.Add(Me.txtTc)
        Me.fraFristValue.Controls.Add(Me.cboTc)
        Me.fraFristValue.Controls.Add(Me.lblTc)
        Me.fraFristValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFristValue.Location = New System.Drawing.Point(195, 12)
        Me.fraFristValue.Name = "fraFristValue"
        Me.fraFristValue.Size = New System.Drawing.Size(158, 341)
        Me.fraFristValue.TabIndex = 13
        Me.fraFristValue.TabStop = False
        Me.fraFristValue.Text = "初期値"
        '
        'txtToil
        '
        Me.txtToil.Location = New System.Drawing.Point(87, 312)
        Me.txtToil.Name = "txtToil"
        Me.txtToil.Size = New System.Drawing.Size(63, 19)
        Me.txtToil.TabIndex = 16
        Me.txtToil.Text = "Toil"
        Me.txtToil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboToil
        '
        Me.cboToil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToil.FormattingEnabled = True
        Me.cboToil.Location = New System.Drawing.Point(13, 312)
        Me.cboToil.Name = "cboToil"
        Me.cboToil.Size = New System.Drawing.Size(68, 20)
        Me.cboToil.TabIndex = 15
        Me.cboToil.TabStop = False
        '
        'lblToil
        '
        Me.lblToil.AutoSize = True
        Me.lblToil.Location = New System.Drawing.Point(4, 297)
        Me.lblToil.Name = "lblToil"
        Me.lblToil.Size = New System.Drawing.Size(53, 12)
        Me.lblToil.TabIndex = 12
        Me.lblToil.Text = "給油温度"
        '
        'txtScm
        '
        Me.txtScm.Location = New System.Drawing.Point(87, 266)
        Me.txtScm.Name = "txtScm"
        Me.txtScm.Size = New System.Drawing.Size(63, 19)
        Me.txtScm.TabIndex = 14
        Me.txtScm.Text = "Scm"
        Me.txtScm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboScm
        '
        Me.cboScm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScm.FormattingEnabled = True
        Me.cboScm.Location = New System.Drawing.Point(13, 266)
        Me.cboScm.Name = "cboScm"
        Me.cboScm.Size = New System.Drawing.Size(68, 20)
        Me.cboScm.TabIndex = 13
        Me.cboScm.TabStop = False
        '
        'lblScm
        '
        Me.lblScm.AutoSize = True
        Me.lblScm.Location = New System.Drawing.Point(4, 251)
        Me.lblScm.Name = "lblScm"
        Me.lblScm.Size = New System.Drawing.Size(77, 12)
        Me.lblScm.TabIndex = 18
        Me.lblScm.Text = "中間過冷却度"
        '
        'txtSc
        '
        Me.txtSc.Location = New System.Drawing.Point(87, 220)
        Me.txtSc.Name = "txtSc"
        Me.txtSc.Size = New System.Drawing.Size(63, 19)
        Me.txtSc.TabIndex = 12
        Me.txtSc.Text = "Sc"
        Me.txtSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSc
        '
        Me.cboSc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSc.FormattingEnabled = True
        Me.cboSc.Location = New System.Drawing.Point(13, 220)
        Me.cboSc.Name = "cboSc"
        Me.cboSc.Size = New System.Drawing.Size(68, 20)
        Me.cboSc.TabIndex = 11
        Me.cboSc.TabStop = False
        '
        'lblSc
        '
        Me.lblSc.AutoSize = True
        Me.lblSc.Location = New System.Drawing.Point(4, 205)
        Me.lblSc.Name = "lblSc"
        Me.lblSc.Size = New System.Drawing.Size(53, 12)
        Me.lblSc.TabIndex = 9
        Me.lblSc.Text = "過冷却度"
        '
        'txtShm
        '
        Me.txtShm.Location = New System.Drawing.Point(87, 174)
        Me.txtShm.Name = "txtShm"
        Me.txtShm.Size = New System.Drawing.Size(63, 19)
        Me.txtShm.TabIndex = 10
        Me.txtShm.Text = "Shm"
        Me.txtShm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboShm
        '
        Me.cboShm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShm.FormattingEnabled = True
        Me.cboShm.Location = New System.Drawing.Point(13, 174)
        Me.cboShm.Name = "cboShm"
        Me.cboShm.Size = New System.Drawing.Size(68, 20)
        Me.cboShm.TabIndex = 9
        Me.cboShm.TabStop = False
        '
        'lblShm
        '
        Me.lblShm.AutoSize = True
        Me.lblShm.Location = New System.Drawing.Point(4, 159)
        Me.lblShm.Name = "lblShm"
        Me.lblShm.Size = New System.Drawing.Size(65, 12)
        Me.lblShm.TabIndex = 15
        Me.lblShm.Text = "中間過熱度"
        '
        'txtSh
        '
        Me.txtSh.Location = New System.Drawing.Point(87, 128)
        Me.txtSh.Name = "txtSh"
        Me.txtSh.Size = New System.Drawing.Size(63, 19)
        Me.txtSh.TabIndex = 8
        Me.txtSh.Text = "Sh"
        Me.txtSh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSh
        '
        Me.cboSh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSh.FormattingEnabled = True
        Me.cboSh.Location = New System.Drawing.Point(13, 128)
        Me.cboSh.Name = "cboSh"
        Me.cboSh.Size = New System.Drawing.Size(68, 20)
        Me.cboSh.TabIndex = 7
        Me.cboSh.TabStop = False
        '
        'lblSh
        '
        Me.lblSh.AutoSize = True
        Me.lblSh.Location = New System.Drawing.Point(4, 113)
        Me.lblSh.Name = "lblSh"
        Me.lblSh.Size = New System.Drawing.Size(41, 12)
        Me.lblSh.TabIndex = 6
        Me.lblSh.Text = "過熱度"
        '
        'txtTe
        '
        Me.txtTe.Location = New System.Drawing.Point(87, 82)
        Me.txtTe.Name = "txtTe"
        Me.txtTe.Size = New System.Drawing.Size(63, 19)
        Me.txtTe.TabIndex = 5
        Me.txtTe.Text = "Te"
        Me.txtTe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTe
        '
        Me.cboTe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTe.FormattingEnabled = True
        Me.cboTe.Location = New System.Drawing.Point(13, 82)
        Me.cboTe.Name = "cboTe"
        Me.cboTe.Size = New System.Drawing.Size(68, 20)
        Me.cboTe.TabIndex = 4
        Me.cboTe.TabStop = False
        '
        'lblTe
        '
        Me.lblTe.AutoSize = True
        Me.lblTe.Location = New System.Drawing.Point(4, 67)
        Me.lblTe.Name = "lblTe"
        Me.lblTe.Size = New System.Drawing.Size(53, 12)
        Me.lblTe.TabIndex = 3
        Me.lblTe.Text = "蒸発温度"
        '
        'txtTc
        '
        Me.txtTc.Location = New System.Drawing.Point(87, 36)
        Me.txtTc.Name = "txtTc"
        Me.txtTc.Size = New System.Drawing.Size(63, 19)
        Me.txtTc.TabIndex = 2
        Me.txtTc.Text = "Tc"
        Me.txtTc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTc
        '
        Me.cboTc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTc.FormattingEnabled = True
        Me.cboTc.Location = New System.Drawing.Point(13, 36)
        Me.cboTc.Name = "cboTc"
        Me.cboTc.Size = New System.Drawing.Size(68, 20)
        Me.cboTc.TabIndex = 1
        Me.cboTc.TabStop = False
        '
        'lblTc
        '
        Me.lblTc.AutoSize = True
        Me.lblTc.Location = New System.Drawing.Point(4, 21)
        Me.lblTc.Name = "lblTc"
        Me.lblTc.Size = New System.Drawing.Size(53, 12)
        Me.lblTc.TabIndex = 0
        Me.lblTc.Text = "凝縮温度"
        '
        'frmCustomize
        '
        Me.AcceptButton = Me._cmdCustomize_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdCustomize_1
        Me.ClientSize = New System.Drawing.Size(361, 409)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraFristValue)
        Me.Controls.Add(Me.fraFrequency)
        Me.Controls.Add(Me.fraUnit)
        Me.Controls.Add(Me._chkItem_4)
        Me.Controls.Add(Me._chkItem_3)
        Me.Controls.Add(Me._chkItem_1)
        Me.Controls.Add(Me._chkItem_0)
        Me.Controls.Add(Me._chkItem_2)
        Me.Controls.Add(Me._cmdCustomize_2)
        Me.Controls.Add(Me._cmdCustomize_1)
        Me.Controls.Add(Me._cmdCustomize_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(16, 149)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomize"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customize"
        Me.fraFrequency.ResumeLayout(False)
        Me.fraUnit.ResumeLayout(False)
        Me.fraFristValue.ResumeLayout(False)
        Me.fraFristValue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents fraFristValue As System.Windows.Forms.GroupBox
    Friend WithEvents lblTc As System.Windows.Forms.Label
    Friend WithEvents txtTc As System.Windows.Forms.TextBox
    Friend WithEvents cboTc As System.Windows.Forms.ComboBox
    Friend WithEvents txtToil As System.Windows.Forms.TextBox
    Friend WithEvents cboToil As System.Windows.Forms.ComboBox
    Friend WithEvents lblToil As System.Windows.Forms.Label
    Friend WithEvents txtSc As System.Windows.Forms.TextBox
    Friend WithEvents cboSc As System.Windows.Forms.ComboBox
    Friend WithEvents lblSc As System.Windows.Forms.Label
    Friend WithEvents txtSh As System.Windows.Forms.TextBox
    Friend WithEvents cboSh As System.Windows.Forms.ComboBox
    Friend WithEvents lblSh As System.Windows.Forms.Label
    Friend WithEvents txtTe As System.Windows.Forms.TextBox
    Friend WithEvents cboTe As System.Windows.Forms.ComboBox
    Friend WithEvents lblTe As System.Windows.Forms.Label
    Friend WithEvents txtScm As System.Windows.Forms.TextBox
    Friend WithEvents cboScm As System.Windows.Forms.ComboBox
    Friend WithEvents lblScm As System.Windows.Forms.Label
    Friend WithEvents txtShm As System.Windows.Forms.TextBox
    Friend WithEvents cboShm As System.Windows.Forms.ComboBox
    Friend WithEvents lblShm As System.Windows.Forms.Label
#End Region
End Class
End Namespace
