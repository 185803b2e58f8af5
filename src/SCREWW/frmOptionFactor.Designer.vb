Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionFactor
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
    Public WithEvents chkFactor As System.Windows.Forms.CheckBox
	Public WithEvents _cmdFactor_0 As System.Windows.Forms.Button
	Public WithEvents _txtOilFactor_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtOilFactor_2 As System.Windows.Forms.TextBox
	Public WithEvents txtEvFL As System.Windows.Forms.TextBox
	Public WithEvents txtBKWFL As System.Windows.Forms.TextBox
	Public WithEvents _lblFactor_7 As System.Windows.Forms.Label
	Public WithEvents _lblFactor_6 As System.Windows.Forms.Label
	Public WithEvents _lblFactor_5 As System.Windows.Forms.Label
	Public WithEvents _lblFactor_4 As System.Windows.Forms.Label
	Public WithEvents lblEvL As System.Windows.Forms.Label
	Public WithEvents lblEvLU As System.Windows.Forms.Label
	Public WithEvents lblBKWL As System.Windows.Forms.Label
	Public WithEvents lblBKWLU As System.Windows.Forms.Label
	Public WithEvents _fraFactor_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtOilFactor_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtOilFactor_0 As System.Windows.Forms.TextBox
	Public WithEvents txtEvFH As System.Windows.Forms.TextBox
	Public WithEvents txtBKWFH As System.Windows.Forms.TextBox
	Public WithEvents _lblFactor_3 As System.Windows.Forms.Label
	Public WithEvents _lblFactor_2 As System.Windows.Forms.Label
	Public WithEvents _lblFactor_1 As System.Windows.Forms.Label
	Public WithEvents _lblFactor_0 As System.Windows.Forms.Label
	Public WithEvents lblEvH As System.Windows.Forms.Label
	Public WithEvents lblEvHU As System.Windows.Forms.Label
	Public WithEvents lblBKWH As System.Windows.Forms.Label
	Public WithEvents lblBKWHU As System.Windows.Forms.Label
	Public WithEvents _fraFactor_0 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdFactor_1 As System.Windows.Forms.Button
	Public WithEvents _cmdFactor_2 As System.Windows.Forms.Button
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です
    '変更するには、Windows フォーム デザイナを使用してください。
    '信頼性をもって変更するには、コード エディタを使用しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptionFactor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkFactor = New System.Windows.Forms.CheckBox
        Me._cmdFactor_0 = New System.Windows.Forms.Button
        Me._fraFactor_1 = New System.Windows.Forms.GroupBox
        Me._txtOilFactor_3 = New System.Windows.Forms.TextBox
        Me._txtOilFactor_2 = New System.Windows.Forms.TextBox
        Me.txtEvFL = New System.Windows.Forms.TextBox
        Me.txtBKWFL = New System.Windows.Forms.TextBox
        Me._lblFactor_7 = New System.Windows.Forms.Label
        Me._lblFactor_6 = New System.Windows.Forms.Label
        Me._lblFactor_5 = New System.Windows.Forms.Label
        Me._lblFactor_4 = New System.Windows.Forms.Label
        Me.lblEvL = New System.Windows.Forms.Label
        Me.lblEvLU = New System.Windows.Forms.Label
        Me.lblBKWL = New System.Windows.Forms.Label
        Me.lblBKWLU = New System.Windows.Forms.Label
        Me._fraFactor_0 = New System.Windows.Forms.GroupBox
        Me._txtOilFactor_1 = New System.Windows.Forms.TextBox
        Me._txtOilFactor_0 = New System.Windows.Forms.TextBox
        Me.txtEvFH = New System.Windows.Forms.TextBox
        Me.txtBKWFH = New System.Windows.Forms.TextBox
        Me._lblFactor_3 = New System.Windows.Forms.Label
        Me._lblFactor_2 = New System.Windows.Forms.Label
        Me._lblFactor_1 = New System.Windows.Forms.Label
        Me._lblFactor_0 = New System.Windows.Forms.Label
        Me.lblEvH = New System.Windows.Forms.Label
        Me.lblEvHU = New System.Windows.Forms.Label
        Me.lblBKWH = New System.Windows.Forms.Label
        Me.lblBKWHU = New System.Windows.Forms.Label
        Me._cmdFactor_1 = New System.Windows.Forms.Button
        Me._cmdFactor_2 = New System.Windows.Forms.Button
        Me._fraFactor_1.SuspendLayout()
        Me._fraFactor_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkFactor
        '
        Me.chkFactor.BackColor = System.Drawing.SystemColors.Control
        Me.chkFactor.Checked = True
        Me.chkFactor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFactor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFactor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFactor.Location = New System.Drawing.Point(20, 304)
        Me.chkFactor.Name = "chkFactor"
        Me.chkFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFactor.Size = New System.Drawing.Size(329, 18)
        Me.chkFactor.TabIndex = 21
        Me.chkFactor.Text = "indicate"
        Me.chkFactor.UseVisualStyleBackColor = False
        '
        '_cmdFactor_0
        '
        Me._cmdFactor_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_0.Location = New System.Drawing.Point(280, 340)
        Me._cmdFactor_0.Name = "_cmdFactor_0"
        Me._cmdFactor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdFactor_0.TabIndex = 0
        Me._cmdFactor_0.Text = "o"
        Me._cmdFactor_0.UseVisualStyleBackColor = False
        '
        '_fraFactor_1
        '
        Me._fraFactor_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraFactor_1.Controls.Add(Me._txtOilFactor_3)
        Me._fraFactor_1.Controls.Add(Me._txtOilFactor_2)
        Me._fraFactor_1.Controls.Add(Me.txtEvFL)
        Me._fraFactor_1.Controls.Add(Me.txtBKWFL)
        Me._fraFactor_1.Controls.Add(Me._lblFactor_7)
        Me._fraFactor_1.Controls.Add(Me._lblFactor_6)
        Me._fraFactor_1.Controls.Add(Me._lblFactor_5)
        Me._fraFactor_1.Controls.Add(Me._lblFactor_4)
        Me._fraFactor_1.Controls.Add(Me.lblEvL)
        Me._fraFactor_1.Controls.Add(Me.lblEvLU)
        Me._fraFactor_1.Controls.Add(Me.lblBKWL)
        Me._fraFactor_1.Controls.Add(Me.lblBKWLU)
        Me._fraFactor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFactor_1.Location = New System.Drawing.Point(16, 160)
        Me._fraFactor_1.Name = "_fraFactor_1"
        Me._fraFactor_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFactor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFactor_1.Size = New System.Drawing.Size(397, 137)
        Me._fraFactor_1.TabIndex = 12
        Me._fraFactor_1.TabStop = False
        Me._fraFactor_1.Text = "l"
        '
        '_txtOilFactor_3
        '
        Me._txtOilFactor_3.AcceptsReturn = True
        Me._txtOilFactor_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOilFactor_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOilFactor_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtOilFactor_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOilFactor_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtOilFactor_3.Location = New System.Drawing.Point(312, 104)
        Me._txtOilFactor_3.MaxLength = 0
        Me._txtOilFactor_3.Multiline = True
        Me._txtOilFactor_3.Name = "_txtOilFactor_3"
        Me._txtOilFactor_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOilFactor_3.Size = New System.Drawing.Size(69, 22)
        Me._txtOilFactor_3.TabIndex = 10
        Me._txtOilFactor_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtOilFactor_2
        '
        Me._txtOilFactor_2.AcceptsReturn = True
        Me._txtOilFactor_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtOilFactor_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOilFactor_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtOilFactor_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOilFactor_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtOilFactor_2.Location = New System.Drawing.Point(312, 76)
        Me._txtOilFactor_2.MaxLength = 0
        Me._txtOilFactor_2.Multiline = True
        Me._txtOilFactor_2.Name = "_txtOilFactor_2"
        Me._txtOilFactor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOilFactor_2.Size = New System.Drawing.Size(69, 22)
        Me._txtOilFactor_2.TabIndex = 9
        Me._txtOilFactor_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEvFL
        '
        Me.txtEvFL.AcceptsReturn = True
        Me.txtEvFL.BackColor = System.Drawing.SystemColors.Window
        Me.txtEvFL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEvFL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEvFL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEvFL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEvFL.Location = New System.Drawing.Point(312, 20)
        Me.txtEvFL.MaxLength = 0
        Me.txtEvFL.Multiline = True
        Me.txtEvFL.Name = "txtEvFL"
        Me.txtEvFL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEvFL.Size = New System.Drawing.Size(69, 22)
        Me.txtEvFL.TabIndex = 7
        Me.txtEvFL.Text = "txtEvFL"
        Me.txtEvFL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBKWFL
        '
        Me.txtBKWFL.AcceptsReturn = True
        Me.txtBKWFL.BackColor = System.Drawing.SystemColors.Window
        Me.txtBKWFL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBKWFL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBKWFL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBKWFL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBKWFL.Location = New System.Drawing.Point(312, 48)
        Me.txtBKWFL.MaxLength = 0
        Me.txtBKWFL.Multiline = True
        Me.txtBKWFL.Name = "txtBKWFL"
        Me.txtBKWFL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBKWFL.Size = New System.Drawing.Size(69, 22)
        Me.txtBKWFL.TabIndex = 8
        Me.txtBKWFL.Text = "txtBKWFL"
        Me.txtBKWFL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblFactor_7
        '
        Me._lblFactor_7.AutoSize = True
        Me._lblFactor_7.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblFactor_7.Location = New System.Drawing.Point(284, 110)
        Me._lblFactor_7.Name = "_lblFactor_7"
        Me._lblFactor_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_7.Size = New System.Drawing.Size(11, 12)
        Me._lblFactor_7.TabIndex = 29
        Me._lblFactor_7.Text = "%"
        Me._lblFactor_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblFactor_6
        '
        Me._lblFactor_6.AutoSize = True
        Me._lblFactor_6.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblFactor_6.Location = New System.Drawing.Point(284, 80)
        Me._lblFactor_6.Name = "_lblFactor_6"
        Me._lblFactor_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_6.Size = New System.Drawing.Size(11, 12)
        Me._lblFactor_6.TabIndex = 26
        Me._lblFactor_6.Text = "%"
        Me._lblFactor_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblFactor_5
        '
        Me._lblFactor_5.AutoSize = True
        Me._lblFactor_5.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFactor_5.Location = New System.Drawing.Point(13, 110)
        Me._lblFactor_5.Name = "_lblFactor_5"
        Me._lblFactor_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_5.Size = New System.Drawing.Size(39, 12)
        Me._lblFactor_5.TabIndex = 28
        Me._lblFactor_5.Text = "qoiljorl"
        '
        '_lblFactor_4
        '
        Me._lblFactor_4.AutoSize = True
        Me._lblFactor_4.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFactor_4.Location = New System.Drawing.Point(13, 80)
        Me._lblFactor_4.Name = "_lblFactor_4"
        Me._lblFactor_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_4.Size = New System.Drawing.Size(38, 12)
        Me._lblFactor_4.TabIndex = 27
        Me._lblFactor_4.Text = "qoilinjl"
        '
        'lblEvL
        '
        Me.lblEvL.AutoSize = True
        Me.lblEvL.BackColor = System.Drawing.Color.Transparent
        Me.lblEvL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEvL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEvL.Location = New System.Drawing.Point(13, 24)
        Me.lblEvL.Name = "lblEvL"
        Me.lblEvL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEvL.Size = New System.Drawing.Size(20, 12)
        Me.lblEvL.TabIndex = 19
        Me.lblEvL.Text = "evl"
        '
        'lblEvLU
        '
        Me.lblEvLU.AutoSize = True
        Me.lblEvLU.BackColor = System.Drawing.Color.Transparent
        Me.lblEvLU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEvLU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEvLU.Location = New System.Drawing.Point(284, 24)
        Me.lblEvLU.Name = "lblEvLU"
        Me.lblEvLU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEvLU.Size = New System.Drawing.Size(11, 12)
        Me.lblEvLU.TabIndex = 20
        Me.lblEvLU.Text = "%"
        Me.lblEvLU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBKWL
        '
        Me.lblBKWL.AutoSize = True
        Me.lblBKWL.BackColor = System.Drawing.Color.Transparent
        Me.lblBKWL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKWL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBKWL.Location = New System.Drawing.Point(13, 53)
        Me.lblBKWL.Name = "lblBKWL"
        Me.lblBKWL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKWL.Size = New System.Drawing.Size(28, 12)
        Me.lblBKWL.TabIndex = 17
        Me.lblBKWL.Text = "bkwl"
        '
        'lblBKWLU
        '
        Me.lblBKWLU.AutoSize = True
        Me.lblBKWLU.BackColor = System.Drawing.Color.Transparent
        Me.lblBKWLU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKWLU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBKWLU.Location = New System.Drawing.Point(284, 53)
        Me.lblBKWLU.Name = "lblBKWLU"
        Me.lblBKWLU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKWLU.Size = New System.Drawing.Size(11, 12)
        Me.lblBKWLU.TabIndex = 18
        Me.lblBKWLU.Text = "%"
        Me.lblBKWLU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_fraFactor_0
        '
        Me._fraFactor_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraFactor_0.Controls.Add(Me._txtOilFactor_1)
        Me._fraFactor_0.Controls.Add(Me._txtOilFactor_0)
        Me._fraFactor_0.Controls.Add(Me.txtEvFH)
        Me._fraFactor_0.Controls.Add(Me.txtBKWFH)
        Me._fraFactor_0.Controls.Add(Me._lblFactor_3)
        Me._fraFactor_0.Controls.Add(Me._lblFactor_2)
        Me._fraFactor_0.Controls.Add(Me._lblFactor_1)
        Me._fraFactor_0.Controls.Add(Me._lblFactor_0)
        Me._fraFactor_0.Controls.Add(Me.lblEvH)
        Me._fraFactor_0.Controls.Add(Me.lblEvHU)
        Me._fraFactor_0.Controls.Add(Me.lblBKWH)
        Me._fraFactor_0.Controls.Add(Me.lblBKWHU)
        Me._fraFactor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFactor_0.Location = New System.Drawing.Point(16, 12)
        Me._fraFactor_0.Name = "_fraFactor_0"
        Me._fraFactor_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFactor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFactor_0.Size = New System.Drawing.Size(397, 137)
        Me._fraFactor_0.TabIndex = 11
        Me._fraFactor_0.TabStop = False
        Me._fraFactor_0.Text = "h"
        '
        '_txtOilFactor_1
        '
        Me._txtOilFactor_1.AcceptsReturn = True
        Me._txtOilFactor_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOilFactor_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOilFactor_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtOilFactor_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOilFactor_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtOilFactor_1.Location = New System.Drawing.Point(312, 104)
        Me._txtOilFactor_1.MaxLength = 0
        Me._txtOilFactor_1.Multiline = True
        Me._txtOilFactor_1.Name = "_txtOilFactor_1"
        Me._txtOilFactor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOilFactor_1.Size = New System.Drawing.Size(69, 22)
        Me._txtOilFactor_1.TabIndex = 6
        Me._txtOilFactor_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtOilFactor_0
        '
        Me._txtOilFactor_0.AcceptsReturn = True
        Me._txtOilFactor_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtOilFactor_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOilFactor_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtOilFactor_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOilFactor_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtOilFactor_0.Location = New System.Drawing.Point(312, 76)
        Me._txtOilFactor_0.MaxLength = 0
        Me._txtOilFactor_0.Multiline = True
        Me._txtOilFactor_0.Name = "_txtOilFactor_0"
        Me._txtOilFactor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOilFactor_0.Size = New System.Drawing.Size(69, 22)
        Me._txtOilFactor_0.TabIndex = 5
        Me._txtOilFactor_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEvFH
        '
        Me.txtEvFH.AcceptsReturn = True
        Me.txtEvFH.BackColor = System.Drawing.SystemColors.Window
        Me.txtEvFH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEvFH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEvFH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEvFH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEvFH.Location = New System.Drawing.Point(312, 20)
        Me.txtEvFH.MaxLength = 0
        Me.txtEvFH.Multiline = True
        Me.txtEvFH.Name = "txtEvFH"
        Me.txtEvFH.Size = New System.Drawing.Size(69, 22)
        Me.txtEvFH.TabIndex = 3
        Me.txtEvFH.Text = "txtEvFH"
        Me.txtEvFH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBKWFH
        '
        Me.txtBKWFH.AcceptsReturn = True
        Me.txtBKWFH.BackColor = System.Drawing.SystemColors.Window
        Me.txtBKWFH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBKWFH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBKWFH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBKWFH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBKWFH.Location = New System.Drawing.Point(312, 48)
        Me.txtBKWFH.MaxLength = 0
        Me.txtBKWFH.Multiline = True
        Me.txtBKWFH.Name = "txtBKWFH"
        Me.txtBKWFH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBKWFH.Size = New System.Drawing.Size(69, 22)
        Me.txtBKWFH.TabIndex = 4
        Me.txtBKWFH.Text = "txtBKWFH"
        Me.txtBKWFH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblFactor_3
        '
        Me._lblFactor_3.AutoSize = True
        Me._lblFactor_3.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblFactor_3.Location = New System.Drawing.Point(284, 110)
        Me._lblFactor_3.Name = "_lblFactor_3"
        Me._lblFactor_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_3.Size = New System.Drawing.Size(11, 12)
        Me._lblFactor_3.TabIndex = 25
        Me._lblFactor_3.Text = "%"
        Me._lblFactor_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblFactor_2
        '
        Me._lblFactor_2.AutoSize = True
        Me._lblFactor_2.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblFactor_2.Location = New System.Drawing.Point(284, 80)
        Me._lblFactor_2.Name = "_lblFactor_2"
        Me._lblFactor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_2.Size = New System.Drawing.Size(11, 12)
        Me._lblFactor_2.TabIndex = 24
        Me._lblFactor_2.Text = "%"
        Me._lblFactor_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblFactor_1
        '
        Me._lblFactor_1.AutoSize = True
        Me._lblFactor_1.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFactor_1.Location = New System.Drawing.Point(13, 110)
        Me._lblFactor_1.Name = "_lblFactor_1"
        Me._lblFactor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_1.Size = New System.Drawing.Size(42, 12)
        Me._lblFactor_1.TabIndex = 23
        Me._lblFactor_1.Text = "qoiljorh"
        '
        '_lblFactor_0
        '
        Me._lblFactor_0.AutoSize = True
        Me._lblFactor_0.BackColor = System.Drawing.Color.Transparent
        Me._lblFactor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFactor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFactor_0.Location = New System.Drawing.Point(13, 80)
        Me._lblFactor_0.Name = "_lblFactor_0"
        Me._lblFactor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFactor_0.Size = New System.Drawing.Size(41, 12)
        Me._lblFactor_0.TabIndex = 22
        Me._lblFactor_0.Text = "qoijinjh"
        '
        'lblEvH
        '
        Me.lblEvH.AutoSize = True
        Me.lblEvH.BackColor = System.Drawing.Color.Transparent
        Me.lblEvH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEvH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEvH.Location = New System.Drawing.Point(13, 24)
        Me.lblEvH.Name = "lblEvH"
        Me.lblEvH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEvH.Size = New System.Drawing.Size(23, 12)
        Me.lblEvH.TabIndex = 15
        Me.lblEvH.Text = "evh"
        '
        'lblEvHU
        '
        Me.lblEvHU.AutoSize = True
        Me.lblEvHU.BackColor = System.Drawing.Color.Transparent
        Me.lblEvHU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEvHU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEvHU.Location = New System.Drawing.Point(284, 24)
        Me.lblEvHU.Name = "lblEvHU"
        Me.lblEvHU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEvHU.Size = New System.Drawing.Size(11, 12)
        Me.lblEvHU.TabIndex = 16
        Me.lblEvHU.Text = "%"
        Me.lblEvHU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBKWH
        '
        Me.lblBKWH.AutoSize = True
        Me.lblBKWH.BackColor = System.Drawing.Color.Transparent
        Me.lblBKWH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKWH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBKWH.Location = New System.Drawing.Point(13, 52)
        Me.lblBKWH.Name = "lblBKWH"
        Me.lblBKWH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKWH.Size = New System.Drawing.Size(31, 12)
        Me.lblBKWH.TabIndex = 13
        Me.lblBKWH.Text = "bkwh"
        '
        'lblBKWHU
        '
        Me.lblBKWHU.AutoSize = True
        Me.lblBKWHU.BackColor = System.Drawing.Color.Transparent
        Me.lblBKWHU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKWHU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBKWHU.Location = New System.Drawing.Point(284, 53)
        Me.lblBKWHU.Name = "lblBKWHU"
        Me.lblBKWHU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKWHU.Size = New System.Drawing.Size(11, 12)
        Me.lblBKWHU.TabIndex = 14
        Me.lblBKWHU.Text = "%"
        Me.lblBKWHU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_cmdFactor_1
        '
        Me._cmdFactor_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdFactor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_1.Location = New System.Drawing.Point(192, 340)
        Me._cmdFactor_1.Name = "_cmdFactor_1"
        Me._cmdFactor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdFactor_1.TabIndex = 1
        Me._cmdFactor_1.Text = "c"
        Me._cmdFactor_1.UseVisualStyleBackColor = False
        '
        '_cmdFactor_2
        '
        Me._cmdFactor_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_2.Location = New System.Drawing.Point(84, 340)
        Me._cmdFactor_2.Name = "_cmdFactor_2"
        Me._cmdFactor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdFactor_2.TabIndex = 2
        Me._cmdFactor_2.Text = "h"
        Me._cmdFactor_2.UseVisualStyleBackColor = False
        '
        'frmOptionFactor
        '
        Me.AcceptButton = Me._cmdFactor_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdFactor_1
        Me.ClientSize = New System.Drawing.Size(430, 375)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkFactor)
        Me.Controls.Add(Me._cmdFactor_0)
        Me.Controls.Add(Me._fraFactor_1)
        Me.Controls.Add(Me._fraFactor_0)
        Me.Controls.Add(Me._cmdFactor_1)
        Me.Controls.Add(Me._cmdFactor_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(140, 189)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OptionFactor"
        Me._fraFactor_1.ResumeLayout(False)
        Me._fraFactor_1.PerformLayout()
        Me._fraFactor_0.ResumeLayout(False)
        Me._fraFactor_0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
End Namespace
