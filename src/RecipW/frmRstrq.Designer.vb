Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRstrq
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
	Public PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuttt As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDetail As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDisplay As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents _fraLine_0 As System.Windows.Forms.GroupBox
	Public WithEvents txtComment As System.Windows.Forms.TextBox
	Public WithEvents cboTrq As System.Windows.Forms.ComboBox
	Public WithEvents _lblTrqUnit_5 As System.Windows.Forms.Label
	Public WithEvents _lblTrqUnit_4 As System.Windows.Forms.Label
	Public WithEvents _lblTrqUnit_3 As System.Windows.Forms.Label
	Public WithEvents _lblTrqUnit_2 As System.Windows.Forms.Label
	Public WithEvents _lblTrqUnit_1 As System.Windows.Forms.Label
	Public WithEvents lblGD2unit As System.Windows.Forms.Label
	Public WithEvents lblGD2indi As System.Windows.Forms.Label
	Public WithEvents lblGD2 As System.Windows.Forms.Label
	Public WithEvents _lblTempUnit_1 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_10 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_9 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_8 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_7 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_6 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_5 As System.Windows.Forms.Label
	Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _lblRemark_4 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_3 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_2 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_1 As System.Windows.Forms.Label
	Public WithEvents _lblRemark_0 As System.Windows.Forms.Label
	Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _lblTrqUnit_0 As System.Windows.Forms.Label
	Public WithEvents lblEdition As System.Windows.Forms.Label
	Public WithEvents lblTeIndi As System.Windows.Forms.Label
	Public WithEvents lblComment As System.Windows.Forms.Label
	Public WithEvents lblRpmUnit As System.Windows.Forms.Label
	Public WithEvents _Line_13 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents lblEqStat As System.Windows.Forms.Label
	Public WithEvents lblTo As System.Windows.Forms.Label
	Public WithEvents _lblNothing_4 As System.Windows.Forms.Label
	Public WithEvents lblToL As System.Windows.Forms.Label
	Public WithEvents _lblNothing_3 As System.Windows.Forms.Label
	Public WithEvents lblTu As System.Windows.Forms.Label
	Public WithEvents lblTf As System.Windows.Forms.Label
	Public WithEvents _lblNothing_2 As System.Windows.Forms.Label
	Public WithEvents lblTb As System.Windows.Forms.Label
	Public WithEvents _lblNothing_1 As System.Windows.Forms.Label
	Public WithEvents lblTbL As System.Windows.Forms.Label
	Public WithEvents _lblTrq_12 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_11 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_10 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_9 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_8 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_7 As System.Windows.Forms.Label
	Public WithEvents lblCondition As System.Windows.Forms.Label
	Public WithEvents lblUnloadStat As System.Windows.Forms.Label
	Public WithEvents lblRpmIndi As System.Windows.Forms.Label
	Public WithEvents lblRpm As System.Windows.Forms.Label
	Public WithEvents _lblTempUnit_0 As System.Windows.Forms.Label
	Public WithEvents lblTcIndi As System.Windows.Forms.Label
	Public WithEvents lblRefIndi As System.Windows.Forms.Label
	Public WithEvents lblModelIndi As System.Windows.Forms.Label
	Public WithEvents lblTe As System.Windows.Forms.Label
	Public WithEvents lblTc As System.Windows.Forms.Label
	Public WithEvents lblRef As System.Windows.Forms.Label
	Public WithEvents lblModel As System.Windows.Forms.Label
	Public WithEvents _lblTrq_0 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_5 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_6 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_1 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_3 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_2 As System.Windows.Forms.Label
	Public WithEvents _lblTrq_4 As System.Windows.Forms.Label
	Public WithEvents _lblSpeed_1 As System.Windows.Forms.Label
	Public WithEvents _lblSpeed_4 As System.Windows.Forms.Label
	Public WithEvents _lblSpeed_3 As System.Windows.Forms.Label
	Public WithEvents _lblSpeed_2 As System.Windows.Forms.Label
	Public WithEvents _lblSpeed_0 As System.Windows.Forms.Label
	Public WithEvents _Line_11 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_12 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_9 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_10 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_8 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_7 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_6 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_5 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_4 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _Line_0 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRstrq))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._Line_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuttt = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDetail = New System.Windows.Forms.ToolStripMenuItem
        Me._fraLine_0 = New System.Windows.Forms.GroupBox
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.cboTrq = New System.Windows.Forms.ComboBox
        Me._lblTrqUnit_5 = New System.Windows.Forms.Label
        Me._lblTrqUnit_4 = New System.Windows.Forms.Label
        Me._lblTrqUnit_3 = New System.Windows.Forms.Label
        Me._lblTrqUnit_2 = New System.Windows.Forms.Label
        Me._lblTrqUnit_1 = New System.Windows.Forms.Label
        Me.lblGD2unit = New System.Windows.Forms.Label
        Me.lblGD2indi = New System.Windows.Forms.Label
        Me.lblGD2 = New System.Windows.Forms.Label
        Me._lblTempUnit_1 = New System.Windows.Forms.Label
        Me._lblRemark_10 = New System.Windows.Forms.Label
        Me._lblRemark_9 = New System.Windows.Forms.Label
        Me._lblRemark_8 = New System.Windows.Forms.Label
        Me._lblRemark_7 = New System.Windows.Forms.Label
        Me._lblRemark_6 = New System.Windows.Forms.Label
        Me._lblRemark_5 = New System.Windows.Forms.Label
        Me._lblRemark_4 = New System.Windows.Forms.Label
        Me._lblRemark_3 = New System.Windows.Forms.Label
        Me._lblRemark_2 = New System.Windows.Forms.Label
        Me._lblRemark_1 = New System.Windows.Forms.Label
        Me._lblRemark_0 = New System.Windows.Forms.Label
        Me._lblTrqUnit_0 = New System.Windows.Forms.Label
        Me.lblEdition = New System.Windows.Forms.Label
        Me.lblTeIndi = New System.Windows.Forms.Label
        Me.lblComment = New System.Windows.Forms.Label
        Me.lblRpmUnit = New System.Windows.Forms.Label
        Me.lblEqStat = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me._lblNothing_4 = New System.Windows.Forms.Label
        Me.lblToL = New System.Windows.Forms.Label
        Me._lblNothing_3 = New System.Windows.Forms.Label
        Me.lblTu = New System.Windows.Forms.Label
        Me.lblTf = New System.Windows.Forms.Label
        Me._lblNothing_2 = New System.Windows.Forms.Label
        Me.lblTb = New System.Windows.Forms.Label
        Me._lblNothing_1 = New System.Windows.Forms.Label
        Me.lblTbL = New System.Windows.Forms.Label
        Me._lblTrq_12 = New System.Windows.Forms.Label
        Me._lblTrq_11 = New System.Windows.Forms.Label
        Me._lblTrq_10 = New System.Windows.Forms.Label
        Me._lblTrq_9 = New System.Windows.Forms.Label
        Me._lblTrq_8 = New System.Windows.Forms.Label
        Me._lblTrq_7 = New System.Windows.Forms.Label
        Me.lblCondition = New System.Windows.Forms.Label
        Me.lblUnloadStat = New System.Windows.Forms.Label
        Me.lblRpmIndi = New System.Windows.Forms.Label
        Me.lblRpm = New System.Windows.Forms.Label
        Me._lblTempUnit_0 = New System.Windows.Forms.Label
        Me.lblTcIndi = New System.Windows.Forms.Label
        Me.lblRefIndi = New System.Windows.Forms.Label
        Me.lblModelIndi = New System.Windows.Forms.Label
        Me.lblTe = New System.Windows.Forms.Label
        Me.lblTc = New System.Windows.Forms.Label
        Me.lblRef = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me._lblTrq_0 = New System.Windows.Forms.Label
        Me._lblTrq_5 = New System.Windows.Forms.Label
        Me._lblTrq_6 = New System.Windows.Forms.Label
        Me._lblTrq_1 = New System.Windows.Forms.Label
        Me._lblTrq_3 = New System.Windows.Forms.Label
        Me._lblTrq_2 = New System.Windows.Forms.Label
        Me._lblTrq_4 = New System.Windows.Forms.Label
        Me._lblSpeed_1 = New System.Windows.Forms.Label
        Me._lblSpeed_4 = New System.Windows.Forms.Label
        Me._lblSpeed_3 = New System.Windows.Forms.Label
        Me._lblSpeed_2 = New System.Windows.Forms.Label
        Me._lblSpeed_0 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line2, Me.Line1, Me._Line_13, Me._Line_11, Me._Line_12, Me._Line_9, Me._Line_10, Me._Line_8, Me._Line_7, Me._Line_6, Me._Line_5, Me._Line_4, Me._Line_3, Me._Line_2, Me._Line_1, Me._Line_0})
        Me.ShapeContainer1.Size = New System.Drawing.Size(536, 718)
        Me.ShapeContainer1.TabIndex = 69
        Me.ShapeContainer1.TabStop = False
        '
        'Line2
        '
        Me.Line2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 8
        Me.Line2.X2 = 528
        Me.Line2.Y1 = 442
        Me.Line2.Y2 = 442
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 528
        Me.Line1.X2 = 8
        Me.Line1.Y1 = 378
        Me.Line1.Y2 = 378
        '
        '_Line_13
        '
        Me._Line_13.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_13.Name = "_Line_13"
        Me._Line_13.X1 = 176
        Me._Line_13.X2 = 176
        Me._Line_13.Y1 = 338
        Me._Line_13.Y2 = 442
        '
        '_Line_11
        '
        Me._Line_11.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_11.Name = "_Line_11"
        Me._Line_11.X1 = 388
        Me._Line_11.X2 = 400
        Me._Line_11.Y1 = 141
        Me._Line_11.Y2 = 141
        '
        '_Line_12
        '
        Me._Line_12.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_12.Name = "_Line_12"
        Me._Line_12.X1 = 389
        Me._Line_12.X2 = 401
        Me._Line_12.Y1 = 190
        Me._Line_12.Y2 = 190
        '
        '_Line_9
        '
        Me._Line_9.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_9.Name = "_Line_9"
        Me._Line_9.X1 = 120
        Me._Line_9.X2 = 137
        Me._Line_9.Y1 = 254
        Me._Line_9.Y2 = 254
        '
        '_Line_10
        '
        Me._Line_10.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_10.Name = "_Line_10"
        Me._Line_10.X1 = 120
        Me._Line_10.X2 = 185
        Me._Line_10.Y1 = 278
        Me._Line_10.Y2 = 278
        '
        '_Line_8
        '
        Me._Line_8.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_8.Name = "_Line_8"
        Me._Line_8.X1 = 184
        Me._Line_8.X2 = 120
        Me._Line_8.Y1 = 222
        Me._Line_8.Y2 = 222
        '
        '_Line_7
        '
        Me._Line_7.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_7.Name = "_Line_7"
        Me._Line_7.X1 = 137
        Me._Line_7.X2 = 120
        Me._Line_7.Y1 = 198
        Me._Line_7.Y2 = 198
        '
        '_Line_6
        '
        Me._Line_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_6.Name = "_Line_6"
        Me._Line_6.X1 = 384
        Me._Line_6.X2 = 384
        Me._Line_6.Y1 = 142
        Me._Line_6.Y2 = 190
        '
        '_Line_5
        '
        Me._Line_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me._Line_5.Name = "_Line_5"
        Me._Line_5.X1 = 192
        Me._Line_5.X2 = 384
        Me._Line_5.Y1 = 278
        Me._Line_5.Y2 = 190
        '
        '_Line_4
        '
        Me._Line_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me._Line_4.Name = "_Line_4"
        Me._Line_4.X1 = 144
        Me._Line_4.X2 = 192
        Me._Line_4.Y1 = 254
        Me._Line_4.Y2 = 278
        '
        '_Line_3
        '
        Me._Line_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_3.Name = "_Line_3"
        Me._Line_3.X1 = 192
        Me._Line_3.X2 = 384
        Me._Line_3.Y1 = 222
        Me._Line_3.Y2 = 190
        '
        '_Line_2
        '
        Me._Line_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_2.Name = "_Line_2"
        Me._Line_2.X1 = 144
        Me._Line_2.X2 = 192
        Me._Line_2.Y1 = 198
        Me._Line_2.Y2 = 222
        '
        '_Line_1
        '
        Me._Line_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_1.BorderWidth = 2
        Me._Line_1.Name = "_Line_1"
        Me._Line_1.X1 = 144
        Me._Line_1.X2 = 384
        Me._Line_1.Y1 = 294
        Me._Line_1.Y2 = 294
        '
        '_Line_0
        '
        Me._Line_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line_0.BorderWidth = 2
        Me._Line_0.Name = "_Line_0"
        Me._Line_0.X1 = 144
        Me._Line_0.X2 = 144
        Me._Line_0.Y1 = 134
        Me._Line_0.Y2 = 294
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuDisplay})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(536, 24)
        Me.MainMenu1.TabIndex = 70
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuttt, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(36, 20)
        Me.mnuFile.Text = "File"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(94, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuttt
        '
        Me.mnuttt.Name = "mnuttt"
        Me.mnuttt.Size = New System.Drawing.Size(91, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(94, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuDisplay
        '
        Me.mnuDisplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDetail})
        Me.mnuDisplay.Name = "mnuDisplay"
        Me.mnuDisplay.Size = New System.Drawing.Size(55, 20)
        Me.mnuDisplay.Text = "Display"
        Me.mnuDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuDetail
        '
        Me.mnuDetail.Name = "mnuDetail"
        Me.mnuDetail.Size = New System.Drawing.Size(106, 22)
        Me.mnuDetail.Text = "Detail..."
        '
        '_fraLine_0
        '
        Me._fraLine_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_0.Location = New System.Drawing.Point(-16, 24)
        Me._fraLine_0.Name = "_fraLine_0"
        Me._fraLine_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_0.Size = New System.Drawing.Size(550, 5)
        Me._fraLine_0.TabIndex = 48
        Me._fraLine_0.TabStop = False
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment.Location = New System.Drawing.Point(96, 106)
        Me.txtComment.MaxLength = 0
        Me.txtComment.Name = "txtComment"
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.Size = New System.Drawing.Size(361, 19)
        Me.txtComment.TabIndex = 44
        '
        'cboTrq
        '
        Me.cboTrq.BackColor = System.Drawing.SystemColors.Window
        Me.cboTrq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTrq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTrq.Location = New System.Drawing.Point(16, 312)
        Me.cboTrq.Name = "cboTrq"
        Me.cboTrq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTrq.Size = New System.Drawing.Size(65, 20)
        Me.cboTrq.TabIndex = 42
        Me.cboTrq.Visible = False
        '
        '_lblTrqUnit_5
        '
        Me._lblTrqUnit_5.BackColor = System.Drawing.Color.Transparent
        Me._lblTrqUnit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrqUnit_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrqUnit_5.Location = New System.Drawing.Point(472, 360)
        Me._lblTrqUnit_5.Name = "_lblTrqUnit_5"
        Me._lblTrqUnit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrqUnit_5.Size = New System.Drawing.Size(41, 17)
        Me._lblTrqUnit_5.TabIndex = 68
        Me._lblTrqUnit_5.Text = "kgf・m"
        Me._lblTrqUnit_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrqUnit_4
        '
        Me._lblTrqUnit_4.BackColor = System.Drawing.Color.Transparent
        Me._lblTrqUnit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrqUnit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrqUnit_4.Location = New System.Drawing.Point(416, 360)
        Me._lblTrqUnit_4.Name = "_lblTrqUnit_4"
        Me._lblTrqUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrqUnit_4.Size = New System.Drawing.Size(41, 17)
        Me._lblTrqUnit_4.TabIndex = 67
        Me._lblTrqUnit_4.Text = "kgf・m"
        Me._lblTrqUnit_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrqUnit_3
        '
        Me._lblTrqUnit_3.BackColor = System.Drawing.Color.Transparent
        Me._lblTrqUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrqUnit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrqUnit_3.Location = New System.Drawing.Point(360, 360)
        Me._lblTrqUnit_3.Name = "_lblTrqUnit_3"
        Me._lblTrqUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrqUnit_3.Size = New System.Drawing.Size(41, 17)
        Me._lblTrqUnit_3.TabIndex = 66
        Me._lblTrqUnit_3.Text = "kgf・m"
        Me._lblTrqUnit_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrqUnit_2
        '
        Me._lblTrqUnit_2.BackColor = System.Drawing.Color.Transparent
        Me._lblTrqUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrqUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrqUnit_2.Location = New System.Drawing.Point(304, 360)
        Me._lblTrqUnit_2.Name = "_lblTrqUnit_2"
        Me._lblTrqUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrqUnit_2.Size = New System.Drawing.Size(41, 17)
        Me._lblTrqUnit_2.TabIndex = 65
        Me._lblTrqUnit_2.Text = "kgf・m"
        Me._lblTrqUnit_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrqUnit_1
        '
        Me._lblTrqUnit_1.BackColor = System.Drawing.Color.Transparent
        Me._lblTrqUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrqUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrqUnit_1.Location = New System.Drawing.Point(248, 360)
        Me._lblTrqUnit_1.Name = "_lblTrqUnit_1"
        Me._lblTrqUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrqUnit_1.Size = New System.Drawing.Size(41, 17)
        Me._lblTrqUnit_1.TabIndex = 64
        Me._lblTrqUnit_1.Text = "kgf・m"
        Me._lblTrqUnit_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGD2unit
        '
        Me.lblGD2unit.AutoSize = True
        Me.lblGD2unit.BackColor = System.Drawing.Color.Transparent
        Me.lblGD2unit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGD2unit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGD2unit.Location = New System.Drawing.Point(376, 80)
        Me.lblGD2unit.Name = "lblGD2unit"
        Me.lblGD2unit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGD2unit.Size = New System.Drawing.Size(26, 12)
        Me.lblGD2unit.TabIndex = 63
        Me.lblGD2unit.Text = "N_m"
        '
        'lblGD2indi
        '
        Me.lblGD2indi.AutoSize = True
        Me.lblGD2indi.BackColor = System.Drawing.Color.Transparent
        Me.lblGD2indi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGD2indi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGD2indi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGD2indi.Location = New System.Drawing.Point(336, 80)
        Me.lblGD2indi.Name = "lblGD2indi"
        Me.lblGD2indi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGD2indi.Size = New System.Drawing.Size(26, 12)
        Me.lblGD2indi.TabIndex = 62
        Me.lblGD2indi.Text = "100"
        '
        'lblGD2
        '
        Me.lblGD2.AutoSize = True
        Me.lblGD2.BackColor = System.Drawing.Color.Transparent
        Me.lblGD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGD2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGD2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGD2.Location = New System.Drawing.Point(256, 80)
        Me.lblGD2.Name = "lblGD2"
        Me.lblGD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGD2.Size = New System.Drawing.Size(47, 11)
        Me.lblGD2.TabIndex = 61
        Me.lblGD2.Text = "GD2  ："
        '
        '_lblTempUnit_1
        '
        Me._lblTempUnit_1.AutoSize = True
        Me._lblTempUnit_1.BackColor = System.Drawing.Color.Transparent
        Me._lblTempUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempUnit_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTempUnit_1.Location = New System.Drawing.Point(376, 48)
        Me._lblTempUnit_1.Name = "_lblTempUnit_1"
        Me._lblTempUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempUnit_1.Size = New System.Drawing.Size(31, 12)
        Me._lblTempUnit_1.TabIndex = 60
        Me._lblTempUnit_1.Text = "degC"
        '
        '_lblRemark_10
        '
        Me._lblRemark_10.AutoSize = True
        Me._lblRemark_10.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_10.Location = New System.Drawing.Point(24, 688)
        Me._lblRemark_10.Name = "_lblRemark_10"
        Me._lblRemark_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_10.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_10.TabIndex = 59
        Me._lblRemark_10.Text = "1"
        '
        '_lblRemark_9
        '
        Me._lblRemark_9.AutoSize = True
        Me._lblRemark_9.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_9.Location = New System.Drawing.Point(24, 672)
        Me._lblRemark_9.Name = "_lblRemark_9"
        Me._lblRemark_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_9.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_9.TabIndex = 58
        Me._lblRemark_9.Text = "1"
        '
        '_lblRemark_8
        '
        Me._lblRemark_8.AutoSize = True
        Me._lblRemark_8.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_8.Location = New System.Drawing.Point(24, 656)
        Me._lblRemark_8.Name = "_lblRemark_8"
        Me._lblRemark_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_8.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_8.TabIndex = 57
        Me._lblRemark_8.Text = "1"
        '
        '_lblRemark_7
        '
        Me._lblRemark_7.AutoSize = True
        Me._lblRemark_7.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_7.Location = New System.Drawing.Point(24, 640)
        Me._lblRemark_7.Name = "_lblRemark_7"
        Me._lblRemark_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_7.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_7.TabIndex = 56
        Me._lblRemark_7.Text = "1"
        '
        '_lblRemark_6
        '
        Me._lblRemark_6.AutoSize = True
        Me._lblRemark_6.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_6.Location = New System.Drawing.Point(24, 624)
        Me._lblRemark_6.Name = "_lblRemark_6"
        Me._lblRemark_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_6.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_6.TabIndex = 55
        Me._lblRemark_6.Text = "1"
        '
        '_lblRemark_5
        '
        Me._lblRemark_5.AutoSize = True
        Me._lblRemark_5.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_5.Location = New System.Drawing.Point(24, 608)
        Me._lblRemark_5.Name = "_lblRemark_5"
        Me._lblRemark_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_5.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_5.TabIndex = 54
        Me._lblRemark_5.Text = "1"
        '
        '_lblRemark_4
        '
        Me._lblRemark_4.AutoSize = True
        Me._lblRemark_4.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_4.Location = New System.Drawing.Point(24, 584)
        Me._lblRemark_4.Name = "_lblRemark_4"
        Me._lblRemark_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_4.Size = New System.Drawing.Size(11, 12)
        Me._lblRemark_4.TabIndex = 53
        Me._lblRemark_4.Text = "1"
        '
        '_lblRemark_3
        '
        Me._lblRemark_3.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_3.Location = New System.Drawing.Point(24, 552)
        Me._lblRemark_3.Name = "_lblRemark_3"
        Me._lblRemark_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_3.Size = New System.Drawing.Size(510, 29)
        Me._lblRemark_3.TabIndex = 52
        Me._lblRemark_3.Text = "1"
        '
        '_lblRemark_2
        '
        Me._lblRemark_2.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_2.Location = New System.Drawing.Point(24, 520)
        Me._lblRemark_2.Name = "_lblRemark_2"
        Me._lblRemark_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_2.Size = New System.Drawing.Size(510, 29)
        Me._lblRemark_2.TabIndex = 51
        Me._lblRemark_2.Text = "1"
        '
        '_lblRemark_1
        '
        Me._lblRemark_1.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_1.Location = New System.Drawing.Point(24, 488)
        Me._lblRemark_1.Name = "_lblRemark_1"
        Me._lblRemark_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_1.Size = New System.Drawing.Size(510, 29)
        Me._lblRemark_1.TabIndex = 50
        Me._lblRemark_1.Text = "1"
        '
        '_lblRemark_0
        '
        Me._lblRemark_0.BackColor = System.Drawing.Color.Transparent
        Me._lblRemark_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRemark_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblRemark_0.Location = New System.Drawing.Point(24, 456)
        Me._lblRemark_0.Name = "_lblRemark_0"
        Me._lblRemark_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRemark_0.Size = New System.Drawing.Size(518, 29)
        Me._lblRemark_0.TabIndex = 49
        Me._lblRemark_0.Text = "1"
        '
        '_lblTrqUnit_0
        '
        Me._lblTrqUnit_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTrqUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrqUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTrqUnit_0.Location = New System.Drawing.Point(192, 360)
        Me._lblTrqUnit_0.Name = "_lblTrqUnit_0"
        Me._lblTrqUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrqUnit_0.Size = New System.Drawing.Size(41, 17)
        Me._lblTrqUnit_0.TabIndex = 47
        Me._lblTrqUnit_0.Text = "kgf・m"
        Me._lblTrqUnit_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEdition
        '
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdition.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEdition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEdition.Location = New System.Drawing.Point(496, 41)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(34, 19)
        Me.lblEdition.TabIndex = 46
        Me.lblEdition.Text = "Label1"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTeIndi
        '
        Me.lblTeIndi.AutoSize = True
        Me.lblTeIndi.BackColor = System.Drawing.Color.Transparent
        Me.lblTeIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTeIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTeIndi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTeIndi.Location = New System.Drawing.Point(336, 64)
        Me.lblTeIndi.Name = "lblTeIndi"
        Me.lblTeIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTeIndi.Size = New System.Drawing.Size(36, 12)
        Me.lblTeIndi.TabIndex = 45
        Me.lblTeIndi.Text = "-30.0"
        '
        'lblComment
        '
        Me.lblComment.AutoSize = True
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblComment.Location = New System.Drawing.Point(16, 112)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComment.Size = New System.Drawing.Size(65, 11)
        Me.lblComment.TabIndex = 43
        Me.lblComment.Text = "コメント："
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRpmUnit
        '
        Me.lblRpmUnit.AutoSize = True
        Me.lblRpmUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblRpmUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRpmUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRpmUnit.Location = New System.Drawing.Point(168, 80)
        Me.lblRpmUnit.Name = "lblRpmUnit"
        Me.lblRpmUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRpmUnit.Size = New System.Drawing.Size(35, 12)
        Me.lblRpmUnit.TabIndex = 41
        Me.lblRpmUnit.Text = "min-1"
        '
        'lblEqStat
        '
        Me.lblEqStat.AutoSize = True
        Me.lblEqStat.BackColor = System.Drawing.Color.Transparent
        Me.lblEqStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEqStat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEqStat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEqStat.Location = New System.Drawing.Point(16, 416)
        Me.lblEqStat.Name = "lblEqStat"
        Me.lblEqStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEqStat.Size = New System.Drawing.Size(77, 13)
        Me.lblEqStat.TabIndex = 40
        Me.lblEqStat.Text = "2.均圧起動"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTo.Location = New System.Drawing.Point(190, 392)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTo.Size = New System.Drawing.Size(22, 12)
        Me.lblTo.TabIndex = 39
        Me.lblTo.Text = "5.5"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblNothing_4
        '
        Me._lblNothing_4.AutoSize = True
        Me._lblNothing_4.BackColor = System.Drawing.Color.Transparent
        Me._lblNothing_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNothing_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNothing_4.Location = New System.Drawing.Point(261, 392)
        Me._lblNothing_4.Name = "_lblNothing_4"
        Me._lblNothing_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNothing_4.Size = New System.Drawing.Size(11, 12)
        Me._lblNothing_4.TabIndex = 38
        Me._lblNothing_4.Text = "-"
        Me._lblNothing_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblToL
        '
        Me.lblToL.AutoSize = True
        Me.lblToL.BackColor = System.Drawing.Color.Transparent
        Me.lblToL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblToL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblToL.Location = New System.Drawing.Point(310, 392)
        Me.lblToL.Name = "lblToL"
        Me.lblToL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToL.Size = New System.Drawing.Size(22, 12)
        Me.lblToL.TabIndex = 37
        Me.lblToL.Text = "5.5"
        Me.lblToL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblNothing_3
        '
        Me._lblNothing_3.AutoSize = True
        Me._lblNothing_3.BackColor = System.Drawing.Color.Transparent
        Me._lblNothing_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNothing_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNothing_3.Location = New System.Drawing.Point(373, 392)
        Me._lblNothing_3.Name = "_lblNothing_3"
        Me._lblNothing_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNothing_3.Size = New System.Drawing.Size(11, 12)
        Me._lblNothing_3.TabIndex = 36
        Me._lblNothing_3.Text = "-"
        Me._lblNothing_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTu
        '
        Me.lblTu.AutoSize = True
        Me.lblTu.BackColor = System.Drawing.Color.Transparent
        Me.lblTu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTu.Location = New System.Drawing.Point(424, 405)
        Me.lblTu.Name = "lblTu"
        Me.lblTu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTu.Size = New System.Drawing.Size(22, 12)
        Me.lblTu.TabIndex = 35
        Me.lblTu.Text = "5.5"
        Me.lblTu.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTf
        '
        Me.lblTf.AutoSize = True
        Me.lblTf.BackColor = System.Drawing.Color.Transparent
        Me.lblTf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTf.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTf.Location = New System.Drawing.Point(480, 405)
        Me.lblTf.Name = "lblTf"
        Me.lblTf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTf.Size = New System.Drawing.Size(22, 12)
        Me.lblTf.TabIndex = 34
        Me.lblTf.Text = "5.5"
        Me.lblTf.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblNothing_2
        '
        Me._lblNothing_2.AutoSize = True
        Me._lblNothing_2.BackColor = System.Drawing.Color.Transparent
        Me._lblNothing_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNothing_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNothing_2.Location = New System.Drawing.Point(197, 416)
        Me._lblNothing_2.Name = "_lblNothing_2"
        Me._lblNothing_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNothing_2.Size = New System.Drawing.Size(11, 12)
        Me._lblNothing_2.TabIndex = 33
        Me._lblNothing_2.Text = "-"
        Me._lblNothing_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTb
        '
        Me.lblTb.AutoSize = True
        Me.lblTb.BackColor = System.Drawing.Color.Transparent
        Me.lblTb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTb.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTb.Location = New System.Drawing.Point(254, 416)
        Me.lblTb.Name = "lblTb"
        Me.lblTb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTb.Size = New System.Drawing.Size(22, 12)
        Me.lblTb.TabIndex = 32
        Me.lblTb.Text = "5.5"
        Me.lblTb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblNothing_1
        '
        Me._lblNothing_1.AutoSize = True
        Me._lblNothing_1.BackColor = System.Drawing.Color.Transparent
        Me._lblNothing_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNothing_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblNothing_1.Location = New System.Drawing.Point(317, 416)
        Me._lblNothing_1.Name = "_lblNothing_1"
        Me._lblNothing_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNothing_1.Size = New System.Drawing.Size(11, 12)
        Me._lblNothing_1.TabIndex = 31
        Me._lblNothing_1.Text = "-"
        Me._lblNothing_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTbL
        '
        Me.lblTbL.AutoSize = True
        Me.lblTbL.BackColor = System.Drawing.Color.Transparent
        Me.lblTbL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTbL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTbL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTbL.Location = New System.Drawing.Point(366, 416)
        Me.lblTbL.Name = "lblTbL"
        Me.lblTbL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTbL.Size = New System.Drawing.Size(22, 12)
        Me.lblTbL.TabIndex = 30
        Me.lblTbL.Text = "5.5"
        Me.lblTbL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_12
        '
        Me._lblTrq_12.AutoSize = True
        Me._lblTrq_12.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_12.Location = New System.Drawing.Point(480, 344)
        Me._lblTrq_12.Name = "_lblTrq_12"
        Me._lblTrq_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_12.Size = New System.Drawing.Size(18, 12)
        Me._lblTrq_12.TabIndex = 29
        Me._lblTrq_12.Text = "Tf"
        Me._lblTrq_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_11
        '
        Me._lblTrq_11.AutoSize = True
        Me._lblTrq_11.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_11.Location = New System.Drawing.Point(424, 344)
        Me._lblTrq_11.Name = "_lblTrq_11"
        Me._lblTrq_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_11.Size = New System.Drawing.Size(20, 12)
        Me._lblTrq_11.TabIndex = 28
        Me._lblTrq_11.Text = "Tu"
        Me._lblTrq_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_10
        '
        Me._lblTrq_10.AutoSize = True
        Me._lblTrq_10.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_10.Location = New System.Drawing.Point(368, 344)
        Me._lblTrq_10.Name = "_lblTrq_10"
        Me._lblTrq_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_10.Size = New System.Drawing.Size(27, 12)
        Me._lblTrq_10.TabIndex = 27
        Me._lblTrq_10.Text = "TbL"
        Me._lblTrq_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_9
        '
        Me._lblTrq_9.AutoSize = True
        Me._lblTrq_9.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_9.Location = New System.Drawing.Point(312, 344)
        Me._lblTrq_9.Name = "_lblTrq_9"
        Me._lblTrq_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_9.Size = New System.Drawing.Size(27, 12)
        Me._lblTrq_9.TabIndex = 26
        Me._lblTrq_9.Text = "ToL"
        Me._lblTrq_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_8
        '
        Me._lblTrq_8.AutoSize = True
        Me._lblTrq_8.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_8.Location = New System.Drawing.Point(256, 344)
        Me._lblTrq_8.Name = "_lblTrq_8"
        Me._lblTrq_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_8.Size = New System.Drawing.Size(20, 12)
        Me._lblTrq_8.TabIndex = 25
        Me._lblTrq_8.Text = "Tb"
        Me._lblTrq_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_7
        '
        Me._lblTrq_7.AutoSize = True
        Me._lblTrq_7.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_7.Location = New System.Drawing.Point(200, 344)
        Me._lblTrq_7.Name = "_lblTrq_7"
        Me._lblTrq_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_7.Size = New System.Drawing.Size(20, 12)
        Me._lblTrq_7.TabIndex = 24
        Me._lblTrq_7.Text = "To"
        Me._lblTrq_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCondition
        '
        Me.lblCondition.AutoSize = True
        Me.lblCondition.BackColor = System.Drawing.Color.Transparent
        Me.lblCondition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCondition.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCondition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCondition.Location = New System.Drawing.Point(16, 352)
        Me.lblCondition.Name = "lblCondition"
        Me.lblCondition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCondition.Size = New System.Drawing.Size(29, 11)
        Me.lblCondition.TabIndex = 23
        Me.lblCondition.Text = "条件"
        '
        'lblUnloadStat
        '
        Me.lblUnloadStat.AutoSize = True
        Me.lblUnloadStat.BackColor = System.Drawing.Color.Transparent
        Me.lblUnloadStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnloadStat.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnloadStat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUnloadStat.Location = New System.Drawing.Point(16, 392)
        Me.lblUnloadStat.Name = "lblUnloadStat"
        Me.lblUnloadStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnloadStat.Size = New System.Drawing.Size(105, 13)
        Me.lblUnloadStat.TabIndex = 22
        Me.lblUnloadStat.Text = "1.最低負荷起動"
        '
        'lblRpmIndi
        '
        Me.lblRpmIndi.AutoSize = True
        Me.lblRpmIndi.BackColor = System.Drawing.Color.Transparent
        Me.lblRpmIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRpmIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRpmIndi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRpmIndi.Location = New System.Drawing.Point(128, 80)
        Me.lblRpmIndi.Name = "lblRpmIndi"
        Me.lblRpmIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRpmIndi.Size = New System.Drawing.Size(33, 12)
        Me.lblRpmIndi.TabIndex = 21
        Me.lblRpmIndi.Text = "1200"
        '
        'lblRpm
        '
        Me.lblRpm.AutoSize = True
        Me.lblRpm.BackColor = System.Drawing.Color.Transparent
        Me.lblRpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRpm.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRpm.Location = New System.Drawing.Point(64, 80)
        Me.lblRpm.Name = "lblRpm"
        Me.lblRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRpm.Size = New System.Drawing.Size(65, 11)
        Me.lblRpm.TabIndex = 20
        Me.lblRpm.Text = "回転数  ："
        '
        '_lblTempUnit_0
        '
        Me._lblTempUnit_0.AutoSize = True
        Me._lblTempUnit_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTempUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempUnit_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTempUnit_0.Location = New System.Drawing.Point(376, 64)
        Me._lblTempUnit_0.Name = "_lblTempUnit_0"
        Me._lblTempUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempUnit_0.Size = New System.Drawing.Size(31, 12)
        Me._lblTempUnit_0.TabIndex = 19
        Me._lblTempUnit_0.Text = "degC"
        '
        'lblTcIndi
        '
        Me.lblTcIndi.AutoSize = True
        Me.lblTcIndi.BackColor = System.Drawing.Color.Transparent
        Me.lblTcIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTcIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTcIndi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTcIndi.Location = New System.Drawing.Point(336, 48)
        Me.lblTcIndi.Name = "lblTcIndi"
        Me.lblTcIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTcIndi.Size = New System.Drawing.Size(29, 12)
        Me.lblTcIndi.TabIndex = 18
        Me.lblTcIndi.Text = "40.0"
        '
        'lblRefIndi
        '
        Me.lblRefIndi.AutoSize = True
        Me.lblRefIndi.BackColor = System.Drawing.Color.Transparent
        Me.lblRefIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRefIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRefIndi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRefIndi.Location = New System.Drawing.Point(128, 48)
        Me.lblRefIndi.Name = "lblRefIndi"
        Me.lblRefIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRefIndi.Size = New System.Drawing.Size(28, 12)
        Me.lblRefIndi.TabIndex = 17
        Me.lblRefIndi.Text = "R22"
        '
        'lblModelIndi
        '
        Me.lblModelIndi.AutoSize = True
        Me.lblModelIndi.BackColor = System.Drawing.Color.Transparent
        Me.lblModelIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblModelIndi.Location = New System.Drawing.Point(128, 64)
        Me.lblModelIndi.Name = "lblModelIndi"
        Me.lblModelIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndi.Size = New System.Drawing.Size(60, 12)
        Me.lblModelIndi.TabIndex = 16
        Me.lblModelIndi.Text = "F124WB2"
        '
        'lblTe
        '
        Me.lblTe.AutoSize = True
        Me.lblTe.BackColor = System.Drawing.Color.Transparent
        Me.lblTe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTe.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTe.Location = New System.Drawing.Point(256, 64)
        Me.lblTe.Name = "lblTe"
        Me.lblTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTe.Size = New System.Drawing.Size(65, 11)
        Me.lblTe.TabIndex = 15
        Me.lblTe.Text = "蒸発温度："
        '
        'lblTc
        '
        Me.lblTc.AutoSize = True
        Me.lblTc.BackColor = System.Drawing.Color.Transparent
        Me.lblTc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTc.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTc.Location = New System.Drawing.Point(256, 48)
        Me.lblTc.Name = "lblTc"
        Me.lblTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTc.Size = New System.Drawing.Size(65, 11)
        Me.lblTc.TabIndex = 14
        Me.lblTc.Text = "凝縮温度　"
        '
        'lblRef
        '
        Me.lblRef.AutoSize = True
        Me.lblRef.BackColor = System.Drawing.Color.Transparent
        Me.lblRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRef.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRef.Location = New System.Drawing.Point(64, 48)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRef.Size = New System.Drawing.Size(65, 11)
        Me.lblRef.TabIndex = 13
        Me.lblRef.Text = "冷媒    ："
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblModel.Location = New System.Drawing.Point(64, 64)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(65, 11)
        Me.lblModel.TabIndex = 12
        Me.lblModel.Text = "機種名  ："
        '
        '_lblTrq_0
        '
        Me._lblTrq_0.AutoSize = True
        Me._lblTrq_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_0.Location = New System.Drawing.Point(98, 144)
        Me._lblTrq_0.Name = "_lblTrq_0"
        Me._lblTrq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_0.Size = New System.Drawing.Size(41, 11)
        Me._lblTrq_0.TabIndex = 11
        Me._lblTrq_0.Text = "トルク"
        Me._lblTrq_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblTrq_5
        '
        Me._lblTrq_5.AutoSize = True
        Me._lblTrq_5.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_5.Location = New System.Drawing.Point(408, 136)
        Me._lblTrq_5.Name = "_lblTrq_5"
        Me._lblTrq_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_5.Size = New System.Drawing.Size(18, 12)
        Me._lblTrq_5.TabIndex = 10
        Me._lblTrq_5.Text = "Tf"
        '
        '_lblTrq_6
        '
        Me._lblTrq_6.AutoSize = True
        Me._lblTrq_6.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_6.Location = New System.Drawing.Point(408, 184)
        Me._lblTrq_6.Name = "_lblTrq_6"
        Me._lblTrq_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_6.Size = New System.Drawing.Size(20, 12)
        Me._lblTrq_6.TabIndex = 9
        Me._lblTrq_6.Text = "Tu"
        '
        '_lblTrq_1
        '
        Me._lblTrq_1.AutoSize = True
        Me._lblTrq_1.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_1.Location = New System.Drawing.Point(96, 192)
        Me._lblTrq_1.Name = "_lblTrq_1"
        Me._lblTrq_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_1.Size = New System.Drawing.Size(20, 12)
        Me._lblTrq_1.TabIndex = 8
        Me._lblTrq_1.Text = "To"
        Me._lblTrq_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblTrq_3
        '
        Me._lblTrq_3.AutoSize = True
        Me._lblTrq_3.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_3.Location = New System.Drawing.Point(96, 248)
        Me._lblTrq_3.Name = "_lblTrq_3"
        Me._lblTrq_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_3.Size = New System.Drawing.Size(20, 12)
        Me._lblTrq_3.TabIndex = 7
        Me._lblTrq_3.Text = "Tb"
        Me._lblTrq_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblTrq_2
        '
        Me._lblTrq_2.AutoSize = True
        Me._lblTrq_2.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_2.Location = New System.Drawing.Point(96, 216)
        Me._lblTrq_2.Name = "_lblTrq_2"
        Me._lblTrq_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_2.Size = New System.Drawing.Size(27, 12)
        Me._lblTrq_2.TabIndex = 6
        Me._lblTrq_2.Text = "ToL"
        Me._lblTrq_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblTrq_4
        '
        Me._lblTrq_4.AutoSize = True
        Me._lblTrq_4.BackColor = System.Drawing.Color.Transparent
        Me._lblTrq_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTrq_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTrq_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTrq_4.Location = New System.Drawing.Point(96, 272)
        Me._lblTrq_4.Name = "_lblTrq_4"
        Me._lblTrq_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTrq_4.Size = New System.Drawing.Size(27, 12)
        Me._lblTrq_4.TabIndex = 5
        Me._lblTrq_4.Text = "TbL"
        Me._lblTrq_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblSpeed_1
        '
        Me._lblSpeed_1.AutoSize = True
        Me._lblSpeed_1.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblSpeed_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblSpeed_1.Location = New System.Drawing.Point(360, 320)
        Me._lblSpeed_1.Name = "_lblSpeed_1"
        Me._lblSpeed_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_1.Size = New System.Drawing.Size(41, 11)
        Me._lblSpeed_1.TabIndex = 4
        Me._lblSpeed_1.Text = "(定速)"
        Me._lblSpeed_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblSpeed_4
        '
        Me._lblSpeed_4.AutoSize = True
        Me._lblSpeed_4.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblSpeed_4.Location = New System.Drawing.Point(368, 304)
        Me._lblSpeed_4.Name = "_lblSpeed_4"
        Me._lblSpeed_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_4.Size = New System.Drawing.Size(19, 12)
        Me._lblSpeed_4.TabIndex = 3
        Me._lblSpeed_4.Text = "1.0"
        Me._lblSpeed_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblSpeed_3
        '
        Me._lblSpeed_3.AutoSize = True
        Me._lblSpeed_3.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblSpeed_3.Location = New System.Drawing.Point(185, 304)
        Me._lblSpeed_3.Name = "_lblSpeed_3"
        Me._lblSpeed_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_3.Size = New System.Drawing.Size(19, 12)
        Me._lblSpeed_3.TabIndex = 2
        Me._lblSpeed_3.Text = "0.2"
        Me._lblSpeed_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblSpeed_2
        '
        Me._lblSpeed_2.AutoSize = True
        Me._lblSpeed_2.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblSpeed_2.Location = New System.Drawing.Point(137, 304)
        Me._lblSpeed_2.Name = "_lblSpeed_2"
        Me._lblSpeed_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_2.Size = New System.Drawing.Size(19, 12)
        Me._lblSpeed_2.TabIndex = 1
        Me._lblSpeed_2.Text = "0.0"
        Me._lblSpeed_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblSpeed_0
        '
        Me._lblSpeed_0.AutoSize = True
        Me._lblSpeed_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSpeed_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSpeed_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblSpeed_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblSpeed_0.Location = New System.Drawing.Point(232, 308)
        Me._lblSpeed_0.Name = "_lblSpeed_0"
        Me._lblSpeed_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSpeed_0.Size = New System.Drawing.Size(65, 11)
        Me._lblSpeed_0.TabIndex = 0
        Me._lblSpeed_0.Text = "回転数比→"
        Me._lblSpeed_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmRstrq
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(536, 718)
        Me.Controls.Add(Me._fraLine_0)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.cboTrq)
        Me.Controls.Add(Me._lblTrqUnit_5)
        Me.Controls.Add(Me._lblTrqUnit_4)
        Me.Controls.Add(Me._lblTrqUnit_3)
        Me.Controls.Add(Me._lblTrqUnit_2)
        Me.Controls.Add(Me._lblTrqUnit_1)
        Me.Controls.Add(Me.lblGD2unit)
        Me.Controls.Add(Me.lblGD2indi)
        Me.Controls.Add(Me.lblGD2)
        Me.Controls.Add(Me._lblTempUnit_1)
        Me.Controls.Add(Me._lblRemark_10)
        Me.Controls.Add(Me._lblRemark_9)
        Me.Controls.Add(Me._lblRemark_8)
        Me.Controls.Add(Me._lblRemark_7)
        Me.Controls.Add(Me._lblRemark_6)
        Me.Controls.Add(Me._lblRemark_5)
        Me.Controls.Add(Me._lblRemark_4)
        Me.Controls.Add(Me._lblRemark_3)
        Me.Controls.Add(Me._lblRemark_2)
        Me.Controls.Add(Me._lblRemark_1)
        Me.Controls.Add(Me._lblRemark_0)
        Me.Controls.Add(Me._lblTrqUnit_0)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.lblTeIndi)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.lblRpmUnit)
        Me.Controls.Add(Me.lblEqStat)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me._lblNothing_4)
        Me.Controls.Add(Me.lblToL)
        Me.Controls.Add(Me._lblNothing_3)
        Me.Controls.Add(Me.lblTu)
        Me.Controls.Add(Me.lblTf)
        Me.Controls.Add(Me._lblNothing_2)
        Me.Controls.Add(Me.lblTb)
        Me.Controls.Add(Me._lblNothing_1)
        Me.Controls.Add(Me.lblTbL)
        Me.Controls.Add(Me._lblTrq_12)
        Me.Controls.Add(Me._lblTrq_11)
        Me.Controls.Add(Me._lblTrq_10)
        Me.Controls.Add(Me._lblTrq_9)
        Me.Controls.Add(Me._lblTrq_8)
        Me.Controls.Add(Me._lblTrq_7)
        Me.Controls.Add(Me.lblCondition)
        Me.Controls.Add(Me.lblUnloadStat)
        Me.Controls.Add(Me.lblRpmIndi)
        Me.Controls.Add(Me.lblRpm)
        Me.Controls.Add(Me._lblTempUnit_0)
        Me.Controls.Add(Me.lblTcIndi)
        Me.Controls.Add(Me.lblRefIndi)
        Me.Controls.Add(Me.lblModelIndi)
        Me.Controls.Add(Me.lblTe)
        Me.Controls.Add(Me.lblTc)
        Me.Controls.Add(Me.lblRef)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me._lblTrq_0)
        Me.Controls.Add(Me._lblTrq_5)
        Me.Controls.Add(Me._lblTrq_6)
        Me.Controls.Add(Me._lblTrq_1)
        Me.Controls.Add(Me._lblTrq_3)
        Me.Controls.Add(Me._lblTrq_2)
        Me.Controls.Add(Me._lblTrq_4)
        Me.Controls.Add(Me._lblSpeed_1)
        Me.Controls.Add(Me._lblSpeed_4)
        Me.Controls.Add(Me._lblSpeed_3)
        Me.Controls.Add(Me._lblSpeed_2)
        Me.Controls.Add(Me._lblSpeed_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(54, 65)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRstrq"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " "
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
