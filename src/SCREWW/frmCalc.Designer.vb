Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalc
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
	Public WithEvents txtRpmMin As System.Windows.Forms.TextBox
	Public WithEvents txtRpmInt As System.Windows.Forms.TextBox
	Public WithEvents txtRpmMax As System.Windows.Forms.TextBox
	Public WithEvents txtTeMax As System.Windows.Forms.TextBox
	Public WithEvents txtTcMax As System.Windows.Forms.TextBox
	Public WithEvents txtIndiMax As System.Windows.Forms.TextBox
	Public WithEvents txtIndiMaxH As System.Windows.Forms.TextBox
	Public WithEvents txtIndiIntH As System.Windows.Forms.TextBox
	Public WithEvents txtIndiMinH As System.Windows.Forms.TextBox
	Public WithEvents cboTe As System.Windows.Forms.ComboBox
	Public WithEvents cboTc As System.Windows.Forms.ComboBox
	Public WithEvents txtIndiInt As System.Windows.Forms.TextBox
	Public WithEvents txtIndiMin As System.Windows.Forms.TextBox
	Public WithEvents txtTcMin As System.Windows.Forms.TextBox
	Public WithEvents txtTcInt As System.Windows.Forms.TextBox
	Public WithEvents txtTeMin As System.Windows.Forms.TextBox
	Public WithEvents txtTeInt As System.Windows.Forms.TextBox
	Public WithEvents _cmdCalc_2 As System.Windows.Forms.Button
	Public WithEvents _cmdCalc_1 As System.Windows.Forms.Button
	Public WithEvents _cmdCalc_0 As System.Windows.Forms.Button
	Public WithEvents lblRpm As System.Windows.Forms.Label
	Public WithEvents lblRpmIndi As System.Windows.Forms.Label
	Public WithEvents lblUIndiLoH As System.Windows.Forms.Label
	Public WithEvents lblIndiLoH As System.Windows.Forms.Label
	Public WithEvents lblMax As System.Windows.Forms.Label
	Public WithEvents lblUIndiLo As System.Windows.Forms.Label
	Public WithEvents lblIndiLo As System.Windows.Forms.Label
	Public WithEvents lblTe As System.Windows.Forms.Label
	Public WithEvents lblTc As System.Windows.Forms.Label
	Public WithEvents lblInt As System.Windows.Forms.Label
	Public WithEvents lblMin As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalc))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtRpmMin = New System.Windows.Forms.TextBox
		Me.txtRpmInt = New System.Windows.Forms.TextBox
		Me.txtRpmMax = New System.Windows.Forms.TextBox
		Me.txtTeMax = New System.Windows.Forms.TextBox
		Me.txtTcMax = New System.Windows.Forms.TextBox
		Me.txtIndiMax = New System.Windows.Forms.TextBox
		Me.txtIndiMaxH = New System.Windows.Forms.TextBox
		Me.txtIndiIntH = New System.Windows.Forms.TextBox
		Me.txtIndiMinH = New System.Windows.Forms.TextBox
		Me.cboTe = New System.Windows.Forms.ComboBox
		Me.cboTc = New System.Windows.Forms.ComboBox
		Me.txtIndiInt = New System.Windows.Forms.TextBox
		Me.txtIndiMin = New System.Windows.Forms.TextBox
		Me.txtTcMin = New System.Windows.Forms.TextBox
		Me.txtTcInt = New System.Windows.Forms.TextBox
		Me.txtTeMin = New System.Windows.Forms.TextBox
		Me.txtTeInt = New System.Windows.Forms.TextBox
		Me._cmdCalc_2 = New System.Windows.Forms.Button
		Me._cmdCalc_1 = New System.Windows.Forms.Button
		Me._cmdCalc_0 = New System.Windows.Forms.Button
		Me.lblRpm = New System.Windows.Forms.Label
		Me.lblRpmIndi = New System.Windows.Forms.Label
		Me.lblUIndiLoH = New System.Windows.Forms.Label
		Me.lblIndiLoH = New System.Windows.Forms.Label
		Me.lblMax = New System.Windows.Forms.Label
		Me.lblUIndiLo = New System.Windows.Forms.Label
		Me.lblIndiLo = New System.Windows.Forms.Label
		Me.lblTe = New System.Windows.Forms.Label
		Me.lblTc = New System.Windows.Forms.Label
		Me.lblInt = New System.Windows.Forms.Label
		Me.lblMin = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'txtRpmMin
		'
		Me.txtRpmMin.AcceptsReturn = True
		Me.txtRpmMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtRpmMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRpmMin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtRpmMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRpmMin.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtRpmMin.Location = New System.Drawing.Point(287, 193)
		Me.txtRpmMin.MaxLength = 0
		Me.txtRpmMin.Multiline = True
		Me.txtRpmMin.Name = "txtRpmMin"
		Me.txtRpmMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRpmMin.Size = New System.Drawing.Size(49, 22)
		Me.txtRpmMin.TabIndex = 13
		Me.txtRpmMin.Text = "txtRpmMin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.txtRpmMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtRpmInt
		'
		Me.txtRpmInt.AcceptsReturn = True
		Me.txtRpmInt.BackColor = System.Drawing.SystemColors.Window
		Me.txtRpmInt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRpmInt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtRpmInt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRpmInt.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtRpmInt.Location = New System.Drawing.Point(343, 193)
		Me.txtRpmInt.MaxLength = 0
		Me.txtRpmInt.Multiline = True
		Me.txtRpmInt.Name = "txtRpmInt"
		Me.txtRpmInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRpmInt.Size = New System.Drawing.Size(49, 22)
		Me.txtRpmInt.TabIndex = 14
		Me.txtRpmInt.Text = "txtRpmInt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.txtRpmInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtRpmMax
		'
		Me.txtRpmMax.AcceptsReturn = True
		Me.txtRpmMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtRpmMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRpmMax.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtRpmMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRpmMax.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtRpmMax.Location = New System.Drawing.Point(231, 193)
		Me.txtRpmMax.MaxLength = 0
		Me.txtRpmMax.Multiline = True
		Me.txtRpmMax.Name = "txtRpmMax"
		Me.txtRpmMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRpmMax.Size = New System.Drawing.Size(49, 22)
		Me.txtRpmMax.TabIndex = 12
		Me.txtRpmMax.Text = "txtRpm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.txtRpmMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtTeMax
		'
		Me.txtTeMax.AcceptsReturn = True
		Me.txtTeMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtTeMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTeMax.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTeMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTeMax.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTeMax.Location = New System.Drawing.Point(231, 161)
		Me.txtTeMax.MaxLength = 0
		Me.txtTeMax.Multiline = True
		Me.txtTeMax.Name = "txtTeMax"
		Me.txtTeMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTeMax.Size = New System.Drawing.Size(49, 22)
		Me.txtTeMax.TabIndex = 9
		Me.txtTeMax.Text = "txtTeMax"
		Me.txtTeMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtTcMax
		'
		Me.txtTcMax.AcceptsReturn = True
		Me.txtTcMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtTcMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTcMax.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTcMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTcMax.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTcMax.Location = New System.Drawing.Point(231, 133)
		Me.txtTcMax.MaxLength = 0
		Me.txtTcMax.Multiline = True
		Me.txtTcMax.Name = "txtTcMax"
		Me.txtTcMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTcMax.Size = New System.Drawing.Size(49, 22)
		Me.txtTcMax.TabIndex = 6
		Me.txtTcMax.Text = "txtTcMax"
		Me.txtTcMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtIndiMax
		'
		Me.txtIndiMax.AcceptsReturn = True
		Me.txtIndiMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtIndiMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIndiMax.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtIndiMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIndiMax.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtIndiMax.Location = New System.Drawing.Point(231, 101)
		Me.txtIndiMax.MaxLength = 0
		Me.txtIndiMax.Multiline = True
		Me.txtIndiMax.Name = "txtIndiMax"
		Me.txtIndiMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIndiMax.Size = New System.Drawing.Size(49, 22)
		Me.txtIndiMax.TabIndex = 3
		Me.txtIndiMax.Text = "txtIndiMax"
		Me.txtIndiMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtIndiMaxH
		'
		Me.txtIndiMaxH.AcceptsReturn = True
		Me.txtIndiMaxH.BackColor = System.Drawing.SystemColors.Window
		Me.txtIndiMaxH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIndiMaxH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtIndiMaxH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIndiMaxH.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtIndiMaxH.Location = New System.Drawing.Point(231, 73)
		Me.txtIndiMaxH.MaxLength = 0
		Me.txtIndiMaxH.Multiline = True
		Me.txtIndiMaxH.Name = "txtIndiMaxH"
		Me.txtIndiMaxH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIndiMaxH.Size = New System.Drawing.Size(49, 22)
		Me.txtIndiMaxH.TabIndex = 0
		Me.txtIndiMaxH.Text = "txtIndiMaxH"
		Me.txtIndiMaxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtIndiIntH
		'
		Me.txtIndiIntH.AcceptsReturn = True
		Me.txtIndiIntH.BackColor = System.Drawing.SystemColors.Window
		Me.txtIndiIntH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIndiIntH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtIndiIntH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIndiIntH.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtIndiIntH.Location = New System.Drawing.Point(343, 73)
		Me.txtIndiIntH.MaxLength = 0
		Me.txtIndiIntH.Multiline = True
		Me.txtIndiIntH.Name = "txtIndiIntH"
		Me.txtIndiIntH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIndiIntH.Size = New System.Drawing.Size(49, 22)
		Me.txtIndiIntH.TabIndex = 2
		Me.txtIndiIntH.Text = "txtIndiIntH"
		Me.txtIndiIntH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtIndiMinH
		'
		Me.txtIndiMinH.AcceptsReturn = True
		Me.txtIndiMinH.BackColor = System.Drawing.SystemColors.Window
		Me.txtIndiMinH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIndiMinH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtIndiMinH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIndiMinH.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtIndiMinH.Location = New System.Drawing.Point(287, 73)
		Me.txtIndiMinH.MaxLength = 0
		Me.txtIndiMinH.Multiline = True
		Me.txtIndiMinH.Name = "txtIndiMinH"
		Me.txtIndiMinH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIndiMinH.Size = New System.Drawing.Size(49, 22)
		Me.txtIndiMinH.TabIndex = 1
		Me.txtIndiMinH.Text = "txtIndiMinH"
		Me.txtIndiMinH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cboTe
		'
		Me.cboTe.BackColor = System.Drawing.SystemColors.Window
		Me.cboTe.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboTe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTe.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.cboTe.Location = New System.Drawing.Point(120, 164)
		Me.cboTe.Name = "cboTe"
		Me.cboTe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboTe.Size = New System.Drawing.Size(65, 20)
		Me.cboTe.TabIndex = 25
		Me.cboTe.TabStop = False
		'
		'cboTc
		'
		Me.cboTc.BackColor = System.Drawing.SystemColors.Window
		Me.cboTc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboTc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTc.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.cboTc.Location = New System.Drawing.Point(120, 136)
		Me.cboTc.Name = "cboTc"
		Me.cboTc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboTc.Size = New System.Drawing.Size(65, 20)
		Me.cboTc.TabIndex = 24
		Me.cboTc.TabStop = False
		'
		'txtIndiInt
		'
		Me.txtIndiInt.AcceptsReturn = True
		Me.txtIndiInt.BackColor = System.Drawing.SystemColors.Window
		Me.txtIndiInt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIndiInt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtIndiInt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIndiInt.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtIndiInt.Location = New System.Drawing.Point(343, 101)
		Me.txtIndiInt.MaxLength = 0
		Me.txtIndiInt.Multiline = True
		Me.txtIndiInt.Name = "txtIndiInt"
		Me.txtIndiInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIndiInt.Size = New System.Drawing.Size(49, 22)
		Me.txtIndiInt.TabIndex = 5
		Me.txtIndiInt.Text = "txtIndiInt"
		Me.txtIndiInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtIndiMin
		'
		Me.txtIndiMin.AcceptsReturn = True
		Me.txtIndiMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtIndiMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIndiMin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtIndiMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIndiMin.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtIndiMin.Location = New System.Drawing.Point(287, 101)
		Me.txtIndiMin.MaxLength = 0
		Me.txtIndiMin.Multiline = True
		Me.txtIndiMin.Name = "txtIndiMin"
		Me.txtIndiMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIndiMin.Size = New System.Drawing.Size(49, 22)
		Me.txtIndiMin.TabIndex = 4
		Me.txtIndiMin.Text = "txtIndiMin"
		Me.txtIndiMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtTcMin
		'
		Me.txtTcMin.AcceptsReturn = True
		Me.txtTcMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtTcMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTcMin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTcMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTcMin.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTcMin.Location = New System.Drawing.Point(287, 133)
		Me.txtTcMin.MaxLength = 0
		Me.txtTcMin.Multiline = True
		Me.txtTcMin.Name = "txtTcMin"
		Me.txtTcMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTcMin.Size = New System.Drawing.Size(49, 22)
		Me.txtTcMin.TabIndex = 7
		Me.txtTcMin.Text = "txtTcMin"
		Me.txtTcMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtTcInt
		'
		Me.txtTcInt.AcceptsReturn = True
		Me.txtTcInt.BackColor = System.Drawing.SystemColors.Window
		Me.txtTcInt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTcInt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTcInt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTcInt.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTcInt.Location = New System.Drawing.Point(343, 133)
		Me.txtTcInt.MaxLength = 0
		Me.txtTcInt.Multiline = True
		Me.txtTcInt.Name = "txtTcInt"
		Me.txtTcInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTcInt.Size = New System.Drawing.Size(49, 22)
		Me.txtTcInt.TabIndex = 8
		Me.txtTcInt.Text = "txtTcInt"
		Me.txtTcInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtTeMin
		'
		Me.txtTeMin.AcceptsReturn = True
		Me.txtTeMin.BackColor = System.Drawing.SystemColors.Window
		Me.txtTeMin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTeMin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTeMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTeMin.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTeMin.Location = New System.Drawing.Point(287, 161)
		Me.txtTeMin.MaxLength = 0
		Me.txtTeMin.Multiline = True
		Me.txtTeMin.Name = "txtTeMin"
		Me.txtTeMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTeMin.Size = New System.Drawing.Size(49, 22)
		Me.txtTeMin.TabIndex = 10
		Me.txtTeMin.Text = "txtTeMin"
		Me.txtTeMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtTeInt
		'
		Me.txtTeInt.AcceptsReturn = True
		Me.txtTeInt.BackColor = System.Drawing.SystemColors.Window
		Me.txtTeInt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTeInt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTeInt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTeInt.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTeInt.Location = New System.Drawing.Point(343, 161)
		Me.txtTeInt.MaxLength = 0
		Me.txtTeInt.Multiline = True
		Me.txtTeInt.Name = "txtTeInt"
		Me.txtTeInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTeInt.Size = New System.Drawing.Size(49, 22)
		Me.txtTeInt.TabIndex = 11
		Me.txtTeInt.Text = "txtTeInt"
		Me.txtTeInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_cmdCalc_2
		'
		Me._cmdCalc_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdCalc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdCalc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdCalc_2.Location = New System.Drawing.Point(9, 250)
		Me._cmdCalc_2.Name = "_cmdCalc_2"
		Me._cmdCalc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdCalc_2.Size = New System.Drawing.Size(77, 22)
		Me._cmdCalc_2.TabIndex = 17
		Me._cmdCalc_2.Text = "h"
		Me._cmdCalc_2.UseVisualStyleBackColor = False
		'
		'_cmdCalc_1
		'
		Me._cmdCalc_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdCalc_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdCalc_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me._cmdCalc_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdCalc_1.Location = New System.Drawing.Point(220, 239)
		Me._cmdCalc_1.Name = "_cmdCalc_1"
		Me._cmdCalc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdCalc_1.Size = New System.Drawing.Size(88, 33)
		Me._cmdCalc_1.TabIndex = 16
		Me._cmdCalc_1.Text = "c"
		Me._cmdCalc_1.UseVisualStyleBackColor = False
		'
		'_cmdCalc_0
		'
		Me._cmdCalc_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdCalc_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdCalc_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdCalc_0.Location = New System.Drawing.Point(322, 239)
		Me._cmdCalc_0.Name = "_cmdCalc_0"
		Me._cmdCalc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdCalc_0.Size = New System.Drawing.Size(92, 33)
		Me._cmdCalc_0.TabIndex = 15
		Me._cmdCalc_0.Text = "o"
		Me._cmdCalc_0.UseVisualStyleBackColor = False
		'
		'lblRpm
		'
		Me.lblRpm.AutoSize = True
		Me.lblRpm.BackColor = System.Drawing.Color.Transparent
		Me.lblRpm.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRpm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblRpm.Location = New System.Drawing.Point(48, 196)
		Me.lblRpm.Name = "lblRpm"
		Me.lblRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRpm.Size = New System.Drawing.Size(24, 12)
		Me.lblRpm.TabIndex = 30
		Me.lblRpm.Text = "rpm"
		'
		'lblRpmIndi
		'
		Me.lblRpmIndi.AutoSize = True
		Me.lblRpmIndi.BackColor = System.Drawing.Color.Transparent
		Me.lblRpmIndi.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRpmIndi.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblRpmIndi.Location = New System.Drawing.Point(148, 196)
		Me.lblRpmIndi.Name = "lblRpmIndi"
		Me.lblRpmIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRpmIndi.Size = New System.Drawing.Size(24, 12)
		Me.lblRpmIndi.TabIndex = 29
		Me.lblRpmIndi.Text = "rpm"
		Me.lblRpmIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblUIndiLoH
		'
		Me.lblUIndiLoH.AutoSize = True
		Me.lblUIndiLoH.BackColor = System.Drawing.Color.Transparent
		Me.lblUIndiLoH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUIndiLoH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblUIndiLoH.Location = New System.Drawing.Point(147, 76)
		Me.lblUIndiLoH.Name = "lblUIndiLoH"
		Me.lblUIndiLoH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUIndiLoH.Size = New System.Drawing.Size(19, 12)
		Me.lblUIndiLoH.TabIndex = 28
		Me.lblUIndiLoH.Text = "(%)"
		Me.lblUIndiLoH.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIndiLoH
		'
		Me.lblIndiLoH.AutoSize = True
		Me.lblIndiLoH.BackColor = System.Drawing.Color.Transparent
		Me.lblIndiLoH.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIndiLoH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIndiLoH.Location = New System.Drawing.Point(48, 76)
		Me.lblIndiLoH.Name = "lblIndiLoH"
		Me.lblIndiLoH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIndiLoH.Size = New System.Drawing.Size(20, 12)
		Me.lblIndiLoH.TabIndex = 27
		Me.lblIndiLoH.Text = "loh"
		'
		'lblMax
		'
		Me.lblMax.AutoSize = True
		Me.lblMax.BackColor = System.Drawing.Color.Transparent
		Me.lblMax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMax.Location = New System.Drawing.Point(244, 49)
		Me.lblMax.Name = "lblMax"
		Me.lblMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMax.Size = New System.Drawing.Size(26, 12)
		Me.lblMax.TabIndex = 26
		Me.lblMax.Text = "max"
		Me.lblMax.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblUIndiLo
		'
		Me.lblUIndiLo.AutoSize = True
		Me.lblUIndiLo.BackColor = System.Drawing.Color.Transparent
		Me.lblUIndiLo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUIndiLo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblUIndiLo.Location = New System.Drawing.Point(147, 104)
		Me.lblUIndiLo.Name = "lblUIndiLo"
		Me.lblUIndiLo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUIndiLo.Size = New System.Drawing.Size(19, 12)
		Me.lblUIndiLo.TabIndex = 23
		Me.lblUIndiLo.Text = "(%)"
		Me.lblUIndiLo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIndiLo
		'
		Me.lblIndiLo.AutoSize = True
		Me.lblIndiLo.BackColor = System.Drawing.Color.Transparent
		Me.lblIndiLo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIndiLo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIndiLo.Location = New System.Drawing.Point(48, 104)
		Me.lblIndiLo.Name = "lblIndiLo"
		Me.lblIndiLo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIndiLo.Size = New System.Drawing.Size(14, 12)
		Me.lblIndiLo.TabIndex = 22
		Me.lblIndiLo.Text = "lo"
		'
		'lblTe
		'
		Me.lblTe.BackColor = System.Drawing.Color.Transparent
		Me.lblTe.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTe.Location = New System.Drawing.Point(48, 164)
		Me.lblTe.Name = "lblTe"
		Me.lblTe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTe.Size = New System.Drawing.Size(66, 32)
		Me.lblTe.TabIndex = 21
		Me.lblTe.Text = "te"
		'
		'lblTc
		'
		Me.lblTc.BackColor = System.Drawing.Color.Transparent
		Me.lblTc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTc.Location = New System.Drawing.Point(48, 136)
		Me.lblTc.Name = "lblTc"
		Me.lblTc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTc.Size = New System.Drawing.Size(66, 28)
		Me.lblTc.TabIndex = 20
		Me.lblTc.Text = "tc"
		'
		'lblInt
		'
		Me.lblInt.AutoSize = True
		Me.lblInt.BackColor = System.Drawing.Color.Transparent
		Me.lblInt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblInt.Location = New System.Drawing.Point(355, 49)
		Me.lblInt.Name = "lblInt"
		Me.lblInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInt.Size = New System.Drawing.Size(18, 12)
		Me.lblInt.TabIndex = 19
		Me.lblInt.Text = "int"
		Me.lblInt.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblMin
		'
		Me.lblMin.AutoSize = True
		Me.lblMin.BackColor = System.Drawing.Color.Transparent
		Me.lblMin.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMin.Location = New System.Drawing.Point(299, 49)
		Me.lblMin.Name = "lblMin"
		Me.lblMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMin.Size = New System.Drawing.Size(23, 12)
		Me.lblMin.TabIndex = 18
		Me.lblMin.Text = "min"
		Me.lblMin.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmCalc
		'
		Me.AcceptButton = Me._cmdCalc_0
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me._cmdCalc_1
		Me.ClientSize = New System.Drawing.Size(426, 284)
		Me.Controls.Add(Me.txtRpmMin)
		Me.Controls.Add(Me.txtRpmInt)
		Me.Controls.Add(Me.txtRpmMax)
		Me.Controls.Add(Me.txtTeMax)
		Me.Controls.Add(Me.txtTcMax)
		Me.Controls.Add(Me.txtIndiMax)
		Me.Controls.Add(Me.txtIndiMaxH)
		Me.Controls.Add(Me.txtIndiIntH)
		Me.Controls.Add(Me.txtIndiMinH)
		Me.Controls.Add(Me.cboTe)
		Me.Controls.Add(Me.cboTc)
		Me.Controls.Add(Me.txtIndiInt)
		Me.Controls.Add(Me.txtIndiMin)
		Me.Controls.Add(Me.txtTcMin)
		Me.Controls.Add(Me.txtTcInt)
		Me.Controls.Add(Me.txtTeMin)
		Me.Controls.Add(Me.txtTeInt)
		Me.Controls.Add(Me._cmdCalc_2)
		Me.Controls.Add(Me._cmdCalc_1)
		Me.Controls.Add(Me._cmdCalc_0)
		Me.Controls.Add(Me.lblRpm)
		Me.Controls.Add(Me.lblRpmIndi)
		Me.Controls.Add(Me.lblUIndiLoH)
		Me.Controls.Add(Me.lblIndiLoH)
		Me.Controls.Add(Me.lblMax)
		Me.Controls.Add(Me.lblUIndiLo)
		Me.Controls.Add(Me.lblIndiLo)
		Me.Controls.Add(Me.lblTe)
		Me.Controls.Add(Me.lblTc)
		Me.Controls.Add(Me.lblInt)
		Me.Controls.Add(Me.lblMin)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(13, 100)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCalc"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "calc"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
