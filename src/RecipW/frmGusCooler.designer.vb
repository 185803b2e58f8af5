Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGusCooler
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
	Public WithEvents _OptiPd_1 As System.Windows.Forms.RadioButton
	Public WithEvents _OptiPd_0 As System.Windows.Forms.RadioButton
	Public WithEvents _cmdFactor_2 As System.Windows.Forms.Button
    Public WithEvents cboGCout As System.Windows.Forms.ComboBox
    Public WithEvents txtGCOut As System.Windows.Forms.TextBox
    Public WithEvents lblGCOut As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdFactor_1 As System.Windows.Forms.Button
	Public WithEvents _cmdFactor_0 As System.Windows.Forms.Button
	Public WithEvents txtTWaterIn As System.Windows.Forms.TextBox
	Public WithEvents txtTWaterOut As System.Windows.Forms.TextBox
	Public WithEvents cboTWaterIn As System.Windows.Forms.ComboBox
	Public WithEvents CboTWaterOut As System.Windows.Forms.ComboBox
	Public WithEvents txtTapro As System.Windows.Forms.TextBox
	Public WithEvents cboTapro As System.Windows.Forms.ComboBox
	Public WithEvents cboTpinch As System.Windows.Forms.ComboBox
    Public WithEvents txtTpinch As System.Windows.Forms.TextBox
    Public WithEvents lblWaterIn As System.Windows.Forms.Label
    Public WithEvents lblWaterOut As System.Windows.Forms.Label
    Public WithEvents lblTapro As System.Windows.Forms.Label
    Public WithEvents lblTpinch As System.Windows.Forms.Label
    Public WithEvents FraPd As System.Windows.Forms.GroupBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGusCooler))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._OptiPd_1 = New System.Windows.Forms.RadioButton
        Me._OptiPd_0 = New System.Windows.Forms.RadioButton
        Me._cmdFactor_2 = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cboGCout = New System.Windows.Forms.ComboBox
        Me.txtGCOut = New System.Windows.Forms.TextBox
        Me.lblGCOut = New System.Windows.Forms.Label
        Me._cmdFactor_1 = New System.Windows.Forms.Button
        Me._cmdFactor_0 = New System.Windows.Forms.Button
        Me.FraPd = New System.Windows.Forms.GroupBox
        Me.txtTWaterIn = New System.Windows.Forms.TextBox
        Me.txtTWaterOut = New System.Windows.Forms.TextBox
        Me.cboTWaterIn = New System.Windows.Forms.ComboBox
        Me.CboTWaterOut = New System.Windows.Forms.ComboBox
        Me.txtTapro = New System.Windows.Forms.TextBox
        Me.cboTapro = New System.Windows.Forms.ComboBox
        Me.cboTpinch = New System.Windows.Forms.ComboBox
        Me.txtTpinch = New System.Windows.Forms.TextBox
        Me.lblWaterIn = New System.Windows.Forms.Label
        Me.lblWaterOut = New System.Windows.Forms.Label
        Me.lblTapro = New System.Windows.Forms.Label
        Me.lblTpinch = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.FraPd.SuspendLayout()
        Me.SuspendLayout()
        '
        '_OptiPd_1
        '
        Me._OptiPd_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptiPd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptiPd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptiPd_1.Location = New System.Drawing.Point(16, 38)
        Me._OptiPd_1.Name = "_OptiPd_1"
        Me._OptiPd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptiPd_1.Size = New System.Drawing.Size(297, 17)
        Me._OptiPd_1.TabIndex = 21
        Me._OptiPd_1.TabStop = True
        Me._OptiPd_1.Text = "ピンチ温度を設定"
        Me._OptiPd_1.UseVisualStyleBackColor = False
        '
        '_OptiPd_0
        '
        Me._OptiPd_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptiPd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptiPd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptiPd_0.Location = New System.Drawing.Point(16, 8)
        Me._OptiPd_0.Name = "_OptiPd_0"
        Me._OptiPd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptiPd_0.Size = New System.Drawing.Size(297, 17)
        Me._OptiPd_0.TabIndex = 20
        Me._OptiPd_0.TabStop = True
        Me._OptiPd_0.Text = "吐出圧力を設定"
        Me._OptiPd_0.UseVisualStyleBackColor = False
        '
        '_cmdFactor_2
        '
        Me._cmdFactor_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_2.Location = New System.Drawing.Point(240, 184)
        Me._cmdFactor_2.Name = "_cmdFactor_2"
        Me._cmdFactor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_2.Size = New System.Drawing.Size(75, 24)
        Me._cmdFactor_2.TabIndex = 19
        Me._cmdFactor_2.Text = "hel"
        Me._cmdFactor_2.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cboGCout)
        Me.Frame1.Controls.Add(Me.txtGCOut)
        Me.Frame1.Controls.Add(Me.lblGCOut)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(168, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 57)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Visible = False
        '
        'cboGCout
        '
        Me.cboGCout.BackColor = System.Drawing.SystemColors.Window
        Me.cboGCout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboGCout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboGCout.Location = New System.Drawing.Point(248, 24)
        Me.cboGCout.Name = "cboGCout"
        Me.cboGCout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboGCout.Size = New System.Drawing.Size(57, 20)
        Me.cboGCout.TabIndex = 17
        Me.cboGCout.TabStop = False
        Me.cboGCout.Text = "GCOut"
        Me.cboGCout.Visible = False
        '
        'txtGCOut
        '
        Me.txtGCOut.AcceptsReturn = True
        Me.txtGCOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtGCOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGCOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGCOut.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtGCOut.Location = New System.Drawing.Point(192, 24)
        Me.txtGCOut.MaxLength = 0
        Me.txtGCOut.Multiline = True
        Me.txtGCOut.Name = "txtGCOut"
        Me.txtGCOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGCOut.Size = New System.Drawing.Size(53, 22)
        Me.txtGCOut.TabIndex = 16
        Me.txtGCOut.Text = "GCOut" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGCOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCOut.Visible = False
        '
        'lblGCOut
        '
        Me.lblGCOut.BackColor = System.Drawing.SystemColors.Control
        Me.lblGCOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGCOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGCOut.Location = New System.Drawing.Point(8, 24)
        Me.lblGCOut.Name = "lblGCOut"
        Me.lblGCOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGCOut.Size = New System.Drawing.Size(177, 25)
        Me.lblGCOut.TabIndex = 18
        Me.lblGCOut.Text = "ガスクーラー出口温度"
        Me.lblGCOut.Visible = False
        '
        '_cmdFactor_1
        '
        Me._cmdFactor_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdFactor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_1.Location = New System.Drawing.Point(160, 184)
        Me._cmdFactor_1.Name = "_cmdFactor_1"
        Me._cmdFactor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_1.Size = New System.Drawing.Size(75, 24)
        Me._cmdFactor_1.TabIndex = 5
        Me._cmdFactor_1.Text = "can"
        Me._cmdFactor_1.UseVisualStyleBackColor = False
        '
        '_cmdFactor_0
        '
        Me._cmdFactor_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_0.Location = New System.Drawing.Point(80, 184)
        Me._cmdFactor_0.Name = "_cmdFactor_0"
        Me._cmdFactor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_0.Size = New System.Drawing.Size(75, 24)
        Me._cmdFactor_0.TabIndex = 4
        Me._cmdFactor_0.Text = "ok"
        Me._cmdFactor_0.UseVisualStyleBackColor = False
        '
        'FraPd
        '
        Me.FraPd.BackColor = System.Drawing.SystemColors.Control
        Me.FraPd.Controls.Add(Me.txtTWaterIn)
        Me.FraPd.Controls.Add(Me.txtTWaterOut)
        Me.FraPd.Controls.Add(Me.cboTWaterIn)
        Me.FraPd.Controls.Add(Me.CboTWaterOut)
        Me.FraPd.Controls.Add(Me.txtTapro)
        Me.FraPd.Controls.Add(Me.cboTapro)
        Me.FraPd.Controls.Add(Me.cboTpinch)
        Me.FraPd.Controls.Add(Me.txtTpinch)
        Me.FraPd.Controls.Add(Me.lblWaterIn)
        Me.FraPd.Controls.Add(Me.lblWaterOut)
        Me.FraPd.Controls.Add(Me.lblTapro)
        Me.FraPd.Controls.Add(Me.lblTpinch)
        Me.FraPd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraPd.Location = New System.Drawing.Point(8, 40)
        Me.FraPd.Name = "FraPd"
        Me.FraPd.Padding = New System.Windows.Forms.Padding(0)
        Me.FraPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraPd.Size = New System.Drawing.Size(313, 137)
        Me.FraPd.TabIndex = 0
        Me.FraPd.TabStop = False
        '
        'txtTWaterIn
        '
        Me.txtTWaterIn.AcceptsReturn = True
        Me.txtTWaterIn.BackColor = System.Drawing.SystemColors.Window
        Me.txtTWaterIn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTWaterIn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTWaterIn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTWaterIn.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTWaterIn.Location = New System.Drawing.Point(192, 73)
        Me.txtTWaterIn.MaxLength = 0
        Me.txtTWaterIn.Multiline = True
        Me.txtTWaterIn.Name = "txtTWaterIn"
        Me.txtTWaterIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTWaterIn.Size = New System.Drawing.Size(53, 22)
        Me.txtTWaterIn.TabIndex = 11
        Me.txtTWaterIn.Text = "TwIn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtTWaterIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTWaterOut
        '
        Me.txtTWaterOut.AcceptsReturn = True
        Me.txtTWaterOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtTWaterOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTWaterOut.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTWaterOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTWaterOut.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTWaterOut.Location = New System.Drawing.Point(192, 97)
        Me.txtTWaterOut.MaxLength = 0
        Me.txtTWaterOut.Multiline = True
        Me.txtTWaterOut.Name = "txtTWaterOut"
        Me.txtTWaterOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTWaterOut.Size = New System.Drawing.Size(53, 22)
        Me.txtTWaterOut.TabIndex = 10
        Me.txtTWaterOut.Text = "TwOut" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtTWaterOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTWaterIn
        '
        Me.cboTWaterIn.BackColor = System.Drawing.SystemColors.Window
        Me.cboTWaterIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTWaterIn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTWaterIn.Location = New System.Drawing.Point(248, 74)
        Me.cboTWaterIn.Name = "cboTWaterIn"
        Me.cboTWaterIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTWaterIn.Size = New System.Drawing.Size(57, 20)
        Me.cboTWaterIn.TabIndex = 9
        Me.cboTWaterIn.TabStop = False
        Me.cboTWaterIn.Text = "TwIn"
        '
        'CboTWaterOut
        '
        Me.CboTWaterOut.BackColor = System.Drawing.SystemColors.Window
        Me.CboTWaterOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboTWaterOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboTWaterOut.Location = New System.Drawing.Point(248, 98)
        Me.CboTWaterOut.Name = "CboTWaterOut"
        Me.CboTWaterOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboTWaterOut.Size = New System.Drawing.Size(57, 20)
        Me.CboTWaterOut.TabIndex = 8
        Me.CboTWaterOut.TabStop = False
        Me.CboTWaterOut.Text = "TwOut"
        '
        'txtTapro
        '
        Me.txtTapro.AcceptsReturn = True
        Me.txtTapro.BackColor = System.Drawing.SystemColors.Window
        Me.txtTapro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTapro.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTapro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTapro.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTapro.Location = New System.Drawing.Point(192, 42)
        Me.txtTapro.MaxLength = 0
        Me.txtTapro.Multiline = True
        Me.txtTapro.Name = "txtTapro"
        Me.txtTapro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTapro.Size = New System.Drawing.Size(53, 22)
        Me.txtTapro.TabIndex = 7
        Me.txtTapro.Text = "Tapro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtTapro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTapro
        '
        Me.cboTapro.BackColor = System.Drawing.SystemColors.Window
        Me.cboTapro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTapro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTapro.Location = New System.Drawing.Point(248, 42)
        Me.cboTapro.Name = "cboTapro"
        Me.cboTapro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTapro.Size = New System.Drawing.Size(57, 20)
        Me.cboTapro.TabIndex = 6
        Me.cboTapro.TabStop = False
        Me.cboTapro.Text = "Tapro"
        '
        'cboTpinch
        '
        Me.cboTpinch.BackColor = System.Drawing.SystemColors.Window
        Me.cboTpinch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTpinch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTpinch.Location = New System.Drawing.Point(248, 18)
        Me.cboTpinch.Name = "cboTpinch"
        Me.cboTpinch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTpinch.Size = New System.Drawing.Size(57, 20)
        Me.cboTpinch.TabIndex = 3
        Me.cboTpinch.TabStop = False
        Me.cboTpinch.Text = "Tpinch"
        '
        'txtTpinch
        '
        Me.txtTpinch.AcceptsReturn = True
        Me.txtTpinch.BackColor = System.Drawing.SystemColors.Window
        Me.txtTpinch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTpinch.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTpinch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTpinch.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTpinch.Location = New System.Drawing.Point(192, 18)
        Me.txtTpinch.MaxLength = 0
        Me.txtTpinch.Multiline = True
        Me.txtTpinch.Name = "txtTpinch"
        Me.txtTpinch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTpinch.Size = New System.Drawing.Size(53, 22)
        Me.txtTpinch.TabIndex = 2
        Me.txtTpinch.Text = "Tpinch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtTpinch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWaterIn
        '
        Me.lblWaterIn.BackColor = System.Drawing.SystemColors.Control
        Me.lblWaterIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWaterIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWaterIn.Location = New System.Drawing.Point(8, 80)
        Me.lblWaterIn.Name = "lblWaterIn"
        Me.lblWaterIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWaterIn.Size = New System.Drawing.Size(177, 17)
        Me.lblWaterIn.TabIndex = 14
        Me.lblWaterIn.Text = "加熱器給水温度"
        '
        'lblWaterOut
        '
        Me.lblWaterOut.BackColor = System.Drawing.SystemColors.Control
        Me.lblWaterOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWaterOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWaterOut.Location = New System.Drawing.Point(8, 105)
        Me.lblWaterOut.Name = "lblWaterOut"
        Me.lblWaterOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWaterOut.Size = New System.Drawing.Size(177, 17)
        Me.lblWaterOut.TabIndex = 13
        Me.lblWaterOut.Text = "加熱器出湯温度"
        '
        'lblTapro
        '
        Me.lblTapro.BackColor = System.Drawing.SystemColors.Control
        Me.lblTapro.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTapro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTapro.Location = New System.Drawing.Point(8, 49)
        Me.lblTapro.Name = "lblTapro"
        Me.lblTapro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTapro.Size = New System.Drawing.Size(177, 17)
        Me.lblTapro.TabIndex = 12
        Me.lblTapro.Text = "加熱器アプローチ温度"
        '
        'lblTpinch
        '
        Me.lblTpinch.BackColor = System.Drawing.SystemColors.Control
        Me.lblTpinch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTpinch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTpinch.Location = New System.Drawing.Point(8, 25)
        Me.lblTpinch.Name = "lblTpinch"
        Me.lblTpinch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTpinch.Size = New System.Drawing.Size(177, 17)
        Me.lblTpinch.TabIndex = 1
        Me.lblTpinch.Text = "加熱器ピンチ温度"
        '
        'frmGusCooler
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdFactor_1
        Me.ClientSize = New System.Drawing.Size(330, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me._OptiPd_1)
        Me.Controls.Add(Me._OptiPd_0)
        Me.Controls.Add(Me._cmdFactor_2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me._cmdFactor_1)
        Me.Controls.Add(Me._cmdFactor_0)
        Me.Controls.Add(Me.FraPd)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGusCooler"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "GC"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FraPd.ResumeLayout(False)
        Me.FraPd.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
