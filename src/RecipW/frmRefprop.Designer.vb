Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRefprop
    Inherits System.Windows.Forms.Form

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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _Ver800_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Ver700_1 As System.Windows.Forms.RadioButton
    Public WithEvents ok As System.Windows.Forms.Button
    Public WithEvents _Ver601_0 As System.Windows.Forms.RadioButton
    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRefprop))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Ver800_2 = New System.Windows.Forms.RadioButton
        Me._Ver700_1 = New System.Windows.Forms.RadioButton
        Me.ok = New System.Windows.Forms.Button
        Me._Ver601_0 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        '_Ver800_2
        '
        Me._Ver800_2.BackColor = System.Drawing.SystemColors.Control
        Me._Ver800_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Ver800_2.Enabled = False
        Me._Ver800_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ver800_2.Location = New System.Drawing.Point(16, 56)
        Me._Ver800_2.Name = "_Ver800_2"
        Me._Ver800_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Ver800_2.Size = New System.Drawing.Size(81, 25)
        Me._Ver800_2.TabIndex = 3
        Me._Ver800_2.TabStop = True
        Me._Ver800_2.Text = "Ver  8.00"
        Me._Ver800_2.UseVisualStyleBackColor = False
        '
        '_Ver700_1
        '
        Me._Ver700_1.BackColor = System.Drawing.SystemColors.Control
        Me._Ver700_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Ver700_1.Enabled = False
        Me._Ver700_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ver700_1.Location = New System.Drawing.Point(16, 32)
        Me._Ver700_1.Name = "_Ver700_1"
        Me._Ver700_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Ver700_1.Size = New System.Drawing.Size(81, 25)
        Me._Ver700_1.TabIndex = 2
        Me._Ver700_1.TabStop = True
        Me._Ver700_1.Text = "Ver  7.00"
        Me._Ver700_1.UseVisualStyleBackColor = False
        '
        'ok
        '
        Me.ok.BackColor = System.Drawing.SystemColors.Control
        Me.ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ok.Location = New System.Drawing.Point(128, 64)
        Me.ok.Name = "ok"
        Me.ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ok.Size = New System.Drawing.Size(65, 25)
        Me.ok.TabIndex = 1
        Me.ok.Text = "設定"
        Me.ok.UseVisualStyleBackColor = False
        '
        '_Ver601_0
        '
        Me._Ver601_0.BackColor = System.Drawing.SystemColors.Control
        Me._Ver601_0.Checked = True
        Me._Ver601_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Ver601_0.Enabled = False
        Me._Ver601_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ver601_0.Location = New System.Drawing.Point(16, 8)
        Me._Ver601_0.Name = "_Ver601_0"
        Me._Ver601_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Ver601_0.Size = New System.Drawing.Size(81, 25)
        Me._Ver601_0.TabIndex = 0
        Me._Ver601_0.TabStop = True
        Me._Ver601_0.Text = "Ver  6.01"
        Me._Ver601_0.UseVisualStyleBackColor = False
        '
        'frmRefprop
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(199, 96)
        Me.Controls.Add(Me._Ver800_2)
        Me.Controls.Add(Me._Ver700_1)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me._Ver601_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmRefprop"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Refprop"
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
