Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents _cmdOp_2 As System.Windows.Forms.Button
	Public WithEvents _cmdOp_1 As System.Windows.Forms.Button
	Public WithEvents _cmdOp_0 As System.Windows.Forms.Button
	Public WithEvents txtOpPath As System.Windows.Forms.TextBox
	Public WithEvents lblOpIn As System.Windows.Forms.Label
	Public WithEvents lblOpPath As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'変更するには、Windows フォーム デザイナを使用してください。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPassword))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdOp_2 = New System.Windows.Forms.Button()
        Me._cmdOp_1 = New System.Windows.Forms.Button()
        Me._cmdOp_0 = New System.Windows.Forms.Button()
        Me.txtOpPath = New System.Windows.Forms.TextBox()
        Me.lblOpIn = New System.Windows.Forms.Label()
        Me.lblOpPath = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        '_cmdOp_2
        '
        Me._cmdOp_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOp_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOp_2.Location = New System.Drawing.Point(12, 120)
        Me._cmdOp_2.Name = "_cmdOp_2"
        Me._cmdOp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOp_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdOp_2.TabIndex = 3
        Me._cmdOp_2.Text = "h"
        Me._cmdOp_2.UseVisualStyleBackColor = False
        '
        '_cmdOp_1
        '
        Me._cmdOp_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOp_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdOp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOp_1.Location = New System.Drawing.Point(100, 120)
        Me._cmdOp_1.Name = "_cmdOp_1"
        Me._cmdOp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOp_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdOp_1.TabIndex = 2
        Me._cmdOp_1.Text = "c"
        Me._cmdOp_1.UseVisualStyleBackColor = False
        '
        '_cmdOp_0
        '
        Me._cmdOp_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOp_0.Location = New System.Drawing.Point(184, 120)
        Me._cmdOp_0.Name = "_cmdOp_0"
        Me._cmdOp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOp_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdOp_0.TabIndex = 1
        Me._cmdOp_0.Text = "o"
        Me._cmdOp_0.UseVisualStyleBackColor = False
        '
        'txtOpPath
        '
        Me.txtOpPath.AcceptsReturn = True
        Me.txtOpPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtOpPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOpPath.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOpPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOpPath.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOpPath.Location = New System.Drawing.Point(112, 68)
        Me.txtOpPath.MaxLength = 10
        Me.txtOpPath.Name = "txtOpPath"
        Me.txtOpPath.PasswordChar = Global.Microsoft.VisualBasic.ChrW(65509)
        Me.txtOpPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOpPath.Size = New System.Drawing.Size(133, 19)
        Me.txtOpPath.TabIndex = 0
        '
        'lblOpIn
        '
        Me.lblOpIn.BackColor = System.Drawing.Color.Transparent
        Me.lblOpIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOpIn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOpIn.Location = New System.Drawing.Point(16, 16)
        Me.lblOpIn.Name = "lblOpIn"
        Me.lblOpIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpIn.Size = New System.Drawing.Size(245, 34)
        Me.lblOpIn.TabIndex = 5
        Me.lblOpIn.Text = "オプションメニューは、パスワードを入力することで表示できます。"
        '
        'lblOpPath
        '
        Me.lblOpPath.AutoSize = True
        Me.lblOpPath.BackColor = System.Drawing.Color.Transparent
        Me.lblOpPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOpPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOpPath.Location = New System.Drawing.Point(16, 68)
        Me.lblOpPath.Name = "lblOpPath"
        Me.lblOpPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpPath.Size = New System.Drawing.Size(55, 12)
        Me.lblOpPath.TabIndex = 4
        Me.lblOpPath.Text = "PassWord"
        '
        'frmPassword
        '
        Me.AcceptButton = Me._cmdOp_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdOp_1
        Me.ClientSize = New System.Drawing.Size(270, 155)
        Me.ControlBox = False
        Me.Controls.Add(Me._cmdOp_2)
        Me.Controls.Add(Me._cmdOp_1)
        Me.Controls.Add(Me._cmdOp_0)
        Me.Controls.Add(Me.txtOpPath)
        Me.Controls.Add(Me.lblOpIn)
        Me.Controls.Add(Me.lblOpPath)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(56, 251)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ViewSpecial"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
