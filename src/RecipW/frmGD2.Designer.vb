Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGD2
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'フォームが Windows フォーム デザイナーで必要です。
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
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	'メモ: 以下の手順で Windows フォーム デザイナーを使用して変更できます。
	'Windows フォーム デザイナーを使用して変更します。
	'エディターを使って変更しないでください。
    Public WithEvents _optType_1 As System.Windows.Forms.RadioButton
    Public WithEvents cboFlyWheel As System.Windows.Forms.ComboBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _optType_0 As System.Windows.Forms.RadioButton
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCansel As System.Windows.Forms.Button
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGD2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._optType_1 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cboFlyWheel = New System.Windows.Forms.ComboBox()
        Me._optType_0 = New System.Windows.Forms.RadioButton()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCansel = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_optType_1
        '
        Me._optType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optType_1.Location = New System.Drawing.Point(16, 40)
        Me._optType_1.Name = "_optType_1"
        Me._optType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optType_1.Size = New System.Drawing.Size(137, 25)
        Me._optType_1.TabIndex = 5
        Me._optType_1.TabStop = True
        Me._optType_1.Text = "フライホイール"
        Me._optType_1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cboFlyWheel)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 48)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(201, 57)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'cboFlyWheel
        '
        Me.cboFlyWheel.BackColor = System.Drawing.SystemColors.Window
        Me.cboFlyWheel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFlyWheel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFlyWheel.Location = New System.Drawing.Point(32, 24)
        Me.cboFlyWheel.Name = "cboFlyWheel"
        Me.cboFlyWheel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFlyWheel.Size = New System.Drawing.Size(121, 20)
        Me.cboFlyWheel.TabIndex = 4
        '
        '_optType_0
        '
        Me._optType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optType_0.Checked = True
        Me._optType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optType_0.Location = New System.Drawing.Point(16, 16)
        Me._optType_0.Name = "_optType_0"
        Me._optType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optType_0.Size = New System.Drawing.Size(137, 25)
        Me._optType_0.TabIndex = 2
        Me._optType_0.TabStop = True
        Me._optType_0.Text = "カップリング"
        Me._optType_0.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(120, 128)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(73, 25)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "設定"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCansel
        '
        Me.cmdCansel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCansel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCansel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCansel.Location = New System.Drawing.Point(200, 128)
        Me.cmdCansel.Name = "cmdCansel"
        Me.cmdCansel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCansel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCansel.TabIndex = 0
        Me.cmdCansel.Text = "キャンセル"
        Me.cmdCansel.UseVisualStyleBackColor = False
        '
        'frmGD2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(281, 158)
        Me.Controls.Add(Me._optType_1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me._optType_0)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCansel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmGD2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "GD2"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
End Namespace
