Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDropPress
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
	Public WithEvents cboPs As System.Windows.Forms.ComboBox
	Public WithEvents cboPd As System.Windows.Forms.ComboBox
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents txtDrPd As System.Windows.Forms.TextBox
	Public WithEvents txtDrPs As System.Windows.Forms.TextBox
	Public WithEvents lblDrPd As System.Windows.Forms.Label
	Public WithEvents lblDrPs As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDropPress))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboPs = New System.Windows.Forms.ComboBox
        Me.cboPd = New System.Windows.Forms.ComboBox
        Me._cmdAction_2 = New System.Windows.Forms.Button
        Me._cmdAction_1 = New System.Windows.Forms.Button
        Me._cmdAction_0 = New System.Windows.Forms.Button
        Me.txtDrPd = New System.Windows.Forms.TextBox
        Me.txtDrPs = New System.Windows.Forms.TextBox
        Me.lblDrPd = New System.Windows.Forms.Label
        Me.lblDrPs = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cboPs
        '
        Me.cboPs.BackColor = System.Drawing.SystemColors.Window
        Me.cboPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPs.Location = New System.Drawing.Point(176, 44)
        Me.cboPs.Name = "cboPs"
        Me.cboPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPs.Size = New System.Drawing.Size(61, 20)
        Me.cboPs.TabIndex = 8
        Me.cboPs.Text = "Ps"
        '
        'cboPd
        '
        Me.cboPd.BackColor = System.Drawing.SystemColors.Window
        Me.cboPd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPd.Location = New System.Drawing.Point(176, 12)
        Me.cboPd.Name = "cboPd"
        Me.cboPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPd.Size = New System.Drawing.Size(61, 20)
        Me.cboPd.TabIndex = 7
        Me.cboPd.Text = "Pd"
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Location = New System.Drawing.Point(168, 80)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_2.Size = New System.Drawing.Size(67, 24)
        Me._cmdAction_2.TabIndex = 4
        Me._cmdAction_2.Text = "ﾍﾙﾌﾟ"
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Location = New System.Drawing.Point(91, 80)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(70, 24)
        Me._cmdAction_1.TabIndex = 3
        Me._cmdAction_1.Text = "ｷｬﾝｾﾙ"
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Location = New System.Drawing.Point(16, 80)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(67, 24)
        Me._cmdAction_0.TabIndex = 2
        Me._cmdAction_0.Text = "設定"
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        'txtDrPd
        '
        Me.txtDrPd.AcceptsReturn = True
        Me.txtDrPd.BackColor = System.Drawing.SystemColors.Window
        Me.txtDrPd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDrPd.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDrPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDrPd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDrPd.Location = New System.Drawing.Point(120, 12)
        Me.txtDrPd.MaxLength = 0
        Me.txtDrPd.Multiline = True
        Me.txtDrPd.Name = "txtDrPd"
        Me.txtDrPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDrPd.Size = New System.Drawing.Size(53, 22)
        Me.txtDrPd.TabIndex = 0
        Me.txtDrPd.Text = "1.0"
        Me.txtDrPd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDrPd.WordWrap = False
        '
        'txtDrPs
        '
        Me.txtDrPs.AcceptsReturn = True
        Me.txtDrPs.BackColor = System.Drawing.SystemColors.Window
        Me.txtDrPs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDrPs.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDrPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDrPs.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDrPs.Location = New System.Drawing.Point(120, 44)
        Me.txtDrPs.MaxLength = 0
        Me.txtDrPs.Multiline = True
        Me.txtDrPs.Name = "txtDrPs"
        Me.txtDrPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDrPs.Size = New System.Drawing.Size(53, 22)
        Me.txtDrPs.TabIndex = 1
        Me.txtDrPs.Text = "1.0"
        Me.txtDrPs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDrPd
        '
        Me.lblDrPd.AutoSize = True
        Me.lblDrPd.BackColor = System.Drawing.Color.Transparent
        Me.lblDrPd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDrPd.Location = New System.Drawing.Point(20, 16)
        Me.lblDrPd.Name = "lblDrPd"
        Me.lblDrPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrPd.Size = New System.Drawing.Size(77, 12)
        Me.lblDrPd.TabIndex = 6
        Me.lblDrPd.Text = "吐出圧力損失"
        '
        'lblDrPs
        '
        Me.lblDrPs.AutoSize = True
        Me.lblDrPs.BackColor = System.Drawing.Color.Transparent
        Me.lblDrPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDrPs.Location = New System.Drawing.Point(20, 48)
        Me.lblDrPs.Name = "lblDrPs"
        Me.lblDrPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrPs.Size = New System.Drawing.Size(77, 12)
        Me.lblDrPs.TabIndex = 5
        Me.lblDrPs.Text = "吸入圧力損失"
        '
        'frmDropPress
        '
        Me.AcceptButton = Me._cmdAction_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdAction_1
        Me.ClientSize = New System.Drawing.Size(240, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboPs)
        Me.Controls.Add(Me.cboPd)
        Me.Controls.Add(Me._cmdAction_2)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me.txtDrPd)
        Me.Controls.Add(Me.txtDrPs)
        Me.Controls.Add(Me.lblDrPd)
        Me.Controls.Add(Me.lblDrPs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(31, 211)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDropPress"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "dp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
