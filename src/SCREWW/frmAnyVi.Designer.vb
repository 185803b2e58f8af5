Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnyVi
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しはWindows フォーム デザイナで必要です。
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
    Public WithEvents _optVi_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optVi_0 As System.Windows.Forms.RadioButton
    Public WithEvents _cmdVi_2 As System.Windows.Forms.Button
    Public WithEvents _cmdVi_1 As System.Windows.Forms.Button
    Public WithEvents _cmdVi_0 As System.Windows.Forms.Button
    Public WithEvents txtVi As System.Windows.Forms.TextBox
    Public WithEvents _lblVi_1 As System.Windows.Forms.Label
    Public WithEvents _lblVi_0 As System.Windows.Forms.Label
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnyVi))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._optVi_1 = New System.Windows.Forms.RadioButton
        Me._optVi_0 = New System.Windows.Forms.RadioButton
        Me._cmdVi_2 = New System.Windows.Forms.Button
        Me._cmdVi_1 = New System.Windows.Forms.Button
        Me._cmdVi_0 = New System.Windows.Forms.Button
        Me.txtVi = New System.Windows.Forms.TextBox
        Me._lblVi_1 = New System.Windows.Forms.Label
        Me._lblVi_0 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        '_optVi_1
        '
        Me._optVi_1.BackColor = System.Drawing.SystemColors.Control
        Me._optVi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optVi_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optVi_1.Location = New System.Drawing.Point(20, 36)
        Me._optVi_1.Name = "_optVi_1"
        Me._optVi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optVi_1.Size = New System.Drawing.Size(241, 17)
        Me._optVi_1.TabIndex = 4
        Me._optVi_1.TabStop = True
        Me._optVi_1.Text = "vvi"
        Me._optVi_1.UseVisualStyleBackColor = False
        '
        '_optVi_0
        '
        Me._optVi_0.BackColor = System.Drawing.SystemColors.Control
        Me._optVi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optVi_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optVi_0.Location = New System.Drawing.Point(20, 12)
        Me._optVi_0.Name = "_optVi_0"
        Me._optVi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optVi_0.Size = New System.Drawing.Size(241, 17)
        Me._optVi_0.TabIndex = 3
        Me._optVi_0.TabStop = True
        Me._optVi_0.Text = "atd"
        Me._optVi_0.UseVisualStyleBackColor = False
        '
        '_cmdVi_2
        '
        Me._cmdVi_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVi_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVi_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVi_2.Location = New System.Drawing.Point(16, 116)
        Me._cmdVi_2.Name = "_cmdVi_2"
        Me._cmdVi_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVi_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdVi_2.TabIndex = 2
        Me._cmdVi_2.Text = "h"
        Me._cmdVi_2.UseVisualStyleBackColor = False
        '
        '_cmdVi_1
        '
        Me._cmdVi_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVi_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdVi_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVi_1.Location = New System.Drawing.Point(104, 116)
        Me._cmdVi_1.Name = "_cmdVi_1"
        Me._cmdVi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVi_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdVi_1.TabIndex = 1
        Me._cmdVi_1.Text = "c"
        Me._cmdVi_1.UseVisualStyleBackColor = False
        '
        '_cmdVi_0
        '
        Me._cmdVi_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdVi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdVi_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdVi_0.Location = New System.Drawing.Point(188, 116)
        Me._cmdVi_0.Name = "_cmdVi_0"
        Me._cmdVi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdVi_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdVi_0.TabIndex = 0
        Me._cmdVi_0.Text = "o"
        Me._cmdVi_0.UseVisualStyleBackColor = False
        '
        'txtVi
        '
        Me.txtVi.AcceptsReturn = True
        Me.txtVi.BackColor = System.Drawing.SystemColors.Window
        Me.txtVi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVi.Location = New System.Drawing.Point(176, 68)
        Me.txtVi.MaxLength = 0
        Me.txtVi.Multiline = True
        Me.txtVi.Name = "txtVi"
        Me.txtVi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVi.Size = New System.Drawing.Size(85, 22)
        Me.txtVi.TabIndex = 5
        Me.txtVi.Text = "txtVi"
        Me.txtVi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblVi_1
        '
        Me._lblVi_1.AutoSize = True
        Me._lblVi_1.BackColor = System.Drawing.Color.Transparent
        Me._lblVi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVi_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVi_1.Location = New System.Drawing.Point(112, 68)
        Me._lblVi_1.Name = "_lblVi_1"
        Me._lblVi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVi_1.Size = New System.Drawing.Size(15, 12)
        Me._lblVi_1.TabIndex = 7
        Me._lblVi_1.Text = " -"
        '
        '_lblVi_0
        '
        Me._lblVi_0.AutoSize = True
        Me._lblVi_0.BackColor = System.Drawing.Color.Transparent
        Me._lblVi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVi_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblVi_0.Location = New System.Drawing.Point(32, 68)
        Me._lblVi_0.Name = "_lblVi_0"
        Me._lblVi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblVi_0.Size = New System.Drawing.Size(36, 12)
        Me._lblVi_0.TabIndex = 6
        Me._lblVi_0.Text = "AnyVi"
        '
        'frmAnyVi
        '
        Me.AcceptButton = Me._cmdVi_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdVi_1
        Me.ClientSize = New System.Drawing.Size(279, 154)
        Me.ControlBox = False
        Me.Controls.Add(Me._optVi_1)
        Me.Controls.Add(Me._optVi_0)
        Me.Controls.Add(Me._cmdVi_2)
        Me.Controls.Add(Me._cmdVi_1)
        Me.Controls.Add(Me._cmdVi_0)
        Me.Controls.Add(Me.txtVi)
        Me.Controls.Add(Me._lblVi_1)
        Me.Controls.Add(Me._lblVi_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(217, 115)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnyVi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "vi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
