Namespace SCREWW
Partial Class frmSing
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSing))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.linExpD = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPm = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linAqaA = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linEvaB = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linConB = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linExpC = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPrs = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPs = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linPd = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linLd = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linGa = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linGb = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linGc = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linLb = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linLa = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linLc = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linInt = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linExpB = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linConA = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linEvaA = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linExpA = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linP = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.linH = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSComp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSSepa = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRecip = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuscroll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuF2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuF1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuIndi = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuUnit_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuUnit_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuUnit_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuI1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuBeep = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuI2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCustomize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOilCooler = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOil = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu10S11S = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuS1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCalc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptiA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUSIndi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSa2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInjStop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSpecial_Rotorcut = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_Rotorcut_Pra_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_Rotorcut_Pra_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_Rotorcut_Pra_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSpecial_ktrq = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_ktrq_Pra_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_ktrq_Pra_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_ktrq_Pra_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecial_ktrq_Pra_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSa3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDropPress = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRef = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefprop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSa4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSpecial_OldR134a = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSa1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAModels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptiB = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPro = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSO1 = New System.Windows.Forms.ToolStripSeparator
        Me._mnuSpecialB_Oilsup_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecialB_Oilsup_1 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecialB_Oilsup_2 = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSpecialB_Oilsup_5 = New System.Windows.Forms.ToolStripSeparator
        Me._mnuENA_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKeisuu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSO3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEv = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSEad = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSEis = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuob10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRefpropB = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJKport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuaaa = New System.Windows.Forms.ToolStripSeparator
        Me.mnuManualB = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSO2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseB = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptiC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRotor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOC1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuManualC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOC2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuH1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.txtBkw = New System.Windows.Forms.TextBox
        Me.txtRt = New System.Windows.Forms.TextBox
        Me._fraSing_1 = New System.Windows.Forms.GroupBox
        Me._fraSing_0 = New System.Windows.Forms.GroupBox
        Me.fraComp = New System.Windows.Forms.GroupBox
        Me.cmdOilCooler = New System.Windows.Forms.Button
        Me.cboRpm = New System.Windows.Forms.ComboBox
        Me.cmdAModels = New System.Windows.Forms.Button
        Me.chkElectromizer = New System.Windows.Forms.CheckBox
        Me.txtIndiLo = New System.Windows.Forms.TextBox
        Me.chkShortcutRotor = New System.Windows.Forms.CheckBox
        Me.cboShortcutRotor = New System.Windows.Forms.ComboBox
        Me.lblShortCutRotor = New System.Windows.Forms.Label
        Me.ilsModel = New AxComctlLib.AxImageList
        Me.lblSModel = New System.Windows.Forms.Label
        Me.lblModelIndi = New System.Windows.Forms.Label
        Me.lblUIndiLo = New System.Windows.Forms.Label
        Me.lblURpm = New System.Windows.Forms.Label
        Me.lblOilCooler = New System.Windows.Forms.Label
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdDetail = New System.Windows.Forms.Button
        Me.txtWarning = New System.Windows.Forms.TextBox
        Me.txtScm = New System.Windows.Forms.TextBox
        Me.txtShm = New System.Windows.Forms.TextBox
        Me.cboScm = New System.Windows.Forms.ComboBox
        Me.cboShm = New System.Windows.Forms.ComboBox
        Me.cboKW = New System.Windows.Forms.ComboBox
        Me.cboRT = New System.Windows.Forms.ComboBox
        Me.txtSc = New System.Windows.Forms.TextBox
        Me.txtSh = New System.Windows.Forms.TextBox
        Me.txtPs = New System.Windows.Forms.TextBox
        Me.txtTe = New System.Windows.Forms.TextBox
        Me.txtPd = New System.Windows.Forms.TextBox
        Me.txtTc = New System.Windows.Forms.TextBox
        Me.cboSc = New System.Windows.Forms.ComboBox
        Me.cboSh = New System.Windows.Forms.ComboBox
        Me.cboPs = New System.Windows.Forms.ComboBox
        Me.cboTe = New System.Windows.Forms.ComboBox
        Me.cboPd = New System.Windows.Forms.ComboBox
        Me.cboTc = New System.Windows.Forms.ComboBox
        Me.cboRef = New System.Windows.Forms.ComboBox
        Me.lblSpecial = New System.Windows.Forms.Label
        Me._lblResult_1 = New System.Windows.Forms.Label
        Me.lblEdition = New System.Windows.Forms.Label
        Me.imgWarningF = New System.Windows.Forms.PictureBox
        Me.imgWarning = New System.Windows.Forms.PictureBox
        Me.lblEnt = New System.Windows.Forms.Label
        Me.lblPrs = New System.Windows.Forms.Label
        Me._lblResult_0 = New System.Windows.Forms.Label
        Me.lblBKW = New System.Windows.Forms.Label
        Me.lblRT = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tvwModel = New System.Windows.Forms.TreeView
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ctlProject1 = New CalroLio.Project.ctlProject
        Me.MainMenu1.SuspendLayout()
        Me.fraComp.SuspendLayout()
        CType(Me.ilsModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarningF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.linExpD, Me.linPm, Me.linAqaA, Me.linEvaB, Me.linConB, Me.linExpC, Me.linPrs, Me.linPs, Me.linPd, Me.linLd, Me.linGa, Me.linGb, Me.linGc, Me.linLb, Me.linLa, Me.linLc, Me.linInt, Me.linExpB, Me.linConA, Me.linEvaA, Me.linExpA, Me.linP, Me.linH})
        Me.ShapeContainer1.Size = New System.Drawing.Size(618, 489)
        Me.ShapeContainer1.TabIndex = 48
        Me.ShapeContainer1.TabStop = False
        '
        'linExpD
        '
        Me.linExpD.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpD.BorderWidth = 2
        Me.linExpD.Name = "linExpD"
        Me.linExpD.X1 = 156
        Me.linExpD.X2 = 156
        Me.linExpD.Y1 = 248
        Me.linExpD.Y2 = 260
        '
        'linPm
        '
        Me.linPm.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPm.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPm.BorderWidth = 2
        Me.linPm.Name = "linPm"
        Me.linPm.X1 = 92
        Me.linPm.X2 = 156
        Me.linPm.Y1 = 200
        Me.linPm.Y2 = 200
        '
        'linAqaA
        '
        Me.linAqaA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linAqaA.BorderWidth = 2
        Me.linAqaA.Name = "linAqaA"
        Me.linAqaA.X1 = 156
        Me.linAqaA.X2 = 288
        Me.linAqaA.Y1 = 249
        Me.linAqaA.Y2 = 249
        '
        'linEvaB
        '
        Me.linEvaB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEvaB.BorderWidth = 2
        Me.linEvaB.Name = "linEvaB"
        Me.linEvaB.X1 = 140
        Me.linEvaB.X2 = 156
        Me.linEvaB.Y1 = 261
        Me.linEvaB.Y2 = 261
        '
        'linConB
        '
        Me.linConB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linConB.BorderWidth = 2
        Me.linConB.Name = "linConB"
        Me.linConB.X1 = 140
        Me.linConB.X2 = 156
        Me.linConB.Y1 = 137
        Me.linConB.Y2 = 137
        '
        'linExpC
        '
        Me.linExpC.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpC.BorderWidth = 2
        Me.linExpC.Name = "linExpC"
        Me.linExpC.X1 = 156
        Me.linExpC.X2 = 156
        Me.linExpC.Y1 = 249
        Me.linExpC.Y2 = 201
        '
        'linPrs
        '
        Me.linPrs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrs.BorderWidth = 2
        Me.linPrs.Name = "linPrs"
        Me.linPrs.X1 = 284
        Me.linPrs.X2 = 332
        Me.linPrs.Y1 = 261
        Me.linPrs.Y2 = 137
        '
        'linPs
        '
        Me.linPs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPs.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPs.BorderWidth = 2
        Me.linPs.Name = "linPs"
        Me.linPs.X1 = 92
        Me.linPs.X2 = 157
        Me.linPs.Y1 = 260
        Me.linPs.Y2 = 261
        '
        'linPd
        '
        Me.linPd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPd.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPd.BorderWidth = 2
        Me.linPd.Name = "linPd"
        Me.linPd.X1 = 92
        Me.linPd.X2 = 156
        Me.linPd.Y1 = 137
        Me.linPd.Y2 = 137
        '
        'linLd
        '
        Me.linLd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLd.Name = "linLd"
        Me.linLd.X1 = 168
        Me.linLd.X2 = 188
        Me.linLd.Y1 = 133
        Me.linLd.Y2 = 105
        '
        'linGa
        '
        Me.linGa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGa.Name = "linGa"
        Me.linGa.X1 = 280
        Me.linGa.X2 = 288
        Me.linGa.Y1 = 293
        Me.linGa.Y2 = 233
        '
        'linGb
        '
        Me.linGb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGb.Name = "linGb"
        Me.linGb.X1 = 288
        Me.linGb.X2 = 296
        Me.linGb.Y1 = 233
        Me.linGb.Y2 = 181
        '
        'linGc
        '
        Me.linGc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGc.Name = "linGc"
        Me.linGc.X1 = 296
        Me.linGc.X2 = 308
        Me.linGc.Y1 = 181
        Me.linGc.Y2 = 105
        '
        'linLb
        '
        Me.linLb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLb.Name = "linLb"
        Me.linLb.X1 = 124
        Me.linLb.X2 = 144
        Me.linLb.Y1 = 220
        Me.linLb.Y2 = 172
        '
        'linLa
        '
        Me.linLa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLa.Name = "linLa"
        Me.linLa.X1 = 100
        Me.linLa.X2 = 124
        Me.linLa.Y1 = 293
        Me.linLa.Y2 = 221
        '
        'linLc
        '
        Me.linLc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLc.Name = "linLc"
        Me.linLc.X1 = 144
        Me.linLc.X2 = 168
        Me.linLc.Y1 = 173
        Me.linLc.Y2 = 133
        '
        'linInt
        '
        Me.linInt.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linInt.BorderWidth = 2
        Me.linInt.Name = "linInt"
        Me.linInt.X1 = 156
        Me.linInt.X2 = 308
        Me.linInt.Y1 = 201
        Me.linInt.Y2 = 201
        '
        'linExpB
        '
        Me.linExpB.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpB.BorderWidth = 2
        Me.linExpB.Name = "linExpB"
        Me.linExpB.X1 = 140
        Me.linExpB.X2 = 140
        Me.linExpB.Y1 = 136
        Me.linExpB.Y2 = 260
        '
        'linConA
        '
        Me.linConA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linConA.BorderWidth = 2
        Me.linConA.Name = "linConA"
        Me.linConA.X1 = 156
        Me.linConA.X2 = 332
        Me.linConA.Y1 = 137
        Me.linConA.Y2 = 137
        '
        'linEvaA
        '
        Me.linEvaA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEvaA.BorderWidth = 2
        Me.linEvaA.Name = "linEvaA"
        Me.linEvaA.X1 = 156
        Me.linEvaA.X2 = 284
        Me.linEvaA.Y1 = 261
        Me.linEvaA.Y2 = 261
        '
        'linExpA
        '
        Me.linExpA.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExpA.BorderWidth = 2
        Me.linExpA.Name = "linExpA"
        Me.linExpA.X1 = 156
        Me.linExpA.X2 = 156
        Me.linExpA.Y1 = 137
        Me.linExpA.Y2 = 201
        '
        'linP
        '
        Me.linP.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linP.BorderWidth = 2
        Me.linP.Name = "linP"
        Me.linP.X1 = 92
        Me.linP.X2 = 92
        Me.linP.Y1 = 85
        Me.linP.Y2 = 293
        '
        'linH
        '
        Me.linH.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linH.BorderWidth = 2
        Me.linH.Name = "linH"
        Me.linH.X1 = 92
        Me.linH.X2 = 360
        Me.linH.Y1 = 292
        Me.linH.Y2 = 292
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuIndi, Me.mnuSet, Me.mnuOptiA, Me.mnuOptiB, Me.mnuOptiC, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(618, 24)
        Me.MainMenu1.TabIndex = 49
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSComp, Me.mnuSSepa, Me.mnuRecip, Me.mnuscroll, Me.mnuF2, Me.mnuPrint, Me.mnuF1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(36, 20)
        Me.mnuFile.Text = "File"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuSComp
        '
        Me.mnuSComp.Name = "mnuSComp"
        Me.mnuSComp.Size = New System.Drawing.Size(131, 22)
        Me.mnuSComp.Text = "Comp"
        '
        'mnuSSepa
        '
        Me.mnuSSepa.Name = "mnuSSepa"
        Me.mnuSSepa.Size = New System.Drawing.Size(131, 22)
        Me.mnuSSepa.Text = "Sepa"
        '
        'mnuRecip
        '
        Me.mnuRecip.Name = "mnuRecip"
        Me.mnuRecip.Size = New System.Drawing.Size(131, 22)
        Me.mnuRecip.Text = "Recip"
        '
        'mnuscroll
        '
        Me.mnuscroll.Name = "mnuscroll"
        Me.mnuscroll.Size = New System.Drawing.Size(131, 22)
        Me.mnuscroll.Text = "scroll"
        '
        'mnuF2
        '
        Me.mnuF2.Name = "mnuF2"
        Me.mnuF2.Size = New System.Drawing.Size(128, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(131, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuF1
        '
        Me.mnuF1.Name = "mnuF1"
        Me.mnuF1.Size = New System.Drawing.Size(128, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(131, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuIndi
        '
        Me.mnuIndi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuUnit_0, Me._mnuUnit_1, Me._mnuUnit_2, Me.mnuI1, Me.mnuBeep, Me.mnuI2, Me.mnuDetail, Me.mnuCustomize})
        Me.mnuIndi.Name = "mnuIndi"
        Me.mnuIndi.Size = New System.Drawing.Size(42, 20)
        Me.mnuIndi.Text = "View"
        Me.mnuIndi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_mnuUnit_0
        '
        Me._mnuUnit_0.Name = "_mnuUnit_0"
        Me._mnuUnit_0.Size = New System.Drawing.Size(123, 22)
        Me._mnuUnit_0.Text = "SI"
        '
        '_mnuUnit_1
        '
        Me._mnuUnit_1.Name = "_mnuUnit_1"
        Me._mnuUnit_1.Size = New System.Drawing.Size(123, 22)
        Me._mnuUnit_1.Text = "GI"
        '
        '_mnuUnit_2
        '
        Me._mnuUnit_2.Name = "_mnuUnit_2"
        Me._mnuUnit_2.Size = New System.Drawing.Size(123, 22)
        Me._mnuUnit_2.Text = "FI"
        '
        'mnuI1
        '
        Me.mnuI1.Name = "mnuI1"
        Me.mnuI1.Size = New System.Drawing.Size(120, 6)
        '
        'mnuBeep
        '
        Me.mnuBeep.Checked = True
        Me.mnuBeep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuBeep.Name = "mnuBeep"
        Me.mnuBeep.Size = New System.Drawing.Size(123, 22)
        Me.mnuBeep.Text = "Beep"
        '
        'mnuI2
        '
        Me.mnuI2.Name = "mnuI2"
        Me.mnuI2.Size = New System.Drawing.Size(120, 6)
        '
        'mnuDetail
        '
        Me.mnuDetail.Name = "mnuDetail"
        Me.mnuDetail.Size = New System.Drawing.Size(123, 22)
        Me.mnuDetail.Text = "Detaile"
        '
        'mnuCustomize
        '
        Me.mnuCustomize.Name = "mnuCustomize"
        Me.mnuCustomize.Size = New System.Drawing.Size(123, 22)
        Me.mnuCustomize.Text = "Customize"
        '
        'mnuSet
        '
        Me.mnuSet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOilCooler, Me.mnuOil, Me.mnu10S11S, Me.mnuS1, Me.mnuCalc})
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
        'mnu10S11S
        '
        Me.mnu10S11S.Name = "mnu10S11S"
        Me.mnu10S11S.Size = New System.Drawing.Size(117, 22)
        Me.mnu10S11S.Text = "10S/11S"
        Me.mnu10S11S.Visible = False
        '
        'mnuS1
        '
        Me.mnuS1.Name = "mnuS1"
        Me.mnuS1.Size = New System.Drawing.Size(114, 6)
        '
        'mnuCalc
        '
        Me.mnuCalc.Name = "mnuCalc"
        Me.mnuCalc.Size = New System.Drawing.Size(117, 22)
        Me.mnuCalc.Text = "DoLoop"
        '
        'mnuOptiA
        '
        Me.mnuOptiA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUSIndi, Me.mnuSa2, Me.mnuInjStop, Me.mnuSpecial_Rotorcut, Me.mnuSpecial_ktrq, Me.mnuSa3, Me.mnuSh, Me.mnuSL, Me.mnuDropPress, Me.mnuRef, Me.mnuRefprop, Me.mnuSa4, Me.mnuSpecial_OldR134a, Me.mnuSa1, Me.mnuAModels, Me.mnuSearch})
        Me.mnuOptiA.Name = "mnuOptiA"
        Me.mnuOptiA.Size = New System.Drawing.Size(54, 20)
        Me.mnuOptiA.Text = "Special"
        Me.mnuOptiA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuUSIndi
        '
        Me.mnuUSIndi.Name = "mnuUSIndi"
        Me.mnuUSIndi.Size = New System.Drawing.Size(123, 22)
        Me.mnuUSIndi.Text = "English"
        '
        'mnuSa2
        '
        Me.mnuSa2.Name = "mnuSa2"
        Me.mnuSa2.Size = New System.Drawing.Size(120, 6)
        '
        'mnuInjStop
        '
        Me.mnuInjStop.Name = "mnuInjStop"
        Me.mnuInjStop.Size = New System.Drawing.Size(123, 22)
        Me.mnuInjStop.Text = "StopInj"
        '
        'mnuSpecial_Rotorcut
        '
        Me.mnuSpecial_Rotorcut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSpecial_Rotorcut_Pra_0, Me._mnuSpecial_Rotorcut_Pra_1, Me._mnuSpecial_Rotorcut_Pra_2})
        Me.mnuSpecial_Rotorcut.Name = "mnuSpecial_Rotorcut"
        Me.mnuSpecial_Rotorcut.Size = New System.Drawing.Size(123, 22)
        Me.mnuSpecial_Rotorcut.Text = "rotorCut"
        Me.mnuSpecial_Rotorcut.Visible = False
        '
        '_mnuSpecial_Rotorcut_Pra_0
        '
        Me._mnuSpecial_Rotorcut_Pra_0.Checked = True
        Me._mnuSpecial_Rotorcut_Pra_0.CheckState = System.Windows.Forms.CheckState.Checked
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
        Me.mnuSpecial_ktrq.Size = New System.Drawing.Size(123, 22)
        Me.mnuSpecial_ktrq.Text = "trq"
        '
        '_mnuSpecial_ktrq_Pra_0
        '
        Me._mnuSpecial_ktrq_Pra_0.Name = "_mnuSpecial_ktrq_Pra_0"
        Me._mnuSpecial_ktrq_Pra_0.Size = New System.Drawing.Size(135, 22)
        Me._mnuSpecial_ktrq_Pra_0.Text = "none"
        '
        '_mnuSpecial_ktrq_Pra_1
        '
        Me._mnuSpecial_ktrq_Pra_1.Name = "_mnuSpecial_ktrq_Pra_1"
        Me._mnuSpecial_ktrq_Pra_1.Size = New System.Drawing.Size(135, 22)
        Me._mnuSpecial_ktrq_Pra_1.Text = "Stdrotor"
        '
        '_mnuSpecial_ktrq_Pra_2
        '
        Me._mnuSpecial_ktrq_Pra_2.Name = "_mnuSpecial_ktrq_Pra_2"
        Me._mnuSpecial_ktrq_Pra_2.Size = New System.Drawing.Size(135, 22)
        Me._mnuSpecial_ktrq_Pra_2.Text = "SpecialRotor"
        '
        '_mnuSpecial_ktrq_Pra_3
        '
        Me._mnuSpecial_ktrq_Pra_3.Name = "_mnuSpecial_ktrq_Pra_3"
        Me._mnuSpecial_ktrq_Pra_3.Size = New System.Drawing.Size(135, 22)
        Me._mnuSpecial_ktrq_Pra_3.Text = "Setpress"
        '
        'mnuSa3
        '
        Me.mnuSa3.Name = "mnuSa3"
        Me.mnuSa3.Size = New System.Drawing.Size(120, 6)
        '
        'mnuSh
        '
        Me.mnuSh.Name = "mnuSh"
        Me.mnuSh.Size = New System.Drawing.Size(123, 22)
        Me.mnuSh.Text = "Sh"
        '
        'mnuSL
        '
        Me.mnuSL.Name = "mnuSL"
        Me.mnuSL.Size = New System.Drawing.Size(123, 22)
        Me.mnuSL.Text = "SideLode"
        '
        'mnuDropPress
        '
        Me.mnuDropPress.Name = "mnuDropPress"
        Me.mnuDropPress.Size = New System.Drawing.Size(123, 22)
        Me.mnuDropPress.Text = "DropPress"
        '
        'mnuRef
        '
        Me.mnuRef.Name = "mnuRef"
        Me.mnuRef.Size = New System.Drawing.Size(123, 22)
        Me.mnuRef.Text = "AddRef"
        '
        'mnuRefprop
        '
        Me.mnuRefprop.Name = "mnuRefprop"
        Me.mnuRefprop.Size = New System.Drawing.Size(123, 22)
        Me.mnuRefprop.Text = "byRefprop"
        '
        'mnuSa4
        '
        Me.mnuSa4.Name = "mnuSa4"
        Me.mnuSa4.Size = New System.Drawing.Size(120, 6)
        '
        'mnuSpecial_OldR134a
        '
        Me.mnuSpecial_OldR134a.Name = "mnuSpecial_OldR134a"
        Me.mnuSpecial_OldR134a.Size = New System.Drawing.Size(123, 22)
        Me.mnuSpecial_OldR134a.Text = "OldR134a"
        '
        'mnuSa1
        '
        Me.mnuSa1.Name = "mnuSa1"
        Me.mnuSa1.Size = New System.Drawing.Size(120, 6)
        '
        'mnuAModels
        '
        Me.mnuAModels.Name = "mnuAModels"
        Me.mnuAModels.Size = New System.Drawing.Size(123, 22)
        Me.mnuAModels.Text = "AllModels"
        '
        'mnuSearch
        '
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Size = New System.Drawing.Size(123, 22)
        Me.mnuSearch.Text = "Search"
        '
        'mnuOptiB
        '
        Me.mnuOptiB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPro, Me.mnuProO, Me.mnuSO1, Me._mnuSpecialB_Oilsup_0, Me._mnuSpecialB_Oilsup_1, Me._mnuSpecialB_Oilsup_2, Me._mnuSpecialB_Oilsup_5, Me._mnuENA_1, Me.mnuKeisuu, Me.mnuSO3, Me.mnuEv, Me.mnuSEad, Me.mnuSEis, Me.mnuob10, Me.mnuRefpropB, Me.mnuJKport, Me.mnuaaa, Me.mnuManualB, Me.mnuSO2, Me.mnuCloseB})
        Me.mnuOptiB.Name = "mnuOptiB"
        Me.mnuOptiB.Size = New System.Drawing.Size(62, 20)
        Me.mnuOptiB.Text = "SpecialB"
        Me.mnuOptiB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuPro
        '
        Me.mnuPro.Name = "mnuPro"
        Me.mnuPro.Size = New System.Drawing.Size(176, 22)
        Me.mnuPro.Text = "CanselInputProtect"
        '
        'mnuProO
        '
        Me.mnuProO.Name = "mnuProO"
        Me.mnuProO.Size = New System.Drawing.Size(176, 22)
        Me.mnuProO.Text = "CanselOutputProtect"
        '
        'mnuSO1
        '
        Me.mnuSO1.Name = "mnuSO1"
        Me.mnuSO1.Size = New System.Drawing.Size(173, 6)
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
        '_mnuSpecialB_Oilsup_5
        '
        Me._mnuSpecialB_Oilsup_5.Name = "_mnuSpecialB_Oilsup_5"
        Me._mnuSpecialB_Oilsup_5.Size = New System.Drawing.Size(173, 6)
        '
        '_mnuENA_1
        '
        Me._mnuENA_1.Checked = True
        Me._mnuENA_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._mnuENA_1.Name = "_mnuENA_1"
        Me._mnuENA_1.Size = New System.Drawing.Size(176, 22)
        Me._mnuENA_1.Text = "PerformanceEA"
        '
        'mnuKeisuu
        '
        Me.mnuKeisuu.Name = "mnuKeisuu"
        Me.mnuKeisuu.Size = New System.Drawing.Size(176, 22)
        Me.mnuKeisuu.Text = "Factor"
        '
        'mnuSO3
        '
        Me.mnuSO3.Name = "mnuSO3"
        Me.mnuSO3.Size = New System.Drawing.Size(173, 6)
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
        'mnuob10
        '
        Me.mnuob10.Name = "mnuob10"
        Me.mnuob10.Size = New System.Drawing.Size(173, 6)
        '
        'mnuRefpropB
        '
        Me.mnuRefpropB.Name = "mnuRefpropB"
        Me.mnuRefpropB.Size = New System.Drawing.Size(176, 22)
        Me.mnuRefpropB.Text = "byRefpropB"
        '
        'mnuJKport
        '
        Me.mnuJKport.Name = "mnuJKport"
        Me.mnuJKport.Size = New System.Drawing.Size(176, 22)
        Me.mnuJKport.Text = "JK port"
        '
        'mnuaaa
        '
        Me.mnuaaa.Name = "mnuaaa"
        Me.mnuaaa.Size = New System.Drawing.Size(173, 6)
        '
        'mnuManualB
        '
        Me.mnuManualB.Enabled = False
        Me.mnuManualB.Name = "mnuManualB"
        Me.mnuManualB.Size = New System.Drawing.Size(176, 22)
        Me.mnuManualB.Text = "ManualB"
        '
        'mnuSO2
        '
        Me.mnuSO2.Name = "mnuSO2"
        Me.mnuSO2.Size = New System.Drawing.Size(173, 6)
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
        Me.mnuRotor.Text = "AProfile"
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
        Me.txtBkw.Location = New System.Drawing.Point(296, 365)
        Me.txtBkw.MaxLength = 0
        Me.txtBkw.Multiline = True
        Me.txtBkw.Name = "txtBkw"
        Me.txtBkw.ReadOnly = True
        Me.txtBkw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBkw.Size = New System.Drawing.Size(137, 24)
        Me.txtBkw.TabIndex = 44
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
        Me.txtRt.Location = New System.Drawing.Point(296, 335)
        Me.txtRt.MaxLength = 0
        Me.txtRt.Multiline = True
        Me.txtRt.Name = "txtRt"
        Me.txtRt.ReadOnly = True
        Me.txtRt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRt.Size = New System.Drawing.Size(137, 24)
        Me.txtRt.TabIndex = 43
        Me.txtRt.TabStop = False
        Me.txtRt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_fraSing_1
        '
        Me._fraSing_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraSing_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraSing_1.Location = New System.Drawing.Point(0, 24)
        Me._fraSing_1.Name = "_fraSing_1"
        Me._fraSing_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraSing_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraSing_1.Size = New System.Drawing.Size(617, 5)
        Me._fraSing_1.TabIndex = 42
        Me._fraSing_1.TabStop = False
        '
        '_fraSing_0
        '
        Me._fraSing_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraSing_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraSing_0.Location = New System.Drawing.Point(8, 320)
        Me._fraSing_0.Name = "_fraSing_0"
        Me._fraSing_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraSing_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraSing_0.Size = New System.Drawing.Size(617, 5)
        Me._fraSing_0.TabIndex = 41
        Me._fraSing_0.TabStop = False
        '
        'fraComp
        '
        Me.fraComp.BackColor = System.Drawing.SystemColors.Control
        Me.fraComp.Controls.Add(Me.cmdOilCooler)
        Me.fraComp.Controls.Add(Me.cboRpm)
        Me.fraComp.Controls.Add(Me.cmdAModels)
        Me.fraComp.Controls.Add(Me.chkElectromizer)
        Me.fraComp.Controls.Add(Me.txtIndiLo)
        Me.fraComp.Controls.Add(Me.chkShortcutRotor)
        Me.fraComp.Controls.Add(Me.cboShortcutRotor)
        Me.fraComp.Controls.Add(Me.lblShortCutRotor)
        Me.fraComp.Controls.Add(Me.ilsModel)
        Me.fraComp.Controls.Add(Me.lblSModel)
        Me.fraComp.Controls.Add(Me.lblModelIndi)
        Me.fraComp.Controls.Add(Me.lblUIndiLo)
        Me.fraComp.Controls.Add(Me.lblURpm)
        Me.fraComp.Controls.Add(Me.lblOilCooler)
        Me.fraComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraComp.Location = New System.Drawing.Point(396, 52)
        Me.fraComp.Name = "fraComp"
        Me.fraComp.Padding = New System.Windows.Forms.Padding(0)
        Me.fraComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraComp.Size = New System.Drawing.Size(217, 257)
        Me.fraComp.TabIndex = 1
        Me.fraComp.TabStop = False
        Me.fraComp.Text = "compressor"
        '
        'cmdOilCooler
        '
        Me.cmdOilCooler.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOilCooler.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOilCooler.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOilCooler.Location = New System.Drawing.Point(84, 228)
        Me.cmdOilCooler.Name = "cmdOilCooler"
        Me.cmdOilCooler.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOilCooler.Size = New System.Drawing.Size(37, 20)
        Me.cmdOilCooler.TabIndex = 4
        Me.cmdOilCooler.Text = "..."
        Me.cmdOilCooler.UseVisualStyleBackColor = False
        Me.cmdOilCooler.Visible = False
        '
        'cboRpm
        '
        Me.cboRpm.BackColor = System.Drawing.SystemColors.Window
        Me.cboRpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRpm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRpm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRpm.Location = New System.Drawing.Point(8, 168)
        Me.cboRpm.Name = "cboRpm"
        Me.cboRpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRpm.Size = New System.Drawing.Size(65, 20)
        Me.cboRpm.TabIndex = 5
        '
        'cmdAModels
        '
        Me.cmdAModels.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAModels.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAModels.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAModels.Location = New System.Drawing.Point(136, 224)
        Me.cmdAModels.Name = "cmdAModels"
        Me.cmdAModels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAModels.Size = New System.Drawing.Size(73, 24)
        Me.cmdAModels.TabIndex = 6
        Me.cmdAModels.TabStop = False
        Me.cmdAModels.Text = "allmodel"
        Me.cmdAModels.UseVisualStyleBackColor = False
        '
        'chkElectromizer
        '
        Me.chkElectromizer.BackColor = System.Drawing.SystemColors.Control
        Me.chkElectromizer.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElectromizer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElectromizer.Location = New System.Drawing.Point(8, 204)
        Me.chkElectromizer.Name = "chkElectromizer"
        Me.chkElectromizer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElectromizer.Size = New System.Drawing.Size(169, 18)
        Me.chkElectromizer.TabIndex = 7
        Me.chkElectromizer.Text = "e"
        Me.chkElectromizer.UseVisualStyleBackColor = False
        '
        'txtIndiLo
        '
        Me.txtIndiLo.AcceptsReturn = True
        Me.txtIndiLo.BackColor = System.Drawing.SystemColors.Window
        Me.txtIndiLo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIndiLo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIndiLo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndiLo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtIndiLo.Location = New System.Drawing.Point(121, 173)
        Me.txtIndiLo.MaxLength = 0
        Me.txtIndiLo.Multiline = True
        Me.txtIndiLo.Name = "txtIndiLo"
        Me.txtIndiLo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIndiLo.Size = New System.Drawing.Size(60, 22)
        Me.txtIndiLo.TabIndex = 6
        Me.txtIndiLo.Text = "IndiLo"
        Me.txtIndiLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkShortcutRotor
        '
        Me.chkShortcutRotor.BackColor = System.Drawing.SystemColors.Control
        Me.chkShortcutRotor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShortcutRotor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShortcutRotor.Location = New System.Drawing.Point(8, 227)
        Me.chkShortcutRotor.Name = "chkShortcutRotor"
        Me.chkShortcutRotor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShortcutRotor.Size = New System.Drawing.Size(121, 17)
        Me.chkShortcutRotor.TabIndex = 46
        Me.chkShortcutRotor.Text = "ShortcutRotor"
        Me.chkShortcutRotor.UseVisualStyleBackColor = False
        '
        'cboShortcutRotor
        '
        Me.cboShortcutRotor.BackColor = System.Drawing.SystemColors.Window
        Me.cboShortcutRotor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboShortcutRotor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShortcutRotor.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboShortcutRotor.Location = New System.Drawing.Point(136, 224)
        Me.cboShortcutRotor.Name = "cboShortcutRotor"
        Me.cboShortcutRotor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShortcutRotor.Size = New System.Drawing.Size(57, 20)
        Me.cboShortcutRotor.TabIndex = 47
        Me.cboShortcutRotor.Text = "cboShortcutRotor"
        '
        'lblShortCutRotor
        '
        Me.lblShortCutRotor.AutoSize = True
        Me.lblShortCutRotor.BackColor = System.Drawing.Color.Transparent
        Me.lblShortCutRotor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShortCutRotor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShortCutRotor.Location = New System.Drawing.Point(197, 229)
        Me.lblShortCutRotor.Name = "lblShortCutRotor"
        Me.lblShortCutRotor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShortCutRotor.Size = New System.Drawing.Size(19, 12)
        Me.lblShortCutRotor.TabIndex = 48
        Me.lblShortCutRotor.Text = "%H"
        Me.lblShortCutRotor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ilsModel
        '
        Me.ilsModel.Enabled = True
        Me.ilsModel.Location = New System.Drawing.Point(4, 16)
        Me.ilsModel.Name = "ilsModel"
        Me.ilsModel.OcxState = CType(resources.GetObject("ilsModel.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ilsModel.Size = New System.Drawing.Size(38, 38)
        Me.ilsModel.TabIndex = 49
        '
        'lblSModel
        '
        Me.lblSModel.BackColor = System.Drawing.Color.Transparent
        Me.lblSModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSModel.Location = New System.Drawing.Point(10, 20)
        Me.lblSModel.Name = "lblSModel"
        Me.lblSModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSModel.Size = New System.Drawing.Size(48, 19)
        Me.lblSModel.TabIndex = 40
        Me.lblSModel.Text = "Model"
        Me.lblSModel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblModelIndi
        '
        Me.lblModelIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblModelIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModelIndi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelIndi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModelIndi.Location = New System.Drawing.Point(64, 20)
        Me.lblModelIndi.Name = "lblModelIndi"
        Me.lblModelIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModelIndi.Size = New System.Drawing.Size(145, 19)
        Me.lblModelIndi.TabIndex = 39
        Me.lblModelIndi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUIndiLo
        '
        Me.lblUIndiLo.AutoSize = True
        Me.lblUIndiLo.BackColor = System.Drawing.Color.Transparent
        Me.lblUIndiLo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUIndiLo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUIndiLo.Location = New System.Drawing.Point(186, 181)
        Me.lblUIndiLo.Name = "lblUIndiLo"
        Me.lblUIndiLo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUIndiLo.Size = New System.Drawing.Size(23, 12)
        Me.lblUIndiLo.TabIndex = 38
        Me.lblUIndiLo.Text = " (%)"
        Me.lblUIndiLo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblURpm
        '
        Me.lblURpm.AutoSize = True
        Me.lblURpm.BackColor = System.Drawing.Color.Transparent
        Me.lblURpm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblURpm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblURpm.Location = New System.Drawing.Point(80, 176)
        Me.lblURpm.Name = "lblURpm"
        Me.lblURpm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblURpm.Size = New System.Drawing.Size(35, 12)
        Me.lblURpm.TabIndex = 37
        Me.lblURpm.Text = "min-1"
        Me.lblURpm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOilCooler
        '
        Me.lblOilCooler.BackColor = System.Drawing.Color.Transparent
        Me.lblOilCooler.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOilCooler.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOilCooler.Location = New System.Drawing.Point(8, 232)
        Me.lblOilCooler.Name = "lblOilCooler"
        Me.lblOilCooler.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOilCooler.Size = New System.Drawing.Size(33, 12)
        Me.lblOilCooler.TabIndex = 36
        Me.lblOilCooler.Text = "OilCooler"
        Me.lblOilCooler.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(539, 382)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(67, 28)
        Me.cmdPrint.TabIndex = 33
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdDetail
        '
        Me.cmdDetail.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDetail.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetail.Location = New System.Drawing.Point(539, 429)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDetail.Size = New System.Drawing.Size(67, 48)
        Me.cmdDetail.TabIndex = 32
        Me.cmdDetail.TabStop = False
        Me.cmdDetail.Text = "Detaile"
        Me.cmdDetail.UseVisualStyleBackColor = False
        '
        'txtWarning
        '
        Me.txtWarning.AcceptsReturn = True
        Me.txtWarning.BackColor = System.Drawing.Color.White
        Me.txtWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWarning.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWarning.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWarning.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWarning.Location = New System.Drawing.Point(69, 401)
        Me.txtWarning.MaxLength = 0
        Me.txtWarning.Multiline = True
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.ReadOnly = True
        Me.txtWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWarning.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarning.Size = New System.Drawing.Size(456, 85)
        Me.txtWarning.TabIndex = 30
        Me.txtWarning.TabStop = False
        '
        'txtScm
        '
        Me.txtScm.AcceptsReturn = True
        Me.txtScm.BackColor = System.Drawing.SystemColors.Window
        Me.txtScm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtScm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtScm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtScm.Location = New System.Drawing.Point(96, 176)
        Me.txtScm.MaxLength = 0
        Me.txtScm.Multiline = True
        Me.txtScm.Name = "txtScm"
        Me.txtScm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtScm.Size = New System.Drawing.Size(43, 22)
        Me.txtScm.TabIndex = 12
        Me.txtScm.Text = "Scm"
        Me.txtScm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtShm
        '
        Me.txtShm.AcceptsReturn = True
        Me.txtShm.BackColor = System.Drawing.SystemColors.Window
        Me.txtShm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShm.Location = New System.Drawing.Point(304, 172)
        Me.txtShm.MaxLength = 0
        Me.txtShm.Multiline = True
        Me.txtShm.Name = "txtShm"
        Me.txtShm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShm.Size = New System.Drawing.Size(44, 22)
        Me.txtShm.TabIndex = 9
        Me.txtShm.Text = "Shm"
        Me.txtShm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboScm
        '
        Me.cboScm.BackColor = System.Drawing.Color.White
        Me.cboScm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboScm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboScm.Location = New System.Drawing.Point(96, 204)
        Me.cboScm.Name = "cboScm"
        Me.cboScm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScm.Size = New System.Drawing.Size(57, 20)
        Me.cboScm.TabIndex = 27
        Me.cboScm.TabStop = False
        '
        'cboShm
        '
        Me.cboShm.BackColor = System.Drawing.Color.White
        Me.cboShm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboShm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShm.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboShm.Location = New System.Drawing.Point(320, 196)
        Me.cboShm.Name = "cboShm"
        Me.cboShm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShm.Size = New System.Drawing.Size(57, 20)
        Me.cboShm.TabIndex = 26
        Me.cboShm.TabStop = False
        '
        'cboKW
        '
        Me.cboKW.BackColor = System.Drawing.SystemColors.Window
        Me.cboKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKW.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboKW.Location = New System.Drawing.Point(439, 371)
        Me.cboKW.Name = "cboKW"
        Me.cboKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKW.Size = New System.Drawing.Size(81, 20)
        Me.cboKW.TabIndex = 22
        Me.cboKW.TabStop = False
        '
        'cboRT
        '
        Me.cboRT.BackColor = System.Drawing.SystemColors.Window
        Me.cboRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRT.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRT.Location = New System.Drawing.Point(439, 340)
        Me.cboRT.Name = "cboRT"
        Me.cboRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRT.Size = New System.Drawing.Size(81, 20)
        Me.cboRT.TabIndex = 21
        Me.cboRT.TabStop = False
        '
        'txtSc
        '
        Me.txtSc.AcceptsReturn = True
        Me.txtSc.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSc.Location = New System.Drawing.Point(120, 110)
        Me.txtSc.MaxLength = 0
        Me.txtSc.Multiline = True
        Me.txtSc.Name = "txtSc"
        Me.txtSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSc.Size = New System.Drawing.Size(43, 22)
        Me.txtSc.TabIndex = 11
        Me.txtSc.Text = "Sc"
        Me.txtSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSh
        '
        Me.txtSh.AcceptsReturn = True
        Me.txtSh.BackColor = System.Drawing.SystemColors.Window
        Me.txtSh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSh.Location = New System.Drawing.Point(288, 264)
        Me.txtSh.MaxLength = 0
        Me.txtSh.Multiline = True
        Me.txtSh.Name = "txtSh"
        Me.txtSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSh.Size = New System.Drawing.Size(44, 22)
        Me.txtSh.TabIndex = 8
        Me.txtSh.Text = "Sh"
        Me.txtSh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPs
        '
        Me.txtPs.AcceptsReturn = True
        Me.txtPs.BackColor = System.Drawing.SystemColors.Window
        Me.txtPs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPs.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPs.Location = New System.Drawing.Point(36, 240)
        Me.txtPs.MaxLength = 0
        Me.txtPs.Multiline = True
        Me.txtPs.Name = "txtPs"
        Me.txtPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPs.Size = New System.Drawing.Size(49, 22)
        Me.txtPs.TabIndex = 14
        Me.txtPs.TabStop = False
        Me.txtPs.Text = "Ps"
        Me.txtPs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTe
        '
        Me.txtTe.AcceptsReturn = True
        Me.txtTe.BackColor = System.Drawing.SystemColors.Window
        Me.txtTe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTe.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTe.Location = New System.Drawing.Point(164, 264)
        Me.txtTe.MaxLength = 0
        Me.txtTe.Multiline = True
        Me.txtTe.Name = "txtTe"
        Me.txtTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTe.Size = New System.Drawing.Size(49, 22)
        Me.txtTe.TabIndex = 7
        Me.txtTe.Text = resources.GetString("txtTe.Text")
        Me.txtTe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPd
        '
        Me.txtPd.AcceptsReturn = True
        Me.txtPd.BackColor = System.Drawing.SystemColors.Window
        Me.txtPd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPd.Location = New System.Drawing.Point(36, 116)
        Me.txtPd.MaxLength = 0
        Me.txtPd.Multiline = True
        Me.txtPd.Name = "txtPd"
        Me.txtPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPd.Size = New System.Drawing.Size(49, 22)
        Me.txtPd.TabIndex = 13
        Me.txtPd.TabStop = False
        Me.txtPd.Text = "Pd"
        Me.txtPd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTc
        '
        Me.txtTc.AcceptsReturn = True
        Me.txtTc.BackColor = System.Drawing.Color.White
        Me.txtTc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTc.Location = New System.Drawing.Point(192, 112)
        Me.txtTc.MaxLength = 0
        Me.txtTc.Multiline = True
        Me.txtTc.Name = "txtTc"
        Me.txtTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTc.Size = New System.Drawing.Size(49, 22)
        Me.txtTc.TabIndex = 10
        Me.txtTc.Text = "Tc"
        Me.txtTc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSc
        '
        Me.cboSc.BackColor = System.Drawing.Color.White
        Me.cboSc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSc.Location = New System.Drawing.Point(120, 84)
        Me.cboSc.Name = "cboSc"
        Me.cboSc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSc.Size = New System.Drawing.Size(57, 20)
        Me.cboSc.TabIndex = 20
        Me.cboSc.TabStop = False
        '
        'cboSh
        '
        Me.cboSh.BackColor = System.Drawing.Color.White
        Me.cboSh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSh.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSh.Location = New System.Drawing.Point(332, 264)
        Me.cboSh.Name = "cboSh"
        Me.cboSh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSh.Size = New System.Drawing.Size(57, 20)
        Me.cboSh.TabIndex = 19
        Me.cboSh.TabStop = False
        '
        'cboPs
        '
        Me.cboPs.BackColor = System.Drawing.Color.White
        Me.cboPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPs.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboPs.Location = New System.Drawing.Point(8, 264)
        Me.cboPs.Name = "cboPs"
        Me.cboPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPs.Size = New System.Drawing.Size(79, 20)
        Me.cboPs.TabIndex = 18
        Me.cboPs.TabStop = False
        '
        'cboTe
        '
        Me.cboTe.BackColor = System.Drawing.Color.White
        Me.cboTe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTe.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTe.Location = New System.Drawing.Point(216, 264)
        Me.cboTe.Name = "cboTe"
        Me.cboTe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTe.Size = New System.Drawing.Size(57, 20)
        Me.cboTe.TabIndex = 17
        Me.cboTe.TabStop = False
        '
        'cboPd
        '
        Me.cboPd.BackColor = System.Drawing.Color.White
        Me.cboPd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboPd.Location = New System.Drawing.Point(8, 140)
        Me.cboPd.Name = "cboPd"
        Me.cboPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPd.Size = New System.Drawing.Size(79, 20)
        Me.cboPd.TabIndex = 16
        Me.cboPd.TabStop = False
        '
        'cboTc
        '
        Me.cboTc.BackColor = System.Drawing.Color.White
        Me.cboTc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTc.Location = New System.Drawing.Point(244, 112)
        Me.cboTc.Name = "cboTc"
        Me.cboTc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTc.Size = New System.Drawing.Size(57, 20)
        Me.cboTc.TabIndex = 15
        Me.cboTc.TabStop = False
        '
        'cboRef
        '
        Me.cboRef.BackColor = System.Drawing.Color.White
        Me.cboRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRef.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRef.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboRef.Location = New System.Drawing.Point(264, 52)
        Me.cboRef.Name = "cboRef"
        Me.cboRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRef.Size = New System.Drawing.Size(125, 20)
        Me.cboRef.TabIndex = 0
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
        Me.lblSpecial.TabIndex = 45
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
        Me._lblResult_1.Location = New System.Drawing.Point(552, 355)
        Me._lblResult_1.Name = "_lblResult_1"
        Me._lblResult_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_1.Size = New System.Drawing.Size(60, 24)
        Me._lblResult_1.TabIndex = 34
        Me._lblResult_1.Text = "# -"
        Me._lblResult_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEdition
        '
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdition.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEdition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEdition.Location = New System.Drawing.Point(564, 32)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdition.Size = New System.Drawing.Size(52, 17)
        Me.lblEdition.TabIndex = 31
        Me.lblEdition.Text = "edition"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgWarningF
        '
        Me.imgWarningF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWarningF.Image = CType(resources.GetObject("imgWarningF.Image"), System.Drawing.Image)
        Me.imgWarningF.Location = New System.Drawing.Point(4, 418)
        Me.imgWarningF.Name = "imgWarningF"
        Me.imgWarningF.Size = New System.Drawing.Size(60, 59)
        Me.imgWarningF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgWarningF.TabIndex = 46
        Me.imgWarningF.TabStop = False
        '
        'imgWarning
        '
        Me.imgWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWarning.Image = CType(resources.GetObject("imgWarning.Image"), System.Drawing.Image)
        Me.imgWarning.Location = New System.Drawing.Point(4, 419)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(59, 59)
        Me.imgWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgWarning.TabIndex = 47
        Me.imgWarning.TabStop = False
        '
        'lblEnt
        '
        Me.lblEnt.AutoSize = True
        Me.lblEnt.BackColor = System.Drawing.Color.Transparent
        Me.lblEnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEnt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEnt.Location = New System.Drawing.Point(349, 297)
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
        Me.lblPrs.Location = New System.Drawing.Point(73, 84)
        Me.lblPrs.Name = "lblPrs"
        Me.lblPrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrs.Size = New System.Drawing.Size(12, 12)
        Me.lblPrs.TabIndex = 28
        Me.lblPrs.Text = "p"
        Me.lblPrs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblResult_0
        '
        Me._lblResult_0.AutoSize = True
        Me._lblResult_0.BackColor = System.Drawing.Color.Transparent
        Me._lblResult_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblResult_0.Location = New System.Drawing.Point(6, 342)
        Me._lblResult_0.Name = "_lblResult_0"
        Me._lblResult_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_0.Size = New System.Drawing.Size(40, 12)
        Me._lblResult_0.TabIndex = 25
        Me._lblResult_0.Text = "result"
        '
        'lblBKW
        '
        Me.lblBKW.BackColor = System.Drawing.Color.Transparent
        Me.lblBKW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBKW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBKW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBKW.Location = New System.Drawing.Point(134, 369)
        Me.lblBKW.Name = "lblBKW"
        Me.lblBKW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBKW.Size = New System.Drawing.Size(146, 20)
        Me.lblBKW.TabIndex = 24
        Me.lblBKW.Text = "Power"
        Me.lblBKW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRT
        '
        Me.lblRT.BackColor = System.Drawing.Color.Transparent
        Me.lblRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRT.Location = New System.Drawing.Point(200, 342)
        Me.lblRT.Name = "lblRT"
        Me.lblRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRT.Size = New System.Drawing.Size(80, 20)
        Me.lblRT.TabIndex = 23
        Me.lblRT.Text = "Capacity"
        Me.lblRT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tvwModel)
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(406, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 115)
        Me.Panel1.TabIndex = 1
        '
        'tvwModel
        '
        Me.tvwModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwModel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tvwModel.Location = New System.Drawing.Point(0, 0)
        Me.tvwModel.Name = "tvwModel"
        Me.tvwModel.ShowPlusMinus = False
        Me.tvwModel.ShowRootLines = False
        Me.tvwModel.Size = New System.Drawing.Size(201, 117)
        Me.tvwModel.TabIndex = 3
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(13, 13)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctlProject1
        '
        Me.ctlProject1.Location = New System.Drawing.Point(513, 0)
        Me.ctlProject1.Name = "ctlProject1"
        Me.ctlProject1.Size = New System.Drawing.Size(105, 27)
        Me.ctlProject1.TabIndex = 50
        Me.ctlProject1.TabStop = False
        '
        'frmSing
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(618, 489)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ctlProject1)
        Me.Controls.Add(Me.txtBkw)
        Me.Controls.Add(Me.txtRt)
        Me.Controls.Add(Me._fraSing_1)
        Me.Controls.Add(Me._fraSing_0)
        Me.Controls.Add(Me.fraComp)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.txtWarning)
        Me.Controls.Add(Me.txtScm)
        Me.Controls.Add(Me.txtShm)
        Me.Controls.Add(Me.cboScm)
        Me.Controls.Add(Me.cboShm)
        Me.Controls.Add(Me.cboKW)
        Me.Controls.Add(Me.cboRT)
        Me.Controls.Add(Me.txtSc)
        Me.Controls.Add(Me.txtSh)
        Me.Controls.Add(Me.txtPs)
        Me.Controls.Add(Me.txtTe)
        Me.Controls.Add(Me.txtPd)
        Me.Controls.Add(Me.txtTc)
        Me.Controls.Add(Me.cboSc)
        Me.Controls.Add(Me.cboSh)
        Me.Controls.Add(Me.cboPs)
        Me.Controls.Add(Me.cboTe)
        Me.Controls.Add(Me.cboPd)
        Me.Controls.Add(Me.cboTc)
        Me.Controls.Add(Me.cboRef)
        Me.Controls.Add(Me.lblSpecial)
        Me.Controls.Add(Me._lblResult_1)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.imgWarningF)
        Me.Controls.Add(Me.imgWarning)
        Me.Controls.Add(Me.lblEnt)
        Me.Controls.Add(Me.lblPrs)
        Me.Controls.Add(Me._lblResult_0)
        Me.Controls.Add(Me.lblBKW)
        Me.Controls.Add(Me.lblRT)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 30)
        Me.MaximizeBox = False
        Me.Name = "frmSing"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Single"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraComp.ResumeLayout(False)
        Me.fraComp.PerformLayout()
        CType(Me.ilsModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarningF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
