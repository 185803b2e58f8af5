Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPWord
#Region "Windows フォーム デザイナーで生成されたコード "
#Disable Warning BC42105 ' 関数からある値が返されることはめったにない
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
#Enable Warning BC42105 ' 関数からある値が返されることはめったにない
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
	Public WithEvents _btnAct_2 As System.Windows.Forms.Button
	Public WithEvents _btnAct_1 As System.Windows.Forms.Button
	Public WithEvents _btnAct_0 As System.Windows.Forms.Button
	Public WithEvents txtPassWord As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPWord))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._btnAct_2 = New System.Windows.Forms.Button()
        Me._btnAct_1 = New System.Windows.Forms.Button()
        Me._btnAct_0 = New System.Windows.Forms.Button()
        Me.txtPassWord = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        '_btnAct_2
        '
        Me._btnAct_2.BackColor = System.Drawing.SystemColors.Control
        Me._btnAct_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnAct_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnAct_2.Location = New System.Drawing.Point(168, 64)
        Me._btnAct_2.Name = "_btnAct_2"
        Me._btnAct_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnAct_2.Size = New System.Drawing.Size(67, 25)
        Me._btnAct_2.TabIndex = 3
        Me._btnAct_2.Text = "ﾍﾙﾌﾟ"
        Me._btnAct_2.UseVisualStyleBackColor = False
        '
        '_btnAct_1
        '
        Me._btnAct_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnAct_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnAct_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._btnAct_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnAct_1.Location = New System.Drawing.Point(87, 64)
        Me._btnAct_1.Name = "_btnAct_1"
        Me._btnAct_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnAct_1.Size = New System.Drawing.Size(74, 25)
        Me._btnAct_1.TabIndex = 2
        Me._btnAct_1.Text = "ｷｬﾝｾﾙ"
        Me._btnAct_1.UseVisualStyleBackColor = False
        '
        '_btnAct_0
        '
        Me._btnAct_0.BackColor = System.Drawing.SystemColors.Control
        Me._btnAct_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnAct_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnAct_0.Location = New System.Drawing.Point(12, 64)
        Me._btnAct_0.Name = "_btnAct_0"
        Me._btnAct_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnAct_0.Size = New System.Drawing.Size(67, 25)
        Me._btnAct_0.TabIndex = 1
        Me._btnAct_0.Text = "設定"
        Me._btnAct_0.UseVisualStyleBackColor = False
        '
        'txtPassWord
        '
        Me.txtPassWord.AcceptsReturn = True
        Me.txtPassWord.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassWord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassWord.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassWord.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassWord.Location = New System.Drawing.Point(140, 20)
        Me.txtPassWord.MaxLength = 0
        Me.txtPassWord.Name = "txtPassWord"
        Me.txtPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassWord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassWord.Size = New System.Drawing.Size(93, 19)
        Me.txtPassWord.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ﾊﾟｽﾜｰﾄﾞ："
        '
        'frmPWord
        '
        Me.AcceptButton = Me._btnAct_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._btnAct_1
        Me.ClientSize = New System.Drawing.Size(247, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me._btnAct_2)
        Me.Controls.Add(Me._btnAct_1)
        Me.Controls.Add(Me._btnAct_0)
        Me.Controls.Add(Me.txtPassWord)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(169, 239)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPWord"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ﾊﾟｽﾜｰﾄﾞ入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
