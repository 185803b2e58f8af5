Option Strict Off
Option Explicit On
Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDResult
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
	Public WithEvents mnuCloseItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuF1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuNewSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuF3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuF2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExitItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCopyItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuModiItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents txtTitle As System.Windows.Forms.TextBox
	Public WithEvents pgbIndicator As AxComctlLib.AxProgressBar
	Public WithEvents grdDResult As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents fraDResult As System.Windows.Forms.GroupBox
	Public dlgAllOpen As System.Windows.Forms.OpenFileDialog
	Public dlgAllSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents lblTitle As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDResult))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCloseItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuF1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuNewSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuF3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuF2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExitItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuModiItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCopyItem = New System.Windows.Forms.ToolStripMenuItem
		Me.txtTitle = New System.Windows.Forms.TextBox
		Me.pgbIndicator = New AxComctlLib.AxProgressBar
		Me.grdDResult = New AxMSFlexGridLib.AxMSFlexGrid
		Me.fraDResult = New System.Windows.Forms.GroupBox
		Me.dlgAllOpen = New System.Windows.Forms.OpenFileDialog
		Me.dlgAllSave = New System.Windows.Forms.SaveFileDialog
		Me.lblTitle = New System.Windows.Forms.Label
		Me.MainMenu1.SuspendLayout()
		CType(Me.pgbIndicator, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdDResult, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileItem, Me.mnuModiItem})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
		Me.MainMenu1.Size = New System.Drawing.Size(522, 24)
		Me.MainMenu1.TabIndex = 5
		'
		'mnuFileItem
		'
		Me.mnuFileItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCloseItem, Me.mnuF1, Me.mnuNewSave, Me.mnuF3, Me.mnuPrint, Me.mnuF2, Me.mnuExitItem})
		Me.mnuFileItem.Name = "mnuFileItem"
		Me.mnuFileItem.Size = New System.Drawing.Size(36, 20)
		Me.mnuFileItem.Text = "File"
		Me.mnuFileItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'mnuCloseItem
		'
		Me.mnuCloseItem.Name = "mnuCloseItem"
		Me.mnuCloseItem.Size = New System.Drawing.Size(131, 22)
		Me.mnuCloseItem.Text = "Close"
		'
		'mnuF1
		'
		Me.mnuF1.Name = "mnuF1"
		Me.mnuF1.Size = New System.Drawing.Size(128, 6)
		'
		'mnuNewSave
		'
		Me.mnuNewSave.Name = "mnuNewSave"
		Me.mnuNewSave.Size = New System.Drawing.Size(131, 22)
		Me.mnuNewSave.Text = "Save"
		'
		'mnuF3
		'
		Me.mnuF3.Name = "mnuF3"
		Me.mnuF3.Size = New System.Drawing.Size(128, 6)
		'
		'mnuPrint
		'
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.ShortcutKeys = (System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P)
		Me.mnuPrint.Size = New System.Drawing.Size(131, 22)
		Me.mnuPrint.Text = "Print"
		'
		'mnuF2
		'
		Me.mnuF2.Name = "mnuF2"
		Me.mnuF2.Size = New System.Drawing.Size(128, 6)
		'
		'mnuExitItem
		'
		Me.mnuExitItem.Name = "mnuExitItem"
		Me.mnuExitItem.Size = New System.Drawing.Size(131, 22)
		Me.mnuExitItem.Text = "Exit"
		'
		'mnuModiItem
		'
		Me.mnuModiItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyItem})
		Me.mnuModiItem.Name = "mnuModiItem"
		Me.mnuModiItem.Size = New System.Drawing.Size(57, 20)
		Me.mnuModiItem.Text = "Modifay"
		Me.mnuModiItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'mnuCopyItem
		'
		Me.mnuCopyItem.Name = "mnuCopyItem"
		Me.mnuCopyItem.ShortcutKeys = (System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C)
		Me.mnuCopyItem.Size = New System.Drawing.Size(134, 22)
		Me.mnuCopyItem.Text = "Copy"
		'
		'txtTitle
		'
		Me.txtTitle.AcceptsReturn = True
		Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
				  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitle.Location = New System.Drawing.Point(48, 32)
		Me.txtTitle.MaxLength = 0
		Me.txtTitle.Multiline = True
		Me.txtTitle.Name = "txtTitle"
		Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitle.Size = New System.Drawing.Size(467, 22)
		Me.txtTitle.TabIndex = 1
		'
		'pgbIndicator
		'
		Me.pgbIndicator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
				  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pgbIndicator.Location = New System.Drawing.Point(0, 368)
		Me.pgbIndicator.Name = "pgbIndicator"
		Me.pgbIndicator.OcxState = CType(resources.GetObject("pgbIndicator.OcxState"), System.Windows.Forms.AxHost.State)
		Me.pgbIndicator.Size = New System.Drawing.Size(515, 17)
		Me.pgbIndicator.TabIndex = 4
		'
		'grdDResult
		'
		Me.grdDResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
				  Or System.Windows.Forms.AnchorStyles.Left) _
				  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grdDResult.Location = New System.Drawing.Point(0, 64)
		Me.grdDResult.Name = "grdDResult"
		Me.grdDResult.OcxState = CType(resources.GetObject("grdDResult.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdDResult.Size = New System.Drawing.Size(515, 298)
		Me.grdDResult.TabIndex = 0
		'
		'fraDResult
		'
		Me.fraDResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
				  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fraDResult.BackColor = System.Drawing.SystemColors.Control
		Me.fraDResult.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraDResult.Location = New System.Drawing.Point(0, 24)
		Me.fraDResult.Name = "fraDResult"
		Me.fraDResult.Padding = New System.Windows.Forms.Padding(0)
		Me.fraDResult.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraDResult.Size = New System.Drawing.Size(515, 5)
		Me.fraDResult.TabIndex = 3
		Me.fraDResult.TabStop = False
		'
		'lblTitle
		'
		Me.lblTitle.AutoSize = True
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTitle.Location = New System.Drawing.Point(8, 36)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(25, 12)
		Me.lblTitle.TabIndex = 2
		Me.lblTitle.Text = "title"
		'
		'frmDResult
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(522, 385)
		Me.Controls.Add(Me.txtTitle)
		Me.Controls.Add(Me.pgbIndicator)
		Me.Controls.Add(Me.grdDResult)
		Me.Controls.Add(Me.fraDResult)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(67, 137)
		Me.Name = "frmDResult"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Detail"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		CType(Me.pgbIndicator, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdDResult, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
