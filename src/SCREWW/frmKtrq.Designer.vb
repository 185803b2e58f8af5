Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmKtrq
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _optPresCondition_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optPresCondition_1 As System.Windows.Forms.RadioButton
	Public WithEvents _txtPres_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtPres_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents _lblPresUnit_3 As System.Windows.Forms.Label
	Public WithEvents _lblPresUnit_2 As System.Windows.Forms.Label
	Public WithEvents _lblPresUnit_0 As System.Windows.Forms.Label
	Public WithEvents _lblPresUnit_1 As System.Windows.Forms.Label
	'
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKtrq))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._optPresCondition_0 = New System.Windows.Forms.RadioButton()
        Me._optPresCondition_1 = New System.Windows.Forms.RadioButton()
        Me._txtPres_0 = New System.Windows.Forms.TextBox()
        Me._txtPres_1 = New System.Windows.Forms.TextBox()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._lblPresUnit_3 = New System.Windows.Forms.Label()
        Me._lblPresUnit_2 = New System.Windows.Forms.Label()
        Me._lblPresUnit_0 = New System.Windows.Forms.Label()
        Me._lblPresUnit_1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        '_optPresCondition_0
        '
        Me._optPresCondition_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPresCondition_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPresCondition_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPresCondition_0.Location = New System.Drawing.Point(20, 24)
        Me._optPresCondition_0.Name = "_optPresCondition_0"
        Me._optPresCondition_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPresCondition_0.Size = New System.Drawing.Size(285, 17)
        Me._optPresCondition_0.TabIndex = 0
        Me._optPresCondition_0.TabStop = True
        Me._optPresCondition_0.Text = "dravidor"
        Me._optPresCondition_0.UseVisualStyleBackColor = False
        '
        '_optPresCondition_1
        '
        Me._optPresCondition_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPresCondition_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPresCondition_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPresCondition_1.Location = New System.Drawing.Point(20, 44)
        Me._optPresCondition_1.Name = "_optPresCondition_1"
        Me._optPresCondition_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPresCondition_1.Size = New System.Drawing.Size(285, 24)
        Me._optPresCondition_1.TabIndex = 1
        Me._optPresCondition_1.TabStop = True
        Me._optPresCondition_1.Text = "setting"
        Me._optPresCondition_1.UseVisualStyleBackColor = False
        '
        '_txtPres_0
        '
        Me._txtPres_0.AcceptsReturn = True
        Me._txtPres_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPres_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPres_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtPres_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPres_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtPres_0.Location = New System.Drawing.Point(244, 100)
        Me._txtPres_0.MaxLength = 0
        Me._txtPres_0.Multiline = True
        Me._txtPres_0.Name = "_txtPres_0"
        Me._txtPres_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPres_0.Size = New System.Drawing.Size(65, 22)
        Me._txtPres_0.TabIndex = 3
        Me._txtPres_0.Text = "s"
        Me._txtPres_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtPres_1
        '
        Me._txtPres_1.AcceptsReturn = True
        Me._txtPres_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPres_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPres_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtPres_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPres_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtPres_1.Location = New System.Drawing.Point(244, 72)
        Me._txtPres_1.MaxLength = 0
        Me._txtPres_1.Multiline = True
        Me._txtPres_1.Name = "_txtPres_1"
        Me._txtPres_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPres_1.Size = New System.Drawing.Size(65, 22)
        Me._txtPres_1.TabIndex = 2
        Me._txtPres_1.Text = "d"
        Me._txtPres_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Location = New System.Drawing.Point(236, 156)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdAction_0.TabIndex = 4
        Me._cmdAction_0.Text = "o"
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Location = New System.Drawing.Point(148, 156)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdAction_1.TabIndex = 5
        Me._cmdAction_1.Text = "c"
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Location = New System.Drawing.Point(20, 156)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdAction_2.TabIndex = 6
        Me._cmdAction_2.Text = "h"
        Me._cmdAction_2.UseVisualStyleBackColor = False
        Me._cmdAction_2.Visible = False
        '
        '_lblPresUnit_3
        '
        Me._lblPresUnit_3.AutoSize = True
        Me._lblPresUnit_3.BackColor = System.Drawing.Color.Transparent
        Me._lblPresUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPresUnit_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPresUnit_3.Location = New System.Drawing.Point(40, 76)
        Me._lblPresUnit_3.Name = "_lblPresUnit_3"
        Me._lblPresUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPresUnit_3.Size = New System.Drawing.Size(20, 12)
        Me._lblPresUnit_3.TabIndex = 10
        Me._lblPresUnit_3.Text = "dis"
        '
        '_lblPresUnit_2
        '
        Me._lblPresUnit_2.AutoSize = True
        Me._lblPresUnit_2.BackColor = System.Drawing.Color.Transparent
        Me._lblPresUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPresUnit_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPresUnit_2.Location = New System.Drawing.Point(40, 104)
        Me._lblPresUnit_2.Name = "_lblPresUnit_2"
        Me._lblPresUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPresUnit_2.Size = New System.Drawing.Size(23, 12)
        Me._lblPresUnit_2.TabIndex = 9
        Me._lblPresUnit_2.Text = "suc"
        '
        '_lblPresUnit_0
        '
        Me._lblPresUnit_0.AutoSize = True
        Me._lblPresUnit_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPresUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPresUnit_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPresUnit_0.Location = New System.Drawing.Point(176, 104)
        Me._lblPresUnit_0.Name = "_lblPresUnit_0"
        Me._lblPresUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPresUnit_0.Size = New System.Drawing.Size(46, 12)
        Me._lblPresUnit_0.TabIndex = 8
        Me._lblPresUnit_0.Text = "suc unit"
        '
        '_lblPresUnit_1
        '
        Me._lblPresUnit_1.AutoSize = True
        Me._lblPresUnit_1.BackColor = System.Drawing.Color.Transparent
        Me._lblPresUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPresUnit_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblPresUnit_1.Location = New System.Drawing.Point(176, 76)
        Me._lblPresUnit_1.Name = "_lblPresUnit_1"
        Me._lblPresUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPresUnit_1.Size = New System.Drawing.Size(43, 12)
        Me._lblPresUnit_1.TabIndex = 7
        Me._lblPresUnit_1.Text = "dis unit"
        '
        'frmKtrq
        '
        Me.AcceptButton = Me._cmdAction_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdAction_1
        Me.ClientSize = New System.Drawing.Size(329, 192)
        Me.ControlBox = False
        Me.Controls.Add(Me._optPresCondition_0)
        Me.Controls.Add(Me._optPresCondition_1)
        Me.Controls.Add(Me._txtPres_0)
        Me.Controls.Add(Me._txtPres_1)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_2)
        Me.Controls.Add(Me._lblPresUnit_3)
        Me.Controls.Add(Me._lblPresUnit_2)
        Me.Controls.Add(Me._lblPresUnit_0)
        Me.Controls.Add(Me._lblPresUnit_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKtrq"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ktrq"
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
