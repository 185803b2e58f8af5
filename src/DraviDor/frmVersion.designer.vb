Namespace DraviDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVersion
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
	Public WithEvents _cmdVer_1 As System.Windows.Forms.Button
	Public WithEvents fraVersion As System.Windows.Forms.GroupBox
	Public WithEvents txtVer As System.Windows.Forms.TextBox
	Public WithEvents _cmdVer_0 As System.Windows.Forms.Button
	Public WithEvents _lblVer_3 As System.Windows.Forms.Label
	Public WithEvents _imgVer_1 As System.Windows.Forms.PictureBox
	Public WithEvents _lblVer_2 As System.Windows.Forms.Label
	Public WithEvents _lblVer_1 As System.Windows.Forms.Label
	Public WithEvents _imgVer_0 As System.Windows.Forms.PictureBox
	Public WithEvents _lblVer_0 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは、
	'Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVersion))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdVer_1 = New System.Windows.Forms.Button
        Me.fraVersion = New System.Windows.Forms.GroupBox
        Me.txtVer = New System.Windows.Forms.TextBox
        Me._cmdVer_0 = New System.Windows.Forms.Button
        Me._lblVer_3 = New System.Windows.Forms.Label
        Me._imgVer_1 = New System.Windows.Forms.PictureBox
        Me._lblVer_2 = New System.Windows.Forms.Label
        Me._lblVer_1 = New System.Windows.Forms.Label
        Me._imgVer_0 = New System.Windows.Forms.PictureBox
        Me._lblVer_0 = New System.Windows.Forms.Label
        CType(Me._imgVer_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgVer_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdVer_1
        '
        Me._cmdVer_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVer_1.Location = New System.Drawing.Point(8, 113)
        Me._cmdVer_1.Name = "_cmdVer_1"
        Me._cmdVer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVer_1.Size = New System.Drawing.Size(77, 23)
        Me._cmdVer_1.TabIndex = 6
        Me._cmdVer_1.TabStop = False
        Me._cmdVer_1.Text = "history"
        Me._cmdVer_1.UseVisualStyleBackColor = False
        Me._cmdVer_1.Visible = False
        '
        'fraVersion
        '
        Me.fraVersion.BackColor = System.Drawing.SystemColors.Control
        Me.fraVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraVersion.Location = New System.Drawing.Point(-13, 158)
        Me.fraVersion.Name = "fraVersion"
        Me.fraVersion.Padding = New System.Windows.Forms.Padding(0)
        Me.fraVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraVersion.Size = New System.Drawing.Size(427, 10)
        Me.fraVersion.TabIndex = 5
        Me.fraVersion.TabStop = False
        '
        'txtVer
        '
        Me.txtVer.AcceptsReturn = True
        Me.txtVer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVer.ForeColor = System.Drawing.Color.Black
        Me.txtVer.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVer.Location = New System.Drawing.Point(8, 199)
        Me.txtVer.MaxLength = 0
        Me.txtVer.Multiline = True
        Me.txtVer.Name = "txtVer"
        Me.txtVer.ReadOnly = True
        Me.txtVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVer.Size = New System.Drawing.Size(385, 120)
        Me.txtVer.TabIndex = 1
        Me.txtVer.TabStop = False
        Me.txtVer.Text = "dravidor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_cmdVer_0
        '
        Me._cmdVer_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVer_0.Location = New System.Drawing.Point(278, 26)
        Me._cmdVer_0.Name = "_cmdVer_0"
        Me._cmdVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVer_0.Size = New System.Drawing.Size(96, 32)
        Me._cmdVer_0.TabIndex = 0
        Me._cmdVer_0.Text = "ok"
        Me._cmdVer_0.UseVisualStyleBackColor = False
        '
        '_lblVer_3
        '
        Me._lblVer_3.AutoSize = True
        Me._lblVer_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblVer_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblVer_3.Location = New System.Drawing.Point(8, 172)
        Me._lblVer_3.Name = "_lblVer_3"
        Me._lblVer_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_3.Size = New System.Drawing.Size(44, 12)
        Me._lblVer_3.TabIndex = 7
        Me._lblVer_3.Text = "ver info"
        '
        '_imgVer_1
        '
        Me._imgVer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgVer_1.Image = CType(resources.GetObject("_imgVer_1.Image"), System.Drawing.Image)
        Me._imgVer_1.Location = New System.Drawing.Point(265, 88)
        Me._imgVer_1.Name = "_imgVer_1"
        Me._imgVer_1.Size = New System.Drawing.Size(125, 48)
        Me._imgVer_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._imgVer_1.TabIndex = 8
        Me._imgVer_1.TabStop = False
        '
        '_lblVer_2
        '
        Me._lblVer_2.AutoSize = True
        Me._lblVer_2.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_2.Location = New System.Drawing.Point(104, 62)
        Me._lblVer_2.Name = "_lblVer_2"
        Me._lblVer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_2.Size = New System.Drawing.Size(27, 12)
        Me._lblVer_2.TabIndex = 4
        Me._lblVer_2.Text = "date"
        '
        '_lblVer_1
        '
        Me._lblVer_1.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_1.Location = New System.Drawing.Point(14, 139)
        Me._lblVer_1.Name = "_lblVer_1"
        Me._lblVer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_1.Size = New System.Drawing.Size(383, 15)
        Me._lblVer_1.TabIndex = 3
        Me._lblVer_1.Text = "date"
        Me._lblVer_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_imgVer_0
        '
        Me._imgVer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgVer_0.Image = CType(resources.GetObject("_imgVer_0.Image"), System.Drawing.Image)
        Me._imgVer_0.Location = New System.Drawing.Point(8, 12)
        Me._imgVer_0.Name = "_imgVer_0"
        Me._imgVer_0.Size = New System.Drawing.Size(83, 80)
        Me._imgVer_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgVer_0.TabIndex = 9
        Me._imgVer_0.TabStop = False
        '
        '_lblVer_0
        '
        Me._lblVer_0.AutoSize = True
        Me._lblVer_0.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblVer_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_0.Location = New System.Drawing.Point(101, 36)
        Me._lblVer_0.Name = "_lblVer_0"
        Me._lblVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_0.Size = New System.Drawing.Size(30, 12)
        Me._lblVer_0.TabIndex = 2
        Me._lblVer_0.Text = "title"
        '
        'frmVersion
        '
        Me.AcceptButton = Me._cmdVer_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(402, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me._cmdVer_1)
        Me.Controls.Add(Me.fraVersion)
        Me.Controls.Add(Me.txtVer)
        Me.Controls.Add(Me._cmdVer_0)
        Me.Controls.Add(Me._lblVer_3)
        Me.Controls.Add(Me._imgVer_1)
        Me.Controls.Add(Me._lblVer_2)
        Me.Controls.Add(Me._lblVer_1)
        Me.Controls.Add(Me._imgVer_0)
        Me.Controls.Add(Me._lblVer_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(64, 117)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVersion"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ver"
        CType(Me._imgVer_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgVer_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
