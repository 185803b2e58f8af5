Namespace RecipW
Partial Class frmResin
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResin))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me._cliticalLine_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Linint = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPrs = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPe = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPc = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linL4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linG1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linG2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linG3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linL2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linL1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linL3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linExp = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linCon = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linEva = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linP = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linH = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReCom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReSepa = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScrew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScroll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuf1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuIndi = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuUnit_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuUnit_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuUnit_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnucustmize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOilCooler = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuOilCoolerType_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuOilCoolerType_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuOilCoolerType_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGCSet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuf2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCalc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUSIndi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDropPress = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefprop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRTh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJHRf = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRSTrq = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGD2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionA1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectModel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionB = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVSetting = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuValve_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuValve_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuValve_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProtect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEv = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOilcon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCoeff = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefpropB = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOldSeries = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPsetting = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPerformance_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPerformance_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPerformance_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPerformance_3 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuPerformance_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOperate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdition = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCbtn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuManu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOil = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutFormProtect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuF3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInitFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpVersionInfo = New System.Windows.Forms.ToolStripMenuItem
        Me._fraLine_1 = New System.Windows.Forms.GroupBox
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdIndi = New System.Windows.Forms.Button
        Me.cboKW = New System.Windows.Forms.ComboBox
        Me.cboRT = New System.Windows.Forms.ComboBox
        Me.txtSc = New System.Windows.Forms.TextBox
        Me.txtSh = New System.Windows.Forms.TextBox
        Me.txtPe = New System.Windows.Forms.TextBox
        Me.txtTe = New System.Windows.Forms.TextBox
        Me.txtPc = New System.Windows.Forms.TextBox
        Me.txtTc = New System.Windows.Forms.TextBox
        Me.cboSc = New System.Windows.Forms.ComboBox
        Me.cboSh = New System.Windows.Forms.ComboBox
        Me.cboPe = New System.Windows.Forms.ComboBox
        Me.cboTe = New System.Windows.Forms.ComboBox
        Me.cboPc = New System.Windows.Forms.ComboBox
        Me.cboTc = New System.Windows.Forms.ComboBox
        Me.cboRef = New System.Windows.Forms.ComboBox
        Me.fraComp = New System.Windows.Forms.GroupBox
        Me.cboSeri = New System.Windows.Forms.ComboBox
        Me.cboCyl = New System.Windows.Forms.ComboBox
        Me.txtRpm = New System.Windows.Forms.TextBox
        Me.cboLoad = New System.Windows.Forms.ComboBox
        Me.cmdCalc = New System.Windows.Forms.Button
        Me.lblRpm = New System.Windows.Forms.Label
        Me.lblLoad = New System.Windows.Forms.Label
        Me.lblURpm = New System.Windows.Forms.Label
        Me.lblULoad = New System.Windows.Forms.Label
        Me.lblCyl = New System.Windows.Forms.Label
        Me.lblSeri = New System.Windows.Forms.Label
        Me.fraSelect = New System.Windows.Forms.GroupBox
        Me._btnSelect_1 = New System.Windows.Forms.Button
        Me._btnSelect_0 = New System.Windows.Forms.Button
        Me.cboRequiredRT = New System.Windows.Forms.ComboBox
        Me.txtRequiredRT = New System.Windows.Forms.TextBox
        Me.cboSelectModel = New System.Windows.Forms.ComboBox
        Me.lblRquiredRT = New System.Windows.Forms.Label
        Me.lblSelectModel = New System.Windows.Forms.Label
        Me.cboGCout = New System.Windows.Forms.ComboBox
        Me.txtGCOut = New System.Windows.Forms.TextBox
        Me.lblSpecial = New System.Windows.Forms.Label
        Me.lblOcIndi = New System.Windows.Forms.Label
        Me.lblOc = New System.Windows.Forms.Label
        Me.lblEdition = New System.Windows.Forms.Label
        Me.lblEnt = New System.Windows.Forms.Label
        Me.lblPrs = New System.Windows.Forms.Label
        Me.lblResult = New System.Windows.Forms.Label
        Me.lblKW = New System.Windows.Forms.Label
        Me.lblRT = New System.Windows.Forms.Label
        Me.lblRTIndi = New System.Windows.Forms.Label
        Me.lblKwIndi = New System.Windows.Forms.Label
        Me.lblModelIndi = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.lblRef = New System.Windows.Forms.Label
        Me._fraLine_0 = New System.Windows.Forms.GroupBox
        Me.ctlProject1 = New CalroLio.Project.ctlProject
        Me.MainMenu1.SuspendLayout()
        Me.fraComp.SuspendLayout()
        Me.fraSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me._cliticalLine_6, Me._cliticalLine_0, Me._cliticalLine_5, Me._cliticalLine_4, Me._cliticalLine_3, Me._cliticalLine_2, Me._cliticalLine_1, Me.Linint, Me.linPrs, Me.linPe, Me.linPc, Me.linL4, Me.linG1, Me.linG2, Me.linG3, Me.linL2, Me.linL1, Me.linL3, Me.linExp, Me.linCon, Me.linEva, Me.linP, Me.linH})
        Me.ShapeContainer1.Size = New System.Drawing.Size(591, 390)
        Me.ShapeContainer1.TabIndex = 55
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 334
        Me.LineShape2.X2 = 341
        Me.LineShape2.Y1 = 149
        Me.LineShape2.Y2 = 118
        '
        '_cliticalLine_6
        '
        Me._cliticalLine_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_6.Name = "_cliticalLine_6"
        Me._cliticalLine_6.X1 = 321
        Me._cliticalLine_6.X2 = 326
        Me._cliticalLine_6.Y1 = 221
        Me._cliticalLine_6.Y2 = 175
        '
        '_cliticalLine_0
        '
        Me._cliticalLine_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_0.Name = "_cliticalLine_0"
        Me._cliticalLine_0.X1 = 111
        Me._cliticalLine_0.X2 = 148
        Me._cliticalLine_0.Y1 = 236
        Me._cliticalLine_0.Y2 = 168
        '
        '_cliticalLine_5
        '
        Me._cliticalLine_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_5.Name = "_cliticalLine_5"
        Me._cliticalLine_5.X1 = 326
        Me._cliticalLine_5.X2 = 309
        Me._cliticalLine_5.Y1 = 177
        Me._cliticalLine_5.Y2 = 144
        '
        '_cliticalLine_4
        '
        Me._cliticalLine_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_4.Name = "_cliticalLine_4"
        Me._cliticalLine_4.X1 = 309
        Me._cliticalLine_4.X2 = 277
        Me._cliticalLine_4.Y1 = 144
        Me._cliticalLine_4.Y2 = 128
        '
        '_cliticalLine_3
        '
        Me._cliticalLine_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_3.Name = "_cliticalLine_3"
        Me._cliticalLine_3.X1 = 204
        Me._cliticalLine_3.X2 = 278
        Me._cliticalLine_3.Y1 = 128
        Me._cliticalLine_3.Y2 = 128
        '
        '_cliticalLine_2
        '
        Me._cliticalLine_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_2.Name = "_cliticalLine_2"
        Me._cliticalLine_2.X1 = 172
        Me._cliticalLine_2.X2 = 204
        Me._cliticalLine_2.Y1 = 144
        Me._cliticalLine_2.Y2 = 128
        '
        '_cliticalLine_1
        '
        Me._cliticalLine_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me._cliticalLine_1.Name = "_cliticalLine_1"
        Me._cliticalLine_1.X1 = 148
        Me._cliticalLine_1.X2 = 172
        Me._cliticalLine_1.Y1 = 168
        Me._cliticalLine_1.Y2 = 144
        '
        'Linint
        '
        Me.Linint.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Linint.BorderWidth = 2
        Me.Linint.Name = "Linint"
        Me.Linint.X1 = 152
        Me.Linint.X2 = 347
        Me.Linint.Y1 = 164
        Me.Linint.Y2 = 164
        '
        'linPrs
        '
        Me.linPrs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrs.BorderWidth = 2
        Me.linPrs.Name = "linPrs"
        Me.linPrs.X1 = 320
        Me.linPrs.X2 = 374
        Me.linPrs.Y1 = 221
        Me.linPrs.Y2 = 103
        '
        'linPe
        '
        Me.linPe.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPe.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPe.BorderWidth = 2
        Me.linPe.Name = "linPe"
        Me.linPe.X1 = 100
        Me.linPe.X2 = 151
        Me.linPe.Y1 = 222
        Me.linPe.Y2 = 222
        '
        'linPc
        '
        Me.linPc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPc.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPc.BorderWidth = 2
        Me.linPc.Name = "linPc"
        Me.linPc.X1 = 99
        Me.linPc.X2 = 152
        Me.linPc.Y1 = 104
        Me.linPc.Y2 = 104
        '
        'linL4
        '
        Me.linL4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linL4.Name = "linL4"
        Me.linL4.X1 = 186
        Me.linL4.X2 = 206
        Me.linL4.Y1 = 100
        Me.linL4.Y2 = 72
        '
        'linG1
        '
        Me.linG1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linG1.Name = "linG1"
        Me.linG1.X1 = 312
        Me.linG1.X2 = 328
        Me.linG1.Y1 = 255
        Me.linG1.Y2 = 179
        '
        'linG2
        '
        Me.linG2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linG2.Name = "linG2"
        Me.linG2.X1 = 328
        Me.linG2.X2 = 334
        Me.linG2.Y1 = 179
        Me.linG2.Y2 = 150
        '
        'linG3
        '
        Me.linG3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linG3.Name = "linG3"
        Me.linG3.X1 = 341
        Me.linG3.X2 = 349
        Me.linG3.Y1 = 119
        Me.linG3.Y2 = 74
        '
        'linL2
        '
        Me.linL2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linL2.Name = "linL2"
        Me.linL2.X1 = 146
        Me.linL2.X2 = 166
        Me.linL2.Y1 = 176
        Me.linL2.Y2 = 128
        '
        'linL1
        '
        Me.linL1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linL1.Name = "linL1"
        Me.linL1.X1 = 123
        Me.linL1.X2 = 146
        Me.linL1.Y1 = 250
        Me.linL1.Y2 = 176
        '
        'linL3
        '
        Me.linL3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linL3.Name = "linL3"
        Me.linL3.X1 = 166
        Me.linL3.X2 = 186
        Me.linL3.Y1 = 128
        Me.linL3.Y2 = 100
        '
        'linExp
        '
        Me.linExp.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExp.BorderWidth = 2
        Me.linExp.Name = "linExp"
        Me.linExp.X1 = 152
        Me.linExp.X2 = 151
        Me.linExp.Y1 = 104
        Me.linExp.Y2 = 223
        '
        'linCon
        '
        Me.linCon.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linCon.BorderWidth = 2
        Me.linCon.Name = "linCon"
        Me.linCon.X1 = 152
        Me.linCon.X2 = 374
        Me.linCon.Y1 = 104
        Me.linCon.Y2 = 104
        '
        'linEva
        '
        Me.linEva.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEva.BorderWidth = 2
        Me.linEva.Name = "linEva"
        Me.linEva.X1 = 151
        Me.linEva.X2 = 321
        Me.linEva.Y1 = 222
        Me.linEva.Y2 = 222
        '
        'linP
        '
        Me.linP.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linP.BorderWidth = 2
        Me.linP.Name = "linP"
        Me.linP.X1 = 100
        Me.linP.X2 = 100
        Me.linP.Y1 = 48
        Me.linP.Y2 = 273
        '
        'linH
        '
        Me.linH.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linH.BorderWidth = 2
        Me.linH.Name = "linH"
        Me.linH.X1 = 100
        Me.linH.X2 = 374
        Me.linH.Y1 = 272
        Me.linH.Y2 = 272
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuIndi, Me.mnuSet, Me.mnuOptionA, Me.mnuOptionB, Me.mnuOptionC, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(591, 24)
        Me.MainMenu1.TabIndex = 56
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReCom, Me.mnuReSepa, Me.mnuScrew, Me.mnuScroll, Me.mnuf1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(45, 20)
        Me.mnuFile.Text = "ﾌｧｲﾙ"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuReCom
        '
        Me.mnuReCom.Name = "mnuReCom"
        Me.mnuReCom.Size = New System.Drawing.Size(138, 22)
        Me.mnuReCom.Text = "単機二段"
        '
        'mnuReSepa
        '
        Me.mnuReSepa.Name = "mnuReSepa"
        Me.mnuReSepa.Size = New System.Drawing.Size(138, 22)
        Me.mnuReSepa.Text = "組合わせ二段"
        '
        'mnuScrew
        '
        Me.mnuScrew.Name = "mnuScrew"
        Me.mnuScrew.Size = New System.Drawing.Size(138, 22)
        Me.mnuScrew.Text = "スクリュー"
        '
        'mnuScroll
        '
        Me.mnuScroll.Name = "mnuScroll"
        Me.mnuScroll.Size = New System.Drawing.Size(138, 22)
        Me.mnuScroll.Text = "スクロール"
        '
        'mnuf1
        '
        Me.mnuf1.Name = "mnuf1"
        Me.mnuf1.Size = New System.Drawing.Size(135, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(138, 22)
        Me.mnuExit.Text = "終了"
        '
        'mnuIndi
        '
        Me.mnuIndi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuUnit_0, Me._mnuUnit_1, Me._mnuUnit_2, Me.mnuR1, Me.mnucustmize})
        Me.mnuIndi.Name = "mnuIndi"
        Me.mnuIndi.Size = New System.Drawing.Size(41, 20)
        Me.mnuIndi.Text = "表示"
        Me.mnuIndi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_mnuUnit_0
        '
        Me._mnuUnit_0.Name = "_mnuUnit_0"
        Me._mnuUnit_0.Size = New System.Drawing.Size(130, 22)
        Me._mnuUnit_0.Text = "SI"
        '
        '_mnuUnit_1
        '
        Me._mnuUnit_1.Name = "_mnuUnit_1"
        Me._mnuUnit_1.Size = New System.Drawing.Size(130, 22)
        Me._mnuUnit_1.Text = "GI"
        '
        '_mnuUnit_2
        '
        Me._mnuUnit_2.Name = "_mnuUnit_2"
        Me._mnuUnit_2.Size = New System.Drawing.Size(130, 22)
        Me._mnuUnit_2.Text = "FI"
        '
        'mnuR1
        '
        Me.mnuR1.Name = "mnuR1"
        Me.mnuR1.Size = New System.Drawing.Size(127, 6)
        '
        'mnucustmize
        '
        Me.mnucustmize.Name = "mnucustmize"
        Me.mnucustmize.Size = New System.Drawing.Size(130, 22)
        Me.mnucustmize.Text = "カスタマイズ..."
        '
        'mnuSet
        '
        Me.mnuSet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOilCooler, Me.mnuGCSet, Me.mnuf2, Me.mnuCalc})
        Me.mnuSet.Name = "mnuSet"
        Me.mnuSet.Size = New System.Drawing.Size(41, 20)
        Me.mnuSet.Text = "設定"
        Me.mnuSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuOilCooler
        '
        Me.mnuOilCooler.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuOilCoolerType_0, Me._mnuOilCoolerType_1, Me._mnuOilCoolerType_2})
        Me.mnuOilCooler.Name = "mnuOilCooler"
        Me.mnuOilCooler.Size = New System.Drawing.Size(149, 22)
        Me.mnuOilCooler.Text = "ｵｲﾙｸｰﾗｰ"
        '
        '_mnuOilCoolerType_0
        '
        Me._mnuOilCoolerType_0.Checked = True
        Me._mnuOilCoolerType_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._mnuOilCoolerType_0.Name = "_mnuOilCoolerType_0"
        Me._mnuOilCoolerType_0.Size = New System.Drawing.Size(94, 22)
        Me._mnuOilCoolerType_0.Text = "標準"
        '
        '_mnuOilCoolerType_1
        '
        Me._mnuOilCoolerType_1.Name = "_mnuOilCoolerType_1"
        Me._mnuOilCoolerType_1.Size = New System.Drawing.Size(94, 22)
        Me._mnuOilCoolerType_1.Text = "直膨"
        '
        '_mnuOilCoolerType_2
        '
        Me._mnuOilCoolerType_2.Name = "_mnuOilCoolerType_2"
        Me._mnuOilCoolerType_2.Size = New System.Drawing.Size(94, 22)
        Me._mnuOilCoolerType_2.Text = "水冷"
        '
        'mnuGCSet
        '
        Me.mnuGCSet.Name = "mnuGCSet"
        Me.mnuGCSet.Size = New System.Drawing.Size(149, 22)
        Me.mnuGCSet.Text = "ガスクーラー設定"
        '
        'mnuf2
        '
        Me.mnuf2.Name = "mnuf2"
        Me.mnuf2.Size = New System.Drawing.Size(146, 6)
        '
        'mnuCalc
        '
        Me.mnuCalc.Name = "mnuCalc"
        Me.mnuCalc.Size = New System.Drawing.Size(149, 22)
        Me.mnuCalc.Text = "繰り返し計算..."
        '
        'mnuOptionA
        '
        Me.mnuOptionA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUSIndi, Me.mnuSh, Me.mnuDropPress, Me.mnuRef, Me.mnuRefprop, Me.mnuRTh, Me.mnuJHRf, Me.mnuRSTrq, Me.mnuGD2, Me.mnuOptionA1, Me.mnuSelectModel})
        Me.mnuOptionA.Name = "mnuOptionA"
        Me.mnuOptionA.Size = New System.Drawing.Size(54, 20)
        Me.mnuOptionA.Text = "ｵﾌﾟｼｮﾝ"
        Me.mnuOptionA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuUSIndi
        '
        Me.mnuUSIndi.Name = "mnuUSIndi"
        Me.mnuUSIndi.Size = New System.Drawing.Size(247, 22)
        Me.mnuUSIndi.Text = "英語表示"
        '
        'mnuSh
        '
        Me.mnuSh.Enabled = False
        Me.mnuSh.Name = "mnuSh"
        Me.mnuSh.Size = New System.Drawing.Size(247, 22)
        Me.mnuSh.Text = "吸入過熱度..."
        '
        'mnuDropPress
        '
        Me.mnuDropPress.Name = "mnuDropPress"
        Me.mnuDropPress.Size = New System.Drawing.Size(247, 22)
        Me.mnuDropPress.Text = "圧力損失..."
        '
        'mnuRef
        '
        Me.mnuRef.Name = "mnuRef"
        Me.mnuRef.Size = New System.Drawing.Size(247, 22)
        Me.mnuRef.Text = "冷媒追加"
        '
        'mnuRefprop
        '
        Me.mnuRefprop.Name = "mnuRefprop"
        Me.mnuRefprop.Size = New System.Drawing.Size(247, 22)
        Me.mnuRefprop.Text = "冷媒はRefprop6.01（参考）..."
        '
        'mnuRTh
        '
        Me.mnuRTh.Name = "mnuRTh"
        Me.mnuRTh.Size = New System.Drawing.Size(247, 22)
        Me.mnuRTh.Text = "加熱能力表示"
        '
        'mnuJHRf
        '
        Me.mnuJHRf.Name = "mnuJHRf"
        Me.mnuJHRf.Size = New System.Drawing.Size(247, 22)
        Me.mnuJHRf.Text = "ジャケット放熱量表示（フッ素系冷媒）"
        '
        'mnuRSTrq
        '
        Me.mnuRSTrq.Name = "mnuRSTrq"
        Me.mnuRSTrq.Size = New System.Drawing.Size(247, 22)
        Me.mnuRSTrq.Text = "起動トルク..."
        '
        'mnuGD2
        '
        Me.mnuGD2.Name = "mnuGD2"
        Me.mnuGD2.Size = New System.Drawing.Size(247, 22)
        Me.mnuGD2.Text = "Inertia表示"
        '
        'mnuOptionA1
        '
        Me.mnuOptionA1.Name = "mnuOptionA1"
        Me.mnuOptionA1.Size = New System.Drawing.Size(244, 6)
        '
        'mnuSelectModel
        '
        Me.mnuSelectModel.Name = "mnuSelectModel"
        Me.mnuSelectModel.Size = New System.Drawing.Size(247, 22)
        Me.mnuSelectModel.Text = "機種検索"
        '
        'mnuOptionB
        '
        Me.mnuOptionB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVSetting, Me.mnuProtect, Me.mnuEv, Me.mnuOilcon, Me.mnuCoeff, Me.mnuRefpropB, Me.mnuOldSeries, Me.mnuPsetting, Me.mnuOperate, Me.mnuManu})
        Me.mnuOptionB.Name = "mnuOptionB"
        Me.mnuOptionB.Size = New System.Drawing.Size(62, 20)
        Me.mnuOptionB.Text = "ｵﾌﾟｼｮﾝB"
        Me.mnuOptionB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuVSetting
        '
        Me.mnuVSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuValve_0, Me._mnuValve_1, Me._mnuValve_2})
        Me.mnuVSetting.Name = "mnuVSetting"
        Me.mnuVSetting.Size = New System.Drawing.Size(208, 22)
        Me.mnuVSetting.Text = "板弁仕様"
        '
        '_mnuValve_0
        '
        Me._mnuValve_0.Checked = True
        Me._mnuValve_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._mnuValve_0.Name = "_mnuValve_0"
        Me._mnuValve_0.Size = New System.Drawing.Size(102, 22)
        Me._mnuValve_0.Text = "標準"
        '
        '_mnuValve_1
        '
        Me._mnuValve_1.Name = "_mnuValve_1"
        Me._mnuValve_1.Size = New System.Drawing.Size(102, 22)
        Me._mnuValve_1.Text = "単段"
        '
        '_mnuValve_2
        '
        Me._mnuValve_2.Name = "_mnuValve_2"
        Me._mnuValve_2.Size = New System.Drawing.Size(102, 22)
        Me._mnuValve_2.Text = "ﾌﾞｰｽﾀ"
        '
        'mnuProtect
        '
        Me.mnuProtect.Name = "mnuProtect"
        Me.mnuProtect.Size = New System.Drawing.Size(208, 22)
        Me.mnuProtect.Text = "入出力値保護解除"
        '
        'mnuEv
        '
        Me.mnuEv.Name = "mnuEv"
        Me.mnuEv.Size = New System.Drawing.Size(208, 22)
        Me.mnuEv.Text = "体積効率表示"
        '
        'mnuOilcon
        '
        Me.mnuOilcon.Name = "mnuOilcon"
        Me.mnuOilcon.Size = New System.Drawing.Size(208, 22)
        Me.mnuOilcon.Text = "油消費量表示"
        '
        'mnuCoeff
        '
        Me.mnuCoeff.Name = "mnuCoeff"
        Me.mnuCoeff.Size = New System.Drawing.Size(208, 22)
        Me.mnuCoeff.Text = "任意係数..."
        '
        'mnuRefpropB
        '
        Me.mnuRefpropB.Name = "mnuRefpropB"
        Me.mnuRefpropB.Size = New System.Drawing.Size(208, 22)
        Me.mnuRefpropB.Text = "冷媒はRefprop6.01（特別B）"
        '
        'mnuOldSeries
        '
        Me.mnuOldSeries.Name = "mnuOldSeries"
        Me.mnuOldSeries.Size = New System.Drawing.Size(208, 22)
        Me.mnuOldSeries.Text = "旧ﾓﾃﾞﾙ追加"
        '
        'mnuPsetting
        '
        Me.mnuPsetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPerformance_0, Me._mnuPerformance_1, Me._mnuPerformance_2, Me._mnuPerformance_3, Me._mnuPerformance_4})
        Me.mnuPsetting.Name = "mnuPsetting"
        Me.mnuPsetting.Size = New System.Drawing.Size(208, 22)
        Me.mnuPsetting.Text = "性能"
        '
        '_mnuPerformance_0
        '
        Me._mnuPerformance_0.Name = "_mnuPerformance_0"
        Me._mnuPerformance_0.Size = New System.Drawing.Size(152, 22)
        Me._mnuPerformance_0.Text = "係数解除"
        '
        '_mnuPerformance_1
        '
        Me._mnuPerformance_1.Name = "_mnuPerformance_1"
        Me._mnuPerformance_1.Size = New System.Drawing.Size(152, 22)
        Me._mnuPerformance_1.Text = "北米"
        '
        '_mnuPerformance_2
        '
        Me._mnuPerformance_2.Enabled = False
        Me._mnuPerformance_2.Name = "_mnuPerformance_2"
        Me._mnuPerformance_2.Size = New System.Drawing.Size(152, 22)
        Me._mnuPerformance_2.Text = "ﾖｰﾛｯﾊﾟ"
        Me._mnuPerformance_2.Visible = False
        '
        '_mnuPerformance_3
        '
        Me._mnuPerformance_3.Enabled = False
        Me._mnuPerformance_3.Name = "_mnuPerformance_3"
        Me._mnuPerformance_3.Size = New System.Drawing.Size(152, 22)
        Me._mnuPerformance_3.Text = "ｱｵｰｽﾄﾗﾘｱ"
        Me._mnuPerformance_3.Visible = False
        '
        '_mnuPerformance_4
        '
        Me._mnuPerformance_4.Name = "_mnuPerformance_4"
        Me._mnuPerformance_4.Size = New System.Drawing.Size(152, 22)
        Me._mnuPerformance_4.Text = "日本"
        '
        'mnuOperate
        '
        Me.mnuOperate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEdition, Me.mnuCbtn})
        Me.mnuOperate.Name = "mnuOperate"
        Me.mnuOperate.Size = New System.Drawing.Size(208, 22)
        Me.mnuOperate.Text = "操作"
        '
        'mnuEdition
        '
        Me.mnuEdition.Name = "mnuEdition"
        Me.mnuEdition.Size = New System.Drawing.Size(135, 22)
        Me.mnuEdition.Text = "ｴﾃﾞｨｼｮﾝ表示"
        '
        'mnuCbtn
        '
        Me.mnuCbtn.Name = "mnuCbtn"
        Me.mnuCbtn.Size = New System.Drawing.Size(135, 22)
        Me.mnuCbtn.Text = "毎時計算"
        '
        'mnuManu
        '
        Me.mnuManu.Enabled = False
        Me.mnuManu.Name = "mnuManu"
        Me.mnuManu.Size = New System.Drawing.Size(208, 22)
        Me.mnuManu.Text = "解説..."
        Me.mnuManu.Visible = False
        '
        'mnuOptionC
        '
        Me.mnuOptionC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOil, Me.mnuOutFormProtect, Me.mnuF3, Me.mnuInitFile})
        Me.mnuOptionC.Name = "mnuOptionC"
        Me.mnuOptionC.Size = New System.Drawing.Size(49, 20)
        Me.mnuOptionC.Text = "特別C"
        Me.mnuOptionC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuOil
        '
        Me.mnuOil.Enabled = False
        Me.mnuOil.Name = "mnuOil"
        Me.mnuOil.Size = New System.Drawing.Size(166, 22)
        Me.mnuOil.Text = "給油"
        Me.mnuOil.Visible = False
        '
        'mnuOutFormProtect
        '
        Me.mnuOutFormProtect.Name = "mnuOutFormProtect"
        Me.mnuOutFormProtect.Size = New System.Drawing.Size(166, 22)
        Me.mnuOutFormProtect.Text = "出力保護形式解除"
        '
        'mnuF3
        '
        Me.mnuF3.Name = "mnuF3"
        Me.mnuF3.Size = New System.Drawing.Size(163, 6)
        '
        'mnuInitFile
        '
        Me.mnuInitFile.Name = "mnuInitFile"
        Me.mnuInitFile.Size = New System.Drawing.Size(166, 22)
        Me.mnuInitFile.Text = "初期ﾌｧｲﾙ設定..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpVersionInfo})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "Help"
        Me.mnuHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuHelpVersionInfo
        '
        Me.mnuHelpVersionInfo.Name = "mnuHelpVersionInfo"
        Me.mnuHelpVersionInfo.Size = New System.Drawing.Size(128, 22)
        Me.mnuHelpVersionInfo.Text = "VersionInfo"
        '
        '_fraLine_1
        '
        Me._fraLine_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_1.Location = New System.Drawing.Point(46, 301)
        Me._fraLine_1.Name = "_fraLine_1"
        Me._fraLine_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_1.Size = New System.Drawing.Size(549, 10)
        Me._fraLine_1.TabIndex = 38
        Me._fraLine_1.TabStop = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(499, 316)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(80, 28)
        Me.cmdPrint.TabIndex = 32
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.Text = "印刷"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdIndi
        '
        Me.cmdIndi.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIndi.Location = New System.Drawing.Point(499, 348)
        Me.cmdIndi.Name = "cmdIndi"
        Me.cmdIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIndi.Size = New System.Drawing.Size(80, 37)
        Me.cmdIndi.TabIndex = 31
        Me.cmdIndi.TabStop = False
        Me.cmdIndi.Text = "詳細"
        Me.cmdIndi.UseVisualStyleBackColor = False
        '
        'cboKW
        '
        Me.cboKW.BackColor = System.Drawing.SystemColors.Window
        Me.cboKW.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKW.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboKW.Location = New System.Drawing.Point(388, 355)
        Me.cboKW.Name = "cboKW"
        Me.cboKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKW.Size = New System.Drawing.Size(74, 20)
        Me.cboKW.TabIndex = 47
        Me.cboKW.TabStop = False
        Me.cboKW.Text = "cboKW"
        '
        'cboRT
        '
        Me.cboRT.BackColor = System.Drawing.SystemColors.Window
        Me.cboRT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboRT.Location = New System.Drawing.Point(388, 325)
        Me.cboRT.Name = "cboRT"
        Me.cboRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRT.Size = New System.Drawing.Size(74, 20)
        Me.cboRT.TabIndex = 46
        Me.cboRT.TabStop = False
        Me.cboRT.Text = "cboRT"
        '
        'txtSc
        '
        Me.txtSc.AcceptsReturn = True
        Me.txtSc.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSc.ForeColor = System.Drawing.Color.Lime
        Me.txtSc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSc.Location = New System.Drawing.Point(108, 78)
        Me.txtSc.MaxLength = 0
        Me.txtSc.Multiline = True
        Me.txtSc.Name = "txtSc"
        Me.txtSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSc.Size = New System.Drawing.Size(45, 22)
        Me.txtSc.TabIndex = 4
        Me.txtSc.Text = "Sc"
        Me.txtSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSh
        '
        Me.txtSh.AcceptsReturn = True
        Me.txtSh.BackColor = System.Drawing.SystemColors.Window
        Me.txtSh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSh.ForeColor = System.Drawing.Color.Lime
        Me.txtSh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSh.Location = New System.Drawing.Point(336, 215)
        Me.txtSh.MaxLength = 0
        Me.txtSh.Multiline = True
        Me.txtSh.Name = "txtSh"
        Me.txtSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSh.Size = New System.Drawing.Size(45, 22)
        Me.txtSh.TabIndex = 2
        Me.txtSh.Text = "Sh"
        Me.txtSh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPe
        '
        Me.txtPe.AcceptsReturn = True
        Me.txtPe.BackColor = System.Drawing.SystemColors.Window
        Me.txtPe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPe.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPe.Location = New System.Drawing.Point(39, 212)
        Me.txtPe.MaxLength = 0
        Me.txtPe.Multiline = True
        Me.txtPe.Name = "txtPe"
        Me.txtPe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPe.Size = New System.Drawing.Size(49, 22)
        Me.txtPe.TabIndex = 49
        Me.txtPe.TabStop = False
        Me.txtPe.Text = "Pe"
        Me.txtPe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTe
        '
        Me.txtTe.AcceptsReturn = True
        Me.txtTe.BackColor = System.Drawing.SystemColors.Window
        Me.txtTe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTe.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTe.Location = New System.Drawing.Point(184, 229)
        Me.txtTe.MaxLength = 0
        Me.txtTe.Multiline = True
        Me.txtTe.Name = "txtTe"
        Me.txtTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTe.Size = New System.Drawing.Size(49, 22)
        Me.txtTe.TabIndex = 1
        Me.txtTe.Text = "Te"
        Me.txtTe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPc
        '
        Me.txtPc.AcceptsReturn = True
        Me.txtPc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPc.Location = New System.Drawing.Point(40, 92)
        Me.txtPc.MaxLength = 0
        Me.txtPc.Multiline = True
        Me.txtPc.Name = "txtPc"
        Me.txtPc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPc.Size = New System.Drawing.Size(53, 22)
        Me.txtPc.TabIndex = 48
        Me.txtPc.TabStop = False
        Me.txtPc.Text = "Pc"
        Me.txtPc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTc
        '
        Me.txtTc.AcceptsReturn = True
        Me.txtTc.BackColor = System.Drawing.Color.White
        Me.txtTc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTc.Location = New System.Drawing.Point(220, 78)
        Me.txtTc.MaxLength = 0
        Me.txtTc.Multiline = True
        Me.txtTc.Name = "txtTc"
        Me.txtTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTc.Size = New System.Drawing.Size(49, 22)
        Me.txtTc.TabIndex = 3
        Me.txtTc.Text = "Tc"
        Me.txtTc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSc
        '
        Me.cboSc.BackColor = System.Drawing.Color.White
        Me.cboSc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSc.Location = New System.Drawing.Point(108, 56)
        Me.cboSc.Name = "cboSc"
        Me.cboSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSc.Size = New System.Drawing.Size(57, 20)
        Me.cboSc.TabIndex = 40
        Me.cboSc.TabStop = False
        Me.cboSc.Text = "cboSc"
        '
        'cboSh
        '
        Me.cboSh.BackColor = System.Drawing.Color.White
        Me.cboSh.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSh.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSh.Location = New System.Drawing.Point(336, 243)
        Me.cboSh.Name = "cboSh"
        Me.cboSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSh.Size = New System.Drawing.Size(57, 20)
        Me.cboSh.TabIndex = 42
        Me.cboSh.TabStop = False
        Me.cboSh.Text = "cboSh"
        '
        'cboPe
        '
        Me.cboPe.BackColor = System.Drawing.Color.White
        Me.cboPe.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboPe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPe.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPe.Location = New System.Drawing.Point(15, 236)
        Me.cboPe.Name = "cboPe"
        Me.cboPe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPe.Size = New System.Drawing.Size(75, 20)
        Me.cboPe.TabIndex = 44
        Me.cboPe.TabStop = False
        Me.cboPe.Text = "cboPe"
        '
        'cboTe
        '
        Me.cboTe.BackColor = System.Drawing.Color.White
        Me.cboTe.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTe.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboTe.Location = New System.Drawing.Point(236, 229)
        Me.cboTe.Name = "cboTe"
        Me.cboTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTe.Size = New System.Drawing.Size(57, 20)
        Me.cboTe.TabIndex = 43
        Me.cboTe.TabStop = False
        Me.cboTe.Text = "cboTe"
        '
        'cboPc
        '
        Me.cboPc.BackColor = System.Drawing.Color.White
        Me.cboPc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboPc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPc.Location = New System.Drawing.Point(16, 116)
        Me.cboPc.Name = "cboPc"
        Me.cboPc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPc.Size = New System.Drawing.Size(77, 20)
        Me.cboPc.TabIndex = 45
        Me.cboPc.TabStop = False
        Me.cboPc.Text = "cboPc"
        '
        'cboTc
        '
        Me.cboTc.BackColor = System.Drawing.Color.White
        Me.cboTc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboTc.Location = New System.Drawing.Point(272, 78)
        Me.cboTc.Name = "cboTc"
        Me.cboTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTc.Size = New System.Drawing.Size(57, 20)
        Me.cboTc.TabIndex = 41
        Me.cboTc.TabStop = False
        Me.cboTc.Text = "cboTc"
        '
        'cboRef
        '
        Me.cboRef.BackColor = System.Drawing.Color.White
        Me.cboRef.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboRef.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRef.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboRef.Location = New System.Drawing.Point(467, 69)
        Me.cboRef.Name = "cboRef"
        Me.cboRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRef.Size = New System.Drawing.Size(101, 20)
        Me.cboRef.TabIndex = 0
        Me.cboRef.Text = "cboRef"
        '
        'fraComp
        '
        Me.fraComp.BackColor = System.Drawing.SystemColors.Control
        Me.fraComp.Controls.Add(Me.cboSeri)
        Me.fraComp.Controls.Add(Me.cboCyl)
        Me.fraComp.Controls.Add(Me.txtRpm)
        Me.fraComp.Controls.Add(Me.cboLoad)
        Me.fraComp.Controls.Add(Me.cmdCalc)
        Me.fraComp.Controls.Add(Me.lblRpm)
        Me.fraComp.Controls.Add(Me.lblLoad)
        Me.fraComp.Controls.Add(Me.lblURpm)
        Me.fraComp.Controls.Add(Me.lblULoad)
        Me.fraComp.Controls.Add(Me.lblCyl)
        Me.fraComp.Controls.Add(Me.lblSeri)
        Me.fraComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraComp.Location = New System.Drawing.Point(420, 100)
        Me.fraComp.Name = "fraComp"
        Me.fraComp.Padding = New System.Windows.Forms.Padding(0)
        Me.fraComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraComp.Size = New System.Drawing.Size(153, 174)
        Me.fraComp.TabIndex = 39
        Me.fraComp.TabStop = False
        Me.fraComp.Text = "compressor"
        '
        'cboSeri
        '
        Me.cboSeri.BackColor = System.Drawing.Color.White
        Me.cboSeri.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSeri.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSeri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSeri.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSeri.Location = New System.Drawing.Point(80, 20)
        Me.cboSeri.Name = "cboSeri"
        Me.cboSeri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSeri.Size = New System.Drawing.Size(65, 20)
        Me.cboSeri.TabIndex = 5
        Me.cboSeri.Text = "cboSeri"
        '
        'cboCyl
        '
        Me.cboCyl.BackColor = System.Drawing.SystemColors.Window
        Me.cboCyl.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboCyl.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboCyl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCyl.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboCyl.Location = New System.Drawing.Point(80, 48)
        Me.cboCyl.Name = "cboCyl"
        Me.cboCyl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCyl.Size = New System.Drawing.Size(65, 20)
        Me.cboCyl.TabIndex = 6
        Me.cboCyl.Text = "cboCyl"
        '
        'txtRpm
        '
        Me.txtRpm.AcceptsReturn = True
        Me.txtRpm.BackColor = System.Drawing.Color.White
        Me.txtRpm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRpm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRpm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRpm.Location = New System.Drawing.Point(80, 76)
        Me.txtRpm.MaxLength = 0
        Me.txtRpm.Multiline = True
        Me.txtRpm.Name = "txtRpm"
        Me.txtRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRpm.Size = New System.Drawing.Size(57, 22)
        Me.txtRpm.TabIndex = 7
        Me.txtRpm.Text = "Rpm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cboLoad
        '
        Me.cboLoad.BackColor = System.Drawing.SystemColors.Window
        Me.cboLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLoad.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLoad.Location = New System.Drawing.Point(80, 104)
        Me.cboLoad.Name = "cboLoad"
        Me.cboLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLoad.Size = New System.Drawing.Size(65, 20)
        Me.cboLoad.TabIndex = 8
        Me.cboLoad.Text = "cboLoad"
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(17, 132)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(120, 35)
        Me.cmdCalc.TabIndex = 9
        Me.cmdCalc.Text = "calc"
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        'lblRpm
        '
        Me.lblRpm.AutoSize = True
        Me.lblRpm.BackColor = System.Drawing.Color.Transparent
        Me.lblRpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRpm.Location = New System.Drawing.Point(8, 80)
        Me.lblRpm.Name = "lblRpm"
        Me.lblRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRpm.Size = New System.Drawing.Size(41, 12)
        Me.lblRpm.TabIndex = 45
        Me.lblRpm.Text = "回転数"
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.BackColor = System.Drawing.Color.Transparent
        Me.lblLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoad.Location = New System.Drawing.Point(8, 112)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoad.Size = New System.Drawing.Size(33, 12)
        Me.lblLoad.TabIndex = 44
        Me.lblLoad.Text = "ロード"
        '
        'lblURpm
        '
        Me.lblURpm.AutoSize = True
        Me.lblURpm.BackColor = System.Drawing.Color.Transparent
        Me.lblURpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblURpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblURpm.Location = New System.Drawing.Point(46, 89)
        Me.lblURpm.Name = "lblURpm"
        Me.lblURpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblURpm.Size = New System.Drawing.Size(35, 12)
        Me.lblURpm.TabIndex = 43
        Me.lblURpm.Text = "min-1"
        Me.lblURpm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblULoad
        '
        Me.lblULoad.AutoSize = True
        Me.lblULoad.BackColor = System.Drawing.Color.Transparent
        Me.lblULoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblULoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblULoad.Location = New System.Drawing.Point(55, 112)
        Me.lblULoad.Name = "lblULoad"
        Me.lblULoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblULoad.Size = New System.Drawing.Size(15, 12)
        Me.lblULoad.TabIndex = 42
        Me.lblULoad.Text = " %"
        Me.lblULoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCyl
        '
        Me.lblCyl.AutoSize = True
        Me.lblCyl.BackColor = System.Drawing.Color.Transparent
        Me.lblCyl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCyl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCyl.Location = New System.Drawing.Point(8, 52)
        Me.lblCyl.Name = "lblCyl"
        Me.lblCyl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCyl.Size = New System.Drawing.Size(41, 12)
        Me.lblCyl.TabIndex = 41
        Me.lblCyl.Text = "気筒数"
        '
        'lblSeri
        '
        Me.lblSeri.AutoSize = True
        Me.lblSeri.BackColor = System.Drawing.Color.Transparent
        Me.lblSeri.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeri.Location = New System.Drawing.Point(8, 24)
        Me.lblSeri.Name = "lblSeri"
        Me.lblSeri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSeri.Size = New System.Drawing.Size(42, 12)
        Me.lblSeri.TabIndex = 40
        Me.lblSeri.Text = "シリーズ"
        '
        'fraSelect
        '
        Me.fraSelect.BackColor = System.Drawing.SystemColors.Control
        Me.fraSelect.Controls.Add(Me._btnSelect_1)
        Me.fraSelect.Controls.Add(Me._btnSelect_0)
        Me.fraSelect.Controls.Add(Me.cboRequiredRT)
        Me.fraSelect.Controls.Add(Me.txtRequiredRT)
        Me.fraSelect.Controls.Add(Me.cboSelectModel)
        Me.fraSelect.Controls.Add(Me.lblRquiredRT)
        Me.fraSelect.Controls.Add(Me.lblSelectModel)
        Me.fraSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSelect.Location = New System.Drawing.Point(416, 100)
        Me.fraSelect.Name = "fraSelect"
        Me.fraSelect.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSelect.Size = New System.Drawing.Size(161, 157)
        Me.fraSelect.TabIndex = 37
        Me.fraSelect.TabStop = False
        Me.fraSelect.Text = "Select"
        '
        '_btnSelect_1
        '
        Me._btnSelect_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnSelect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnSelect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnSelect_1.Location = New System.Drawing.Point(76, 132)
        Me._btnSelect_1.Name = "_btnSelect_1"
        Me._btnSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnSelect_1.Size = New System.Drawing.Size(73, 22)
        Me._btnSelect_1.TabIndex = 50
        Me._btnSelect_1.Text = "cancel"
        Me._btnSelect_1.UseVisualStyleBackColor = False
        '
        '_btnSelect_0
        '
        Me._btnSelect_0.BackColor = System.Drawing.SystemColors.Control
        Me._btnSelect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnSelect_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnSelect_0.Location = New System.Drawing.Point(4, 132)
        Me._btnSelect_0.Name = "_btnSelect_0"
        Me._btnSelect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnSelect_0.Size = New System.Drawing.Size(69, 22)
        Me._btnSelect_0.TabIndex = 49
        Me._btnSelect_0.Text = "OK"
        Me._btnSelect_0.UseVisualStyleBackColor = False
        '
        'cboRequiredRT
        '
        Me.cboRequiredRT.BackColor = System.Drawing.SystemColors.Window
        Me.cboRequiredRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRequiredRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRequiredRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRequiredRT.Location = New System.Drawing.Point(76, 48)
        Me.cboRequiredRT.Name = "cboRequiredRT"
        Me.cboRequiredRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRequiredRT.Size = New System.Drawing.Size(77, 20)
        Me.cboRequiredRT.TabIndex = 48
        Me.cboRequiredRT.Text = "Combo2"
        '
        'txtRequiredRT
        '
        Me.txtRequiredRT.AcceptsReturn = True
        Me.txtRequiredRT.BackColor = System.Drawing.SystemColors.Window
        Me.txtRequiredRT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRequiredRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRequiredRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRequiredRT.Location = New System.Drawing.Point(4, 48)
        Me.txtRequiredRT.MaxLength = 0
        Me.txtRequiredRT.Name = "txtRequiredRT"
        Me.txtRequiredRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRequiredRT.Size = New System.Drawing.Size(69, 19)
        Me.txtRequiredRT.TabIndex = 47
        '
        'cboSelectModel
        '
        Me.cboSelectModel.BackColor = System.Drawing.SystemColors.Window
        Me.cboSelectModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSelectModel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSelectModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSelectModel.Location = New System.Drawing.Point(4, 104)
        Me.cboSelectModel.Name = "cboSelectModel"
        Me.cboSelectModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSelectModel.Size = New System.Drawing.Size(149, 20)
        Me.cboSelectModel.TabIndex = 46
        '
        'lblRquiredRT
        '
        Me.lblRquiredRT.BackColor = System.Drawing.Color.Transparent
        Me.lblRquiredRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRquiredRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRquiredRT.Location = New System.Drawing.Point(4, 28)
        Me.lblRquiredRT.Name = "lblRquiredRT"
        Me.lblRquiredRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRquiredRT.Size = New System.Drawing.Size(141, 17)
        Me.lblRquiredRT.TabIndex = 52
        Me.lblRquiredRT.Text = "Label1"
        '
        'lblSelectModel
        '
        Me.lblSelectModel.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSelectModel.Location = New System.Drawing.Point(4, 84)
        Me.lblSelectModel.Name = "lblSelectModel"
        Me.lblSelectModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectModel.Size = New System.Drawing.Size(141, 17)
        Me.lblSelectModel.TabIndex = 51
        Me.lblSelectModel.Text = "Label2"
        '
        'cboGCout
        '
        Me.cboGCout.BackColor = System.Drawing.SystemColors.Window
        Me.cboGCout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboGCout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboGCout.Location = New System.Drawing.Point(163, 82)
        Me.cboGCout.Name = "cboGCout"
        Me.cboGCout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboGCout.Size = New System.Drawing.Size(57, 20)
        Me.cboGCout.TabIndex = 53
        Me.cboGCout.TabStop = False
        Me.cboGCout.Text = "GCOut"
        '
        'txtGCOut
        '
        Me.txtGCOut.AcceptsReturn = True
        Me.txtGCOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtGCOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGCOut.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGCOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGCOut.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtGCOut.Location = New System.Drawing.Point(112, 78)
        Me.txtGCOut.MaxLength = 0
        Me.txtGCOut.Multiline = True
        Me.txtGCOut.Name = "txtGCOut"
        Me.txtGCOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGCOut.Size = New System.Drawing.Size(53, 22)
        Me.txtGCOut.TabIndex = 54
        Me.txtGCOut.Text = "GCOut" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGCOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSpecial
        '
        Me.lblSpecial.AutoSize = True
        Me.lblSpecial.BackColor = System.Drawing.Color.Transparent
        Me.lblSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpecial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpecial.ForeColor = System.Drawing.Color.Red
        Me.lblSpecial.Location = New System.Drawing.Point(8, 32)
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpecial.Size = New System.Drawing.Size(49, 12)
        Me.lblSpecial.TabIndex = 35
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Visible = False
        '
        'lblOcIndi
        '
        Me.lblOcIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblOcIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOcIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOcIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOcIndi.Location = New System.Drawing.Point(97, 355)
        Me.lblOcIndi.Name = "lblOcIndi"
        Me.lblOcIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOcIndi.Size = New System.Drawing.Size(107, 21)
        Me.lblOcIndi.TabIndex = 34
        Me.lblOcIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOc
        '
        Me.lblOc.BackColor = System.Drawing.Color.Transparent
        Me.lblOc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOc.Location = New System.Drawing.Point(9, 354)
        Me.lblOc.Name = "lblOc"
        Me.lblOc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOc.Size = New System.Drawing.Size(84, 20)
        Me.lblOc.TabIndex = 33
        Me.lblOc.Text = "ｵｲﾙｸｰﾗ"
        Me.lblOc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEdition
        '
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdition.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEdition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEdition.Location = New System.Drawing.Point(534, 36)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(51, 19)
        Me.lblEdition.TabIndex = 30
        Me.lblEdition.Text = "edition"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEnt
        '
        Me.lblEnt.AutoSize = True
        Me.lblEnt.BackColor = System.Drawing.Color.Transparent
        Me.lblEnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEnt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEnt.Location = New System.Drawing.Point(278, 279)
        Me.lblEnt.Name = "lblEnt"
        Me.lblEnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnt.Size = New System.Drawing.Size(12, 12)
        Me.lblEnt.TabIndex = 29
        Me.lblEnt.Text = "h"
        Me.lblEnt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPrs
        '
        Me.lblPrs.AutoSize = True
        Me.lblPrs.BackColor = System.Drawing.Color.Transparent
        Me.lblPrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrs.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrs.Location = New System.Drawing.Point(76, 144)
        Me.lblPrs.Name = "lblPrs"
        Me.lblPrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrs.Size = New System.Drawing.Size(12, 12)
        Me.lblPrs.TabIndex = 28
        Me.lblPrs.Text = "p"
        Me.lblPrs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.BackColor = System.Drawing.Color.Transparent
        Me.lblResult.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResult.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblResult.Location = New System.Drawing.Point(3, 301)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResult.Size = New System.Drawing.Size(40, 12)
        Me.lblResult.TabIndex = 27
        Me.lblResult.Text = "result"
        '
        'lblKW
        '
        Me.lblKW.BackColor = System.Drawing.Color.Transparent
        Me.lblKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKW.Location = New System.Drawing.Point(202, 356)
        Me.lblKW.Name = "lblKW"
        Me.lblKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKW.Size = New System.Drawing.Size(88, 35)
        Me.lblKW.TabIndex = 26
        Me.lblKW.Text = "ABSORBED POWER"
        Me.lblKW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRT
        '
        Me.lblRT.BackColor = System.Drawing.Color.Transparent
        Me.lblRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRT.Location = New System.Drawing.Point(205, 329)
        Me.lblRT.Name = "lblRT"
        Me.lblRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRT.Size = New System.Drawing.Size(85, 20)
        Me.lblRT.TabIndex = 25
        Me.lblRT.Text = "冷凍能力:"
        Me.lblRT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRTIndi
        '
        Me.lblRTIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblRTIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRTIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRTIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRTIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRTIndi.Location = New System.Drawing.Point(296, 325)
        Me.lblRTIndi.Name = "lblRTIndi"
        Me.lblRTIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRTIndi.Size = New System.Drawing.Size(80, 20)
        Me.lblRTIndi.TabIndex = 24
        Me.lblRTIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKwIndi
        '
        Me.lblKwIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblKwIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKwIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKwIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKwIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKwIndi.Location = New System.Drawing.Point(296, 355)
        Me.lblKwIndi.Name = "lblKwIndi"
        Me.lblKwIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKwIndi.Size = New System.Drawing.Size(80, 20)
        Me.lblKwIndi.TabIndex = 23
        Me.lblKwIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblModelIndi
        '
        Me.lblModelIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblModelIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModelIndi.Location = New System.Drawing.Point(97, 325)
        Me.lblModelIndi.Name = "lblModelIndi"
        Me.lblModelIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndi.Size = New System.Drawing.Size(107, 20)
        Me.lblModelIndi.TabIndex = 22
        Me.lblModelIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblModel
        '
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblModel.Location = New System.Drawing.Point(36, 330)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(57, 14)
        Me.lblModel.TabIndex = 21
        Me.lblModel.Text = "機種"
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRef
        '
        Me.lblRef.BackColor = System.Drawing.Color.Transparent
        Me.lblRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRef.Location = New System.Drawing.Point(352, 72)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRef.Size = New System.Drawing.Size(109, 18)
        Me.lblRef.TabIndex = 18
        Me.lblRef.Text = "REFRIGERANT"
        Me.lblRef.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraLine_0
        '
        Me._fraLine_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_0.Location = New System.Drawing.Point(0, 23)
        Me._fraLine_0.Name = "_fraLine_0"
        Me._fraLine_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_0.Size = New System.Drawing.Size(641, 5)
        Me._fraLine_0.TabIndex = 58
        Me._fraLine_0.TabStop = False
        '
        'ctlProject1
        '
        Me.ctlProject1.Location = New System.Drawing.Point(486, -3)
        Me.ctlProject1.Name = "ctlProject1"
        Me.ctlProject1.Size = New System.Drawing.Size(105, 27)
        Me.ctlProject1.TabIndex = 57
        Me.ctlProject1.TabStop = False
        '
        'frmResin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(591, 390)
        Me.Controls.Add(Me._fraLine_0)
        Me.Controls.Add(Me.ctlProject1)
        Me.Controls.Add(Me._fraLine_1)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdIndi)
        Me.Controls.Add(Me.cboKW)
        Me.Controls.Add(Me.cboRT)
        Me.Controls.Add(Me.txtSc)
        Me.Controls.Add(Me.txtSh)
        Me.Controls.Add(Me.txtPe)
        Me.Controls.Add(Me.txtTe)
        Me.Controls.Add(Me.txtPc)
        Me.Controls.Add(Me.txtTc)
        Me.Controls.Add(Me.cboSc)
        Me.Controls.Add(Me.cboSh)
        Me.Controls.Add(Me.cboPe)
        Me.Controls.Add(Me.cboTe)
        Me.Controls.Add(Me.cboPc)
        Me.Controls.Add(Me.cboTc)
        Me.Controls.Add(Me.cboRef)
        Me.Controls.Add(Me.fraComp)
        Me.Controls.Add(Me.fraSelect)
        Me.Controls.Add(Me.cboGCout)
        Me.Controls.Add(Me.txtGCOut)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me.lblOcIndi)
        Me.Controls.Add(Me.lblOc)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.lblEnt)
        Me.Controls.Add(Me.lblPrs)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.lblKW)
        Me.Controls.Add(Me.lblRT)
        Me.Controls.Add(Me.lblRTIndi)
        Me.Controls.Add(Me.lblKwIndi)
        Me.Controls.Add(Me.lblModelIndi)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblRef)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(199, 171)
        Me.MaximizeBox = False
        Me.Name = "frmResin"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OBDELOR 単段ﾚｼﾌﾟﾛ冷凍機"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraComp.ResumeLayout(False)
        Me.fraComp.PerformLayout()
        Me.fraSelect.ResumeLayout(False)
        Me.fraSelect.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
