Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
	Inherits System.Windows.Forms.Form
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
	Public WithEvents _cmd3DAction_2 As System.Windows.Forms.Button
	Public WithEvents _cmd3DAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmd3DAction_0 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents lblSpecial As System.Windows.Forms.Label
	Public WithEvents _lblTitle_2 As System.Windows.Forms.Label
	Public WithEvents _lblTitle_1 As System.Windows.Forms.Label
	Public WithEvents _lblTitle_0 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmd3DAction_2 = New System.Windows.Forms.Button()
        Me._cmd3DAction_1 = New System.Windows.Forms.Button()
        Me._cmd3DAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me.lblSpecial = New System.Windows.Forms.Label()
        Me._lblTitle_2 = New System.Windows.Forms.Label()
        Me._lblTitle_1 = New System.Windows.Forms.Label()
        Me._lblTitle_0 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        '_cmd3DAction_2
        '
        Me._cmd3DAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmd3DAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd3DAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd3DAction_2.Image = CType(resources.GetObject("_cmd3DAction_2.Image"), System.Drawing.Image)
        Me._cmd3DAction_2.Location = New System.Drawing.Point(293, 89)
        Me._cmd3DAction_2.Name = "_cmd3DAction_2"
        Me._cmd3DAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd3DAction_2.Size = New System.Drawing.Size(84, 84)
        Me._cmd3DAction_2.TabIndex = 2
        Me._cmd3DAction_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmd3DAction_2.UseVisualStyleBackColor = False
        '
        '_cmd3DAction_1
        '
        Me._cmd3DAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmd3DAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd3DAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd3DAction_1.Image = CType(resources.GetObject("_cmd3DAction_1.Image"), System.Drawing.Image)
        Me._cmd3DAction_1.Location = New System.Drawing.Point(155, 89)
        Me._cmd3DAction_1.Name = "_cmd3DAction_1"
        Me._cmd3DAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd3DAction_1.Size = New System.Drawing.Size(84, 84)
        Me._cmd3DAction_1.TabIndex = 1
        Me._cmd3DAction_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmd3DAction_1.UseVisualStyleBackColor = False
        '
        '_cmd3DAction_0
        '
        Me._cmd3DAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmd3DAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd3DAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd3DAction_0.Image = CType(resources.GetObject("_cmd3DAction_0.Image"), System.Drawing.Image)
        Me._cmd3DAction_0.Location = New System.Drawing.Point(22, 89)
        Me._cmd3DAction_0.Name = "_cmd3DAction_0"
        Me._cmd3DAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd3DAction_0.Size = New System.Drawing.Size(84, 84)
        Me._cmd3DAction_0.TabIndex = 0
        Me._cmd3DAction_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmd3DAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.Color.Black
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmdAction_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdAction_1.ForeColor = System.Drawing.Color.White
        Me._cmdAction_1.Location = New System.Drawing.Point(557, 13)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(108, 22)
        Me._cmdAction_1.TabIndex = 8
        Me._cmdAction_1.Text = "ver info"
        Me._cmdAction_1.UseVisualStyleBackColor = False
        Me._cmdAction_1.Visible = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.Color.Black
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmdAction_0.ForeColor = System.Drawing.Color.White
        Me._cmdAction_0.Location = New System.Drawing.Point(683, 13)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(108, 22)
        Me._cmdAction_0.TabIndex = 9
        Me._cmdAction_0.Text = "e"
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        'lblSpecial
        '
        Me.lblSpecial.AutoSize = True
        Me.lblSpecial.BackColor = System.Drawing.Color.Transparent
        Me.lblSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpecial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpecial.ForeColor = System.Drawing.Color.Red
        Me.lblSpecial.Location = New System.Drawing.Point(8, 8)
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpecial.Size = New System.Drawing.Size(49, 12)
        Me.lblSpecial.TabIndex = 5
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Visible = False
        '
        '_lblTitle_2
        '
        Me._lblTitle_2.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_2.ForeColor = System.Drawing.Color.White
        Me._lblTitle_2.Location = New System.Drawing.Point(291, 181)
        Me._lblTitle_2.Name = "_lblTitle_2"
        Me._lblTitle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_2.Size = New System.Drawing.Size(120, 100)
        Me._lblTitle_2.TabIndex = 12
        Me._lblTitle_2.Text = "sepa"
        '
        '_lblTitle_1
        '
        Me._lblTitle_1.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_1.ForeColor = System.Drawing.Color.White
        Me._lblTitle_1.Location = New System.Drawing.Point(153, 181)
        Me._lblTitle_1.Name = "_lblTitle_1"
        Me._lblTitle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_1.Size = New System.Drawing.Size(120, 100)
        Me._lblTitle_1.TabIndex = 11
        Me._lblTitle_1.Text = "comp"
        '
        '_lblTitle_0
        '
        Me._lblTitle_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_0.ForeColor = System.Drawing.Color.White
        Me._lblTitle_0.Location = New System.Drawing.Point(20, 181)
        Me._lblTitle_0.Name = "_lblTitle_0"
        Me._lblTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_0.Size = New System.Drawing.Size(120, 100)
        Me._lblTitle_0.TabIndex = 10
        Me._lblTitle_0.Text = "sing"
        '
        'frmStart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me._cmdAction_1
        Me.ClientSize = New System.Drawing.Size(801, 434)
        Me.Controls.Add(Me._cmd3DAction_2)
        Me.Controls.Add(Me._cmd3DAction_1)
        Me.Controls.Add(Me._cmd3DAction_0)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me._lblTitle_2)
        Me.Controls.Add(Me._lblTitle_1)
        Me.Controls.Add(Me._lblTitle_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(45, 136)
        Me.MaximizeBox = False
        Me.Name = "frmStart"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SCREWW"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
