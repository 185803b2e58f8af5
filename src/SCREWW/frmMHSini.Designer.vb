Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMHSini
#Region "Windows フォーム デザイナで生成されたコード "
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
	Public WithEvents _optJacket_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optJacket_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optJacket_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraJacket As System.Windows.Forms.GroupBox
	Public WithEvents _optMotor_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optMotor_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optMotor_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraMotor As System.Windows.Forms.GroupBox
	Public WithEvents chkKeisiki As System.Windows.Forms.CheckBox
	Public WithEvents _optKeisiki_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optKeisiki_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraKeisiki As System.Windows.Forms.GroupBox
	Public WithEvents _cmdMHS_2 As System.Windows.Forms.Button
	Public WithEvents _cmdMHS_1 As System.Windows.Forms.Button
	Public WithEvents _cmdMHS_0 As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMHSini))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraFrequency = New System.Windows.Forms.GroupBox()
        Me._optFrequency_1 = New System.Windows.Forms.RadioButton()
        Me._optFrequency_0 = New System.Windows.Forms.RadioButton()
        Me.fraJacket = New System.Windows.Forms.GroupBox()
        Me._optJacket_2 = New System.Windows.Forms.RadioButton()
        Me._optJacket_1 = New System.Windows.Forms.RadioButton()
        Me._optJacket_0 = New System.Windows.Forms.RadioButton()
        Me.fraMotor = New System.Windows.Forms.GroupBox()
        Me._optMotor_2 = New System.Windows.Forms.RadioButton()
        Me._optMotor_1 = New System.Windows.Forms.RadioButton()
        Me._optMotor_0 = New System.Windows.Forms.RadioButton()
        Me.fraKeisiki = New System.Windows.Forms.GroupBox()
        Me.chkKeisiki = New System.Windows.Forms.CheckBox()
        Me._optKeisiki_1 = New System.Windows.Forms.RadioButton()
        Me._optKeisiki_0 = New System.Windows.Forms.RadioButton()
        Me._cmdMHS_2 = New System.Windows.Forms.Button()
        Me._cmdMHS_1 = New System.Windows.Forms.Button()
        Me._cmdMHS_0 = New System.Windows.Forms.Button()
        Me.fraFrequency.SuspendLayout()
        Me.fraJacket.SuspendLayout()
        Me.fraMotor.SuspendLayout()
        Me.fraKeisiki.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraFrequency
        '
        Me.fraFrequency.BackColor = System.Drawing.SystemColors.Control
        Me.fraFrequency.Controls.Add(Me._optFrequency_1)
        Me.fraFrequency.Controls.Add(Me._optFrequency_0)
        Me.fraFrequency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFrequency.Location = New System.Drawing.Point(12, 116)
        Me.fraFrequency.Name = "fraFrequency"
        Me.fraFrequency.Padding = New System.Windows.Forms.Padding(0)
        Me.fraFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFrequency.Size = New System.Drawing.Size(177, 77)
        Me.fraFrequency.TabIndex = 17
        Me.fraFrequency.TabStop = False
        Me.fraFrequency.Text = "frequency"
        '
        '_optFrequency_1
        '
        Me._optFrequency_1.BackColor = System.Drawing.SystemColors.Control
        Me._optFrequency_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optFrequency_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optFrequency_1.Location = New System.Drawing.Point(4, 36)
        Me._optFrequency_1.Name = "_optFrequency_1"
        Me._optFrequency_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optFrequency_1.Size = New System.Drawing.Size(167, 17)
        Me._optFrequency_1.TabIndex = 13
        Me._optFrequency_1.TabStop = True
        Me._optFrequency_1.Text = "60"
        Me._optFrequency_1.UseVisualStyleBackColor = False
        '
        '_optFrequency_0
        '
        Me._optFrequency_0.BackColor = System.Drawing.SystemColors.Control
        Me._optFrequency_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optFrequency_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optFrequency_0.Location = New System.Drawing.Point(4, 16)
        Me._optFrequency_0.Name = "_optFrequency_0"
        Me._optFrequency_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optFrequency_0.Size = New System.Drawing.Size(167, 17)
        Me._optFrequency_0.TabIndex = 12
        Me._optFrequency_0.TabStop = True
        Me._optFrequency_0.Text = "50"
        Me._optFrequency_0.UseVisualStyleBackColor = False
        '
        'fraJacket
        '
        Me.fraJacket.BackColor = System.Drawing.SystemColors.Control
        Me.fraJacket.Controls.Add(Me._optJacket_2)
        Me.fraJacket.Controls.Add(Me._optJacket_1)
        Me.fraJacket.Controls.Add(Me._optJacket_0)
        Me.fraJacket.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraJacket.Location = New System.Drawing.Point(380, 8)
        Me.fraJacket.Name = "fraJacket"
        Me.fraJacket.Padding = New System.Windows.Forms.Padding(0)
        Me.fraJacket.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraJacket.Size = New System.Drawing.Size(177, 101)
        Me.fraJacket.TabIndex = 16
        Me.fraJacket.TabStop = False
        Me.fraJacket.Text = "jacket"
        '
        '_optJacket_2
        '
        Me._optJacket_2.BackColor = System.Drawing.SystemColors.Control
        Me._optJacket_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optJacket_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optJacket_2.Location = New System.Drawing.Point(4, 56)
        Me._optJacket_2.Name = "_optJacket_2"
        Me._optJacket_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optJacket_2.Size = New System.Drawing.Size(167, 17)
        Me._optJacket_2.TabIndex = 11
        Me._optJacket_2.TabStop = True
        Me._optJacket_2.Text = "d"
        Me._optJacket_2.UseVisualStyleBackColor = False
        '
        '_optJacket_1
        '
        Me._optJacket_1.BackColor = System.Drawing.SystemColors.Control
        Me._optJacket_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optJacket_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optJacket_1.Location = New System.Drawing.Point(4, 36)
        Me._optJacket_1.Name = "_optJacket_1"
        Me._optJacket_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optJacket_1.Size = New System.Drawing.Size(167, 17)
        Me._optJacket_1.TabIndex = 10
        Me._optJacket_1.TabStop = True
        Me._optJacket_1.Text = "h"
        Me._optJacket_1.UseVisualStyleBackColor = False
        '
        '_optJacket_0
        '
        Me._optJacket_0.BackColor = System.Drawing.SystemColors.Control
        Me._optJacket_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optJacket_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optJacket_0.Location = New System.Drawing.Point(4, 16)
        Me._optJacket_0.Name = "_optJacket_0"
        Me._optJacket_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optJacket_0.Size = New System.Drawing.Size(167, 17)
        Me._optJacket_0.TabIndex = 9
        Me._optJacket_0.TabStop = True
        Me._optJacket_0.Text = "w"
        Me._optJacket_0.UseVisualStyleBackColor = False
        '
        'fraMotor
        '
        Me.fraMotor.BackColor = System.Drawing.SystemColors.Control
        Me.fraMotor.Controls.Add(Me._optMotor_2)
        Me.fraMotor.Controls.Add(Me._optMotor_1)
        Me.fraMotor.Controls.Add(Me._optMotor_0)
        Me.fraMotor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMotor.Location = New System.Drawing.Point(196, 8)
        Me.fraMotor.Name = "fraMotor"
        Me.fraMotor.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMotor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMotor.Size = New System.Drawing.Size(177, 101)
        Me.fraMotor.TabIndex = 15
        Me.fraMotor.TabStop = False
        Me.fraMotor.Text = "motor"
        '
        '_optMotor_2
        '
        Me._optMotor_2.BackColor = System.Drawing.SystemColors.Control
        Me._optMotor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMotor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMotor_2.Location = New System.Drawing.Point(4, 56)
        Me._optMotor_2.Name = "_optMotor_2"
        Me._optMotor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMotor_2.Size = New System.Drawing.Size(167, 17)
        Me._optMotor_2.TabIndex = 8
        Me._optMotor_2.TabStop = True
        Me._optMotor_2.Text = "37"
        Me._optMotor_2.UseVisualStyleBackColor = False
        '
        '_optMotor_1
        '
        Me._optMotor_1.BackColor = System.Drawing.SystemColors.Control
        Me._optMotor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMotor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMotor_1.Location = New System.Drawing.Point(4, 36)
        Me._optMotor_1.Name = "_optMotor_1"
        Me._optMotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMotor_1.Size = New System.Drawing.Size(167, 17)
        Me._optMotor_1.TabIndex = 7
        Me._optMotor_1.TabStop = True
        Me._optMotor_1.Text = "27"
        Me._optMotor_1.UseVisualStyleBackColor = False
        '
        '_optMotor_0
        '
        Me._optMotor_0.BackColor = System.Drawing.SystemColors.Control
        Me._optMotor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMotor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMotor_0.Location = New System.Drawing.Point(4, 16)
        Me._optMotor_0.Name = "_optMotor_0"
        Me._optMotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optMotor_0.Size = New System.Drawing.Size(167, 17)
        Me._optMotor_0.TabIndex = 6
        Me._optMotor_0.TabStop = True
        Me._optMotor_0.Text = "22"
        Me._optMotor_0.UseVisualStyleBackColor = False
        '
        'fraKeisiki
        '
        Me.fraKeisiki.BackColor = System.Drawing.SystemColors.Control
        Me.fraKeisiki.Controls.Add(Me.chkKeisiki)
        Me.fraKeisiki.Controls.Add(Me._optKeisiki_1)
        Me.fraKeisiki.Controls.Add(Me._optKeisiki_0)
        Me.fraKeisiki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraKeisiki.Location = New System.Drawing.Point(12, 8)
        Me.fraKeisiki.Name = "fraKeisiki"
        Me.fraKeisiki.Padding = New System.Windows.Forms.Padding(0)
        Me.fraKeisiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraKeisiki.Size = New System.Drawing.Size(177, 101)
        Me.fraKeisiki.TabIndex = 14
        Me.fraKeisiki.TabStop = False
        Me.fraKeisiki.Text = "Keisiki"
        '
        'chkKeisiki
        '
        Me.chkKeisiki.BackColor = System.Drawing.SystemColors.Control
        Me.chkKeisiki.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkKeisiki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKeisiki.Location = New System.Drawing.Point(20, 36)
        Me.chkKeisiki.Name = "chkKeisiki"
        Me.chkKeisiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkKeisiki.Size = New System.Drawing.Size(151, 17)
        Me.chkKeisiki.TabIndex = 4
        Me.chkKeisiki.Text = "fm"
        Me.chkKeisiki.UseVisualStyleBackColor = False
        '
        '_optKeisiki_1
        '
        Me._optKeisiki_1.BackColor = System.Drawing.SystemColors.Control
        Me._optKeisiki_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optKeisiki_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optKeisiki_1.Location = New System.Drawing.Point(4, 76)
        Me._optKeisiki_1.Name = "_optKeisiki_1"
        Me._optKeisiki_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optKeisiki_1.Size = New System.Drawing.Size(167, 17)
        Me._optKeisiki_1.TabIndex = 5
        Me._optKeisiki_1.TabStop = True
        Me._optKeisiki_1.Text = "h"
        Me._optKeisiki_1.UseVisualStyleBackColor = False
        '
        '_optKeisiki_0
        '
        Me._optKeisiki_0.BackColor = System.Drawing.SystemColors.Control
        Me._optKeisiki_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optKeisiki_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optKeisiki_0.Location = New System.Drawing.Point(4, 16)
        Me._optKeisiki_0.Name = "_optKeisiki_0"
        Me._optKeisiki_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optKeisiki_0.Size = New System.Drawing.Size(167, 17)
        Me._optKeisiki_0.TabIndex = 3
        Me._optKeisiki_0.TabStop = True
        Me._optKeisiki_0.Text = "o"
        Me._optKeisiki_0.UseVisualStyleBackColor = False
        '
        '_cmdMHS_2
        '
        Me._cmdMHS_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMHS_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMHS_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMHS_2.Location = New System.Drawing.Point(12, 216)
        Me._cmdMHS_2.Name = "_cmdMHS_2"
        Me._cmdMHS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMHS_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdMHS_2.TabIndex = 2
        Me._cmdMHS_2.Text = "help"
        Me._cmdMHS_2.UseVisualStyleBackColor = False
        '
        '_cmdMHS_1
        '
        Me._cmdMHS_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMHS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMHS_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdMHS_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMHS_1.Location = New System.Drawing.Point(388, 216)
        Me._cmdMHS_1.Name = "_cmdMHS_1"
        Me._cmdMHS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMHS_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdMHS_1.TabIndex = 1
        Me._cmdMHS_1.Text = "cancel"
        Me._cmdMHS_1.UseVisualStyleBackColor = False
        '
        '_cmdMHS_0
        '
        Me._cmdMHS_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMHS_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMHS_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMHS_0.Location = New System.Drawing.Point(480, 216)
        Me._cmdMHS_0.Name = "_cmdMHS_0"
        Me._cmdMHS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMHS_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdMHS_0.TabIndex = 0
        Me._cmdMHS_0.Text = "ok"
        Me._cmdMHS_0.UseVisualStyleBackColor = False
        '
        'frmMHSini
        '
        Me.AcceptButton = Me._cmdMHS_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdMHS_1
        Me.ClientSize = New System.Drawing.Size(569, 251)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraFrequency)
        Me.Controls.Add(Me.fraJacket)
        Me.Controls.Add(Me.fraMotor)
        Me.Controls.Add(Me.fraKeisiki)
        Me.Controls.Add(Me._cmdMHS_2)
        Me.Controls.Add(Me._cmdMHS_1)
        Me.Controls.Add(Me._cmdMHS_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(23, 107)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMHSini"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MHS"
        Me.fraFrequency.ResumeLayout(False)
        Me.fraJacket.ResumeLayout(False)
        Me.fraMotor.ResumeLayout(False)
        Me.fraKeisiki.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
