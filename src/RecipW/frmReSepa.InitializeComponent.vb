Option Strict Off
Option Explicit On
Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReSepa))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.linCongas = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrsHint = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linEvaB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linConB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExpC = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPm = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linH = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linP = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExpA = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linEva = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linCon = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExpB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linInt = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.limGb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrsHgas = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrsL = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScrew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScroll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndi = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuUnit_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuUnit_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuUnit_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sa = New System.Windows.Forms.ToolStripSeparator()
        Me.mnucustomize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOilCooler = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuOilCoolerType_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuOilCoolerType_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuOilCoolerType_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSIndi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSideLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGasCooler = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntCooler = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDropPress = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRefprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRTh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJHRf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProtect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOilCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoeff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRefpropB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOldSeries = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuValve_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuValve_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPerformance_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPerformance_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPerformance_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPerformance_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuPerformance_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOperate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdition = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCbtn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOutFormProtect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInitFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpVersionInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboKW = New System.Windows.Forms.ComboBox()
        Me.cboRT = New System.Windows.Forms.ComboBox()
        Me._fraLine_1 = New System.Windows.Forms.GroupBox()
        Me._fraLine_0 = New System.Windows.Forms.GroupBox()
        Me.cboPm = New System.Windows.Forms.ComboBox()
        Me.cboTm = New System.Windows.Forms.ComboBox()
        Me.cmdIndi = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cboRef = New System.Windows.Forms.ComboBox()
        Me.cboTc = New System.Windows.Forms.ComboBox()
        Me.cboPc = New System.Windows.Forms.ComboBox()
        Me.cboTe = New System.Windows.Forms.ComboBox()
        Me.cboPe = New System.Windows.Forms.ComboBox()
        Me.cboSh = New System.Windows.Forms.ComboBox()
        Me.cboSc = New System.Windows.Forms.ComboBox()
        Me.cboShm = New System.Windows.Forms.ComboBox()
        Me.cboScm = New System.Windows.Forms.ComboBox()
        Me.txtTc = New System.Windows.Forms.TextBox()
        Me.txtPc = New System.Windows.Forms.TextBox()
        Me.txtTe = New System.Windows.Forms.TextBox()
        Me.txtPe = New System.Windows.Forms.TextBox()
        Me.txtSh = New System.Windows.Forms.TextBox()
        Me.txtSc = New System.Windows.Forms.TextBox()
        Me.txtShm = New System.Windows.Forms.TextBox()
        Me.txtScm = New System.Windows.Forms.TextBox()
        Me.fraComp = New System.Windows.Forms.GroupBox()
        Me.cmdCalc = New System.Windows.Forms.Button()
        Me.cboLoadL = New System.Windows.Forms.ComboBox()
        Me.cboLoadH = New System.Windows.Forms.ComboBox()
        Me.txtRpmH = New System.Windows.Forms.TextBox()
        Me.cboCylL = New System.Windows.Forms.ComboBox()
        Me.cboSeriL = New System.Windows.Forms.ComboBox()
        Me.txtRpmL = New System.Windows.Forms.TextBox()
        Me.cboCylH = New System.Windows.Forms.ComboBox()
        Me.cboSeriH = New System.Windows.Forms.ComboBox()
        Me.lblModelH = New System.Windows.Forms.Label()
        Me.lblModelL = New System.Windows.Forms.Label()
        Me.lblSeri = New System.Windows.Forms.Label()
        Me.lblCyl = New System.Windows.Forms.Label()
        Me.lblRpm = New System.Windows.Forms.Label()
        Me.lblURpm = New System.Windows.Forms.Label()
        Me.lblLoad = New System.Windows.Forms.Label()
        Me.lblULoad = New System.Windows.Forms.Label()
        Me._lblIndiL_1 = New System.Windows.Forms.Label()
        Me._lblIndiH_1 = New System.Windows.Forms.Label()
        Me.lblKW = New System.Windows.Forms.Label()
        Me.lblRT = New System.Windows.Forms.Label()
        Me.lblRTIndi = New System.Windows.Forms.Label()
        Me.lblKwIndiL = New System.Windows.Forms.Label()
        Me.lblKwIndiH = New System.Windows.Forms.Label()
        Me.lblOc = New System.Windows.Forms.Label()
        Me.lblOcIndiH = New System.Windows.Forms.Label()
        Me.lblOcIndiL = New System.Windows.Forms.Label()
        Me.lblSpecial = New System.Windows.Forms.Label()
        Me.lblPm = New System.Windows.Forms.Label()
        Me.lblTm = New System.Windows.Forms.Label()
        Me._lblIndiH_0 = New System.Windows.Forms.Label()
        Me.lblPmIndi = New System.Windows.Forms.Label()
        Me.lblTmIndi = New System.Windows.Forms.Label()
        Me.lblEdition = New System.Windows.Forms.Label()
        Me.lblPrs = New System.Windows.Forms.Label()
        Me.lblEnt = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblModelIndiL = New System.Windows.Forms.Label()
        Me.lblModelIndiH = New System.Windows.Forms.Label()
        Me._lblIndiL_0 = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblRef = New System.Windows.Forms.Label()
        Me.CtlProject1 = New CalroLio.Project.ctlProject()
        Me.MainMenu1.SuspendLayout()
        Me.fraComp.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.linCongas, Me.linPrsHint, Me.linPrs, Me.linEvaB, Me.linConB, Me.linExpC, Me.linPm, Me.linPd, Me.linPs, Me.linLb, Me.linH, Me.linP, Me.linExpA, Me.linEva, Me.linCon, Me.linExpB, Me.linInt, Me.linLc, Me.linLa, Me.linGc, Me.limGb, Me.linGa, Me.linPrsHgas, Me.linPrsL, Me.linLd})
        Me.ShapeContainer1.Size = New System.Drawing.Size(639, 374)
        Me.ShapeContainer1.TabIndex = 68
        Me.ShapeContainer1.TabStop = False
        '
        'linCongas
        '
        Me.linCongas.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linCongas.BorderWidth = 2
        Me.linCongas.Name = "linCongas"
        Me.linCongas.Visible = False
        Me.linCongas.X1 = 328
        Me.linCongas.X2 = 342
        Me.linCongas.Y1 = 107
        Me.linCongas.Y2 = 107
        '
        'linPrsHint
        '
        Me.linPrsHint.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrsHint.BorderWidth = 2
        Me.linPrsHint.Name = "linPrsHint"
        Me.linPrsHint.Visible = False
        Me.linPrsHint.X1 = 341
        Me.linPrsHint.X2 = 313
        Me.linPrsHint.Y1 = 107
        Me.linPrsHint.Y2 = 163
        '
        'linPrs
        '
        Me.linPrs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrs.BorderWidth = 2
        Me.linPrs.Name = "linPrs"
        Me.linPrs.Visible = False
        Me.linPrs.X1 = 292
        Me.linPrs.X2 = 342
        Me.linPrs.Y1 = 211
        Me.linPrs.Y2 = 107
        '
        'linEvaB
        '
        Me.linEvaB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEvaB.BorderWidth = 2
        Me.linEvaB.Name = "linEvaB"
        Me.linEvaB.X1 = 144
        Me.linEvaB.X2 = 160
        Me.linEvaB.Y1 = 211
        Me.linEvaB.Y2 = 211
        '
        'linConB
        '
        Me.linConB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linConB.BorderWidth = 2
        Me.linConB.Name = "linConB"
        Me.linConB.X1 = 144
        Me.linConB.X2 = 160
        Me.linConB.Y1 = 107
        Me.linConB.Y2 = 107
        '
        'linExpC
        '
        Me.linExpC.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpC.BorderWidth = 2
        Me.linExpC.Name = "linExpC"
        Me.linExpC.Visible = False
        Me.linExpC.X1 = 160
        Me.linExpC.X2 = 160
        Me.linExpC.Y1 = 163
        Me.linExpC.Y2 = 210
        '
        'linPm
        '
        Me.linPm.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPm.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPm.BorderWidth = 2
        Me.linPm.Name = "linPm"
        Me.linPm.X1 = 96
        Me.linPm.X2 = 160
        Me.linPm.Y1 = 163
        Me.linPm.Y2 = 163
        '
        'linPd
        '
        Me.linPd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPd.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPd.BorderWidth = 2
        Me.linPd.Name = "linPd"
        Me.linPd.X1 = 96
        Me.linPd.X2 = 160
        Me.linPd.Y1 = 107
        Me.linPd.Y2 = 107
        '
        'linPs
        '
        Me.linPs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPs.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPs.BorderWidth = 2
        Me.linPs.Name = "linPs"
        Me.linPs.X1 = 96
        Me.linPs.X2 = 160
        Me.linPs.Y1 = 211
        Me.linPs.Y2 = 211
        '
        'linLb
        '
        Me.linLb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLb.Name = "linLb"
        Me.linLb.X1 = 124
        Me.linLb.X2 = 144
        Me.linLb.Y1 = 195
        Me.linLb.Y2 = 151
        '
        'linH
        '
        Me.linH.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linH.BorderWidth = 2
        Me.linH.Name = "linH"
        Me.linH.X1 = 96
        Me.linH.X2 = 368
        Me.linH.Y1 = 247
        Me.linH.Y2 = 247
        '
        'linP
        '
        Me.linP.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linP.BorderWidth = 2
        Me.linP.Name = "linP"
        Me.linP.X1 = 96
        Me.linP.X2 = 96
        Me.linP.Y1 = 55
        Me.linP.Y2 = 247
        '
        'linExpA
        '
        Me.linExpA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpA.BorderWidth = 2
        Me.linExpA.Name = "linExpA"
        Me.linExpA.X1 = 160
        Me.linExpA.X2 = 160
        Me.linExpA.Y1 = 107
        Me.linExpA.Y2 = 163
        '
        'linEva
        '
        Me.linEva.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEva.BorderWidth = 2
        Me.linEva.Name = "linEva"
        Me.linEva.X1 = 160
        Me.linEva.X2 = 292
        Me.linEva.Y1 = 211
        Me.linEva.Y2 = 211
        '
        'linCon
        '
        Me.linCon.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linCon.BorderWidth = 2
        Me.linCon.Name = "linCon"
        Me.linCon.X1 = 160
        Me.linCon.X2 = 328
        Me.linCon.Y1 = 107
        Me.linCon.Y2 = 107
        '
        'linExpB
        '
        Me.linExpB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpB.BorderWidth = 2
        Me.linExpB.Name = "linExpB"
        Me.linExpB.X1 = 144
        Me.linExpB.X2 = 144
        Me.linExpB.Y1 = 107
        Me.linExpB.Y2 = 211
        '
        'linInt
        '
        Me.linInt.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linInt.BorderWidth = 2
        Me.linInt.Name = "linInt"
        Me.linInt.X1 = 160
        Me.linInt.X2 = 328
        Me.linInt.Y1 = 163
        Me.linInt.Y2 = 163
        '
        'linLc
        '
        Me.linLc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLc.Name = "linLc"
        Me.linLc.X1 = 144
        Me.linLc.X2 = 176
        Me.linLc.Y1 = 151
        Me.linLc.Y2 = 99
        '
        'linLa
        '
        Me.linLa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLa.Name = "linLa"
        Me.linLa.X1 = 112
        Me.linLa.X2 = 124
        Me.linLa.Y1 = 239
        Me.linLa.Y2 = 195
        '
        'linGc
        '
        Me.linGc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGc.Name = "linGc"
        Me.linGc.X1 = 300
        Me.linGc.X2 = 312
        Me.linGc.Y1 = 151
        Me.linGc.Y2 = 79
        '
        'limGb
        '
        Me.limGb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.limGb.Name = "limGb"
        Me.limGb.X1 = 292
        Me.limGb.X2 = 300
        Me.limGb.Y1 = 203
        Me.limGb.Y2 = 151
        '
        'linGa
        '
        Me.linGa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGa.Name = "linGa"
        Me.linGa.X1 = 284
        Me.linGa.X2 = 292
        Me.linGa.Y1 = 239
        Me.linGa.Y2 = 203
        '
        'linPrsHgas
        '
        Me.linPrsHgas.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrsHgas.BorderWidth = 2
        Me.linPrsHgas.Name = "linPrsHgas"
        Me.linPrsHgas.X1 = 300
        Me.linPrsHgas.X2 = 328
        Me.linPrsHgas.Y1 = 163
        Me.linPrsHgas.Y2 = 107
        '
        'linPrsL
        '
        Me.linPrsL.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrsL.BorderWidth = 2
        Me.linPrsL.Name = "linPrsL"
        Me.linPrsL.X1 = 292
        Me.linPrsL.X2 = 328
        Me.linPrsL.Y1 = 211
        Me.linPrsL.Y2 = 163
        '
        'linLd
        '
        Me.linLd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLd.Name = "linLd"
        Me.linLd.X1 = 176
        Me.linLd.X2 = 196
        Me.linLd.Y1 = 99
        Me.linLd.Y2 = 71
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuIndi, Me.mnuSet, Me.mnuOptionA, Me.mnuOptionB, Me.mnuOptionC, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(639, 24)
        Me.MainMenu1.TabIndex = 69
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResin, Me.mnuReCom, Me.mnuScrew, Me.mnuScroll, Me.mnuF1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(45, 20)
        Me.mnuFile.Text = "ﾌｧｲﾙ"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuResin
        '
        Me.mnuResin.Name = "mnuResin"
        Me.mnuResin.Size = New System.Drawing.Size(124, 22)
        Me.mnuResin.Text = "単段へ"
        '
        'mnuReCom
        '
        Me.mnuReCom.Name = "mnuReCom"
        Me.mnuReCom.Size = New System.Drawing.Size(124, 22)
        Me.mnuReCom.Text = "単機２段へ"
        '
        'mnuScrew
        '
        Me.mnuScrew.Name = "mnuScrew"
        Me.mnuScrew.Size = New System.Drawing.Size(124, 22)
        Me.mnuScrew.Text = "スクリューへ"
        '
        'mnuScroll
        '
        Me.mnuScroll.Name = "mnuScroll"
        Me.mnuScroll.Size = New System.Drawing.Size(124, 22)
        Me.mnuScroll.Text = "スクロール"
        '
        'mnuF1
        '
        Me.mnuF1.Name = "mnuF1"
        Me.mnuF1.Size = New System.Drawing.Size(121, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(124, 22)
        Me.mnuExit.Text = "終了"
        '
        'mnuIndi
        '
        Me.mnuIndi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuUnit_0, Me._mnuUnit_1, Me._mnuUnit_2, Me.sa, Me.mnucustomize})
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
        'sa
        '
        Me.sa.Name = "sa"
        Me.sa.Size = New System.Drawing.Size(127, 6)
        '
        'mnucustomize
        '
        Me.mnucustomize.Name = "mnucustomize"
        Me.mnucustomize.Size = New System.Drawing.Size(130, 22)
        Me.mnucustomize.Text = "カスタマイズ..."
        '
        'mnuSet
        '
        Me.mnuSet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOilCooler, Me.mnuF2, Me.mnuCalc})
        Me.mnuSet.Name = "mnuSet"
        Me.mnuSet.Size = New System.Drawing.Size(41, 20)
        Me.mnuSet.Text = "設定"
        Me.mnuSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuOilCooler
        '
        Me.mnuOilCooler.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuOilCoolerType_0, Me._mnuOilCoolerType_1, Me._mnuOilCoolerType_2})
        Me.mnuOilCooler.Name = "mnuOilCooler"
        Me.mnuOilCooler.Size = New System.Drawing.Size(124, 22)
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
        'mnuF2
        '
        Me.mnuF2.Name = "mnuF2"
        Me.mnuF2.Size = New System.Drawing.Size(121, 6)
        '
        'mnuCalc
        '
        Me.mnuCalc.Name = "mnuCalc"
        Me.mnuCalc.Size = New System.Drawing.Size(124, 22)
        Me.mnuCalc.Text = "繰返計算..."
        '
        'mnuOptionA
        '
        Me.mnuOptionA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUSIndi, Me.mnuSh, Me.mnuSideLoad, Me.mnuGasCooler, Me.mnuIntCooler, Me.mnuDropPress, Me.mnuRef, Me.mnuRefprop, Me.mnuRTh, Me.mnuJHRf})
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
        'mnuSideLoad
        '
        Me.mnuSideLoad.Name = "mnuSideLoad"
        Me.mnuSideLoad.Size = New System.Drawing.Size(247, 22)
        Me.mnuSideLoad.Text = "ｻｲﾄﾞﾛｰﾄﾞ..."
        '
        'mnuGasCooler
        '
        Me.mnuGasCooler.Checked = True
        Me.mnuGasCooler.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuGasCooler.Name = "mnuGasCooler"
        Me.mnuGasCooler.Size = New System.Drawing.Size(247, 22)
        Me.mnuGasCooler.Text = "中間ｶﾞｽ冷却器設定"
        '
        'mnuIntCooler
        '
        Me.mnuIntCooler.Checked = True
        Me.mnuIntCooler.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuIntCooler.Name = "mnuIntCooler"
        Me.mnuIntCooler.Size = New System.Drawing.Size(247, 22)
        Me.mnuIntCooler.Text = "ｲﾝﾀｰｸｰﾗ設定"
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
        Me.mnuRefprop.Text = "冷媒をRefprop6.01で計算（参考）"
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
        'mnuOptionB
        '
        Me.mnuOptionB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProtect, Me.mnuEv, Me.mnuOilCon, Me.mnuCoeff, Me.mnuRefpropB, Me.mnuOldSeries, Me.mnuVSetting, Me.mnuPSetting, Me.mnuOperate, Me.mnuManu})
        Me.mnuOptionB.Name = "mnuOptionB"
        Me.mnuOptionB.Size = New System.Drawing.Size(62, 20)
        Me.mnuOptionB.Text = "ｵﾌﾟｼｮﾝB"
        Me.mnuOptionB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuProtect
        '
        Me.mnuProtect.Name = "mnuProtect"
        Me.mnuProtect.Size = New System.Drawing.Size(241, 22)
        Me.mnuProtect.Text = "入出力保護解除"
        '
        'mnuEv
        '
        Me.mnuEv.Name = "mnuEv"
        Me.mnuEv.Size = New System.Drawing.Size(241, 22)
        Me.mnuEv.Text = "体積効率表示"
        '
        'mnuOilCon
        '
        Me.mnuOilCon.Name = "mnuOilCon"
        Me.mnuOilCon.Size = New System.Drawing.Size(241, 22)
        Me.mnuOilCon.Text = "油消費量表示"
        '
        'mnuCoeff
        '
        Me.mnuCoeff.Name = "mnuCoeff"
        Me.mnuCoeff.Size = New System.Drawing.Size(241, 22)
        Me.mnuCoeff.Text = "任意係数..."
        '
        'mnuRefpropB
        '
        Me.mnuRefpropB.Name = "mnuRefpropB"
        Me.mnuRefpropB.Size = New System.Drawing.Size(241, 22)
        Me.mnuRefpropB.Text = "冷媒をRefprop6.01で計算（特別B）"
        '
        'mnuOldSeries
        '
        Me.mnuOldSeries.Name = "mnuOldSeries"
        Me.mnuOldSeries.Size = New System.Drawing.Size(241, 22)
        Me.mnuOldSeries.Text = "旧ﾓﾃﾞﾙ追加"
        '
        'mnuVSetting
        '
        Me.mnuVSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuValve_0, Me._mnuValve_1})
        Me.mnuVSetting.Name = "mnuVSetting"
        Me.mnuVSetting.Size = New System.Drawing.Size(241, 22)
        Me.mnuVSetting.Text = "低段機弁仕様"
        '
        '_mnuValve_0
        '
        Me._mnuValve_0.Checked = True
        Me._mnuValve_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._mnuValve_0.Name = "_mnuValve_0"
        Me._mnuValve_0.Size = New System.Drawing.Size(134, 22)
        Me._mnuValve_0.Text = "標準(ﾌﾞｰｽﾀ)"
        '
        '_mnuValve_1
        '
        Me._mnuValve_1.Name = "_mnuValve_1"
        Me._mnuValve_1.Size = New System.Drawing.Size(134, 22)
        Me._mnuValve_1.Text = "単段"
        '
        'mnuPSetting
        '
        Me.mnuPSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPerformance_0, Me._mnuPerformance_1, Me._mnuPerformance_2, Me._mnuPerformance_3, Me._mnuPerformance_4})
        Me.mnuPSetting.Name = "mnuPSetting"
        Me.mnuPSetting.Size = New System.Drawing.Size(241, 22)
        Me.mnuPSetting.Text = "性能"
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
        Me._mnuPerformance_3.Text = "ｵｰｽﾄﾗﾘｱ"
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
        Me.mnuOperate.Size = New System.Drawing.Size(241, 22)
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
        Me.mnuManu.Size = New System.Drawing.Size(241, 22)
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
        Me.mnuOil.Name = "mnuOil"
        Me.mnuOil.Size = New System.Drawing.Size(152, 22)
        Me.mnuOil.Text = "油温"
        Me.mnuOil.Visible = False
        '
        'mnuOutFormProtect
        '
        Me.mnuOutFormProtect.Name = "mnuOutFormProtect"
        Me.mnuOutFormProtect.Size = New System.Drawing.Size(152, 22)
        Me.mnuOutFormProtect.Text = "出力保護解除"
        '
        'mnuF3
        '
        Me.mnuF3.Name = "mnuF3"
        Me.mnuF3.Size = New System.Drawing.Size(149, 6)
        '
        'mnuInitFile
        '
        Me.mnuInitFile.Name = "mnuInitFile"
        Me.mnuInitFile.Size = New System.Drawing.Size(152, 22)
        Me.mnuInitFile.Text = "初期設定ﾌｧｲﾙ..."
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
        'cboKW
        '
        Me.cboKW.BackColor = System.Drawing.SystemColors.Window
        Me.cboKW.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKW.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboKW.Location = New System.Drawing.Point(497, 331)
        Me.cboKW.Name = "cboKW"
        Me.cboKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKW.Size = New System.Drawing.Size(74, 20)
        Me.cboKW.TabIndex = 58
        Me.cboKW.TabStop = False
        Me.cboKW.Text = "cboKW"
        '
        'cboRT
        '
        Me.cboRT.BackColor = System.Drawing.SystemColors.Window
        Me.cboRT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboRT.Location = New System.Drawing.Point(497, 301)
        Me.cboRT.Name = "cboRT"
        Me.cboRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRT.Size = New System.Drawing.Size(74, 20)
        Me.cboRT.TabIndex = 57
        Me.cboRT.TabStop = False
        Me.cboRT.Text = "cboRT"
        '
        '_fraLine_1
        '
        Me._fraLine_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_1.Location = New System.Drawing.Point(72, 264)
        Me._fraLine_1.Name = "_fraLine_1"
        Me._fraLine_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_1.Size = New System.Drawing.Size(561, 5)
        Me._fraLine_1.TabIndex = 46
        Me._fraLine_1.TabStop = False
        '
        '_fraLine_0
        '
        Me._fraLine_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_0.Location = New System.Drawing.Point(0, 24)
        Me._fraLine_0.Name = "_fraLine_0"
        Me._fraLine_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_0.Size = New System.Drawing.Size(641, 5)
        Me._fraLine_0.TabIndex = 45
        Me._fraLine_0.TabStop = False
        '
        'cboPm
        '
        Me.cboPm.BackColor = System.Drawing.SystemColors.Window
        Me.cboPm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPm.Location = New System.Drawing.Point(16, 165)
        Me.cboPm.Name = "cboPm"
        Me.cboPm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPm.Size = New System.Drawing.Size(77, 20)
        Me.cboPm.TabIndex = 52
        Me.cboPm.TabStop = False
        Me.cboPm.Text = "Pm"
        '
        'cboTm
        '
        Me.cboTm.BackColor = System.Drawing.SystemColors.Window
        Me.cboTm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte), True)
        Me.cboTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTm.Location = New System.Drawing.Point(231, 138)
        Me.cboTm.Name = "cboTm"
        Me.cboTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTm.Size = New System.Drawing.Size(57, 21)
        Me.cboTm.TabIndex = 51
        Me.cboTm.TabStop = False
        Me.cboTm.Text = "Tm"
        '
        'cmdIndi
        '
        Me.cmdIndi.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIndi.Location = New System.Drawing.Point(576, 321)
        Me.cmdIndi.Name = "cmdIndi"
        Me.cmdIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIndi.Size = New System.Drawing.Size(57, 39)
        Me.cmdIndi.TabIndex = 36
        Me.cmdIndi.TabStop = False
        Me.cmdIndi.Text = "詳細"
        Me.cmdIndi.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Enabled = False
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(576, 281)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(57, 24)
        Me.cmdPrint.TabIndex = 35
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.Text = "印刷"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cboRef
        '
        Me.cboRef.BackColor = System.Drawing.Color.White
        Me.cboRef.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboRef.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRef.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboRef.Location = New System.Drawing.Point(440, 47)
        Me.cboRef.Name = "cboRef"
        Me.cboRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRef.Size = New System.Drawing.Size(101, 20)
        Me.cboRef.TabIndex = 0
        Me.cboRef.Text = "Ref"
        '
        'cboTc
        '
        Me.cboTc.BackColor = System.Drawing.Color.White
        Me.cboTc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboTc.Location = New System.Drawing.Point(248, 83)
        Me.cboTc.Name = "cboTc"
        Me.cboTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTc.Size = New System.Drawing.Size(57, 20)
        Me.cboTc.TabIndex = 49
        Me.cboTc.TabStop = False
        Me.cboTc.Text = "Tc"
        '
        'cboPc
        '
        Me.cboPc.BackColor = System.Drawing.Color.White
        Me.cboPc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboPc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPc.Location = New System.Drawing.Point(16, 112)
        Me.cboPc.Name = "cboPc"
        Me.cboPc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPc.Size = New System.Drawing.Size(77, 20)
        Me.cboPc.TabIndex = 50
        Me.cboPc.TabStop = False
        Me.cboPc.Text = "Pc"
        '
        'cboTe
        '
        Me.cboTe.BackColor = System.Drawing.Color.White
        Me.cboTe.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTe.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboTe.Location = New System.Drawing.Point(212, 216)
        Me.cboTe.Name = "cboTe"
        Me.cboTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTe.Size = New System.Drawing.Size(57, 20)
        Me.cboTe.TabIndex = 55
        Me.cboTe.TabStop = False
        Me.cboTe.Text = "Te"
        '
        'cboPe
        '
        Me.cboPe.BackColor = System.Drawing.Color.White
        Me.cboPe.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboPe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPe.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPe.Location = New System.Drawing.Point(16, 216)
        Me.cboPe.Name = "cboPe"
        Me.cboPe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPe.Size = New System.Drawing.Size(77, 20)
        Me.cboPe.TabIndex = 54
        Me.cboPe.TabStop = False
        Me.cboPe.Text = "Pe"
        '
        'cboSh
        '
        Me.cboSh.BackColor = System.Drawing.Color.White
        Me.cboSh.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSh.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSh.Location = New System.Drawing.Point(302, 225)
        Me.cboSh.Name = "cboSh"
        Me.cboSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSh.Size = New System.Drawing.Size(57, 20)
        Me.cboSh.TabIndex = 56
        Me.cboSh.TabStop = False
        Me.cboSh.Text = "Sh"
        '
        'cboSc
        '
        Me.cboSc.BackColor = System.Drawing.Color.White
        Me.cboSc.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSc.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSc.Location = New System.Drawing.Point(112, 58)
        Me.cboSc.Name = "cboSc"
        Me.cboSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSc.Size = New System.Drawing.Size(57, 20)
        Me.cboSc.TabIndex = 48
        Me.cboSc.TabStop = False
        Me.cboSc.Text = "Sc"
        '
        'cboShm
        '
        Me.cboShm.BackColor = System.Drawing.Color.White
        Me.cboShm.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboShm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboShm.Location = New System.Drawing.Point(312, 281)
        Me.cboShm.Name = "cboShm"
        Me.cboShm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShm.Size = New System.Drawing.Size(0, 20)
        Me.cboShm.TabIndex = 24
        Me.cboShm.TabStop = False
        Me.cboShm.Text = "Shm"
        '
        'cboScm
        '
        Me.cboScm.BackColor = System.Drawing.Color.White
        Me.cboScm.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboScm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboScm.Location = New System.Drawing.Point(100, 167)
        Me.cboScm.Name = "cboScm"
        Me.cboScm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScm.Size = New System.Drawing.Size(57, 20)
        Me.cboScm.TabIndex = 53
        Me.cboScm.TabStop = False
        Me.cboScm.Text = "Scm"
        '
        'txtTc
        '
        Me.txtTc.AcceptsReturn = True
        Me.txtTc.BackColor = System.Drawing.Color.White
        Me.txtTc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTc.Location = New System.Drawing.Point(196, 83)
        Me.txtTc.MaxLength = 0
        Me.txtTc.Multiline = True
        Me.txtTc.Name = "txtTc"
        Me.txtTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTc.Size = New System.Drawing.Size(49, 22)
        Me.txtTc.TabIndex = 4
        Me.txtTc.Text = "Tc"
        Me.txtTc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPc
        '
        Me.txtPc.AcceptsReturn = True
        Me.txtPc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPc.Location = New System.Drawing.Point(43, 88)
        Me.txtPc.MaxLength = 0
        Me.txtPc.Multiline = True
        Me.txtPc.Name = "txtPc"
        Me.txtPc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPc.Size = New System.Drawing.Size(49, 22)
        Me.txtPc.TabIndex = 59
        Me.txtPc.TabStop = False
        Me.txtPc.Text = "Pc"
        Me.txtPc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTe
        '
        Me.txtTe.AcceptsReturn = True
        Me.txtTe.BackColor = System.Drawing.SystemColors.Window
        Me.txtTe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTe.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTe.Location = New System.Drawing.Point(160, 216)
        Me.txtTe.MaxLength = 0
        Me.txtTe.Multiline = True
        Me.txtTe.Name = "txtTe"
        Me.txtTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTe.Size = New System.Drawing.Size(49, 22)
        Me.txtTe.TabIndex = 1
        Me.txtTe.Text = "Te"
        Me.txtTe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPe
        '
        Me.txtPe.AcceptsReturn = True
        Me.txtPe.BackColor = System.Drawing.SystemColors.Window
        Me.txtPe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPe.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPe.Location = New System.Drawing.Point(44, 192)
        Me.txtPe.MaxLength = 0
        Me.txtPe.Multiline = True
        Me.txtPe.Name = "txtPe"
        Me.txtPe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPe.Size = New System.Drawing.Size(49, 22)
        Me.txtPe.TabIndex = 60
        Me.txtPe.TabStop = False
        Me.txtPe.Text = "Ps"
        Me.txtPe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSh
        '
        Me.txtSh.AcceptsReturn = True
        Me.txtSh.BackColor = System.Drawing.SystemColors.Window
        Me.txtSh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSh.ForeColor = System.Drawing.Color.Lime
        Me.txtSh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSh.Location = New System.Drawing.Point(302, 201)
        Me.txtSh.MaxLength = 0
        Me.txtSh.Multiline = True
        Me.txtSh.Name = "txtSh"
        Me.txtSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSh.Size = New System.Drawing.Size(45, 22)
        Me.txtSh.TabIndex = 2
        Me.txtSh.Text = "Sh"
        Me.txtSh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSc
        '
        Me.txtSc.AcceptsReturn = True
        Me.txtSc.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSc.ForeColor = System.Drawing.Color.Lime
        Me.txtSc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSc.Location = New System.Drawing.Point(124, 82)
        Me.txtSc.MaxLength = 0
        Me.txtSc.Multiline = True
        Me.txtSc.Name = "txtSc"
        Me.txtSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSc.Size = New System.Drawing.Size(43, 22)
        Me.txtSc.TabIndex = 5
        Me.txtSc.Text = "Sc"
        Me.txtSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtShm
        '
        Me.txtShm.AcceptsReturn = True
        Me.txtShm.BackColor = System.Drawing.SystemColors.Window
        Me.txtShm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShm.ForeColor = System.Drawing.Color.Lime
        Me.txtShm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShm.Location = New System.Drawing.Point(328, 139)
        Me.txtShm.MaxLength = 0
        Me.txtShm.Multiline = True
        Me.txtShm.Name = "txtShm"
        Me.txtShm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShm.Size = New System.Drawing.Size(43, 22)
        Me.txtShm.TabIndex = 3
        Me.txtShm.Text = "Shm"
        Me.txtShm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtScm
        '
        Me.txtScm.AcceptsReturn = True
        Me.txtScm.BackColor = System.Drawing.SystemColors.Window
        Me.txtScm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtScm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtScm.ForeColor = System.Drawing.Color.Lime
        Me.txtScm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtScm.Location = New System.Drawing.Point(100, 141)
        Me.txtScm.MaxLength = 0
        Me.txtScm.Multiline = True
        Me.txtScm.Name = "txtScm"
        Me.txtScm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtScm.Size = New System.Drawing.Size(43, 22)
        Me.txtScm.TabIndex = 6
        Me.txtScm.Text = "Scm"
        Me.txtScm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fraComp
        '
        Me.fraComp.BackColor = System.Drawing.SystemColors.Control
        Me.fraComp.Controls.Add(Me.cmdCalc)
        Me.fraComp.Controls.Add(Me.cboLoadL)
        Me.fraComp.Controls.Add(Me.cboLoadH)
        Me.fraComp.Controls.Add(Me.txtRpmH)
        Me.fraComp.Controls.Add(Me.cboCylL)
        Me.fraComp.Controls.Add(Me.cboSeriL)
        Me.fraComp.Controls.Add(Me.txtRpmL)
        Me.fraComp.Controls.Add(Me.cboCylH)
        Me.fraComp.Controls.Add(Me.cboSeriH)
        Me.fraComp.Controls.Add(Me.lblModelH)
        Me.fraComp.Controls.Add(Me.lblModelL)
        Me.fraComp.Controls.Add(Me.lblSeri)
        Me.fraComp.Controls.Add(Me.lblCyl)
        Me.fraComp.Controls.Add(Me.lblRpm)
        Me.fraComp.Controls.Add(Me.lblURpm)
        Me.fraComp.Controls.Add(Me.lblLoad)
        Me.fraComp.Controls.Add(Me.lblULoad)
        Me.fraComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraComp.Location = New System.Drawing.Point(392, 77)
        Me.fraComp.Name = "fraComp"
        Me.fraComp.Padding = New System.Windows.Forms.Padding(0)
        Me.fraComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraComp.Size = New System.Drawing.Size(235, 181)
        Me.fraComp.TabIndex = 47
        Me.fraComp.TabStop = False
        Me.fraComp.Text = "compressor"
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(88, 148)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(133, 26)
        Me.cmdCalc.TabIndex = 15
        Me.cmdCalc.Text = "calc"
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        'cboLoadL
        '
        Me.cboLoadL.BackColor = System.Drawing.SystemColors.Window
        Me.cboLoadL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLoadL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboLoadL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLoadL.Location = New System.Drawing.Point(156, 120)
        Me.cboLoadL.Name = "cboLoadL"
        Me.cboLoadL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLoadL.Size = New System.Drawing.Size(65, 20)
        Me.cboLoadL.TabIndex = 14
        Me.cboLoadL.Text = "LoadL"
        '
        'cboLoadH
        '
        Me.cboLoadH.BackColor = System.Drawing.SystemColors.Window
        Me.cboLoadH.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLoadH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboLoadH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLoadH.Location = New System.Drawing.Point(88, 120)
        Me.cboLoadH.Name = "cboLoadH"
        Me.cboLoadH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLoadH.Size = New System.Drawing.Size(65, 20)
        Me.cboLoadH.TabIndex = 10
        Me.cboLoadH.Text = "LoadH"
        '
        'txtRpmH
        '
        Me.txtRpmH.AcceptsReturn = True
        Me.txtRpmH.BackColor = System.Drawing.SystemColors.Window
        Me.txtRpmH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRpmH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRpmH.ForeColor = System.Drawing.Color.Black
        Me.txtRpmH.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRpmH.Location = New System.Drawing.Point(88, 92)
        Me.txtRpmH.MaxLength = 0
        Me.txtRpmH.Multiline = True
        Me.txtRpmH.Name = "txtRpmH"
        Me.txtRpmH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRpmH.Size = New System.Drawing.Size(49, 22)
        Me.txtRpmH.TabIndex = 9
        Me.txtRpmH.Text = "RpmH"
        '
        'cboCylL
        '
        Me.cboCylL.BackColor = System.Drawing.SystemColors.Window
        Me.cboCylL.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboCylL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboCylL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCylL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboCylL.Location = New System.Drawing.Point(156, 64)
        Me.cboCylL.Name = "cboCylL"
        Me.cboCylL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCylL.Size = New System.Drawing.Size(65, 20)
        Me.cboCylL.TabIndex = 12
        Me.cboCylL.Text = "CylL"
        '
        'cboSeriL
        '
        Me.cboSeriL.BackColor = System.Drawing.SystemColors.Window
        Me.cboSeriL.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSeriL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSeriL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSeriL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSeriL.Location = New System.Drawing.Point(156, 36)
        Me.cboSeriL.Name = "cboSeriL"
        Me.cboSeriL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSeriL.Size = New System.Drawing.Size(65, 20)
        Me.cboSeriL.TabIndex = 11
        Me.cboSeriL.Text = "SeriL"
        '
        'txtRpmL
        '
        Me.txtRpmL.AcceptsReturn = True
        Me.txtRpmL.BackColor = System.Drawing.SystemColors.Window
        Me.txtRpmL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRpmL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRpmL.ForeColor = System.Drawing.Color.Black
        Me.txtRpmL.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRpmL.Location = New System.Drawing.Point(156, 92)
        Me.txtRpmL.MaxLength = 0
        Me.txtRpmL.Multiline = True
        Me.txtRpmL.Name = "txtRpmL"
        Me.txtRpmL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRpmL.Size = New System.Drawing.Size(49, 22)
        Me.txtRpmL.TabIndex = 13
        Me.txtRpmL.Text = "RpmL"
        '
        'cboCylH
        '
        Me.cboCylH.BackColor = System.Drawing.SystemColors.Window
        Me.cboCylH.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboCylH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboCylH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCylH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboCylH.Location = New System.Drawing.Point(88, 64)
        Me.cboCylH.Name = "cboCylH"
        Me.cboCylH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCylH.Size = New System.Drawing.Size(65, 20)
        Me.cboCylH.TabIndex = 8
        Me.cboCylH.Text = "CylH"
        '
        'cboSeriH
        '
        Me.cboSeriH.BackColor = System.Drawing.Color.White
        Me.cboSeriH.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboSeriH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSeriH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSeriH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSeriH.Location = New System.Drawing.Point(88, 36)
        Me.cboSeriH.Name = "cboSeriH"
        Me.cboSeriH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSeriH.Size = New System.Drawing.Size(65, 20)
        Me.cboSeriH.TabIndex = 7
        Me.cboSeriH.Text = "Seri"
        '
        'lblModelH
        '
        Me.lblModelH.BackColor = System.Drawing.Color.Transparent
        Me.lblModelH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblModelH.Location = New System.Drawing.Point(88, 12)
        Me.lblModelH.Name = "lblModelH"
        Me.lblModelH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelH.Size = New System.Drawing.Size(61, 25)
        Me.lblModelH.TabIndex = 55
        Me.lblModelH.Text = "hi"
        Me.lblModelH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblModelL
        '
        Me.lblModelL.BackColor = System.Drawing.Color.Transparent
        Me.lblModelL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblModelL.Location = New System.Drawing.Point(156, 12)
        Me.lblModelL.Name = "lblModelL"
        Me.lblModelL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelL.Size = New System.Drawing.Size(59, 25)
        Me.lblModelL.TabIndex = 54
        Me.lblModelL.Text = "low"
        Me.lblModelL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSeri
        '
        Me.lblSeri.AutoSize = True
        Me.lblSeri.BackColor = System.Drawing.Color.Transparent
        Me.lblSeri.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeri.Location = New System.Drawing.Point(8, 40)
        Me.lblSeri.Name = "lblSeri"
        Me.lblSeri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSeri.Size = New System.Drawing.Size(42, 12)
        Me.lblSeri.TabIndex = 53
        Me.lblSeri.Text = "シリーズ"
        '
        'lblCyl
        '
        Me.lblCyl.AutoSize = True
        Me.lblCyl.BackColor = System.Drawing.Color.Transparent
        Me.lblCyl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCyl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCyl.Location = New System.Drawing.Point(8, 68)
        Me.lblCyl.Name = "lblCyl"
        Me.lblCyl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCyl.Size = New System.Drawing.Size(41, 12)
        Me.lblCyl.TabIndex = 52
        Me.lblCyl.Text = "気筒数"
        '
        'lblRpm
        '
        Me.lblRpm.AutoSize = True
        Me.lblRpm.BackColor = System.Drawing.Color.Transparent
        Me.lblRpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRpm.Location = New System.Drawing.Point(8, 96)
        Me.lblRpm.Name = "lblRpm"
        Me.lblRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRpm.Size = New System.Drawing.Size(41, 12)
        Me.lblRpm.TabIndex = 51
        Me.lblRpm.Text = "回転数"
        '
        'lblURpm
        '
        Me.lblURpm.AutoSize = True
        Me.lblURpm.BackColor = System.Drawing.Color.Transparent
        Me.lblURpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblURpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblURpm.Location = New System.Drawing.Point(52, 96)
        Me.lblURpm.Name = "lblURpm"
        Me.lblURpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblURpm.Size = New System.Drawing.Size(35, 12)
        Me.lblURpm.TabIndex = 50
        Me.lblURpm.Text = "min-1"
        Me.lblURpm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.BackColor = System.Drawing.Color.Transparent
        Me.lblLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoad.Location = New System.Drawing.Point(8, 124)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoad.Size = New System.Drawing.Size(53, 12)
        Me.lblLoad.TabIndex = 49
        Me.lblLoad.Text = "ﾛｰﾄﾞ負荷"
        '
        'lblULoad
        '
        Me.lblULoad.AutoSize = True
        Me.lblULoad.BackColor = System.Drawing.Color.Transparent
        Me.lblULoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblULoad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblULoad.Location = New System.Drawing.Point(66, 124)
        Me.lblULoad.Name = "lblULoad"
        Me.lblULoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblULoad.Size = New System.Drawing.Size(15, 12)
        Me.lblULoad.TabIndex = 48
        Me.lblULoad.Text = " %"
        Me.lblULoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIndiL_1
        '
        Me._lblIndiL_1.BackColor = System.Drawing.Color.Transparent
        Me._lblIndiL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIndiL_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblIndiL_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblIndiL_1.Location = New System.Drawing.Point(423, 279)
        Me._lblIndiL_1.Name = "_lblIndiL_1"
        Me._lblIndiL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIndiL_1.Size = New System.Drawing.Size(69, 20)
        Me._lblIndiL_1.TabIndex = 67
        Me._lblIndiL_1.Text = "indiLo"
        Me._lblIndiL_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIndiH_1
        '
        Me._lblIndiH_1.BackColor = System.Drawing.Color.Transparent
        Me._lblIndiH_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIndiH_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblIndiH_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblIndiH_1.Location = New System.Drawing.Point(353, 280)
        Me._lblIndiH_1.Name = "_lblIndiH_1"
        Me._lblIndiH_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIndiH_1.Size = New System.Drawing.Size(69, 20)
        Me._lblIndiH_1.TabIndex = 66
        Me._lblIndiH_1.Text = "IndiHi"
        Me._lblIndiH_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKW
        '
        Me.lblKW.BackColor = System.Drawing.Color.Transparent
        Me.lblKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKW.Location = New System.Drawing.Point(277, 331)
        Me.lblKW.Name = "lblKW"
        Me.lblKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKW.Size = New System.Drawing.Size(75, 37)
        Me.lblKW.TabIndex = 65
        Me.lblKW.Text = "軸動力 :"
        Me.lblKW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRT
        '
        Me.lblRT.AutoSize = True
        Me.lblRT.BackColor = System.Drawing.Color.Transparent
        Me.lblRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRT.Location = New System.Drawing.Point(292, 304)
        Me.lblRT.Name = "lblRT"
        Me.lblRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRT.Size = New System.Drawing.Size(60, 12)
        Me.lblRT.TabIndex = 64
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
        Me.lblRTIndi.Location = New System.Drawing.Point(354, 301)
        Me.lblRTIndi.Name = "lblRTIndi"
        Me.lblRTIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRTIndi.Size = New System.Drawing.Size(138, 20)
        Me.lblRTIndi.TabIndex = 63
        Me.lblRTIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKwIndiL
        '
        Me.lblKwIndiL.BackColor = System.Drawing.SystemColors.Control
        Me.lblKwIndiL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKwIndiL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKwIndiL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKwIndiL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKwIndiL.Location = New System.Drawing.Point(425, 331)
        Me.lblKwIndiL.Name = "lblKwIndiL"
        Me.lblKwIndiL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKwIndiL.Size = New System.Drawing.Size(67, 20)
        Me.lblKwIndiL.TabIndex = 62
        Me.lblKwIndiL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKwIndiH
        '
        Me.lblKwIndiH.BackColor = System.Drawing.SystemColors.Control
        Me.lblKwIndiH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKwIndiH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKwIndiH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKwIndiH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKwIndiH.Location = New System.Drawing.Point(354, 331)
        Me.lblKwIndiH.Name = "lblKwIndiH"
        Me.lblKwIndiH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKwIndiH.Size = New System.Drawing.Size(67, 20)
        Me.lblKwIndiH.TabIndex = 61
        Me.lblKwIndiH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOc
        '
        Me.lblOc.BackColor = System.Drawing.Color.Transparent
        Me.lblOc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOc.Location = New System.Drawing.Point(-16, 332)
        Me.lblOc.Name = "lblOc"
        Me.lblOc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOc.Size = New System.Drawing.Size(86, 19)
        Me.lblOc.TabIndex = 60
        Me.lblOc.Text = "Label1"
        Me.lblOc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOcIndiH
        '
        Me.lblOcIndiH.BackColor = System.Drawing.SystemColors.Control
        Me.lblOcIndiH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOcIndiH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOcIndiH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOcIndiH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOcIndiH.Location = New System.Drawing.Point(74, 331)
        Me.lblOcIndiH.Name = "lblOcIndiH"
        Me.lblOcIndiH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOcIndiH.Size = New System.Drawing.Size(100, 21)
        Me.lblOcIndiH.TabIndex = 59
        Me.lblOcIndiH.Text = "Label2"
        Me.lblOcIndiH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOcIndiL
        '
        Me.lblOcIndiL.BackColor = System.Drawing.SystemColors.Control
        Me.lblOcIndiL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOcIndiL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOcIndiL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOcIndiL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOcIndiL.Location = New System.Drawing.Point(176, 331)
        Me.lblOcIndiL.Name = "lblOcIndiL"
        Me.lblOcIndiL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOcIndiL.Size = New System.Drawing.Size(100, 21)
        Me.lblOcIndiL.TabIndex = 58
        Me.lblOcIndiL.Text = "Label3"
        Me.lblOcIndiL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSpecial
        '
        Me.lblSpecial.AutoSize = True
        Me.lblSpecial.BackColor = System.Drawing.Color.Transparent
        Me.lblSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpecial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpecial.ForeColor = System.Drawing.Color.Red
        Me.lblSpecial.Location = New System.Drawing.Point(16, 56)
        Me.lblSpecial.Name = "lblSpecial"
        Me.lblSpecial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpecial.Size = New System.Drawing.Size(49, 12)
        Me.lblSpecial.TabIndex = 44
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Visible = False
        '
        'lblPm
        '
        Me.lblPm.BackColor = System.Drawing.Color.Transparent
        Me.lblPm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPm.Location = New System.Drawing.Point(292, 351)
        Me.lblPm.Name = "lblPm"
        Me.lblPm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPm.Size = New System.Drawing.Size(61, 25)
        Me.lblPm.TabIndex = 43
        Me.lblPm.Text = "中間圧力："
        Me.lblPm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTm
        '
        Me.lblTm.BackColor = System.Drawing.Color.Transparent
        Me.lblTm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTm.Location = New System.Drawing.Point(200, 362)
        Me.lblTm.Name = "lblTm"
        Me.lblTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTm.Size = New System.Drawing.Size(61, 25)
        Me.lblTm.TabIndex = 42
        Me.lblTm.Text = "中間温度："
        Me.lblTm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblIndiH_0
        '
        Me._lblIndiH_0.BackColor = System.Drawing.Color.Transparent
        Me._lblIndiH_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIndiH_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblIndiH_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblIndiH_0.Location = New System.Drawing.Point(88, 279)
        Me._lblIndiH_0.Name = "_lblIndiH_0"
        Me._lblIndiH_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIndiH_0.Size = New System.Drawing.Size(69, 21)
        Me._lblIndiH_0.TabIndex = 41
        Me._lblIndiH_0.Text = "IndiHi"
        Me._lblIndiH_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPmIndi
        '
        Me.lblPmIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblPmIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPmIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPmIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPmIndi.Location = New System.Drawing.Point(44, 141)
        Me.lblPmIndi.Name = "lblPmIndi"
        Me.lblPmIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPmIndi.Size = New System.Drawing.Size(49, 20)
        Me.lblPmIndi.TabIndex = 39
        Me.lblPmIndi.Text = "Pm"
        Me.lblPmIndi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTmIndi
        '
        Me.lblTmIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblTmIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTmIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTmIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTmIndi.Location = New System.Drawing.Point(179, 138)
        Me.lblTmIndi.Name = "lblTmIndi"
        Me.lblTmIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTmIndi.Size = New System.Drawing.Size(49, 20)
        Me.lblTmIndi.TabIndex = 37
        Me.lblTmIndi.Text = "Tm"
        Me.lblTmIndi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEdition
        '
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdition.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEdition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEdition.Location = New System.Drawing.Point(589, 57)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(47, 17)
        Me.lblEdition.TabIndex = 34
        Me.lblEdition.Text = "edition"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblEdition.Visible = False
        '
        'lblPrs
        '
        Me.lblPrs.AutoSize = True
        Me.lblPrs.BackColor = System.Drawing.Color.Transparent
        Me.lblPrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrs.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrs.Location = New System.Drawing.Point(78, 55)
        Me.lblPrs.Name = "lblPrs"
        Me.lblPrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrs.Size = New System.Drawing.Size(12, 12)
        Me.lblPrs.TabIndex = 33
        Me.lblPrs.Text = "p"
        Me.lblPrs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEnt
        '
        Me.lblEnt.AutoSize = True
        Me.lblEnt.BackColor = System.Drawing.Color.Transparent
        Me.lblEnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEnt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEnt.Location = New System.Drawing.Point(355, 251)
        Me.lblEnt.Name = "lblEnt"
        Me.lblEnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnt.Size = New System.Drawing.Size(12, 12)
        Me.lblEnt.TabIndex = 32
        Me.lblEnt.Text = "h"
        Me.lblEnt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblModel
        '
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblModel.Location = New System.Drawing.Point(16, 302)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(54, 20)
        Me.lblModel.TabIndex = 31
        Me.lblModel.Text = "機種:"
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblModelIndiL
        '
        Me.lblModelIndiL.BackColor = System.Drawing.SystemColors.Control
        Me.lblModelIndiL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelIndiL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndiL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndiL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModelIndiL.Location = New System.Drawing.Point(176, 301)
        Me.lblModelIndiL.Name = "lblModelIndiL"
        Me.lblModelIndiL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndiL.Size = New System.Drawing.Size(100, 20)
        Me.lblModelIndiL.TabIndex = 30
        Me.lblModelIndiL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblModelIndiH
        '
        Me.lblModelIndiH.BackColor = System.Drawing.SystemColors.Control
        Me.lblModelIndiH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelIndiH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndiH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndiH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModelIndiH.Location = New System.Drawing.Point(74, 301)
        Me.lblModelIndiH.Name = "lblModelIndiH"
        Me.lblModelIndiH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndiH.Size = New System.Drawing.Size(100, 20)
        Me.lblModelIndiH.TabIndex = 29
        Me.lblModelIndiH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIndiL_0
        '
        Me._lblIndiL_0.BackColor = System.Drawing.Color.Transparent
        Me._lblIndiL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIndiL_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblIndiL_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblIndiL_0.Location = New System.Drawing.Point(192, 279)
        Me._lblIndiL_0.Name = "_lblIndiL_0"
        Me._lblIndiL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIndiL_0.Size = New System.Drawing.Size(69, 21)
        Me._lblIndiL_0.TabIndex = 28
        Me._lblIndiL_0.Text = "indiLo"
        Me._lblIndiL_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.BackColor = System.Drawing.Color.Transparent
        Me.lblResult.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResult.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblResult.Location = New System.Drawing.Point(16, 267)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResult.Size = New System.Drawing.Size(40, 12)
        Me.lblResult.TabIndex = 27
        Me.lblResult.Text = "result"
        '
        'lblRef
        '
        Me.lblRef.BackColor = System.Drawing.Color.Transparent
        Me.lblRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRef.Location = New System.Drawing.Point(391, 50)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRef.Size = New System.Drawing.Size(45, 24)
        Me.lblRef.TabIndex = 26
        Me.lblRef.Text = "冷媒"
        Me.lblRef.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CtlProject1
        '
        Me.CtlProject1.Location = New System.Drawing.Point(533, 0)
        Me.CtlProject1.Name = "CtlProject1"
        Me.CtlProject1.Size = New System.Drawing.Size(107, 27)
        Me.CtlProject1.TabIndex = 70
        Me.CtlProject1.TabStop = False
        '
        'frmReSepa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(639, 374)
        Me.Controls.Add(Me.CtlProject1)
        Me.Controls.Add(Me.cboKW)
        Me.Controls.Add(Me.cboRT)
        Me.Controls.Add(Me._fraLine_1)
        Me.Controls.Add(Me._fraLine_0)
        Me.Controls.Add(Me.cboPm)
        Me.Controls.Add(Me.cboTm)
        Me.Controls.Add(Me.cmdIndi)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cboRef)
        Me.Controls.Add(Me.cboTc)
        Me.Controls.Add(Me.cboPc)
        Me.Controls.Add(Me.cboTe)
        Me.Controls.Add(Me.cboPe)
        Me.Controls.Add(Me.cboSh)
        Me.Controls.Add(Me.cboSc)
        Me.Controls.Add(Me.cboShm)
        Me.Controls.Add(Me.cboScm)
        Me.Controls.Add(Me.txtTc)
        Me.Controls.Add(Me.txtPc)
        Me.Controls.Add(Me.txtTe)
        Me.Controls.Add(Me.txtPe)
        Me.Controls.Add(Me.txtSh)
        Me.Controls.Add(Me.txtSc)
        Me.Controls.Add(Me.txtShm)
        Me.Controls.Add(Me.txtScm)
        Me.Controls.Add(Me.fraComp)
        Me.Controls.Add(Me._lblIndiL_1)
        Me.Controls.Add(Me._lblIndiH_1)
        Me.Controls.Add(Me.lblKW)
        Me.Controls.Add(Me.lblRT)
        Me.Controls.Add(Me.lblRTIndi)
        Me.Controls.Add(Me.lblKwIndiL)
        Me.Controls.Add(Me.lblKwIndiH)
        Me.Controls.Add(Me.lblOc)
        Me.Controls.Add(Me.lblOcIndiH)
        Me.Controls.Add(Me.lblOcIndiL)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me.lblPm)
        Me.Controls.Add(Me.lblTm)
        Me.Controls.Add(Me._lblIndiH_0)
        Me.Controls.Add(Me.lblPmIndi)
        Me.Controls.Add(Me.lblTmIndi)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.lblPrs)
        Me.Controls.Add(Me.lblEnt)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblModelIndiL)
        Me.Controls.Add(Me.lblModelIndiH)
        Me.Controls.Add(Me._lblIndiL_0)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.lblRef)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(84, 179)
        Me.MaximizeBox = False
        Me.Name = "frmReSepa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "OBDELOR 組合せ二段ﾚｼﾌﾟﾛ冷凍機"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraComp.ResumeLayout(False)
        Me.fraComp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
