Namespace DraviDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmStart
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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
    Public WithEvents _cmd3DAction_3 As System.Windows.Forms.Button
    Public WithEvents _cmd3DAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmd3DAction_0 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents lblSpecial As System.Windows.Forms.Label
    Public WithEvents _lblTitle_3 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_1 As System.Windows.Forms.Label
    Public WithEvents _lblTitle_0 As System.Windows.Forms.Label
    '注意: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmd3DAction_3 = New System.Windows.Forms.Button()
        Me._cmd3DAction_1 = New System.Windows.Forms.Button()
        Me._cmd3DAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me.lblSpecial = New System.Windows.Forms.Label()
        Me._lblTitle_3 = New System.Windows.Forms.Label()
        Me._lblTitle_1 = New System.Windows.Forms.Label()
        Me._lblTitle_0 = New System.Windows.Forms.Label()
        Me.ctlProtectKit = New Newtone.ProtectKit.Win.PasswordProtect(Me.components)
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.Black
        Me.ToolTip1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        '
        '_cmd3DAction_3
        '
        Me._cmd3DAction_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmd3DAction_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd3DAction_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd3DAction_3.Image = CType(resources.GetObject("_cmd3DAction_3.Image"), System.Drawing.Image)
        Me._cmd3DAction_3.Location = New System.Drawing.Point(637, 227)
        Me._cmd3DAction_3.Name = "_cmd3DAction_3"
        Me._cmd3DAction_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd3DAction_3.Size = New System.Drawing.Size(118, 68)
        Me._cmd3DAction_3.TabIndex = 2
        Me._cmd3DAction_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmd3DAction_3.UseVisualStyleBackColor = False
        '
        '_cmd3DAction_1
        '
        Me._cmd3DAction_1.BackColor = System.Drawing.Color.Black
        Me._cmd3DAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd3DAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd3DAction_1.Image = CType(resources.GetObject("_cmd3DAction_1.Image"), System.Drawing.Image)
        Me._cmd3DAction_1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me._cmd3DAction_1.Location = New System.Drawing.Point(231, 60)
        Me._cmd3DAction_1.Name = "_cmd3DAction_1"
        Me._cmd3DAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd3DAction_1.Size = New System.Drawing.Size(86, 86)
        Me._cmd3DAction_1.TabIndex = 1
        Me._cmd3DAction_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmd3DAction_1.UseVisualStyleBackColor = False
        '
        '_cmd3DAction_0
        '
        Me._cmd3DAction_0.BackColor = System.Drawing.Color.Black
        Me._cmd3DAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmd3DAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd3DAction_0.Image = CType(resources.GetObject("_cmd3DAction_0.Image"), System.Drawing.Image)
        Me._cmd3DAction_0.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me._cmd3DAction_0.Location = New System.Drawing.Point(26, 60)
        Me._cmd3DAction_0.Name = "_cmd3DAction_0"
        Me._cmd3DAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd3DAction_0.Size = New System.Drawing.Size(86, 86)
        Me._cmd3DAction_0.TabIndex = 0
        Me._cmd3DAction_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmd3DAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.Color.Black
        Me._cmdAction_2.CausesValidation = False
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdAction_2.ForeColor = System.Drawing.Color.White
        Me._cmdAction_2.Location = New System.Drawing.Point(573, 11)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_2.Size = New System.Drawing.Size(108, 27)
        Me._cmdAction_2.TabIndex = 7
        Me._cmdAction_2.Text = "s"
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.Color.Black
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdAction_1.ForeColor = System.Drawing.Color.White
        Me._cmdAction_1.Location = New System.Drawing.Point(459, 11)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(108, 27)
        Me._cmdAction_1.TabIndex = 6
        Me._cmdAction_1.Text = "v"
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.Color.Black
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdAction_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdAction_0.ForeColor = System.Drawing.Color.White
        Me._cmdAction_0.Location = New System.Drawing.Point(687, 11)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(108, 27)
        Me._cmdAction_0.TabIndex = 8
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
        Me.lblSpecial.TabIndex = 4
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Visible = False
        '
        '_lblTitle_3
        '
        Me._lblTitle_3.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_3.ForeColor = System.Drawing.Color.White
        Me._lblTitle_3.Location = New System.Drawing.Point(641, 298)
        Me._lblTitle_3.Name = "_lblTitle_3"
        Me._lblTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_3.Size = New System.Drawing.Size(138, 113)
        Me._lblTitle_3.TabIndex = 12
        Me._lblTitle_3.Text = "a"
        '
        '_lblTitle_1
        '
        Me._lblTitle_1.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_1.ForeColor = System.Drawing.Color.White
        Me._lblTitle_1.Location = New System.Drawing.Point(225, 161)
        Me._lblTitle_1.Name = "_lblTitle_1"
        Me._lblTitle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_1.Size = New System.Drawing.Size(188, 80)
        Me._lblTitle_1.TabIndex = 11
        Me._lblTitle_1.Text = "r"
        '
        '_lblTitle_0
        '
        Me._lblTitle_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_0.ForeColor = System.Drawing.Color.White
        Me._lblTitle_0.Location = New System.Drawing.Point(24, 161)
        Me._lblTitle_0.Name = "_lblTitle_0"
        Me._lblTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_0.Size = New System.Drawing.Size(188, 80)
        Me._lblTitle_0.TabIndex = 10
        Me._lblTitle_0.Text = "s"
        '
        'frmStart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me._cmdAction_0
        Me.ClientSize = New System.Drawing.Size(801, 430)
        Me.Controls.Add(Me._cmd3DAction_3)
        Me.Controls.Add(Me._cmd3DAction_1)
        Me.Controls.Add(Me._cmd3DAction_0)
        Me.Controls.Add(Me._cmdAction_2)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me._lblTitle_3)
        Me.Controls.Add(Me._lblTitle_1)
        Me.Controls.Add(Me._lblTitle_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(34, 196)
        Me.MaximizeBox = False
        Me.Name = "frmStart"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DRAVIDOR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctlProtectKit As Newtone.ProtectKit.Win.PasswordProtect
#End Region
End Class
End Namespace
