Namespace Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSideLoad
#Region "Windows フォーム デザイナで生成されたコード "
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents _cmdSL_1 As System.Windows.Forms.Button
    Public WithEvents _cmdSL_0 As System.Windows.Forms.Button
    Public WithEvents cboSL As System.Windows.Forms.ComboBox
    Public WithEvents lblSideLoad As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSideLoad))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdSL_1 = New System.Windows.Forms.Button
        Me._cmdSL_0 = New System.Windows.Forms.Button
        Me.txtSL = New System.Windows.Forms.TextBox
        Me.cboSL = New System.Windows.Forms.ComboBox
        Me.lblSideLoad = New System.Windows.Forms.Label
        Me.rdoTm = New System.Windows.Forms.RadioButton
        Me.rdoSL = New System.Windows.Forms.RadioButton
        Me.btnHelp = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        '_cmdSL_1
        '
        Me._cmdSL_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cmdSL_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSL_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdSL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSL_1.Location = New System.Drawing.Point(134, 107)
        Me._cmdSL_1.Name = "_cmdSL_1"
        Me._cmdSL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSL_1.Size = New System.Drawing.Size(75, 22)
        Me._cmdSL_1.TabIndex = 2
        Me._cmdSL_1.Text = "c"
        Me._cmdSL_1.UseVisualStyleBackColor = False
        '
        '_cmdSL_0
        '
        Me._cmdSL_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cmdSL_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSL_0.Location = New System.Drawing.Point(220, 107)
        Me._cmdSL_0.Name = "_cmdSL_0"
        Me._cmdSL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSL_0.Size = New System.Drawing.Size(75, 22)
        Me._cmdSL_0.TabIndex = 1
        Me._cmdSL_0.Text = "o"
        Me._cmdSL_0.UseVisualStyleBackColor = False
        '
        'txtSL
        '
        Me.txtSL.AcceptsReturn = True
        Me.txtSL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSL.BackColor = System.Drawing.SystemColors.Window
        Me.txtSL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSL.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtSL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSL.Location = New System.Drawing.Point(190, 61)
        Me.txtSL.MaxLength = 0
        Me.txtSL.Name = "txtSL"
        Me.txtSL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSL.Size = New System.Drawing.Size(91, 21)
        Me.txtSL.TabIndex = 0
        Me.txtSL.Text = "txtSL"
        Me.txtSL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSL
        '
        Me.cboSL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSL.BackColor = System.Drawing.Color.White
        Me.cboSL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSL.Location = New System.Drawing.Point(26, 61)
        Me.cboSL.Name = "cboSL"
        Me.cboSL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSL.Size = New System.Drawing.Size(130, 20)
        Me.cboSL.TabIndex = 4
        Me.cboSL.TabStop = False
        '
        'lblSideLoad
        '
        Me.lblSideLoad.AutoSize = True
        Me.lblSideLoad.BackColor = System.Drawing.Color.Transparent
        Me.lblSideLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSideLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSideLoad.Location = New System.Drawing.Point(24, 26)
        Me.lblSideLoad.Name = "lblSideLoad"
        Me.lblSideLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSideLoad.Size = New System.Drawing.Size(14, 12)
        Me.lblSideLoad.TabIndex = 5
        Me.lblSideLoad.Text = "sl"
        '
        'rdoTm
        '
        Me.rdoTm.AutoSize = True
        Me.rdoTm.Location = New System.Drawing.Point(134, 22)
        Me.rdoTm.Name = "rdoTm"
        Me.rdoTm.Size = New System.Drawing.Size(145, 16)
        Me.rdoTm.TabIndex = 6
        Me.rdoTm.Text = "Input INTERMED. TEMP"
        Me.rdoTm.UseVisualStyleBackColor = True
        Me.rdoTm.Visible = False
        '
        'rdoSL
        '
        Me.rdoSL.AutoSize = True
        Me.rdoSL.Checked = True
        Me.rdoSL.Location = New System.Drawing.Point(195, 22)
        Me.rdoSL.Name = "rdoSL"
        Me.rdoSL.Size = New System.Drawing.Size(108, 16)
        Me.rdoSL.TabIndex = 7
        Me.rdoSL.TabStop = True
        Me.rdoSL.Text = "Input CAPACITY"
        Me.rdoSL.UseVisualStyleBackColor = True
        Me.rdoSL.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.Location = New System.Drawing.Point(45, 107)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHelp.Size = New System.Drawing.Size(75, 22)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "h"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'frmSideLoad
        '
        Me.AcceptButton = Me._cmdSL_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdSL_1
        Me.ClientSize = New System.Drawing.Size(315, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.rdoSL)
        Me.Controls.Add(Me.rdoTm)
        Me.Controls.Add(Me._cmdSL_1)
        Me.Controls.Add(Me._cmdSL_0)
        Me.Controls.Add(Me.txtSL)
        Me.Controls.Add(Me.cboSL)
        Me.Controls.Add(Me.lblSideLoad)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(124, 173)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSideLoad"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "sl"
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
    Friend WithEvents rdoTm As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSL As System.Windows.Forms.RadioButton
    Friend WithEvents txtSL As System.Windows.Forms.TextBox
    Public WithEvents btnHelp As System.Windows.Forms.Button
#End Region 
End Class
End Namespace
