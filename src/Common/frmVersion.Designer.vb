Namespace Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmVersion
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
	Public WithEvents _cmdVer_2 As System.Windows.Forms.Button
	Public WithEvents _lblVer_0 As System.Windows.Forms.Label
	Public WithEvents _lblVer_1 As System.Windows.Forms.Label
	Public WithEvents _lblVer_2 As System.Windows.Forms.Label
	Public WithEvents _imgIcon_0 As System.Windows.Forms.PictureBox
	Public WithEvents _lblVer_3 As System.Windows.Forms.Label
	Public WithEvents fraVer As System.Windows.Forms.GroupBox
	Public WithEvents _cmdVer_1 As System.Windows.Forms.Button
	Public WithEvents _cmdVer_0 As System.Windows.Forms.Button
	Public WithEvents _imgIcon_2 As System.Windows.Forms.PictureBox
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVersion))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraVer = New System.Windows.Forms.GroupBox()
        Me._cmdVer_2 = New System.Windows.Forms.Button()
        Me._lblVer_0 = New System.Windows.Forms.Label()
        Me._lblVer_1 = New System.Windows.Forms.Label()
        Me._lblVer_2 = New System.Windows.Forms.Label()
        Me._imgIcon_0 = New System.Windows.Forms.PictureBox()
        Me._lblVer_3 = New System.Windows.Forms.Label()
        Me._imgIcon_3 = New System.Windows.Forms.PictureBox()
        Me._cmdVer_1 = New System.Windows.Forms.Button()
        Me._cmdVer_0 = New System.Windows.Forms.Button()
        Me._imgIcon_2 = New System.Windows.Forms.PictureBox()
        Me.fraVer.SuspendLayout()
        CType(Me._imgIcon_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgIcon_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgIcon_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraVer
        '
        Me.fraVer.BackColor = System.Drawing.SystemColors.Control
        Me.fraVer.Controls.Add(Me._cmdVer_2)
        Me.fraVer.Controls.Add(Me._lblVer_0)
        Me.fraVer.Controls.Add(Me._lblVer_1)
        Me.fraVer.Controls.Add(Me._lblVer_2)
        Me.fraVer.Controls.Add(Me._imgIcon_0)
        Me.fraVer.Controls.Add(Me._lblVer_3)
        Me.fraVer.Controls.Add(Me._imgIcon_3)
        Me.fraVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraVer.Location = New System.Drawing.Point(8, 1)
        Me.fraVer.Name = "fraVer"
        Me.fraVer.Padding = New System.Windows.Forms.Padding(0)
        Me.fraVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraVer.Size = New System.Drawing.Size(409, 184)
        Me.fraVer.TabIndex = 2
        Me.fraVer.TabStop = False
        '
        '_cmdVer_2
        '
        Me._cmdVer_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVer_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVer_2.Image = CType(resources.GetObject("_cmdVer_2.Image"), System.Drawing.Image)
        Me._cmdVer_2.Location = New System.Drawing.Point(151, 157)
        Me._cmdVer_2.Name = "_cmdVer_2"
        Me._cmdVer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVer_2.Size = New System.Drawing.Size(105, 22)
        Me._cmdVer_2.TabIndex = 8
        Me._cmdVer_2.TabStop = False
        Me._cmdVer_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdVer_2.UseVisualStyleBackColor = False
        '
        '_lblVer_0
        '
        Me._lblVer_0.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblVer_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_0.Location = New System.Drawing.Point(2, 68)
        Me._lblVer_0.Name = "_lblVer_0"
        Me._lblVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_0.Size = New System.Drawing.Size(407, 25)
        Me._lblVer_0.TabIndex = 6
        Me._lblVer_0.Text = "title"
        Me._lblVer_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblVer_1
        '
        Me._lblVer_1.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblVer_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_1.Location = New System.Drawing.Point(0, 91)
        Me._lblVer_1.Name = "_lblVer_1"
        Me._lblVer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_1.Size = New System.Drawing.Size(409, 18)
        Me._lblVer_1.TabIndex = 5
        Me._lblVer_1.Text = "version"
        Me._lblVer_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblVer_2
        '
        Me._lblVer_2.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_2.Location = New System.Drawing.Point(0, 137)
        Me._lblVer_2.Name = "_lblVer_2"
        Me._lblVer_2.Size = New System.Drawing.Size(409, 19)
        Me._lblVer_2.TabIndex = 4
        Me._lblVer_2.Text = "coltd"
        Me._lblVer_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_imgIcon_0
        '
        Me._imgIcon_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgIcon_0.Image = CType(resources.GetObject("_imgIcon_0.Image"), System.Drawing.Image)
        Me._imgIcon_0.Location = New System.Drawing.Point(178, 12)
        Me._imgIcon_0.Name = "_imgIcon_0"
        Me._imgIcon_0.Size = New System.Drawing.Size(50, 50)
        Me._imgIcon_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._imgIcon_0.TabIndex = 9
        Me._imgIcon_0.TabStop = False
        '
        '_lblVer_3
        '
        Me._lblVer_3.BackColor = System.Drawing.Color.Transparent
        Me._lblVer_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVer_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVer_3.Location = New System.Drawing.Point(1, 113)
        Me._lblVer_3.Name = "_lblVer_3"
        Me._lblVer_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVer_3.Size = New System.Drawing.Size(404, 20)
        Me._lblVer_3.TabIndex = 3
        Me._lblVer_3.Text = "date"
        Me._lblVer_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_imgIcon_3
        '
        Me._imgIcon_3.Image = CType(resources.GetObject("_imgIcon_3.Image"), System.Drawing.Image)
        Me._imgIcon_3.Location = New System.Drawing.Point(178, 12)
        Me._imgIcon_3.Name = "_imgIcon_3"
        Me._imgIcon_3.Size = New System.Drawing.Size(50, 50)
        Me._imgIcon_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._imgIcon_3.TabIndex = 10
        Me._imgIcon_3.TabStop = False
        '
        '_cmdVer_1
        '
        Me._cmdVer_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVer_1.Location = New System.Drawing.Point(12, 232)
        Me._cmdVer_1.Name = "_cmdVer_1"
        Me._cmdVer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVer_1.Size = New System.Drawing.Size(65, 22)
        Me._cmdVer_1.TabIndex = 1
        Me._cmdVer_1.TabStop = False
        Me._cmdVer_1.Text = "m"
        Me._cmdVer_1.UseVisualStyleBackColor = False
        Me._cmdVer_1.Visible = False
        '
        '_cmdVer_0
        '
        Me._cmdVer_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVer_0.Location = New System.Drawing.Point(180, 232)
        Me._cmdVer_0.Name = "_cmdVer_0"
        Me._cmdVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVer_0.Size = New System.Drawing.Size(65, 22)
        Me._cmdVer_0.TabIndex = 0
        Me._cmdVer_0.Text = "o"
        Me._cmdVer_0.UseVisualStyleBackColor = False
        '
        '_imgIcon_2
        '
        Me._imgIcon_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._imgIcon_2.Image = CType(resources.GetObject("_imgIcon_2.Image"), System.Drawing.Image)
        Me._imgIcon_2.Location = New System.Drawing.Point(348, 190)
        Me._imgIcon_2.Name = "_imgIcon_2"
        Me._imgIcon_2.Size = New System.Drawing.Size(63, 64)
        Me._imgIcon_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._imgIcon_2.TabIndex = 8
        Me._imgIcon_2.TabStop = False
        '
        'frmVersion
        '
        Me.AcceptButton = Me._cmdVer_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(425, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraVer)
        Me.Controls.Add(Me._cmdVer_1)
        Me.Controls.Add(Me._cmdVer_0)
        Me.Controls.Add(Me._imgIcon_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(86, 125)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVersion"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ver"
        Me.fraVer.ResumeLayout(False)
        CType(Me._imgIcon_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgIcon_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgIcon_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents _imgIcon_3 As System.Windows.Forms.PictureBox
#End Region 
End Class
End Namespace
