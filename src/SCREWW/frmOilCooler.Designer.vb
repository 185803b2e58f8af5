Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOilCooler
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
	Public WithEvents chkAquamizerWithWater As System.Windows.Forms.CheckBox
	Public WithEvents _optOilCooler_3 As System.Windows.Forms.RadioButton
	Public WithEvents _optOilCooler_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optOilCooler_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optOilCooler_0 As System.Windows.Forms.RadioButton
	Public WithEvents cboShh As System.Windows.Forms.ComboBox
	Public WithEvents txtShh As System.Windows.Forms.TextBox
	Public WithEvents _cmdOilCooler_2 As System.Windows.Forms.Button
	Public WithEvents _cmdOilCooler_1 As System.Windows.Forms.Button
	Public WithEvents _cmdOilCooler_0 As System.Windows.Forms.Button
	Public WithEvents lblShh As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOilCooler))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.chkAquamizerWithWater = New System.Windows.Forms.CheckBox()
        Me._optOilCooler_3 = New System.Windows.Forms.RadioButton()
        Me._optOilCooler_2 = New System.Windows.Forms.RadioButton()
        Me._optOilCooler_1 = New System.Windows.Forms.RadioButton()
        Me._optOilCooler_0 = New System.Windows.Forms.RadioButton()
        Me.cboShh = New System.Windows.Forms.ComboBox()
        Me.txtShh = New System.Windows.Forms.TextBox()
        Me._cmdOilCooler_2 = New System.Windows.Forms.Button()
        Me._cmdOilCooler_1 = New System.Windows.Forms.Button()
        Me._cmdOilCooler_0 = New System.Windows.Forms.Button()
        Me.lblShh = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chkAquamizerWithWater
        '
        Me.chkAquamizerWithWater.BackColor = System.Drawing.SystemColors.Control
        Me.chkAquamizerWithWater.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAquamizerWithWater.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAquamizerWithWater.Location = New System.Drawing.Point(56, 140)
        Me.chkAquamizerWithWater.Name = "chkAquamizerWithWater"
        Me.chkAquamizerWithWater.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAquamizerWithWater.Size = New System.Drawing.Size(241, 17)
        Me.chkAquamizerWithWater.TabIndex = 10
        Me.chkAquamizerWithWater.Text = "with water cooled oil cooler"
        Me.chkAquamizerWithWater.UseVisualStyleBackColor = False
        '
        '_optOilCooler_3
        '
        Me._optOilCooler_3.BackColor = System.Drawing.SystemColors.Control
        Me._optOilCooler_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOilCooler_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOilCooler_3.Location = New System.Drawing.Point(28, 76)
        Me._optOilCooler_3.Name = "_optOilCooler_3"
        Me._optOilCooler_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOilCooler_3.Size = New System.Drawing.Size(267, 17)
        Me._optOilCooler_3.TabIndex = 6
        Me._optOilCooler_3.TabStop = True
        Me._optOilCooler_3.Text = "a"
        Me._optOilCooler_3.UseVisualStyleBackColor = False
        '
        '_optOilCooler_2
        '
        Me._optOilCooler_2.BackColor = System.Drawing.SystemColors.Control
        Me._optOilCooler_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOilCooler_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOilCooler_2.Location = New System.Drawing.Point(28, 56)
        Me._optOilCooler_2.Name = "_optOilCooler_2"
        Me._optOilCooler_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOilCooler_2.Size = New System.Drawing.Size(267, 17)
        Me._optOilCooler_2.TabIndex = 5
        Me._optOilCooler_2.TabStop = True
        Me._optOilCooler_2.Text = "d"
        Me._optOilCooler_2.UseVisualStyleBackColor = False
        '
        '_optOilCooler_1
        '
        Me._optOilCooler_1.BackColor = System.Drawing.SystemColors.Control
        Me._optOilCooler_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOilCooler_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOilCooler_1.Location = New System.Drawing.Point(28, 36)
        Me._optOilCooler_1.Name = "_optOilCooler_1"
        Me._optOilCooler_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOilCooler_1.Size = New System.Drawing.Size(267, 17)
        Me._optOilCooler_1.TabIndex = 4
        Me._optOilCooler_1.TabStop = True
        Me._optOilCooler_1.Text = "t"
        Me._optOilCooler_1.UseVisualStyleBackColor = False
        '
        '_optOilCooler_0
        '
        Me._optOilCooler_0.BackColor = System.Drawing.SystemColors.Control
        Me._optOilCooler_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOilCooler_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOilCooler_0.Location = New System.Drawing.Point(28, 16)
        Me._optOilCooler_0.Name = "_optOilCooler_0"
        Me._optOilCooler_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOilCooler_0.Size = New System.Drawing.Size(267, 17)
        Me._optOilCooler_0.TabIndex = 3
        Me._optOilCooler_0.TabStop = True
        Me._optOilCooler_0.Text = "w"
        Me._optOilCooler_0.UseVisualStyleBackColor = False
        '
        'cboShh
        '
        Me.cboShh.BackColor = System.Drawing.Color.White
        Me.cboShh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboShh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShh.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboShh.Location = New System.Drawing.Point(136, 100)
        Me.cboShh.Name = "cboShh"
        Me.cboShh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShh.Size = New System.Drawing.Size(81, 20)
        Me.cboShh.TabIndex = 8
        Me.cboShh.TabStop = False
        '
        'txtShh
        '
        Me.txtShh.AcceptsReturn = True
        Me.txtShh.BackColor = System.Drawing.SystemColors.Window
        Me.txtShh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShh.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShh.Location = New System.Drawing.Point(228, 100)
        Me.txtShh.MaxLength = 0
        Me.txtShh.Multiline = True
        Me.txtShh.Name = "txtShh"
        Me.txtShh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShh.Size = New System.Drawing.Size(61, 22)
        Me.txtShh.TabIndex = 7
        Me.txtShh.Text = "txtShh"
        Me.txtShh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmdOilCooler_2
        '
        Me._cmdOilCooler_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOilCooler_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOilCooler_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOilCooler_2.Location = New System.Drawing.Point(28, 164)
        Me._cmdOilCooler_2.Name = "_cmdOilCooler_2"
        Me._cmdOilCooler_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOilCooler_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdOilCooler_2.TabIndex = 2
        Me._cmdOilCooler_2.Text = "h"
        Me._cmdOilCooler_2.UseVisualStyleBackColor = False
        '
        '_cmdOilCooler_1
        '
        Me._cmdOilCooler_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOilCooler_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOilCooler_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdOilCooler_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOilCooler_1.Location = New System.Drawing.Point(132, 164)
        Me._cmdOilCooler_1.Name = "_cmdOilCooler_1"
        Me._cmdOilCooler_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOilCooler_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdOilCooler_1.TabIndex = 1
        Me._cmdOilCooler_1.Text = "c"
        Me._cmdOilCooler_1.UseVisualStyleBackColor = False
        '
        '_cmdOilCooler_0
        '
        Me._cmdOilCooler_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOilCooler_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOilCooler_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOilCooler_0.Location = New System.Drawing.Point(220, 164)
        Me._cmdOilCooler_0.Name = "_cmdOilCooler_0"
        Me._cmdOilCooler_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOilCooler_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdOilCooler_0.TabIndex = 0
        Me._cmdOilCooler_0.Text = "o"
        Me._cmdOilCooler_0.UseVisualStyleBackColor = False
        '
        'lblShh
        '
        Me.lblShh.BackColor = System.Drawing.Color.Transparent
        Me.lblShh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShh.Location = New System.Drawing.Point(46, 101)
        Me.lblShh.Name = "lblShh"
        Me.lblShh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShh.Size = New System.Drawing.Size(84, 36)
        Me.lblShh.TabIndex = 9
        Me.lblShh.Text = "ShDis"
        '
        'frmOilCooler
        '
        Me.AcceptButton = Me._cmdOilCooler_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdOilCooler_1
        Me.ClientSize = New System.Drawing.Size(317, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkAquamizerWithWater)
        Me.Controls.Add(Me._optOilCooler_3)
        Me.Controls.Add(Me._optOilCooler_2)
        Me.Controls.Add(Me._optOilCooler_1)
        Me.Controls.Add(Me._optOilCooler_0)
        Me.Controls.Add(Me.cboShh)
        Me.Controls.Add(Me.txtShh)
        Me.Controls.Add(Me._cmdOilCooler_2)
        Me.Controls.Add(Me._cmdOilCooler_1)
        Me.Controls.Add(Me._cmdOilCooler_0)
        Me.Controls.Add(Me.lblShh)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(197, 151)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOilCooler"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "oilcooler"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
