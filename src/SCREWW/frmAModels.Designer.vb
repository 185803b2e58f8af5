Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Friend Partial Class frmAModels
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
	Public WithEvents grdAModels As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents cmdCopy As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAModels))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdAModels = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.cmdCopy = New System.Windows.Forms.Button()
        CType(Me.grdAModels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAModels
        '
        Me.grdAModels.Location = New System.Drawing.Point(8, 32)
        Me.grdAModels.Name = "grdAModels"
        Me.grdAModels.OcxState = CType(resources.GetObject("grdAModels.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdAModels.Size = New System.Drawing.Size(497, 369)
        Me.grdAModels.TabIndex = 1
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(440, 4)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(67, 21)
        Me.cmdCopy.TabIndex = 0
        Me.cmdCopy.Text = "copy"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'frmAModels
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(515, 411)
        Me.Controls.Add(Me.grdAModels)
        Me.Controls.Add(Me.cmdCopy)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 100)
        Me.MaximizeBox = False
        Me.Name = "frmAModels"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "All Models"
        CType(Me.grdAModels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
End Namespace
