Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDResult
#Region "Windows フォーム デザイナーで生成されたコード "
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
    Public WithEvents mnuCloseItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuF2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExitItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCopyItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuModiItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents grdDResult As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents lblTitle As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDResult))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloseItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuF1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuF2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExitItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuModiItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopyItem = New System.Windows.Forms.ToolStripMenuItem
        Me.grdDResult = New AxMSFlexGridLib.AxMSFlexGrid
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        CType(Me.grdDResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileItem, Me.mnuModiItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(496, 24)
        Me.MainMenu1.TabIndex = 3
        '
        'mnuFileItem
        '
        Me.mnuFileItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCloseItem, Me.mnuF1, Me.mnuPrint, Me.mnuF2, Me.mnuExitItem})
        Me.mnuFileItem.Name = "mnuFileItem"
        Me.mnuFileItem.Size = New System.Drawing.Size(45, 20)
        Me.mnuFileItem.Text = "ﾌｧｲﾙ"
        Me.mnuFileItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuCloseItem
        '
        Me.mnuCloseItem.Name = "mnuCloseItem"
        Me.mnuCloseItem.Size = New System.Drawing.Size(100, 22)
        Me.mnuCloseItem.Text = "閉じる"
        '
        'mnuF1
        '
        Me.mnuF1.Name = "mnuF1"
        Me.mnuF1.Size = New System.Drawing.Size(97, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(100, 22)
        Me.mnuPrint.Text = "印刷"
        '
        'mnuF2
        '
        Me.mnuF2.Name = "mnuF2"
        Me.mnuF2.Size = New System.Drawing.Size(97, 6)
        '
        'mnuExitItem
        '
        Me.mnuExitItem.Name = "mnuExitItem"
        Me.mnuExitItem.Size = New System.Drawing.Size(100, 22)
        Me.mnuExitItem.Text = "終了"
        '
        'mnuModiItem
        '
        Me.mnuModiItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyItem})
        Me.mnuModiItem.Name = "mnuModiItem"
        Me.mnuModiItem.Size = New System.Drawing.Size(41, 20)
        Me.mnuModiItem.Text = "編集"
        Me.mnuModiItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuCopyItem
        '
        Me.mnuCopyItem.Name = "mnuCopyItem"
        Me.mnuCopyItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C
        Me.mnuCopyItem.Size = New System.Drawing.Size(131, 22)
        Me.mnuCopyItem.Text = "ｺﾋﾟｰ"
        '
        'grdDResult
        '
        Me.grdDResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDResult.Location = New System.Drawing.Point(0, 64)
        Me.grdDResult.Name = "grdDResult"
        Me.grdDResult.OcxState = CType(resources.GetObject("grdDResult.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDResult.Size = New System.Drawing.Size(496, 313)
        Me.grdDResult.TabIndex = 0
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitle.Location = New System.Drawing.Point(72, 28)
        Me.txtTitle.MaxLength = 0
        Me.txtTitle.Multiline = True
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitle.Size = New System.Drawing.Size(417, 27)
        Me.txtTitle.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(9, 12)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "t"
        '
        'frmDResult
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(496, 377)
        Me.Controls.Add(Me.grdDResult)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(70, 109)
        Me.Name = "frmDResult"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MYCOMW詳細"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.grdDResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
