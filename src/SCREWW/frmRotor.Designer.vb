Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRotor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRotor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._fraRotor_1 = New System.Windows.Forms.GroupBox()
        Me._optRotorL_1 = New System.Windows.Forms.RadioButton()
        Me._optRotorL_0 = New System.Windows.Forms.RadioButton()
        Me._fraRotor_0 = New System.Windows.Forms.GroupBox()
        Me._optRotor_1 = New System.Windows.Forms.RadioButton()
        Me._optRotor_0 = New System.Windows.Forms.RadioButton()
        Me._cmdRotor_2 = New System.Windows.Forms.Button()
        Me._cmdRotor_1 = New System.Windows.Forms.Button()
        Me._cmdRotor_0 = New System.Windows.Forms.Button()
        Me._fraRotor_1.SuspendLayout()
        Me._fraRotor_0.SuspendLayout()
        Me.SuspendLayout()
        '
        '_fraRotor_1
        '
        Me._fraRotor_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraRotor_1.Controls.Add(Me._optRotorL_1)
        Me._fraRotor_1.Controls.Add(Me._optRotorL_0)
        Me._fraRotor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraRotor_1.Location = New System.Drawing.Point(24, 96)
        Me._fraRotor_1.Name = "_fraRotor_1"
        Me._fraRotor_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraRotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraRotor_1.Size = New System.Drawing.Size(337, 61)
        Me._fraRotor_1.TabIndex = 8
        Me._fraRotor_1.TabStop = False
        Me._fraRotor_1.Text = "l"
        '
        '_optRotorL_1
        '
        Me._optRotorL_1.BackColor = System.Drawing.SystemColors.Control
        Me._optRotorL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRotorL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optRotorL_1.Location = New System.Drawing.Point(12, 36)
        Me._optRotorL_1.Name = "_optRotorL_1"
        Me._optRotorL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRotorL_1.Size = New System.Drawing.Size(317, 17)
        Me._optRotorL_1.TabIndex = 6
        Me._optRotorL_1.TabStop = True
        Me._optRotorL_1.Text = "old l"
        Me._optRotorL_1.UseVisualStyleBackColor = False
        '
        '_optRotorL_0
        '
        Me._optRotorL_0.BackColor = System.Drawing.SystemColors.Control
        Me._optRotorL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRotorL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optRotorL_0.Location = New System.Drawing.Point(12, 16)
        Me._optRotorL_0.Name = "_optRotorL_0"
        Me._optRotorL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRotorL_0.Size = New System.Drawing.Size(317, 17)
        Me._optRotorL_0.TabIndex = 5
        Me._optRotorL_0.TabStop = True
        Me._optRotorL_0.Text = "std l"
        Me._optRotorL_0.UseVisualStyleBackColor = False
        '
        '_fraRotor_0
        '
        Me._fraRotor_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraRotor_0.Controls.Add(Me._optRotor_1)
        Me._fraRotor_0.Controls.Add(Me._optRotor_0)
        Me._fraRotor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraRotor_0.Location = New System.Drawing.Point(24, 20)
        Me._fraRotor_0.Name = "_fraRotor_0"
        Me._fraRotor_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraRotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraRotor_0.Size = New System.Drawing.Size(337, 61)
        Me._fraRotor_0.TabIndex = 7
        Me._fraRotor_0.TabStop = False
        Me._fraRotor_0.Text = "h"
        '
        '_optRotor_1
        '
        Me._optRotor_1.BackColor = System.Drawing.SystemColors.Control
        Me._optRotor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRotor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optRotor_1.Location = New System.Drawing.Point(12, 36)
        Me._optRotor_1.Name = "_optRotor_1"
        Me._optRotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRotor_1.Size = New System.Drawing.Size(317, 17)
        Me._optRotor_1.TabIndex = 4
        Me._optRotor_1.TabStop = True
        Me._optRotor_1.Text = "old h"
        Me._optRotor_1.UseVisualStyleBackColor = False
        '
        '_optRotor_0
        '
        Me._optRotor_0.BackColor = System.Drawing.SystemColors.Control
        Me._optRotor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRotor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optRotor_0.Location = New System.Drawing.Point(12, 16)
        Me._optRotor_0.Name = "_optRotor_0"
        Me._optRotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRotor_0.Size = New System.Drawing.Size(317, 17)
        Me._optRotor_0.TabIndex = 3
        Me._optRotor_0.TabStop = True
        Me._optRotor_0.Text = "std h"
        Me._optRotor_0.UseVisualStyleBackColor = False
        '
        '_cmdRotor_2
        '
        Me._cmdRotor_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRotor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRotor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRotor_2.Location = New System.Drawing.Point(24, 180)
        Me._cmdRotor_2.Name = "_cmdRotor_2"
        Me._cmdRotor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRotor_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdRotor_2.TabIndex = 2
        Me._cmdRotor_2.Text = "h"
        Me._cmdRotor_2.UseVisualStyleBackColor = False
        '
        '_cmdRotor_1
        '
        Me._cmdRotor_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRotor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRotor_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdRotor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRotor_1.Location = New System.Drawing.Point(196, 180)
        Me._cmdRotor_1.Name = "_cmdRotor_1"
        Me._cmdRotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRotor_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdRotor_1.TabIndex = 1
        Me._cmdRotor_1.Text = "c"
        Me._cmdRotor_1.UseVisualStyleBackColor = False
        '
        '_cmdRotor_0
        '
        Me._cmdRotor_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRotor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRotor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdRotor_0.Location = New System.Drawing.Point(284, 180)
        Me._cmdRotor_0.Name = "_cmdRotor_0"
        Me._cmdRotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRotor_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdRotor_0.TabIndex = 0
        Me._cmdRotor_0.Text = "o"
        Me._cmdRotor_0.UseVisualStyleBackColor = False
        '
        'frmRotor
        '
        Me.AcceptButton = Me._cmdRotor_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdRotor_1
        Me.ClientSize = New System.Drawing.Size(382, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me._fraRotor_1)
        Me.Controls.Add(Me._fraRotor_0)
        Me.Controls.Add(Me._cmdRotor_2)
        Me.Controls.Add(Me._cmdRotor_1)
        Me.Controls.Add(Me._cmdRotor_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(128, 136)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRotor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "rotor"
        Me._fraRotor_1.ResumeLayout(False)
        Me._fraRotor_0.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _optRotorL_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optRotorL_0 As System.Windows.Forms.RadioButton
    Public WithEvents _fraRotor_1 As System.Windows.Forms.GroupBox
    Public WithEvents _optRotor_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optRotor_0 As System.Windows.Forms.RadioButton
    Public WithEvents _fraRotor_0 As System.Windows.Forms.GroupBox
    Public WithEvents _cmdRotor_2 As System.Windows.Forms.Button
    Public WithEvents _cmdRotor_1 As System.Windows.Forms.Button
    Public WithEvents _cmdRotor_0 As System.Windows.Forms.Button
End Class
End Namespace
