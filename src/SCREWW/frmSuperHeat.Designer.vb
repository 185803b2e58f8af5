Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuperHeat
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
	Public WithEvents _optSh_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optSh_0 As System.Windows.Forms.RadioButton
	Public WithEvents _cmdSh_2 As System.Windows.Forms.Button
	Public WithEvents _cmdSh_1 As System.Windows.Forms.Button
	Public WithEvents _cmdSh_0 As System.Windows.Forms.Button
	Public WithEvents txtSh As System.Windows.Forms.TextBox
	Public WithEvents _lblSh_1 As System.Windows.Forms.Label
	Public WithEvents _lblSh_2 As System.Windows.Forms.Label
	Public WithEvents _lblSh_0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuperHeat))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._optSh_1 = New System.Windows.Forms.RadioButton
		Me._optSh_0 = New System.Windows.Forms.RadioButton
		Me._cmdSh_2 = New System.Windows.Forms.Button
		Me._cmdSh_1 = New System.Windows.Forms.Button
		Me._cmdSh_0 = New System.Windows.Forms.Button
		Me.txtSh = New System.Windows.Forms.TextBox
		Me._lblSh_1 = New System.Windows.Forms.Label
		Me._lblSh_2 = New System.Windows.Forms.Label
		Me._lblSh_0 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'_optSh_1
		'
		Me._optSh_1.BackColor = System.Drawing.SystemColors.Control
		Me._optSh_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSh_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optSh_1.Location = New System.Drawing.Point(16, 44)
		Me._optSh_1.Name = "_optSh_1"
		Me._optSh_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSh_1.Size = New System.Drawing.Size(285, 24)
		Me._optSh_1.TabIndex = 4
		Me._optSh_1.TabStop = True
		Me._optSh_1.Text = "kuwaeru"
		Me._optSh_1.UseVisualStyleBackColor = False
		'
		'_optSh_0
		'
		Me._optSh_0.BackColor = System.Drawing.SystemColors.Control
		Me._optSh_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSh_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optSh_0.Location = New System.Drawing.Point(16, 20)
		Me._optSh_0.Name = "_optSh_0"
		Me._optSh_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSh_0.Size = New System.Drawing.Size(285, 17)
		Me._optSh_0.TabIndex = 3
		Me._optSh_0.TabStop = True
		Me._optSh_0.Text = "kuwaenai"
		Me._optSh_0.UseVisualStyleBackColor = False
		'
		'_cmdSh_2
		'
		Me._cmdSh_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdSh_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdSh_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdSh_2.Location = New System.Drawing.Point(16, 140)
		Me._cmdSh_2.Name = "_cmdSh_2"
		Me._cmdSh_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdSh_2.Size = New System.Drawing.Size(77, 22)
		Me._cmdSh_2.TabIndex = 2
		Me._cmdSh_2.Text = "h"
		Me._cmdSh_2.UseVisualStyleBackColor = False
		'
		'_cmdSh_1
		'
		Me._cmdSh_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdSh_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdSh_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me._cmdSh_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdSh_1.Location = New System.Drawing.Point(140, 140)
		Me._cmdSh_1.Name = "_cmdSh_1"
		Me._cmdSh_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdSh_1.Size = New System.Drawing.Size(77, 22)
		Me._cmdSh_1.TabIndex = 1
		Me._cmdSh_1.Text = "c"
		Me._cmdSh_1.UseVisualStyleBackColor = False
		'
		'_cmdSh_0
		'
		Me._cmdSh_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdSh_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdSh_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdSh_0.Location = New System.Drawing.Point(228, 140)
		Me._cmdSh_0.Name = "_cmdSh_0"
		Me._cmdSh_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdSh_0.Size = New System.Drawing.Size(77, 22)
		Me._cmdSh_0.TabIndex = 0
		Me._cmdSh_0.Text = "o"
		Me._cmdSh_0.UseVisualStyleBackColor = False
		'
		'txtSh
		'
		Me.txtSh.AcceptsReturn = True
		Me.txtSh.BackColor = System.Drawing.SystemColors.Window
		Me.txtSh.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtSh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSh.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtSh.Location = New System.Drawing.Point(196, 104)
		Me.txtSh.MaxLength = 0
		Me.txtSh.Multiline = True
		Me.txtSh.Name = "txtSh"
		Me.txtSh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSh.Size = New System.Drawing.Size(61, 19)
		Me.txtSh.TabIndex = 5
		Me.txtSh.Text = "t"
		Me.txtSh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_lblSh_1
		'
		Me._lblSh_1.AutoSize = True
		Me._lblSh_1.BackColor = System.Drawing.Color.Transparent
		Me._lblSh_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSh_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblSh_1.Location = New System.Drawing.Point(40, 68)
		Me._lblSh_1.Name = "_lblSh_1"
		Me._lblSh_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSh_1.Size = New System.Drawing.Size(17, 12)
		Me._lblSh_1.TabIndex = 6
		Me._lblSh_1.Text = "sh"
		'
		'_lblSh_2
		'
		Me._lblSh_2.AutoSize = True
		Me._lblSh_2.BackColor = System.Drawing.Color.Transparent
		Me._lblSh_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSh_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblSh_2.Location = New System.Drawing.Point(268, 108)
		Me._lblSh_2.Name = "_lblSh_2"
		Me._lblSh_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSh_2.Size = New System.Drawing.Size(30, 12)
		Me._lblSh_2.TabIndex = 8
		Me._lblSh_2.Text = "unitb"
		Me._lblSh_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSh_0
		'
		Me._lblSh_0.BackColor = System.Drawing.Color.Transparent
		Me._lblSh_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSh_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblSh_0.Location = New System.Drawing.Point(40, 84)
		Me._lblSh_0.Name = "_lblSh_0"
		Me._lblSh_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSh_0.Size = New System.Drawing.Size(278, 53)
		Me._lblSh_0.TabIndex = 7
		Me._lblSh_0.Text = "comment"
		'
		'frmSuperHeat
		'
		Me.AcceptButton = Me._cmdSh_0
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me._cmdSh_1
		Me.ClientSize = New System.Drawing.Size(317, 174)
		Me.ControlBox = False
		Me.Controls.Add(Me._optSh_1)
		Me.Controls.Add(Me._optSh_0)
		Me.Controls.Add(Me._cmdSh_2)
		Me.Controls.Add(Me._cmdSh_1)
		Me.Controls.Add(Me._cmdSh_0)
		Me.Controls.Add(Me.txtSh)
		Me.Controls.Add(Me._lblSh_1)
		Me.Controls.Add(Me._lblSh_2)
		Me.Controls.Add(Me._lblSh_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(230, 136)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSuperHeat"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "sh"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
