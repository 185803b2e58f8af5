Namespace SCREWW
Partial Class frmComp
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
	<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComp))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.linPrs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linConB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linEvaB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExpC = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPm = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linH = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linP = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExpA = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linEvaA = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linConA = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExpB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linInt = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrsH = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrsL = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSSing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSSepa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScroll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndi = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuUnit_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuUnit_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuUnit_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuI1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBeep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuI2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuI3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCustomize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOilCooler = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOil = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMHS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuS2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptiA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSIndi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuO2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInjStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInjStopL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpecial_Rotorcut = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_Rotorcut_Pra_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_Rotorcut_Pra_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_Rotorcut_Pra_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpecial_ktrq = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_ktrq_Pra_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_ktrq_Pra_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_ktrq_Pra_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecial_ktrq_Pra_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuO1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLsc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDropPress = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRefprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuO3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSpecial_OldR134a = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpecial_OldR404AR507A = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptiB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOB1 = New System.Windows.Forms.ToolStripSeparator()
        Me._mnuSpecialB_Oilsup_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecialB_Oilsup_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecialB_Oilsup_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSpecialB_Oilsup_3 = New System.Windows.Forms.ToolStripSeparator()
        Me._mnuENA_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOB5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuKeisuu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOB2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSEad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSEis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOB3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRefpropB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJKport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnukkk = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuManualB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOB4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCloseB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptiC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRotor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOC1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuManualC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOC2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCloseC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtBkw = New System.Windows.Forms.TextBox()
        Me.txtRt = New System.Windows.Forms.TextBox()
        Me.chkOilSeparator = New System.Windows.Forms.CheckBox()
        Me._fraLine_1 = New System.Windows.Forms.GroupBox()
        Me._fraLine_0 = New System.Windows.Forms.GroupBox()
        Me.fraComp = New System.Windows.Forms.GroupBox()
        Me.cmdCalc = New System.Windows.Forms.Button()
        Me._chkShortcutRotor_1 = New System.Windows.Forms.CheckBox()
        Me._cboShortcutRotor_1 = New System.Windows.Forms.ComboBox()
        Me._cboShortcutRotor_0 = New System.Windows.Forms.ComboBox()
        Me._chkShortcutRotor_0 = New System.Windows.Forms.CheckBox()
        Me.cboRpmL = New System.Windows.Forms.ComboBox()
        Me.txtIndiLoL = New System.Windows.Forms.TextBox()
        Me._lblShortCutRotor_1 = New System.Windows.Forms.Label()
        Me._lblShortCutRotor_0 = New System.Windows.Forms.Label()
        Me._ilsModel_1 = New AxComctlLib.AxImageList()
        Me._ilsModel_0 = New AxComctlLib.AxImageList()
        Me._lblURpm_1 = New System.Windows.Forms.Label()
        Me.lblIndiLoL = New System.Windows.Forms.Label()
        Me.lblUIndiLoL = New System.Windows.Forms.Label()
        Me.lblModelIndiL = New System.Windows.Forms.Label()
        Me.lblSModelL = New System.Windows.Forms.Label()
        Me.lblSModelH = New System.Windows.Forms.Label()
        Me.lblModelIndiH = New System.Windows.Forms.Label()
        Me.lblRpm = New System.Windows.Forms.Label()
        Me.lblIndiLoH = New System.Windows.Forms.Label()
        Me.cboRpmH = New System.Windows.Forms.ComboBox()
        Me.txtIndiLoH = New System.Windows.Forms.TextBox()
        Me.lblUIndiLoH = New System.Windows.Forms.Label()
        Me._lblURpm_0 = New System.Windows.Forms.Label()
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.txtWarning = New System.Windows.Forms.TextBox()
        Me.cboRT = New System.Windows.Forms.ComboBox()
        Me.cboKW = New System.Windows.Forms.ComboBox()
        Me.cboRef = New System.Windows.Forms.ComboBox()
        Me.cboTc = New System.Windows.Forms.ComboBox()
        Me.cboPd = New System.Windows.Forms.ComboBox()
        Me.cboTe = New System.Windows.Forms.ComboBox()
        Me.cboPs = New System.Windows.Forms.ComboBox()
        Me.cboSh = New System.Windows.Forms.ComboBox()
        Me.cboSc = New System.Windows.Forms.ComboBox()
        Me.cboShm = New System.Windows.Forms.ComboBox()
        Me.cboScm = New System.Windows.Forms.ComboBox()
        Me.txtTc = New System.Windows.Forms.TextBox()
        Me.txtPd = New System.Windows.Forms.TextBox()
        Me.txtTe = New System.Windows.Forms.TextBox()
        Me.txtPs = New System.Windows.Forms.TextBox()
        Me.txtSh = New System.Windows.Forms.TextBox()
        Me.txtSc = New System.Windows.Forms.TextBox()
        Me.txtShm = New System.Windows.Forms.TextBox()
        Me.txtScm = New System.Windows.Forms.TextBox()
        Me._lbltm_1 = New System.Windows.Forms.Label()
        Me._lbltm_0 = New System.Windows.Forms.Label()
        Me._lblpm_1 = New System.Windows.Forms.Label()
        Me._lblpm_0 = New System.Windows.Forms.Label()
        Me.lblSpecial = New System.Windows.Forms.Label()
        Me._lblResult_1 = New System.Windows.Forms.Label()
        Me.lblEdition = New System.Windows.Forms.Label()
        Me.imgWarningF = New System.Windows.Forms.PictureBox()
        Me.imgWarning = New System.Windows.Forms.PictureBox()
        Me.lblPrs = New System.Windows.Forms.Label()
        Me.lblEnt = New System.Windows.Forms.Label()
        Me.lblRT = New System.Windows.Forms.Label()
        Me.lblBKW = New System.Windows.Forms.Label()
        Me._lblResult_0 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me._tvwModel_0 = New System.Windows.Forms.TreeView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me._tvwModel_1 = New System.Windows.Forms.TreeView()
        Me.imgList0 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CtlProject1 = New CalroLio.Project.ctlProject()
        Me.MainMenu1.SuspendLayout()
        Me.fraComp.SuspendLayout()
        CType(Me._ilsModel_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._ilsModel_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarningF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.linPrs, Me.linConB, Me.linEvaB, Me.linExpC, Me.linPm, Me.linPd, Me.linPs, Me.linLb, Me.linH, Me.linP, Me.linExpA, Me.linEvaA, Me.linConA, Me.linExpB, Me.linInt, Me.linLc, Me.linLa, Me.linGc, Me.linGb, Me.linGa, Me.linPrsH, Me.linPrsL, Me.linLd})
        Me.ShapeContainer1.Size = New System.Drawing.Size(626, 516)
        Me.ShapeContainer1.TabIndex = 60
        Me.ShapeContainer1.TabStop = False
        '
        'linPrs
        '
        Me.linPrs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrs.BorderWidth = 2
        Me.linPrs.Name = "linPrs"
        Me.linPrs.X1 = 332
        Me.linPrs.X2 = 280
        Me.linPrs.Y1 = 152
        Me.linPrs.Y2 = 276
        '
        'linConB
        '
        Me.linConB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linConB.BorderWidth = 2
        Me.linConB.Name = "linConB"
        Me.linConB.X1 = 137
        Me.linConB.X2 = 153
        Me.linConB.Y1 = 152
        Me.linConB.Y2 = 152
        '
        'linEvaB
        '
        Me.linEvaB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEvaB.BorderWidth = 2
        Me.linEvaB.Name = "linEvaB"
        Me.linEvaB.X1 = 136
        Me.linEvaB.X2 = 152
        Me.linEvaB.Y1 = 276
        Me.linEvaB.Y2 = 276
        '
        'linExpC
        '
        Me.linExpC.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpC.BorderWidth = 2
        Me.linExpC.Name = "linExpC"
        Me.linExpC.X1 = 152
        Me.linExpC.X2 = 152
        Me.linExpC.Y1 = 215
        Me.linExpC.Y2 = 275
        '
        'linPm
        '
        Me.linPm.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPm.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPm.BorderWidth = 2
        Me.linPm.Name = "linPm"
        Me.linPm.X1 = 88
        Me.linPm.X2 = 304
        Me.linPm.Y1 = 216
        Me.linPm.Y2 = 216
        '
        'linPd
        '
        Me.linPd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPd.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPd.BorderWidth = 2
        Me.linPd.Name = "linPd"
        Me.linPd.X1 = 88
        Me.linPd.X2 = 152
        Me.linPd.Y1 = 152
        Me.linPd.Y2 = 152
        '
        'linPs
        '
        Me.linPs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPs.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPs.BorderWidth = 2
        Me.linPs.Name = "linPs"
        Me.linPs.X1 = 88
        Me.linPs.X2 = 152
        Me.linPs.Y1 = 276
        Me.linPs.Y2 = 276
        '
        'linLb
        '
        Me.linLb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLb.Name = "linLb"
        Me.linLb.X1 = 116
        Me.linLb.X2 = 136
        Me.linLb.Y1 = 238
        Me.linLb.Y2 = 194
        '
        'linH
        '
        Me.linH.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linH.BorderWidth = 2
        Me.linH.Name = "linH"
        Me.linH.X1 = 88
        Me.linH.X2 = 360
        Me.linH.Y1 = 306
        Me.linH.Y2 = 306
        '
        'linP
        '
        Me.linP.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linP.BorderWidth = 2
        Me.linP.Name = "linP"
        Me.linP.X1 = 88
        Me.linP.X2 = 88
        Me.linP.Y1 = 99
        Me.linP.Y2 = 307
        '
        'linExpA
        '
        Me.linExpA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpA.BorderWidth = 2
        Me.linExpA.Name = "linExpA"
        Me.linExpA.X1 = 152
        Me.linExpA.X2 = 152
        Me.linExpA.Y1 = 151
        Me.linExpA.Y2 = 215
        '
        'linEvaA
        '
        Me.linEvaA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEvaA.BorderWidth = 2
        Me.linEvaA.Name = "linEvaA"
        Me.linEvaA.X1 = 152
        Me.linEvaA.X2 = 280
        Me.linEvaA.Y1 = 276
        Me.linEvaA.Y2 = 276
        '
        'linConA
        '
        Me.linConA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linConA.BorderWidth = 2
        Me.linConA.Name = "linConA"
        Me.linConA.X1 = 152
        Me.linConA.X2 = 332
        Me.linConA.Y1 = 152
        Me.linConA.Y2 = 152
        '
        'linExpB
        '
        Me.linExpB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpB.BorderWidth = 2
        Me.linExpB.Name = "linExpB"
        Me.linExpB.X1 = 136
        Me.linExpB.X2 = 136
        Me.linExpB.Y1 = 152
        Me.linExpB.Y2 = 276
        '
        'linInt
        '
        Me.linInt.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linInt.BorderWidth = 2
        Me.linInt.Name = "linInt"
        Me.linInt.X1 = 152
        Me.linInt.X2 = 304
        Me.linInt.Y1 = 216
        Me.linInt.Y2 = 216
        '
        'linLc
        '
        Me.linLc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLc.Name = "linLc"
        Me.linLc.X1 = 136
        Me.linLc.X2 = 168
        Me.linLc.Y1 = 193
        Me.linLc.Y2 = 141
        '
        'linLa
        '
        Me.linLa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLa.Name = "linLa"
        Me.linLa.X1 = 96
        Me.linLa.X2 = 116
        Me.linLa.Y1 = 304
        Me.linLa.Y2 = 236
        '
        'linGc
        '
        Me.linGc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGc.Name = "linGc"
        Me.linGc.X1 = 292
        Me.linGc.X2 = 304
        Me.linGc.Y1 = 190
        Me.linGc.Y2 = 110
        '
        'linGb
        '
        Me.linGb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGb.Name = "linGb"
        Me.linGb.X1 = 284
        Me.linGb.X2 = 292
        Me.linGb.Y1 = 243
        Me.linGb.Y2 = 191
        '
        'linGa
        '
        Me.linGa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGa.Name = "linGa"
        Me.linGa.X1 = 276
        Me.linGa.X2 = 284
        Me.linGa.Y1 = 304
        Me.linGa.Y2 = 244
        '
        'linPrsH
        '
        Me.linPrsH.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrsH.BorderWidth = 2
        Me.linPrsH.Name = "linPrsH"
        Me.linPrsH.X1 = 300
        Me.linPrsH.X2 = 332
        Me.linPrsH.Y1 = 216
        Me.linPrsH.Y2 = 152
        '
        'linPrsL
        '
        Me.linPrsL.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrsL.BorderWidth = 2
        Me.linPrsL.Name = "linPrsL"
        Me.linPrsL.X1 = 280
        Me.linPrsL.X2 = 304
        Me.linPrsL.Y1 = 276
        Me.linPrsL.Y2 = 216
        '
        'linLd
        '
        Me.linLd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLd.Name = "linLd"
        Me.linLd.X1 = 168
        Me.linLd.X2 = 188
        Me.linLd.Y1 = 141
        Me.linLd.Y2 = 113
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuIndi, Me.mnuSet, Me.mnuOptiA, Me.mnuOptiB, Me.mnuOptiC, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(626, 24)
        Me.MainMenu1.TabIndex = 61
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSSing, Me.mnuSSepa, Me.mnuRecip, Me.mnuScroll, Me.mnuF1, Me.mnuPrint, Me.mnuF2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(36, 20)
        Me.mnuFile.Text = "File"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuSSing
        '
        Me.mnuSSing.Name = "mnuSSing"
        Me.mnuSSing.Size = New System.Drawing.Size(131, 22)
        Me.mnuSSing.Text = "Single"
        '
        'mnuSSepa
        '
        Me.mnuSSepa.Name = "mnuSSepa"
        Me.mnuSSepa.Size = New System.Drawing.Size(131, 22)
        Me.mnuSSepa.Text = "Separate"
        '
        'mnuRecip
        '
        Me.mnuRecip.Name = "mnuRecip"
        Me.mnuRecip.Size = New System.Drawing.Size(131, 22)
        Me.mnuRecip.Text = "Recip"
        '
        'mnuScroll
        '
        Me.mnuScroll.Name = "mnuScroll"
        Me.mnuScroll.Size = New System.Drawing.Size(131, 22)
        Me.mnuScroll.Text = "Scroll"
        '
        'mnuF1
        '
        Me.mnuF1.Name = "mnuF1"
        Me.mnuF1.Size = New System.Drawing.Size(128, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(131, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuF2
        '
        Me.mnuF2.Name = "mnuF2"
        Me.mnuF2.Size = New System.Drawing.Size(128, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(131, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuIndi
        '
        Me.mnuIndi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuUnit_0, Me._mnuUnit_1, Me._mnuUnit_2, Me.mnuI1, Me.mnuBeep, Me.mnuI2, Me.mnuDetail, Me.mnuI3, Me.mnuCustomize})
        Me.mnuIndi.Name = "mnuIndi"
        Me.mnuIndi.Size = New System.Drawing.Size(42, 20)
        Me.mnuIndi.Text = "View"
        Me.mnuIndi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_mnuUnit_0
        '
        Me._mnuUnit_0.Name = "_mnuUnit_0"
        Me._mnuUnit_0.Size = New System.Drawing.Size(129, 22)
        Me._mnuUnit_0.Text = "SI"
        '
        '_mnuUnit_1
        '
        Me._mnuUnit_1.Name = "_mnuUnit_1"
        Me._mnuUnit_1.Size = New System.Drawing.Size(129, 22)
        Me._mnuUnit_1.Text = "GI"
        '
        '_mnuUnit_2
        '
        Me._mnuUnit_2.Name = "_mnuUnit_2"
        Me._mnuUnit_2.Size = New System.Drawing.Size(129, 22)
        Me._mnuUnit_2.Text = "FI"
        '
        'mnuI1
        '
        Me.mnuI1.Name = "mnuI1"
        Me.mnuI1.Size = New System.Drawing.Size(126, 6)
        '
        'mnuBeep
        '
        Me.mnuBeep.Checked = True
        Me.mnuBeep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuBeep.Name = "mnuBeep"
        Me.mnuBeep.Size = New System.Drawing.Size(129, 22)
        Me.mnuBeep.Text = "Beep"
        '
        'mnuI2
        '
        Me.mnuI2.Name = "mnuI2"
        Me.mnuI2.Size = New System.Drawing.Size(126, 6)
        '
        'mnuDetail
        '
        Me.mnuDetail.Name = "mnuDetail"
        Me.mnuDetail.Size = New System.Drawing.Size(129, 22)
        Me.mnuDetail.Text = "Detail"
        '
        'mnuI3
        '
        Me.mnuI3.Name = "mnuI3"
        Me.mnuI3.Size = New System.Drawing.Size(126, 6)
        '
        'mnuCustomize
        '
        Me.mnuCustomize.Name = "mnuCustomize"
        Me.mnuCustomize.Size = New System.Drawing.Size(129, 22)
        Me.mnuCustomize.Text = "Customaize"
        '
        'mnuSet
        '
        Me.mnuSet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOilCooler, Me.mnuOil, Me.mnuMHS, Me.mnuS2, Me.mnuCalc})
        Me.mnuSet.Name = "mnuSet"
        Me.mnuSet.Size = New System.Drawing.Size(46, 20)
        Me.mnuSet.Text = "Setup"
        Me.mnuSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuOilCooler
        '
        Me.mnuOilCooler.Name = "mnuOilCooler"
        Me.mnuOilCooler.Size = New System.Drawing.Size(117, 22)
        Me.mnuOilCooler.Text = "OilCooler"
        '
        'mnuOil
        '
        Me.mnuOil.Name = "mnuOil"
        Me.mnuOil.Size = New System.Drawing.Size(117, 22)
        Me.mnuOil.Text = "Oil"
        '
        'mnuMHS
        '
        Me.mnuMHS.Name = "mnuMHS"
        Me.mnuMHS.Size = New System.Drawing.Size(117, 22)
        Me.mnuMHS.Text = "MHS"
        '
        'mnuS2
        '
        Me.mnuS2.Name = "mnuS2"
        Me.mnuS2.Size = New System.Drawing.Size(114, 6)
        '
        'mnuCalc
        '
        Me.mnuCalc.Name = "mnuCalc"
        Me.mnuCalc.Size = New System.Drawing.Size(117, 22)
        Me.mnuCalc.Text = "DoLoop"
        '
        'mnuOptiA
        '
        Me.mnuOptiA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUSIndi, Me.mnuO2, Me.mnuInjStop, Me.mnuInjStopL, Me.mnuSpecial_Rotorcut, Me.mnuSpecial_ktrq, Me.mnuO1, Me.mnuSh, Me.mnuSL, Me.mnuLsc, Me.mnuDropPress, Me.mnuRef, Me.mnuRefprop, Me.mnuO3, Me.mnuSpecial_OldR134a, Me.mnuSpecial_OldR404AR507A})
        Me.mnuOptiA.Name = "mnuOptiA"
        Me.mnuOptiA.Size = New System.Drawing.Size(54, 20)
        Me.mnuOptiA.Text = "Special"
        Me.mnuOptiA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuUSIndi
        '
        Me.mnuUSIndi.Name = "mnuUSIndi"
        Me.mnuUSIndi.Size = New System.Drawing.Size(155, 22)
        Me.mnuUSIndi.Text = "English"
        '
        'mnuO2
        '
        Me.mnuO2.Name = "mnuO2"
        Me.mnuO2.Size = New System.Drawing.Size(152, 6)
        '
        'mnuInjStop
        '
        Me.mnuInjStop.Name = "mnuInjStop"
        Me.mnuInjStop.Size = New System.Drawing.Size(155, 22)
        Me.mnuInjStop.Text = "StopInjH"
        '
        'mnuInjStopL
        '
        Me.mnuInjStopL.Name = "mnuInjStopL"
        Me.mnuInjStopL.Size = New System.Drawing.Size(155, 22)
        Me.mnuInjStopL.Text = "StopInjL"
        '
        'mnuSpecial_Rotorcut
        '
        Me.mnuSpecial_Rotorcut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSpecial_Rotorcut_Pra_0, Me._mnuSpecial_Rotorcut_Pra_1, Me._mnuSpecial_Rotorcut_Pra_2})
        Me.mnuSpecial_Rotorcut.Name = "mnuSpecial_Rotorcut"
        Me.mnuSpecial_Rotorcut.Size = New System.Drawing.Size(155, 22)
        Me.mnuSpecial_Rotorcut.Text = "rotorcut"
        Me.mnuSpecial_Rotorcut.Visible = False
        '
        '_mnuSpecial_Rotorcut_Pra_0
        '
        Me._mnuSpecial_Rotorcut_Pra_0.Name = "_mnuSpecial_Rotorcut_Pra_0"
        Me._mnuSpecial_Rotorcut_Pra_0.Size = New System.Drawing.Size(94, 22)
        Me._mnuSpecial_Rotorcut_Pra_0.Text = "none"
        '
        '_mnuSpecial_Rotorcut_Pra_1
        '
        Me._mnuSpecial_Rotorcut_Pra_1.Name = "_mnuSpecial_Rotorcut_Pra_1"
        Me._mnuSpecial_Rotorcut_Pra_1.Size = New System.Drawing.Size(94, 22)
        Me._mnuSpecial_Rotorcut_Pra_1.Text = "5"
        '
        '_mnuSpecial_Rotorcut_Pra_2
        '
        Me._mnuSpecial_Rotorcut_Pra_2.Name = "_mnuSpecial_Rotorcut_Pra_2"
        Me._mnuSpecial_Rotorcut_Pra_2.Size = New System.Drawing.Size(94, 22)
        Me._mnuSpecial_Rotorcut_Pra_2.Text = "11"
        '
        'mnuSpecial_ktrq
        '
        Me.mnuSpecial_ktrq.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSpecial_ktrq_Pra_0, Me._mnuSpecial_ktrq_Pra_1, Me._mnuSpecial_ktrq_Pra_2, Me._mnuSpecial_ktrq_Pra_3})
        Me.mnuSpecial_ktrq.Name = "mnuSpecial_ktrq"
        Me.mnuSpecial_ktrq.Size = New System.Drawing.Size(155, 22)
        Me.mnuSpecial_ktrq.Text = "trq"
        '
        '_mnuSpecial_ktrq_Pra_0
        '
        Me._mnuSpecial_ktrq_Pra_0.Name = "_mnuSpecial_ktrq_Pra_0"
        Me._mnuSpecial_ktrq_Pra_0.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecial_ktrq_Pra_0.Text = "none"
        '
        '_mnuSpecial_ktrq_Pra_1
        '
        Me._mnuSpecial_ktrq_Pra_1.Name = "_mnuSpecial_ktrq_Pra_1"
        Me._mnuSpecial_ktrq_Pra_1.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecial_ktrq_Pra_1.Text = "StdRotorMaterial"
        '
        '_mnuSpecial_ktrq_Pra_2
        '
        Me._mnuSpecial_ktrq_Pra_2.Name = "_mnuSpecial_ktrq_Pra_2"
        Me._mnuSpecial_ktrq_Pra_2.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecial_ktrq_Pra_2.Text = "SpecialRotorMaterial"
        '
        '_mnuSpecial_ktrq_Pra_3
        '
        Me._mnuSpecial_ktrq_Pra_3.Name = "_mnuSpecial_ktrq_Pra_3"
        Me._mnuSpecial_ktrq_Pra_3.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecial_ktrq_Pra_3.Text = "setpres"
        '
        'mnuO1
        '
        Me.mnuO1.Name = "mnuO1"
        Me.mnuO1.Size = New System.Drawing.Size(152, 6)
        '
        'mnuSh
        '
        Me.mnuSh.Name = "mnuSh"
        Me.mnuSh.Size = New System.Drawing.Size(155, 22)
        Me.mnuSh.Text = "Sh"
        '
        'mnuSL
        '
        Me.mnuSL.Name = "mnuSL"
        Me.mnuSL.Size = New System.Drawing.Size(155, 22)
        Me.mnuSL.Text = "SideLode"
        '
        'mnuLsc
        '
        Me.mnuLsc.Name = "mnuLsc"
        Me.mnuLsc.Size = New System.Drawing.Size(155, 22)
        Me.mnuLsc.Text = "LiquidSubCooler"
        '
        'mnuDropPress
        '
        Me.mnuDropPress.Name = "mnuDropPress"
        Me.mnuDropPress.Size = New System.Drawing.Size(155, 22)
        Me.mnuDropPress.Text = "DroppPress"
        '
        'mnuRef
        '
        Me.mnuRef.Name = "mnuRef"
        Me.mnuRef.Size = New System.Drawing.Size(155, 22)
        Me.mnuRef.Text = "AddRef"
        '
        'mnuRefprop
        '
        Me.mnuRefprop.Name = "mnuRefprop"
        Me.mnuRefprop.Size = New System.Drawing.Size(155, 22)
        Me.mnuRefprop.Text = "by refprop"
        '
        'mnuO3
        '
        Me.mnuO3.Name = "mnuO3"
        Me.mnuO3.Size = New System.Drawing.Size(152, 6)
        '
        'mnuSpecial_OldR134a
        '
        Me.mnuSpecial_OldR134a.Name = "mnuSpecial_OldR134a"
        Me.mnuSpecial_OldR134a.Size = New System.Drawing.Size(155, 22)
        Me.mnuSpecial_OldR134a.Text = "OldR134a"
        '
        'mnuSpecial_OldR404AR507A
        '
        Me.mnuSpecial_OldR404AR507A.Name = "mnuSpecial_OldR404AR507A"
        Me.mnuSpecial_OldR404AR507A.Size = New System.Drawing.Size(155, 22)
        Me.mnuSpecial_OldR404AR507A.Text = "OldR404AR507A"
        '
        'mnuOptiB
        '
        Me.mnuOptiB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPro, Me.mnuProO, Me.mnuOB1, Me._mnuSpecialB_Oilsup_0, Me._mnuSpecialB_Oilsup_1, Me._mnuSpecialB_Oilsup_2, Me._mnuSpecialB_Oilsup_3, Me._mnuENA_1, Me.mnuOB5, Me.mnuKeisuu, Me.mnuOB2, Me.mnuEv, Me.mnuSEad, Me.mnuSEis, Me.mnuOB3, Me.mnuRefpropB, Me.mnuJKport, Me.mnukkk, Me.mnuManualB, Me.mnuOB4, Me.mnuCloseB})
        Me.mnuOptiB.Name = "mnuOptiB"
        Me.mnuOptiB.Size = New System.Drawing.Size(62, 20)
        Me.mnuOptiB.Text = "SpecialB"
        Me.mnuOptiB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuPro
        '
        Me.mnuPro.Name = "mnuPro"
        Me.mnuPro.Size = New System.Drawing.Size(176, 22)
        Me.mnuPro.Text = "CancelInputProtect"
        '
        'mnuProO
        '
        Me.mnuProO.Name = "mnuProO"
        Me.mnuProO.Size = New System.Drawing.Size(176, 22)
        Me.mnuProO.Text = "CancelOutputProtect"
        '
        'mnuOB1
        '
        Me.mnuOB1.Name = "mnuOB1"
        Me.mnuOB1.Size = New System.Drawing.Size(173, 6)
        '
        '_mnuSpecialB_Oilsup_0
        '
        Me._mnuSpecialB_Oilsup_0.Name = "_mnuSpecialB_Oilsup_0"
        Me._mnuSpecialB_Oilsup_0.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecialB_Oilsup_0.Text = "oilpn46spec"
        '
        '_mnuSpecialB_Oilsup_1
        '
        Me._mnuSpecialB_Oilsup_1.Name = "_mnuSpecialB_Oilsup_1"
        Me._mnuSpecialB_Oilsup_1.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecialB_Oilsup_1.Text = "oilretio"
        '
        '_mnuSpecialB_Oilsup_2
        '
        Me._mnuSpecialB_Oilsup_2.Name = "_mnuSpecialB_Oilsup_2"
        Me._mnuSpecialB_Oilsup_2.Size = New System.Drawing.Size(176, 22)
        Me._mnuSpecialB_Oilsup_2.Text = "oilfactor"
        '
        '_mnuSpecialB_Oilsup_3
        '
        Me._mnuSpecialB_Oilsup_3.Name = "_mnuSpecialB_Oilsup_3"
        Me._mnuSpecialB_Oilsup_3.Size = New System.Drawing.Size(173, 6)
        '
        '_mnuENA_1
        '
        Me._mnuENA_1.Checked = True
        Me._mnuENA_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._mnuENA_1.Name = "_mnuENA_1"
        Me._mnuENA_1.Size = New System.Drawing.Size(176, 22)
        Me._mnuENA_1.Text = "PerformanceEA"
        '
        'mnuOB5
        '
        Me.mnuOB5.Name = "mnuOB5"
        Me.mnuOB5.Size = New System.Drawing.Size(173, 6)
        '
        'mnuKeisuu
        '
        Me.mnuKeisuu.Name = "mnuKeisuu"
        Me.mnuKeisuu.Size = New System.Drawing.Size(176, 22)
        Me.mnuKeisuu.Text = "Facter"
        '
        'mnuOB2
        '
        Me.mnuOB2.Name = "mnuOB2"
        Me.mnuOB2.Size = New System.Drawing.Size(173, 6)
        '
        'mnuEv
        '
        Me.mnuEv.Name = "mnuEv"
        Me.mnuEv.Size = New System.Drawing.Size(176, 22)
        Me.mnuEv.Text = "Ev"
        '
        'mnuSEad
        '
        Me.mnuSEad.Name = "mnuSEad"
        Me.mnuSEad.Size = New System.Drawing.Size(176, 22)
        Me.mnuSEad.Text = "Ead"
        '
        'mnuSEis
        '
        Me.mnuSEis.Name = "mnuSEis"
        Me.mnuSEis.Size = New System.Drawing.Size(176, 22)
        Me.mnuSEis.Text = "Eis"
        '
        'mnuOB3
        '
        Me.mnuOB3.Name = "mnuOB3"
        Me.mnuOB3.Size = New System.Drawing.Size(173, 6)
        '
        'mnuRefpropB
        '
        Me.mnuRefpropB.Name = "mnuRefpropB"
        Me.mnuRefpropB.Size = New System.Drawing.Size(176, 22)
        Me.mnuRefpropB.Text = "by RefpropB"
        '
        'mnuJKport
        '
        Me.mnuJKport.Name = "mnuJKport"
        Me.mnuJKport.Size = New System.Drawing.Size(176, 22)
        Me.mnuJKport.Text = "JK port"
        '
        'mnukkk
        '
        Me.mnukkk.Name = "mnukkk"
        Me.mnukkk.Size = New System.Drawing.Size(173, 6)
        '
        'mnuManualB
        '
        Me.mnuManualB.Enabled = False
        Me.mnuManualB.Name = "mnuManualB"
        Me.mnuManualB.Size = New System.Drawing.Size(176, 22)
        Me.mnuManualB.Text = "ManualB"
        '
        'mnuOB4
        '
        Me.mnuOB4.Name = "mnuOB4"
        Me.mnuOB4.Size = New System.Drawing.Size(173, 6)
        '
        'mnuCloseB
        '
        Me.mnuCloseB.Name = "mnuCloseB"
        Me.mnuCloseB.Size = New System.Drawing.Size(176, 22)
        Me.mnuCloseB.Text = "Close"
        '
        'mnuOptiC
        '
        Me.mnuOptiC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVi, Me.mnuRotor, Me.mnuOC1, Me.mnuManualC, Me.mnuOC2, Me.mnuCloseC})
        Me.mnuOptiC.Name = "mnuOptiC"
        Me.mnuOptiC.Size = New System.Drawing.Size(62, 20)
        Me.mnuOptiC.Text = "SpecialC"
        Me.mnuOptiC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuVi
        '
        Me.mnuVi.Name = "mnuVi"
        Me.mnuVi.Size = New System.Drawing.Size(114, 22)
        Me.mnuVi.Text = "AnyVi"
        Me.mnuVi.Visible = False
        '
        'mnuRotor
        '
        Me.mnuRotor.Name = "mnuRotor"
        Me.mnuRotor.Size = New System.Drawing.Size(114, 22)
        Me.mnuRotor.Text = "Aprofile"
        Me.mnuRotor.Visible = False
        '
        'mnuOC1
        '
        Me.mnuOC1.Name = "mnuOC1"
        Me.mnuOC1.Size = New System.Drawing.Size(111, 6)
        '
        'mnuManualC
        '
        Me.mnuManualC.Enabled = False
        Me.mnuManualC.Name = "mnuManualC"
        Me.mnuManualC.Size = New System.Drawing.Size(114, 22)
        Me.mnuManualC.Text = "ManualC"
        '
        'mnuOC2
        '
        Me.mnuOC2.Name = "mnuOC2"
        Me.mnuOC2.Size = New System.Drawing.Size(111, 6)
        '
        'mnuCloseC
        '
        Me.mnuCloseC.Name = "mnuCloseC"
        Me.mnuCloseC.Size = New System.Drawing.Size(114, 22)
        Me.mnuCloseC.Text = "Close"
        '
        'mnuHelp
        '
        Me.mnuHelp.BackColor = System.Drawing.SystemColors.Control
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuManual, Me.mnuH1, Me.mnuVersion})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "Help"
        Me.mnuHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuManual
        '
        Me.mnuManual.Name = "mnuManual"
        Me.mnuManual.Size = New System.Drawing.Size(109, 22)
        Me.mnuManual.Text = "Manual"
        Me.mnuManual.Visible = False
        '
        'mnuH1
        '
        Me.mnuH1.Name = "mnuH1"
        Me.mnuH1.Size = New System.Drawing.Size(106, 6)
        Me.mnuH1.Visible = False
        '
        'mnuVersion
        '
        Me.mnuVersion.Name = "mnuVersion"
        Me.mnuVersion.Size = New System.Drawing.Size(109, 22)
        Me.mnuVersion.Text = "Version"
        '
        'txtBkw
        '
        Me.txtBkw.AcceptsReturn = True
        Me.txtBkw.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBkw.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBkw.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBkw.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBkw.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBkw.Location = New System.Drawing.Point(316, 392)
        Me.txtBkw.MaxLength = 0
        Me.txtBkw.Multiline = True
        Me.txtBkw.Name = "txtBkw"
        Me.txtBkw.ReadOnly = True
        Me.txtBkw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBkw.Size = New System.Drawing.Size(137, 24)
        Me.txtBkw.TabIndex = 8
        Me.txtBkw.TabStop = False
        Me.txtBkw.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRt
        '
        Me.txtRt.AcceptsReturn = True
        Me.txtRt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRt.Location = New System.Drawing.Point(316, 364)
        Me.txtRt.MaxLength = 0
        Me.txtRt.Multiline = True
        Me.txtRt.Name = "txtRt"
        Me.txtRt.ReadOnly = True
        Me.txtRt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRt.Size = New System.Drawing.Size(137, 24)
        Me.txtRt.TabIndex = 53
        Me.txtRt.TabStop = False
        Me.txtRt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkOilSeparator
        '
        Me.chkOilSeparator.BackColor = System.Drawing.SystemColors.Control
        Me.chkOilSeparator.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOilSeparator.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkOilSeparator.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOilSeparator.Location = New System.Drawing.Point(307, 221)
        Me.chkOilSeparator.Name = "chkOilSeparator"
        Me.chkOilSeparator.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOilSeparator.Size = New System.Drawing.Size(86, 37)
        Me.chkOilSeparator.TabIndex = 52
        Me.chkOilSeparator.TabStop = False
        Me.chkOilSeparator.Text = "OilSeparator"
        Me.chkOilSeparator.UseVisualStyleBackColor = False
        '
        '_fraLine_1
        '
        Me._fraLine_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_1.Location = New System.Drawing.Point(0, 24)
        Me._fraLine_1.Name = "_fraLine_1"
        Me._fraLine_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_1.Size = New System.Drawing.Size(617, 5)
        Me._fraLine_1.TabIndex = 44
        Me._fraLine_1.TabStop = False
        '
        '_fraLine_0
        '
        Me._fraLine_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLine_0.Location = New System.Drawing.Point(0, 352)
        Me._fraLine_0.Name = "_fraLine_0"
        Me._fraLine_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLine_0.Size = New System.Drawing.Size(617, 5)
        Me._fraLine_0.TabIndex = 39
        Me._fraLine_0.TabStop = False
        '
        'fraComp
        '
        Me.fraComp.BackColor = System.Drawing.SystemColors.Control
        Me.fraComp.Controls.Add(Me.cmdCalc)
        Me.fraComp.Controls.Add(Me._chkShortcutRotor_1)
        Me.fraComp.Controls.Add(Me._cboShortcutRotor_1)
        Me.fraComp.Controls.Add(Me._cboShortcutRotor_0)
        Me.fraComp.Controls.Add(Me._chkShortcutRotor_0)
        Me.fraComp.Controls.Add(Me.cboRpmL)
        Me.fraComp.Controls.Add(Me.txtIndiLoL)
        Me.fraComp.Controls.Add(Me._lblShortCutRotor_1)
        Me.fraComp.Controls.Add(Me._lblShortCutRotor_0)
        Me.fraComp.Controls.Add(Me._ilsModel_1)
        Me.fraComp.Controls.Add(Me._ilsModel_0)
        Me.fraComp.Controls.Add(Me._lblURpm_1)
        Me.fraComp.Controls.Add(Me.lblIndiLoL)
        Me.fraComp.Controls.Add(Me.lblUIndiLoL)
        Me.fraComp.Controls.Add(Me.lblModelIndiL)
        Me.fraComp.Controls.Add(Me.lblSModelL)
        Me.fraComp.Controls.Add(Me.lblSModelH)
        Me.fraComp.Controls.Add(Me.lblModelIndiH)
        Me.fraComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraComp.Location = New System.Drawing.Point(396, 48)
        Me.fraComp.Name = "fraComp"
        Me.fraComp.Padding = New System.Windows.Forms.Padding(0)
        Me.fraComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraComp.Size = New System.Drawing.Size(225, 301)
        Me.fraComp.TabIndex = 5
        Me.fraComp.TabStop = False
        Me.fraComp.Text = "compressor"
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Location = New System.Drawing.Point(157, 248)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalc.Size = New System.Drawing.Size(65, 24)
        Me.cmdCalc.TabIndex = 9
        Me.cmdCalc.Text = "calc"
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        '_chkShortcutRotor_1
        '
        Me._chkShortcutRotor_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkShortcutRotor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkShortcutRotor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkShortcutRotor_1.Location = New System.Drawing.Point(4, 275)
        Me._chkShortcutRotor_1.Name = "_chkShortcutRotor_1"
        Me._chkShortcutRotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkShortcutRotor_1.Size = New System.Drawing.Size(101, 17)
        Me._chkShortcutRotor_1.TabIndex = 62
        Me._chkShortcutRotor_1.Text = "ShortcutRotorL"
        Me._chkShortcutRotor_1.UseVisualStyleBackColor = False
        '
        '_cboShortcutRotor_1
        '
        Me._cboShortcutRotor_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboShortcutRotor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboShortcutRotor_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cboShortcutRotor_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboShortcutRotor_1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._cboShortcutRotor_1.Location = New System.Drawing.Point(109, 275)
        Me._cboShortcutRotor_1.Name = "_cboShortcutRotor_1"
        Me._cboShortcutRotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboShortcutRotor_1.Size = New System.Drawing.Size(41, 20)
        Me._cboShortcutRotor_1.TabIndex = 61
        Me._cboShortcutRotor_1.Text = "cboShortcutRotor"
        '
        '_cboShortcutRotor_0
        '
        Me._cboShortcutRotor_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboShortcutRotor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboShortcutRotor_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cboShortcutRotor_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboShortcutRotor_0.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._cboShortcutRotor_0.Location = New System.Drawing.Point(136, 291)
        Me._cboShortcutRotor_0.Name = "_cboShortcutRotor_0"
        Me._cboShortcutRotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboShortcutRotor_0.Size = New System.Drawing.Size(57, 20)
        Me._cboShortcutRotor_0.TabIndex = 59
        Me._cboShortcutRotor_0.Text = "cboShortcutRotor"
        '
        '_chkShortcutRotor_0
        '
        Me._chkShortcutRotor_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkShortcutRotor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkShortcutRotor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkShortcutRotor_0.Location = New System.Drawing.Point(8, 291)
        Me._chkShortcutRotor_0.Name = "_chkShortcutRotor_0"
        Me._chkShortcutRotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkShortcutRotor_0.Size = New System.Drawing.Size(121, 17)
        Me._chkShortcutRotor_0.TabIndex = 58
        Me._chkShortcutRotor_0.Text = "ShortcutRotorH"
        Me._chkShortcutRotor_0.UseVisualStyleBackColor = False
        '
        'cboRpmL
        '
        Me.cboRpmL.BackColor = System.Drawing.SystemColors.Window
        Me.cboRpmL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRpmL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRpmL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRpmL.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRpmL.Location = New System.Drawing.Point(8, 216)
        Me.cboRpmL.Name = "cboRpmL"
        Me.cboRpmL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRpmL.Size = New System.Drawing.Size(65, 20)
        Me.cboRpmL.TabIndex = 6
        '
        'txtIndiLoL
        '
        Me.txtIndiLoL.AcceptsReturn = True
        Me.txtIndiLoL.BackColor = System.Drawing.SystemColors.Window
        Me.txtIndiLoL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIndiLoL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIndiLoL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndiLoL.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtIndiLoL.Location = New System.Drawing.Point(116, 216)
        Me.txtIndiLoL.MaxLength = 0
        Me.txtIndiLoL.Multiline = True
        Me.txtIndiLoL.Name = "txtIndiLoL"
        Me.txtIndiLoL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIndiLoL.Size = New System.Drawing.Size(60, 21)
        Me.txtIndiLoL.TabIndex = 7
        Me.txtIndiLoL.Text = "IndiLoL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtIndiLoL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblShortCutRotor_1
        '
        Me._lblShortCutRotor_1.AutoSize = True
        Me._lblShortCutRotor_1.BackColor = System.Drawing.Color.Transparent
        Me._lblShortCutRotor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblShortCutRotor_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblShortCutRotor_1.Location = New System.Drawing.Point(152, 275)
        Me._lblShortCutRotor_1.Name = "_lblShortCutRotor_1"
        Me._lblShortCutRotor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblShortCutRotor_1.Size = New System.Drawing.Size(19, 12)
        Me._lblShortCutRotor_1.TabIndex = 63
        Me._lblShortCutRotor_1.Text = "%H"
        Me._lblShortCutRotor_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblShortCutRotor_0
        '
        Me._lblShortCutRotor_0.AutoSize = True
        Me._lblShortCutRotor_0.BackColor = System.Drawing.Color.Transparent
        Me._lblShortCutRotor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblShortCutRotor_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblShortCutRotor_0.Location = New System.Drawing.Point(196, 296)
        Me._lblShortCutRotor_0.Name = "_lblShortCutRotor_0"
        Me._lblShortCutRotor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblShortCutRotor_0.Size = New System.Drawing.Size(19, 12)
        Me._lblShortCutRotor_0.TabIndex = 60
        Me._lblShortCutRotor_0.Text = "%H"
        Me._lblShortCutRotor_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_ilsModel_1
        '
        Me._ilsModel_1.Enabled = True
        Me._ilsModel_1.Location = New System.Drawing.Point(8, 136)
        Me._ilsModel_1.Name = "_ilsModel_1"
        Me._ilsModel_1.OcxState = CType(resources.GetObject("_ilsModel_1.OcxState"), System.Windows.Forms.AxHost.State)
        Me._ilsModel_1.Size = New System.Drawing.Size(38, 38)
        Me._ilsModel_1.TabIndex = 64
        '
        '_ilsModel_0
        '
        Me._ilsModel_0.Enabled = True
        Me._ilsModel_0.Location = New System.Drawing.Point(4, 20)
        Me._ilsModel_0.Name = "_ilsModel_0"
        Me._ilsModel_0.OcxState = CType(resources.GetObject("_ilsModel_0.OcxState"), System.Windows.Forms.AxHost.State)
        Me._ilsModel_0.Size = New System.Drawing.Size(38, 38)
        Me._ilsModel_0.TabIndex = 65
        '
        '_lblURpm_1
        '
        Me._lblURpm_1.AutoSize = True
        Me._lblURpm_1.BackColor = System.Drawing.Color.Transparent
        Me._lblURpm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblURpm_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblURpm_1.Location = New System.Drawing.Point(76, 220)
        Me._lblURpm_1.Name = "_lblURpm_1"
        Me._lblURpm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblURpm_1.Size = New System.Drawing.Size(39, 12)
        Me._lblURpm_1.TabIndex = 50
        Me._lblURpm_1.Text = " min-1"
        '
        'lblIndiLoL
        '
        Me.lblIndiLoL.AutoSize = True
        Me.lblIndiLoL.BackColor = System.Drawing.Color.Transparent
        Me.lblIndiLoL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIndiLoL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIndiLoL.Location = New System.Drawing.Point(8, 252)
        Me.lblIndiLoL.Name = "lblIndiLoL"
        Me.lblIndiLoL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIndiLoL.Size = New System.Drawing.Size(29, 12)
        Me.lblIndiLoL.TabIndex = 49
        Me.lblIndiLoL.Text = "IndiL"
        '
        'lblUIndiLoL
        '
        Me.lblUIndiLoL.AutoSize = True
        Me.lblUIndiLoL.BackColor = System.Drawing.Color.Transparent
        Me.lblUIndiLoL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUIndiLoL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUIndiLoL.Location = New System.Drawing.Point(184, 220)
        Me.lblUIndiLoL.Name = "lblUIndiLoL"
        Me.lblUIndiLoL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUIndiLoL.Size = New System.Drawing.Size(17, 12)
        Me.lblUIndiLoL.TabIndex = 47
        Me.lblUIndiLoL.Text = "%L"
        Me.lblUIndiLoL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblModelIndiL
        '
        Me.lblModelIndiL.BackColor = System.Drawing.SystemColors.Control
        Me.lblModelIndiL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelIndiL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndiL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndiL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModelIndiL.Location = New System.Drawing.Point(77, 132)
        Me.lblModelIndiL.Name = "lblModelIndiL"
        Me.lblModelIndiL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndiL.Size = New System.Drawing.Size(140, 19)
        Me.lblModelIndiL.TabIndex = 43
        Me.lblModelIndiL.Text = "L"
        Me.lblModelIndiL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSModelL
        '
        Me.lblSModelL.BackColor = System.Drawing.Color.Transparent
        Me.lblSModelL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSModelL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSModelL.Location = New System.Drawing.Point(8, 132)
        Me.lblSModelL.Name = "lblSModelL"
        Me.lblSModelL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSModelL.Size = New System.Drawing.Size(63, 17)
        Me.lblSModelL.TabIndex = 42
        Me.lblSModelL.Text = "ModelL"
        Me.lblSModelL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSModelH
        '
        Me.lblSModelH.BackColor = System.Drawing.Color.Transparent
        Me.lblSModelH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSModelH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSModelH.Location = New System.Drawing.Point(3, 20)
        Me.lblSModelH.Name = "lblSModelH"
        Me.lblSModelH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSModelH.Size = New System.Drawing.Size(65, 17)
        Me.lblSModelH.TabIndex = 41
        Me.lblSModelH.Text = "ModelH"
        Me.lblSModelH.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblModelIndiH
        '
        Me.lblModelIndiH.BackColor = System.Drawing.SystemColors.Control
        Me.lblModelIndiH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelIndiH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndiH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndiH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModelIndiH.Location = New System.Drawing.Point(82, 21)
        Me.lblModelIndiH.Name = "lblModelIndiH"
        Me.lblModelIndiH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndiH.Size = New System.Drawing.Size(136, 19)
        Me.lblModelIndiH.TabIndex = 40
        Me.lblModelIndiH.Text = "H"
        Me.lblModelIndiH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRpm
        '
        Me.lblRpm.AutoSize = True
        Me.lblRpm.BackColor = System.Drawing.Color.Transparent
        Me.lblRpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRpm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRpm.Location = New System.Drawing.Point(0, 204)
        Me.lblRpm.Name = "lblRpm"
        Me.lblRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRpm.Size = New System.Drawing.Size(35, 12)
        Me.lblRpm.TabIndex = 51
        Me.lblRpm.Text = "Speed"
        '
        'lblIndiLoH
        '
        Me.lblIndiLoH.AutoSize = True
        Me.lblIndiLoH.BackColor = System.Drawing.Color.Transparent
        Me.lblIndiLoH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIndiLoH.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIndiLoH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIndiLoH.Location = New System.Drawing.Point(0, 228)
        Me.lblIndiLoH.Name = "lblIndiLoH"
        Me.lblIndiLoH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIndiLoH.Size = New System.Drawing.Size(35, 12)
        Me.lblIndiLoH.TabIndex = 48
        Me.lblIndiLoH.Text = "IndiH"
        '
        'cboRpmH
        '
        Me.cboRpmH.BackColor = System.Drawing.SystemColors.Window
        Me.cboRpmH.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRpmH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRpmH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRpmH.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRpmH.Location = New System.Drawing.Point(0, 63)
        Me.cboRpmH.Name = "cboRpmH"
        Me.cboRpmH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRpmH.Size = New System.Drawing.Size(65, 20)
        Me.cboRpmH.TabIndex = 4
        '
        'txtIndiLoH
        '
        Me.txtIndiLoH.AcceptsReturn = True
        Me.txtIndiLoH.BackColor = System.Drawing.SystemColors.Window
        Me.txtIndiLoH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIndiLoH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIndiLoH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndiLoH.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtIndiLoH.Location = New System.Drawing.Point(106, 64)
        Me.txtIndiLoH.MaxLength = 0
        Me.txtIndiLoH.Multiline = True
        Me.txtIndiLoH.Name = "txtIndiLoH"
        Me.txtIndiLoH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIndiLoH.Size = New System.Drawing.Size(60, 21)
        Me.txtIndiLoH.TabIndex = 5
        Me.txtIndiLoH.Text = "IndiLoH"
        Me.txtIndiLoH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUIndiLoH
        '
        Me.lblUIndiLoH.AutoSize = True
        Me.lblUIndiLoH.BackColor = System.Drawing.Color.Transparent
        Me.lblUIndiLoH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUIndiLoH.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUIndiLoH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUIndiLoH.Location = New System.Drawing.Point(174, 69)
        Me.lblUIndiLoH.Name = "lblUIndiLoH"
        Me.lblUIndiLoH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUIndiLoH.Size = New System.Drawing.Size(17, 12)
        Me.lblUIndiLoH.TabIndex = 46
        Me.lblUIndiLoH.Text = "%H"
        Me.lblUIndiLoH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblURpm_0
        '
        Me._lblURpm_0.AutoSize = True
        Me._lblURpm_0.BackColor = System.Drawing.Color.Transparent
        Me._lblURpm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblURpm_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblURpm_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblURpm_0.Location = New System.Drawing.Point(66, 69)
        Me._lblURpm_0.Name = "_lblURpm_0"
        Me._lblURpm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblURpm_0.Size = New System.Drawing.Size(35, 12)
        Me._lblURpm_0.TabIndex = 45
        Me._lblURpm_0.Text = "min-1"
        '
        'cmdDetail
        '
        Me.cmdDetail.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetail.Location = New System.Drawing.Point(555, 467)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDetail.Size = New System.Drawing.Size(61, 23)
        Me.cmdDetail.TabIndex = 36
        Me.cmdDetail.TabStop = False
        Me.cmdDetail.Text = "Detaile"
        Me.cmdDetail.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(555, 435)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(61, 24)
        Me.cmdPrint.TabIndex = 35
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'txtWarning
        '
        Me.txtWarning.AcceptsReturn = True
        Me.txtWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtWarning.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWarning.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWarning.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWarning.Location = New System.Drawing.Point(74, 422)
        Me.txtWarning.MaxLength = 0
        Me.txtWarning.Multiline = True
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.ReadOnly = True
        Me.txtWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWarning.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarning.Size = New System.Drawing.Size(472, 90)
        Me.txtWarning.TabIndex = 33
        Me.txtWarning.TabStop = False
        '
        'cboRT
        '
        Me.cboRT.BackColor = System.Drawing.SystemColors.Window
        Me.cboRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRT.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRT.Location = New System.Drawing.Point(460, 368)
        Me.cboRT.Name = "cboRT"
        Me.cboRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRT.Size = New System.Drawing.Size(81, 20)
        Me.cboRT.TabIndex = 28
        Me.cboRT.TabStop = False
        '
        'cboKW
        '
        Me.cboKW.BackColor = System.Drawing.SystemColors.Window
        Me.cboKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKW.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboKW.Location = New System.Drawing.Point(460, 396)
        Me.cboKW.Name = "cboKW"
        Me.cboKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKW.Size = New System.Drawing.Size(81, 20)
        Me.cboKW.TabIndex = 27
        Me.cboKW.TabStop = False
        '
        'cboRef
        '
        Me.cboRef.BackColor = System.Drawing.Color.White
        Me.cboRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRef.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRef.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRef.Location = New System.Drawing.Point(88, 52)
        Me.cboRef.Name = "cboRef"
        Me.cboRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRef.Size = New System.Drawing.Size(133, 20)
        Me.cboRef.TabIndex = 0
        '
        'cboTc
        '
        Me.cboTc.BackColor = System.Drawing.Color.White
        Me.cboTc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTc.Location = New System.Drawing.Point(240, 128)
        Me.cboTc.Name = "cboTc"
        Me.cboTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTc.Size = New System.Drawing.Size(57, 20)
        Me.cboTc.TabIndex = 18
        Me.cboTc.TabStop = False
        '
        'cboPd
        '
        Me.cboPd.BackColor = System.Drawing.Color.White
        Me.cboPd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboPd.Location = New System.Drawing.Point(8, 156)
        Me.cboPd.Name = "cboPd"
        Me.cboPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPd.Size = New System.Drawing.Size(76, 20)
        Me.cboPd.TabIndex = 19
        Me.cboPd.TabStop = False
        '
        'cboTe
        '
        Me.cboTe.BackColor = System.Drawing.Color.White
        Me.cboTe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTe.Location = New System.Drawing.Point(204, 280)
        Me.cboTe.Name = "cboTe"
        Me.cboTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTe.Size = New System.Drawing.Size(57, 20)
        Me.cboTe.TabIndex = 20
        Me.cboTe.TabStop = False
        '
        'cboPs
        '
        Me.cboPs.BackColor = System.Drawing.Color.White
        Me.cboPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPs.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboPs.Location = New System.Drawing.Point(8, 280)
        Me.cboPs.Name = "cboPs"
        Me.cboPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPs.Size = New System.Drawing.Size(76, 20)
        Me.cboPs.TabIndex = 21
        Me.cboPs.TabStop = False
        '
        'cboSh
        '
        Me.cboSh.BackColor = System.Drawing.Color.White
        Me.cboSh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSh.Location = New System.Drawing.Point(328, 280)
        Me.cboSh.Name = "cboSh"
        Me.cboSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSh.Size = New System.Drawing.Size(57, 20)
        Me.cboSh.TabIndex = 22
        Me.cboSh.TabStop = False
        '
        'cboSc
        '
        Me.cboSc.BackColor = System.Drawing.Color.White
        Me.cboSc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSc.Location = New System.Drawing.Point(116, 100)
        Me.cboSc.Name = "cboSc"
        Me.cboSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSc.Size = New System.Drawing.Size(57, 20)
        Me.cboSc.TabIndex = 23
        Me.cboSc.TabStop = False
        '
        'cboShm
        '
        Me.cboShm.BackColor = System.Drawing.Color.White
        Me.cboShm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboShm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboShm.Location = New System.Drawing.Point(308, 168)
        Me.cboShm.Name = "cboShm"
        Me.cboShm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShm.Size = New System.Drawing.Size(57, 20)
        Me.cboShm.TabIndex = 24
        Me.cboShm.TabStop = False
        '
        'cboScm
        '
        Me.cboScm.BackColor = System.Drawing.Color.White
        Me.cboScm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboScm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboScm.Location = New System.Drawing.Point(92, 220)
        Me.cboScm.Name = "cboScm"
        Me.cboScm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScm.Size = New System.Drawing.Size(57, 20)
        Me.cboScm.TabIndex = 25
        Me.cboScm.TabStop = False
        '
        'txtTc
        '
        Me.txtTc.AcceptsReturn = True
        Me.txtTc.BackColor = System.Drawing.Color.White
        Me.txtTc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTc.Location = New System.Drawing.Point(188, 128)
        Me.txtTc.MaxLength = 0
        Me.txtTc.Multiline = True
        Me.txtTc.Name = "txtTc"
        Me.txtTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTc.Size = New System.Drawing.Size(49, 21)
        Me.txtTc.TabIndex = 13
        Me.txtTc.Text = "Tc"
        Me.txtTc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPd
        '
        Me.txtPd.AcceptsReturn = True
        Me.txtPd.BackColor = System.Drawing.SystemColors.Window
        Me.txtPd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPd.Location = New System.Drawing.Point(32, 132)
        Me.txtPd.MaxLength = 0
        Me.txtPd.Multiline = True
        Me.txtPd.Name = "txtPd"
        Me.txtPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPd.Size = New System.Drawing.Size(49, 21)
        Me.txtPd.TabIndex = 16
        Me.txtPd.TabStop = False
        Me.txtPd.Text = "Pd"
        Me.txtPd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTe
        '
        Me.txtTe.AcceptsReturn = True
        Me.txtTe.BackColor = System.Drawing.SystemColors.Window
        Me.txtTe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTe.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTe.Location = New System.Drawing.Point(152, 280)
        Me.txtTe.MaxLength = 0
        Me.txtTe.Multiline = True
        Me.txtTe.Name = "txtTe"
        Me.txtTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTe.Size = New System.Drawing.Size(49, 21)
        Me.txtTe.TabIndex = 10
        Me.txtTe.Text = "Te"
        Me.txtTe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPs
        '
        Me.txtPs.AcceptsReturn = True
        Me.txtPs.BackColor = System.Drawing.SystemColors.Window
        Me.txtPs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPs.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPs.Location = New System.Drawing.Point(32, 256)
        Me.txtPs.MaxLength = 0
        Me.txtPs.Multiline = True
        Me.txtPs.Name = "txtPs"
        Me.txtPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPs.Size = New System.Drawing.Size(49, 21)
        Me.txtPs.TabIndex = 17
        Me.txtPs.TabStop = False
        Me.txtPs.Text = "Ps"
        Me.txtPs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSh
        '
        Me.txtSh.AcceptsReturn = True
        Me.txtSh.BackColor = System.Drawing.SystemColors.Window
        Me.txtSh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSh.Location = New System.Drawing.Point(284, 280)
        Me.txtSh.MaxLength = 0
        Me.txtSh.Multiline = True
        Me.txtSh.Name = "txtSh"
        Me.txtSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSh.Size = New System.Drawing.Size(44, 21)
        Me.txtSh.TabIndex = 11
        Me.txtSh.Text = "Sh"
        Me.txtSh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSc
        '
        Me.txtSc.AcceptsReturn = True
        Me.txtSc.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSc.Location = New System.Drawing.Point(116, 126)
        Me.txtSc.MaxLength = 0
        Me.txtSc.Multiline = True
        Me.txtSc.Name = "txtSc"
        Me.txtSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSc.Size = New System.Drawing.Size(43, 21)
        Me.txtSc.TabIndex = 14
        Me.txtSc.Text = "Sc"
        Me.txtSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtShm
        '
        Me.txtShm.AcceptsReturn = True
        Me.txtShm.BackColor = System.Drawing.SystemColors.Window
        Me.txtShm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShm.Location = New System.Drawing.Point(296, 192)
        Me.txtShm.MaxLength = 0
        Me.txtShm.Multiline = True
        Me.txtShm.Name = "txtShm"
        Me.txtShm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShm.Size = New System.Drawing.Size(44, 21)
        Me.txtShm.TabIndex = 12
        Me.txtShm.Text = "Shm"
        Me.txtShm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtScm
        '
        Me.txtScm.AcceptsReturn = True
        Me.txtScm.BackColor = System.Drawing.SystemColors.Window
        Me.txtScm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtScm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtScm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtScm.Location = New System.Drawing.Point(92, 192)
        Me.txtScm.MaxLength = 0
        Me.txtScm.Multiline = True
        Me.txtScm.Name = "txtScm"
        Me.txtScm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtScm.Size = New System.Drawing.Size(43, 21)
        Me.txtScm.TabIndex = 15
        Me.txtScm.Text = "Scm"
        Me.txtScm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lbltm_1
        '
        Me._lbltm_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbltm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbltm_1.Location = New System.Drawing.Point(228, 200)
        Me._lbltm_1.Name = "_lbltm_1"
        Me._lbltm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltm_1.Size = New System.Drawing.Size(45, 13)
        Me._lbltm_1.TabIndex = 57
        Me._lbltm_1.Text = "tmunit"
        '
        '_lbltm_0
        '
        Me._lbltm_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbltm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbltm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbltm_0.Location = New System.Drawing.Point(168, 200)
        Me._lbltm_0.Name = "_lbltm_0"
        Me._lbltm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbltm_0.Size = New System.Drawing.Size(49, 13)
        Me._lbltm_0.TabIndex = 56
        Me._lbltm_0.Text = "tm"
        Me._lbltm_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblpm_1
        '
        Me._lblpm_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblpm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblpm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblpm_1.Location = New System.Drawing.Point(16, 224)
        Me._lblpm_1.Name = "_lblpm_1"
        Me._lblpm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblpm_1.Size = New System.Drawing.Size(65, 17)
        Me._lblpm_1.TabIndex = 55
        Me._lblpm_1.Text = "pmunit"
        Me._lblpm_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblpm_0
        '
        Me._lblpm_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblpm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblpm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblpm_0.Location = New System.Drawing.Point(16, 204)
        Me._lblpm_0.Name = "_lblpm_0"
        Me._lblpm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblpm_0.Size = New System.Drawing.Size(65, 17)
        Me._lblpm_0.TabIndex = 54
        Me._lblpm_0.Text = "pm"
        Me._lblpm_0.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblSpecial.TabIndex = 7
        Me.lblSpecial.Text = "Special"
        Me.lblSpecial.Visible = False
        '
        '_lblResult_1
        '
        Me._lblResult_1.BackColor = System.Drawing.Color.Transparent
        Me._lblResult_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_1.Enabled = False
        Me._lblResult_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_1.ForeColor = System.Drawing.Color.Blue
        Me._lblResult_1.Location = New System.Drawing.Point(553, 367)
        Me._lblResult_1.Name = "_lblResult_1"
        Me._lblResult_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_1.Size = New System.Drawing.Size(60, 20)
        Me._lblResult_1.TabIndex = 37
        Me._lblResult_1.Text = "# -"
        Me._lblResult_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEdition
        '
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdition.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEdition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEdition.Location = New System.Drawing.Point(563, 31)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(47, 20)
        Me.lblEdition.TabIndex = 34
        Me.lblEdition.Text = "edition"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgWarningF
        '
        Me.imgWarningF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWarningF.Image = CType(resources.GetObject("imgWarningF.Image"), System.Drawing.Image)
        Me.imgWarningF.Location = New System.Drawing.Point(7, 435)
        Me.imgWarningF.Name = "imgWarningF"
        Me.imgWarningF.Size = New System.Drawing.Size(61, 60)
        Me.imgWarningF.TabIndex = 58
        Me.imgWarningF.TabStop = False
        '
        'imgWarning
        '
        Me.imgWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWarning.Image = CType(resources.GetObject("imgWarning.Image"), System.Drawing.Image)
        Me.imgWarning.Location = New System.Drawing.Point(8, 435)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(60, 60)
        Me.imgWarning.TabIndex = 59
        Me.imgWarning.TabStop = False
        '
        'lblPrs
        '
        Me.lblPrs.AutoSize = True
        Me.lblPrs.BackColor = System.Drawing.Color.Transparent
        Me.lblPrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrs.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrs.Location = New System.Drawing.Point(72, 104)
        Me.lblPrs.Name = "lblPrs"
        Me.lblPrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrs.Size = New System.Drawing.Size(12, 12)
        Me.lblPrs.TabIndex = 32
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
        Me.lblEnt.Location = New System.Drawing.Point(344, 312)
        Me.lblEnt.Name = "lblEnt"
        Me.lblEnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnt.Size = New System.Drawing.Size(12, 12)
        Me.lblEnt.TabIndex = 31
        Me.lblEnt.Text = "h"
        Me.lblEnt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRT
        '
        Me.lblRT.BackColor = System.Drawing.Color.Transparent
        Me.lblRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRT.Location = New System.Drawing.Point(225, 367)
        Me.lblRT.Name = "lblRT"
        Me.lblRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRT.Size = New System.Drawing.Size(83, 20)
        Me.lblRT.TabIndex = 30
        Me.lblRT.Text = "Capacity"
        Me.lblRT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBKW
        '
        Me.lblBKW.BackColor = System.Drawing.Color.Transparent
        Me.lblBKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBKW.Location = New System.Drawing.Point(150, 395)
        Me.lblBKW.Name = "lblBKW"
        Me.lblBKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKW.Size = New System.Drawing.Size(158, 21)
        Me.lblBKW.TabIndex = 29
        Me.lblBKW.Text = "Power"
        Me.lblBKW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblResult_0
        '
        Me._lblResult_0.AutoSize = True
        Me._lblResult_0.BackColor = System.Drawing.Color.Transparent
        Me._lblResult_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblResult_0.Location = New System.Drawing.Point(12, 364)
        Me._lblResult_0.Name = "_lblResult_0"
        Me._lblResult_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_0.Size = New System.Drawing.Size(40, 12)
        Me._lblResult_0.TabIndex = 26
        Me._lblResult_0.Text = "result"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me._tvwModel_0)
        Me.Panel1.Controls.Add(Me.lblIndiLoH)
        Me.Panel1.Controls.Add(Me.lblRpm)
        Me.Panel1.Controls.Add(Me.lblUIndiLoH)
        Me.Panel1.Controls.Add(Me._lblURpm_0)
        Me.Panel1.Controls.Add(Me.cboRpmH)
        Me.Panel1.Controls.Add(Me.txtIndiLoH)
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(406, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(209, 88)
        Me.Panel1.TabIndex = 1
        '
        '_tvwModel_0
        '
        Me._tvwModel_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._tvwModel_0.Location = New System.Drawing.Point(0, 0)
        Me._tvwModel_0.Name = "_tvwModel_0"
        Me._tvwModel_0.ShowPlusMinus = False
        Me._tvwModel_0.ShowRootLines = False
        Me._tvwModel_0.Size = New System.Drawing.Size(209, 61)
        Me._tvwModel_0.TabIndex = 52
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me._tvwModel_1)
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(404, 200)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 61)
        Me.Panel2.TabIndex = 3
        '
        '_tvwModel_1
        '
        Me._tvwModel_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._tvwModel_1.Location = New System.Drawing.Point(0, 0)
        Me._tvwModel_1.Name = "_tvwModel_1"
        Me._tvwModel_1.ShowPlusMinus = False
        Me._tvwModel_1.ShowRootLines = False
        Me._tvwModel_1.Size = New System.Drawing.Size(210, 61)
        Me._tvwModel_1.TabIndex = 53
        '
        'imgList0
        '
        Me.imgList0.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgList0.ImageSize = New System.Drawing.Size(13, 13)
        Me.imgList0.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgList1
        '
        Me.imgList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgList1.ImageSize = New System.Drawing.Size(13, 13)
        Me.imgList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CtlProject1
        '
        Me.CtlProject1.Location = New System.Drawing.Point(512, -3)
        Me.CtlProject1.Name = "CtlProject1"
        Me.CtlProject1.Size = New System.Drawing.Size(115, 27)
        Me.CtlProject1.TabIndex = 62
        Me.CtlProject1.TabStop = False
        '
        'frmComp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(626, 516)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CtlProject1)
        Me.Controls.Add(Me.txtBkw)
        Me.Controls.Add(Me.txtRt)
        Me.Controls.Add(Me.chkOilSeparator)
        Me.Controls.Add(Me._fraLine_1)
        Me.Controls.Add(Me._fraLine_0)
        Me.Controls.Add(Me.fraComp)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.txtWarning)
        Me.Controls.Add(Me.cboRT)
        Me.Controls.Add(Me.cboKW)
        Me.Controls.Add(Me.cboRef)
        Me.Controls.Add(Me.cboTc)
        Me.Controls.Add(Me.cboPd)
        Me.Controls.Add(Me.cboTe)
        Me.Controls.Add(Me.cboPs)
        Me.Controls.Add(Me.cboSh)
        Me.Controls.Add(Me.cboSc)
        Me.Controls.Add(Me.cboShm)
        Me.Controls.Add(Me.cboScm)
        Me.Controls.Add(Me.txtTc)
        Me.Controls.Add(Me.txtPd)
        Me.Controls.Add(Me.txtTe)
        Me.Controls.Add(Me.txtPs)
        Me.Controls.Add(Me.txtSh)
        Me.Controls.Add(Me.txtSc)
        Me.Controls.Add(Me.txtShm)
        Me.Controls.Add(Me.txtScm)
        Me.Controls.Add(Me._lbltm_1)
        Me.Controls.Add(Me._lbltm_0)
        Me.Controls.Add(Me._lblpm_1)
        Me.Controls.Add(Me._lblpm_0)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me._lblResult_1)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.imgWarningF)
        Me.Controls.Add(Me.imgWarning)
        Me.Controls.Add(Me.lblPrs)
        Me.Controls.Add(Me.lblEnt)
        Me.Controls.Add(Me.lblRT)
        Me.Controls.Add(Me.lblBKW)
        Me.Controls.Add(Me._lblResult_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(79, 120)
        Me.MaximizeBox = False
        Me.Name = "frmComp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compound"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraComp.ResumeLayout(False)
        Me.fraComp.PerformLayout()
        CType(Me._ilsModel_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._ilsModel_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarningF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
End Namespace
