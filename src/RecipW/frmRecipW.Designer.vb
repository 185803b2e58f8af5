Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipW
#Region "Windows フォーム デザイナで生成されたコード "
        <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
            MyBase.New()
            'この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()
        End Sub
        'フォームがコンポーネントのクリーンアップを実行するために ｵｰﾊﾞｰﾗｲﾄﾞ | ｵｰﾊﾞｰﾗｲﾄﾞ されます。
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
        Public WithEvents mnuScrew As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuScroll As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuUSindi As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuOption As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
        Public WithEvents _cmdRecip_2 As System.Windows.Forms.Button
        Public WithEvents _cmdRecip_1 As System.Windows.Forms.Button
        Public WithEvents _cmdRecip_0 As System.Windows.Forms.Button
        Public WithEvents lblSpecial As System.Windows.Forms.Label
        Public WithEvents lblEdition As System.Windows.Forms.Label
        Public WithEvents _lblRecip_2 As System.Windows.Forms.Label
        Public WithEvents _lblRecip_1 As System.Windows.Forms.Label
        Public WithEvents _lblRecip_0 As System.Windows.Forms.Label
        'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
        'Windows フォーム デザイナを使用して変更できます。  
        'コード エディタを使って変更しないでください。
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipW))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScrew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScroll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOption = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUSindi = New System.Windows.Forms.ToolStripMenuItem
        Me._cmdRecip_2 = New System.Windows.Forms.Button
        Me._cmdRecip_1 = New System.Windows.Forms.Button
        Me._cmdRecip_0 = New System.Windows.Forms.Button
        Me.lblSpecial = New System.Windows.Forms.Label
        Me.lblEdition = New System.Windows.Forms.Label
        Me._lblRecip_2 = New System.Windows.Forms.Label
        Me._lblRecip_1 = New System.Windows.Forms.Label
        Me._lblRecip_0 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.Color.Black
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOption})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(801, 24)
        Me.MainMenu1.TabIndex = 9
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScrew, Me.mnuScroll, Me.mnuExit})
        Me.mnuFile.ForeColor = System.Drawing.Color.White
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(45, 20)
        Me.mnuFile.Text = "ﾌｧｲﾙ"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuScrew
        '
        Me.mnuScrew.BackColor = System.Drawing.Color.Black
        Me.mnuScrew.ForeColor = System.Drawing.Color.White
        Me.mnuScrew.Name = "mnuScrew"
        Me.mnuScrew.Size = New System.Drawing.Size(152, 22)
        Me.mnuScrew.Text = "ｽｸﾘｭｰへ"
        '
        'mnuScroll
        '
        Me.mnuScroll.BackColor = System.Drawing.Color.Black
        Me.mnuScroll.ForeColor = System.Drawing.Color.White
        Me.mnuScroll.Name = "mnuScroll"
        Me.mnuScroll.Size = New System.Drawing.Size(152, 22)
        Me.mnuScroll.Text = "スクロール"
        '
        'mnuExit
        '
        Me.mnuExit.BackColor = System.Drawing.Color.Black
        Me.mnuExit.ForeColor = System.Drawing.Color.White
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuExit.Text = "終了"
        '
        'mnuOption
        '
        Me.mnuOption.BackColor = System.Drawing.Color.Black
        Me.mnuOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUSindi})
        Me.mnuOption.ForeColor = System.Drawing.Color.White
        Me.mnuOption.Name = "mnuOption"
        Me.mnuOption.Size = New System.Drawing.Size(54, 20)
        Me.mnuOption.Text = "ｵﾌﾟｼｮﾝ"
        Me.mnuOption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuUSindi
        '
        Me.mnuUSindi.BackColor = System.Drawing.Color.Black
        Me.mnuUSindi.ForeColor = System.Drawing.Color.White
        Me.mnuUSindi.Name = "mnuUSindi"
        Me.mnuUSindi.Size = New System.Drawing.Size(152, 22)
        Me.mnuUSindi.Text = "英語表示"
        '
        '_cmdRecip_2
        '
        Me._cmdRecip_2.BackColor = System.Drawing.Color.Black
        Me._cmdRecip_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmdRecip_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRecip_2.Image = CType(resources.GetObject("_cmdRecip_2.Image"), System.Drawing.Image)
        Me._cmdRecip_2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me._cmdRecip_2.Location = New System.Drawing.Point(307, 88)
        Me._cmdRecip_2.Name = "_cmdRecip_2"
        Me._cmdRecip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecip_2.Size = New System.Drawing.Size(86, 86)
        Me._cmdRecip_2.TabIndex = 2
        Me._cmdRecip_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdRecip_2.UseVisualStyleBackColor = False
        '
        '_cmdRecip_1
        '
        Me._cmdRecip_1.BackColor = System.Drawing.Color.Black
        Me._cmdRecip_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmdRecip_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRecip_1.Image = CType(resources.GetObject("_cmdRecip_1.Image"), System.Drawing.Image)
        Me._cmdRecip_1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me._cmdRecip_1.Location = New System.Drawing.Point(168, 88)
        Me._cmdRecip_1.Name = "_cmdRecip_1"
        Me._cmdRecip_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecip_1.Size = New System.Drawing.Size(86, 86)
        Me._cmdRecip_1.TabIndex = 1
        Me._cmdRecip_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdRecip_1.UseVisualStyleBackColor = False
        '
        '_cmdRecip_0
        '
        Me._cmdRecip_0.BackColor = System.Drawing.Color.Black
        Me._cmdRecip_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmdRecip_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRecip_0.Image = CType(resources.GetObject("_cmdRecip_0.Image"), System.Drawing.Image)
        Me._cmdRecip_0.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me._cmdRecip_0.Location = New System.Drawing.Point(33, 88)
        Me._cmdRecip_0.Name = "_cmdRecip_0"
        Me._cmdRecip_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecip_0.Size = New System.Drawing.Size(86, 86)
        Me._cmdRecip_0.TabIndex = 0
        Me._cmdRecip_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdRecip_0.UseVisualStyleBackColor = False
        '
        'lblSpecial
        '
        Me.lblSpecial.AutoSize = True
        Me.lblSpecial.BackColor = System.Drawing.Color.Transparent
        Me.lblSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpecial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpecial.ForeColor = System.Drawing.Color.Red
        Me.lblSpecial.Location = New System.Drawing.Point(752, 30)
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpecial.Size = New System.Drawing.Size(49, 12)
        Me.lblSpecial.TabIndex = 4
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Visible = False
        '
        'lblEdition
        '
        Me.lblEdition.AutoSize = True
        Me.lblEdition.BackColor = System.Drawing.Color.Black
        Me.lblEdition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdition.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEdition.ForeColor = System.Drawing.Color.White
        Me.lblEdition.Location = New System.Drawing.Point(755, 7)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(47, 12)
        Me.lblEdition.TabIndex = 5
        Me.lblEdition.Text = "Edition"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblRecip_2
        '
        Me._lblRecip_2.BackColor = System.Drawing.Color.Transparent
        Me._lblRecip_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRecip_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblRecip_2.ForeColor = System.Drawing.Color.White
        Me._lblRecip_2.Location = New System.Drawing.Point(305, 179)
        Me._lblRecip_2.Name = "_lblRecip_2"
        Me._lblRecip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRecip_2.Size = New System.Drawing.Size(117, 84)
        Me._lblRecip_2.TabIndex = 8
        Me._lblRecip_2.Text = "Recip(2)"
        '
        '_lblRecip_1
        '
        Me._lblRecip_1.BackColor = System.Drawing.Color.Transparent
        Me._lblRecip_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRecip_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblRecip_1.ForeColor = System.Drawing.Color.White
        Me._lblRecip_1.Location = New System.Drawing.Point(166, 179)
        Me._lblRecip_1.Name = "_lblRecip_1"
        Me._lblRecip_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRecip_1.Size = New System.Drawing.Size(117, 84)
        Me._lblRecip_1.TabIndex = 7
        Me._lblRecip_1.Text = "Recip(1)"
        '
        '_lblRecip_0
        '
        Me._lblRecip_0.BackColor = System.Drawing.Color.Transparent
        Me._lblRecip_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRecip_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblRecip_0.ForeColor = System.Drawing.Color.White
        Me._lblRecip_0.Location = New System.Drawing.Point(34, 179)
        Me._lblRecip_0.Name = "_lblRecip_0"
        Me._lblRecip_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRecip_0.Size = New System.Drawing.Size(117, 84)
        Me._lblRecip_0.TabIndex = 6
        Me._lblRecip_0.Text = "Recip(0)"
        '
        'frmRecipW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(801, 434)
        Me.Controls.Add(Me._cmdRecip_2)
        Me.Controls.Add(Me._cmdRecip_1)
        Me.Controls.Add(Me._cmdRecip_0)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me._lblRecip_2)
        Me.Controls.Add(Me._lblRecip_1)
        Me.Controls.Add(Me._lblRecip_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(112, 163)
        Me.MaximizeBox = False
        Me.Name = "frmRecipW"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "RecipW"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
