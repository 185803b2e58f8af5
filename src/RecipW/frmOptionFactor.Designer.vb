Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionFactor
#Region "Windows フォーム デザイナで必要です。"
    Inherits System.Windows.Forms.Form
#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptionFactor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtBKWF = New System.Windows.Forms.TextBox()
        Me.txtEvF = New System.Windows.Forms.TextBox()
        Me._cmdFactor_0 = New System.Windows.Forms.Button()
        Me._cmdFactor_1 = New System.Windows.Forms.Button()
        Me._cmdFactor_2 = New System.Windows.Forms.Button()
        Me.lblBKWU = New System.Windows.Forms.Label()
        Me.lblEvU = New System.Windows.Forms.Label()
        Me.lblBKW = New System.Windows.Forms.Label()
        Me.lblEv = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtBKWF
        '
        Me.txtBKWF.AcceptsReturn = True
        Me.txtBKWF.BackColor = System.Drawing.SystemColors.Window
        Me.txtBKWF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBKWF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBKWF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBKWF.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBKWF.Location = New System.Drawing.Point(196, 48)
        Me.txtBKWF.MaxLength = 0
        Me.txtBKWF.Multiline = True
        Me.txtBKWF.Name = "txtBKWF"
        Me.txtBKWF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBKWF.Size = New System.Drawing.Size(49, 22)
        Me.txtBKWF.TabIndex = 8
        Me.txtBKWF.Text = "105"
        Me.txtBKWF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEvF
        '
        Me.txtEvF.AcceptsReturn = True
        Me.txtEvF.BackColor = System.Drawing.SystemColors.Window
        Me.txtEvF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEvF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEvF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEvF.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEvF.Location = New System.Drawing.Point(196, 16)
        Me.txtEvF.MaxLength = 0
        Me.txtEvF.Multiline = True
        Me.txtEvF.Name = "txtEvF"
        Me.txtEvF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEvF.Size = New System.Drawing.Size(49, 22)
        Me.txtEvF.TabIndex = 7
        Me.txtEvF.Text = "105"
        Me.txtEvF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmdFactor_0
        '
        Me._cmdFactor_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_0.Location = New System.Drawing.Point(16, 92)
        Me._cmdFactor_0.Name = "_cmdFactor_0"
        Me._cmdFactor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_0.Size = New System.Drawing.Size(67, 24)
        Me._cmdFactor_0.TabIndex = 0
        Me._cmdFactor_0.Text = "設定"
        Me._cmdFactor_0.UseVisualStyleBackColor = False
        '
        '_cmdFactor_1
        '
        Me._cmdFactor_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdFactor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_1.Location = New System.Drawing.Point(96, 92)
        Me._cmdFactor_1.Name = "_cmdFactor_1"
        Me._cmdFactor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_1.Size = New System.Drawing.Size(69, 24)
        Me._cmdFactor_1.TabIndex = 1
        Me._cmdFactor_1.Text = "ｷｬﾝｾﾙ"
        Me._cmdFactor_1.UseVisualStyleBackColor = False
        '
        '_cmdFactor_2
        '
        Me._cmdFactor_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdFactor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdFactor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdFactor_2.Location = New System.Drawing.Point(180, 92)
        Me._cmdFactor_2.Name = "_cmdFactor_2"
        Me._cmdFactor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdFactor_2.Size = New System.Drawing.Size(67, 24)
        Me._cmdFactor_2.TabIndex = 2
        Me._cmdFactor_2.Text = "ﾍﾙﾌﾟ"
        Me._cmdFactor_2.UseVisualStyleBackColor = False
        '
        'lblBKWU
        '
        Me.lblBKWU.AutoSize = True
        Me.lblBKWU.BackColor = System.Drawing.Color.Transparent
        Me.lblBKWU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKWU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBKWU.Location = New System.Drawing.Point(154, 56)
        Me.lblBKWU.Name = "lblBKWU"
        Me.lblBKWU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKWU.Size = New System.Drawing.Size(11, 12)
        Me.lblBKWU.TabIndex = 6
        Me.lblBKWU.Text = "%"
        Me.lblBKWU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEvU
        '
        Me.lblEvU.AutoSize = True
        Me.lblEvU.BackColor = System.Drawing.Color.Transparent
        Me.lblEvU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEvU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEvU.Location = New System.Drawing.Point(154, 24)
        Me.lblEvU.Name = "lblEvU"
        Me.lblEvU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEvU.Size = New System.Drawing.Size(11, 12)
        Me.lblEvU.TabIndex = 5
        Me.lblEvU.Text = "%"
        Me.lblEvU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBKW
        '
        Me.lblBKW.AutoSize = True
        Me.lblBKW.BackColor = System.Drawing.Color.Transparent
        Me.lblBKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBKW.Location = New System.Drawing.Point(16, 56)
        Me.lblBKW.Name = "lblBKW"
        Me.lblBKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKW.Size = New System.Drawing.Size(65, 12)
        Me.lblBKW.TabIndex = 4
        Me.lblBKW.Text = "軸動力係数"
        '
        'lblEv
        '
        Me.lblEv.AutoSize = True
        Me.lblEv.BackColor = System.Drawing.Color.Transparent
        Me.lblEv.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEv.Location = New System.Drawing.Point(16, 24)
        Me.lblEv.Name = "lblEv"
        Me.lblEv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEv.Size = New System.Drawing.Size(77, 12)
        Me.lblEv.TabIndex = 3
        Me.lblEv.Text = "体積効率係数"
        '
        'frmOptionFactor
        '
        Me.AcceptButton = Me._cmdFactor_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdFactor_1
        Me.ClientSize = New System.Drawing.Size(261, 127)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtBKWF)
        Me.Controls.Add(Me.txtEvF)
        Me.Controls.Add(Me._cmdFactor_0)
        Me.Controls.Add(Me._cmdFactor_1)
        Me.Controls.Add(Me._cmdFactor_2)
        Me.Controls.Add(Me.lblBKWU)
        Me.Controls.Add(Me.lblEvU)
        Me.Controls.Add(Me.lblBKW)
        Me.Controls.Add(Me.lblEv)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(60, 151)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OptionFactor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtBKWF As System.Windows.Forms.TextBox
    Public WithEvents txtEvF As System.Windows.Forms.TextBox
    Public WithEvents _cmdFactor_0 As System.Windows.Forms.Button
    Public WithEvents _cmdFactor_1 As System.Windows.Forms.Button
    Public WithEvents _cmdFactor_2 As System.Windows.Forms.Button
    Public WithEvents lblBKWU As System.Windows.Forms.Label
    Public WithEvents lblEvU As System.Windows.Forms.Label
    Public WithEvents lblBKW As System.Windows.Forms.Label
    Public WithEvents lblEv As System.Windows.Forms.Label
End Class
End Namespace
