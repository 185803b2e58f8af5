Namespace RecipW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInpCalc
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
	Public WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFunTyp_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFunTyp_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuL1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _mnuRoundType_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuRoundType_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuRoundType_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuRoundType_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuType As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuL2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _mnuRoundPoint_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuRoundPoint_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuRoundPoint_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuRoundPoint_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPoint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFunc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents _btnFunc_6 As System.Windows.Forms.Button
	Public WithEvents _btnFunc_5 As System.Windows.Forms.Button
	Public WithEvents _btnFunc_4 As System.Windows.Forms.Button
	Public WithEvents _btnFunc_2 As System.Windows.Forms.Button
	Public WithEvents _btnFunc_3 As System.Windows.Forms.Button
	Public WithEvents _btnFunc_1 As System.Windows.Forms.Button
	Public WithEvents btnEnter As System.Windows.Forms.Button
	Public WithEvents _btnNum_9 As System.Windows.Forms.Button
	Public WithEvents _btnNum_8 As System.Windows.Forms.Button
	Public WithEvents _btnNum_7 As System.Windows.Forms.Button
	Public WithEvents _btnNum_6 As System.Windows.Forms.Button
	Public WithEvents _btnNum_5 As System.Windows.Forms.Button
	Public WithEvents _btnNum_4 As System.Windows.Forms.Button
	Public WithEvents _btnNum_3 As System.Windows.Forms.Button
	Public WithEvents _btnNum_2 As System.Windows.Forms.Button
	Public WithEvents _btnNum_1 As System.Windows.Forms.Button
	Public WithEvents _btnPoint_1 As System.Windows.Forms.Button
	Public WithEvents _btnPoint_0 As System.Windows.Forms.Button
	Public WithEvents _btnNum_0 As System.Windows.Forms.Button
	Public WithEvents lblIndi As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInpCalc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFunc = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuFunTyp_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuFunTyp_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuType = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundType_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundType_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundType_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundType_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPoint = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundPoint_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundPoint_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundPoint_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuRoundPoint_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._btnFunc_6 = New System.Windows.Forms.Button()
        Me._btnFunc_5 = New System.Windows.Forms.Button()
        Me._btnFunc_4 = New System.Windows.Forms.Button()
        Me._btnFunc_2 = New System.Windows.Forms.Button()
        Me._btnFunc_3 = New System.Windows.Forms.Button()
        Me._btnFunc_1 = New System.Windows.Forms.Button()
        Me.btnEnter = New System.Windows.Forms.Button()
        Me._btnNum_9 = New System.Windows.Forms.Button()
        Me._btnNum_8 = New System.Windows.Forms.Button()
        Me._btnNum_7 = New System.Windows.Forms.Button()
        Me._btnNum_6 = New System.Windows.Forms.Button()
        Me._btnNum_5 = New System.Windows.Forms.Button()
        Me._btnNum_4 = New System.Windows.Forms.Button()
        Me._btnNum_3 = New System.Windows.Forms.Button()
        Me._btnNum_2 = New System.Windows.Forms.Button()
        Me._btnNum_1 = New System.Windows.Forms.Button()
        Me._btnPoint_1 = New System.Windows.Forms.Button()
        Me._btnPoint_0 = New System.Windows.Forms.Button()
        Me._btnNum_0 = New System.Windows.Forms.Button()
        Me.lblIndi = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuFunc})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu1.Size = New System.Drawing.Size(104, 24)
        Me.MainMenu1.TabIndex = 20
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCancel})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(36, 20)
        Me.mnuFile.Text = "File"
        Me.mnuFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuCancel
        '
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.Size = New System.Drawing.Size(105, 22)
        Me.mnuCancel.Text = "Cancel"
        '
        'mnuFunc
        '
        Me.mnuFunc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuFunTyp_0, Me._mnuFunTyp_1, Me.mnuL1, Me.mnuType, Me.mnuL2, Me.mnuPoint})
        Me.mnuFunc.Name = "mnuFunc"
        Me.mnuFunc.Size = New System.Drawing.Size(42, 20)
        Me.mnuFunc.Text = "Func"
        Me.mnuFunc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_mnuFunTyp_0
        '
        Me._mnuFunTyp_0.Name = "_mnuFunTyp_0"
        Me._mnuFunTyp_0.Size = New System.Drawing.Size(132, 22)
        Me._mnuFunTyp_0.Text = "1/x"
        '
        '_mnuFunTyp_1
        '
        Me._mnuFunTyp_1.Name = "_mnuFunTyp_1"
        Me._mnuFunTyp_1.Size = New System.Drawing.Size(132, 22)
        Me._mnuFunTyp_1.Text = "root"
        '
        'mnuL1
        '
        Me.mnuL1.Name = "mnuL1"
        Me.mnuL1.Size = New System.Drawing.Size(129, 6)
        '
        'mnuType
        '
        Me.mnuType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuRoundType_0, Me._mnuRoundType_1, Me._mnuRoundType_2, Me._mnuRoundType_3})
        Me.mnuType.Name = "mnuType"
        Me.mnuType.Size = New System.Drawing.Size(132, 22)
        Me.mnuType.Text = "Round Type"
        '
        '_mnuRoundType_0
        '
        Me._mnuRoundType_0.Name = "_mnuRoundType_0"
        Me._mnuRoundType_0.Size = New System.Drawing.Size(88, 22)
        Me._mnuRoundType_0.Text = "full"
        '
        '_mnuRoundType_1
        '
        Me._mnuRoundType_1.Name = "_mnuRoundType_1"
        Me._mnuRoundType_1.Size = New System.Drawing.Size(88, 22)
        Me._mnuRoundType_1.Text = "cut"
        '
        '_mnuRoundType_2
        '
        Me._mnuRoundType_2.Name = "_mnuRoundType_2"
        Me._mnuRoundType_2.Size = New System.Drawing.Size(88, 22)
        Me._mnuRoundType_2.Text = "up"
        '
        '_mnuRoundType_3
        '
        Me._mnuRoundType_3.Name = "_mnuRoundType_3"
        Me._mnuRoundType_3.Size = New System.Drawing.Size(88, 22)
        Me._mnuRoundType_3.Text = "5/4"
        '
        'mnuL2
        '
        Me.mnuL2.Name = "mnuL2"
        Me.mnuL2.Size = New System.Drawing.Size(129, 6)
        '
        'mnuPoint
        '
        Me.mnuPoint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuRoundPoint_0, Me._mnuRoundPoint_1, Me._mnuRoundPoint_2, Me._mnuRoundPoint_3})
        Me.mnuPoint.Name = "mnuPoint"
        Me.mnuPoint.Size = New System.Drawing.Size(132, 22)
        Me.mnuPoint.Text = "Round Point"
        '
        '_mnuRoundPoint_0
        '
        Me._mnuRoundPoint_0.Name = "_mnuRoundPoint_0"
        Me._mnuRoundPoint_0.Size = New System.Drawing.Size(76, 22)
        Me._mnuRoundPoint_0.Text = "0"
        '
        '_mnuRoundPoint_1
        '
        Me._mnuRoundPoint_1.Name = "_mnuRoundPoint_1"
        Me._mnuRoundPoint_1.Size = New System.Drawing.Size(76, 22)
        Me._mnuRoundPoint_1.Text = "1"
        '
        '_mnuRoundPoint_2
        '
        Me._mnuRoundPoint_2.Name = "_mnuRoundPoint_2"
        Me._mnuRoundPoint_2.Size = New System.Drawing.Size(76, 22)
        Me._mnuRoundPoint_2.Text = "2"
        '
        '_mnuRoundPoint_3
        '
        Me._mnuRoundPoint_3.Name = "_mnuRoundPoint_3"
        Me._mnuRoundPoint_3.Size = New System.Drawing.Size(76, 22)
        Me._mnuRoundPoint_3.Text = "3"
        '
        '_btnFunc_6
        '
        Me._btnFunc_6.BackColor = System.Drawing.SystemColors.Control
        Me._btnFunc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFunc_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFunc_6.Location = New System.Drawing.Point(71, 46)
        Me._btnFunc_6.Name = "_btnFunc_6"
        Me._btnFunc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFunc_6.Size = New System.Drawing.Size(17, 18)
        Me._btnFunc_6.TabIndex = 18
        Me._btnFunc_6.Text = "C"
        Me._btnFunc_6.UseVisualStyleBackColor = False
        '
        '_btnFunc_5
        '
        Me._btnFunc_5.BackColor = System.Drawing.SystemColors.Control
        Me._btnFunc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFunc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFunc_5.Location = New System.Drawing.Point(53, 46)
        Me._btnFunc_5.Name = "_btnFunc_5"
        Me._btnFunc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFunc_5.Size = New System.Drawing.Size(17, 18)
        Me._btnFunc_5.TabIndex = 17
        Me._btnFunc_5.Text = "."
        Me._btnFunc_5.UseVisualStyleBackColor = False
        '
        '_btnFunc_4
        '
        Me._btnFunc_4.BackColor = System.Drawing.SystemColors.Control
        Me._btnFunc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFunc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFunc_4.Location = New System.Drawing.Point(71, 63)
        Me._btnFunc_4.Name = "_btnFunc_4"
        Me._btnFunc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFunc_4.Size = New System.Drawing.Size(17, 18)
        Me._btnFunc_4.TabIndex = 16
        Me._btnFunc_4.Text = "/"
        Me._btnFunc_4.UseVisualStyleBackColor = False
        '
        '_btnFunc_2
        '
        Me._btnFunc_2.BackColor = System.Drawing.SystemColors.Control
        Me._btnFunc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFunc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFunc_2.Location = New System.Drawing.Point(71, 80)
        Me._btnFunc_2.Name = "_btnFunc_2"
        Me._btnFunc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFunc_2.Size = New System.Drawing.Size(17, 18)
        Me._btnFunc_2.TabIndex = 15
        Me._btnFunc_2.Text = "-"
        Me._btnFunc_2.UseVisualStyleBackColor = False
        '
        '_btnFunc_3
        '
        Me._btnFunc_3.BackColor = System.Drawing.SystemColors.Control
        Me._btnFunc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFunc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFunc_3.Location = New System.Drawing.Point(53, 63)
        Me._btnFunc_3.Name = "_btnFunc_3"
        Me._btnFunc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFunc_3.Size = New System.Drawing.Size(17, 18)
        Me._btnFunc_3.TabIndex = 14
        Me._btnFunc_3.Text = "x"
        Me._btnFunc_3.UseVisualStyleBackColor = False
        '
        '_btnFunc_1
        '
        Me._btnFunc_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnFunc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnFunc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnFunc_1.Location = New System.Drawing.Point(53, 80)
        Me._btnFunc_1.Name = "_btnFunc_1"
        Me._btnFunc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnFunc_1.Size = New System.Drawing.Size(17, 18)
        Me._btnFunc_1.TabIndex = 13
        Me._btnFunc_1.Text = "+"
        Me._btnFunc_1.UseVisualStyleBackColor = False
        '
        'btnEnter
        '
        Me.btnEnter.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnter.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnter.Location = New System.Drawing.Point(49, 97)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnter.Size = New System.Drawing.Size(40, 18)
        Me.btnEnter.TabIndex = 12
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnter.UseVisualStyleBackColor = False
        '
        '_btnNum_9
        '
        Me._btnNum_9.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_9.Location = New System.Drawing.Point(33, 45)
        Me._btnNum_9.Name = "_btnNum_9"
        Me._btnNum_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_9.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_9.TabIndex = 11
        Me._btnNum_9.Text = "9"
        Me._btnNum_9.UseVisualStyleBackColor = False
        '
        '_btnNum_8
        '
        Me._btnNum_8.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_8.Location = New System.Drawing.Point(17, 45)
        Me._btnNum_8.Name = "_btnNum_8"
        Me._btnNum_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_8.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_8.TabIndex = 10
        Me._btnNum_8.Text = "8"
        Me._btnNum_8.UseVisualStyleBackColor = False
        '
        '_btnNum_7
        '
        Me._btnNum_7.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_7.Location = New System.Drawing.Point(1, 45)
        Me._btnNum_7.Name = "_btnNum_7"
        Me._btnNum_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_7.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_7.TabIndex = 9
        Me._btnNum_7.Text = "7"
        Me._btnNum_7.UseVisualStyleBackColor = False
        '
        '_btnNum_6
        '
        Me._btnNum_6.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_6.Location = New System.Drawing.Point(33, 62)
        Me._btnNum_6.Name = "_btnNum_6"
        Me._btnNum_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_6.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_6.TabIndex = 8
        Me._btnNum_6.Text = "6"
        Me._btnNum_6.UseVisualStyleBackColor = False
        '
        '_btnNum_5
        '
        Me._btnNum_5.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_5.Location = New System.Drawing.Point(17, 62)
        Me._btnNum_5.Name = "_btnNum_5"
        Me._btnNum_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_5.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_5.TabIndex = 7
        Me._btnNum_5.Text = "5"
        Me._btnNum_5.UseVisualStyleBackColor = False
        '
        '_btnNum_4
        '
        Me._btnNum_4.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_4.Location = New System.Drawing.Point(1, 62)
        Me._btnNum_4.Name = "_btnNum_4"
        Me._btnNum_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_4.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_4.TabIndex = 6
        Me._btnNum_4.Text = "4"
        Me._btnNum_4.UseVisualStyleBackColor = False
        '
        '_btnNum_3
        '
        Me._btnNum_3.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_3.Location = New System.Drawing.Point(33, 80)
        Me._btnNum_3.Name = "_btnNum_3"
        Me._btnNum_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_3.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_3.TabIndex = 5
        Me._btnNum_3.Text = "3"
        Me._btnNum_3.UseVisualStyleBackColor = False
        '
        '_btnNum_2
        '
        Me._btnNum_2.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_2.Location = New System.Drawing.Point(17, 80)
        Me._btnNum_2.Name = "_btnNum_2"
        Me._btnNum_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_2.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_2.TabIndex = 4
        Me._btnNum_2.Text = "2"
        Me._btnNum_2.UseVisualStyleBackColor = False
        '
        '_btnNum_1
        '
        Me._btnNum_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_1.Location = New System.Drawing.Point(1, 80)
        Me._btnNum_1.Name = "_btnNum_1"
        Me._btnNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_1.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_1.TabIndex = 3
        Me._btnNum_1.Text = "1"
        Me._btnNum_1.UseVisualStyleBackColor = False
        '
        '_btnPoint_1
        '
        Me._btnPoint_1.BackColor = System.Drawing.SystemColors.Control
        Me._btnPoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnPoint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnPoint_1.Location = New System.Drawing.Point(33, 97)
        Me._btnPoint_1.Name = "_btnPoint_1"
        Me._btnPoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnPoint_1.Size = New System.Drawing.Size(17, 18)
        Me._btnPoint_1.TabIndex = 2
        Me._btnPoint_1.Text = "."
        Me._btnPoint_1.UseVisualStyleBackColor = False
        '
        '_btnPoint_0
        '
        Me._btnPoint_0.BackColor = System.Drawing.SystemColors.Control
        Me._btnPoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnPoint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnPoint_0.Location = New System.Drawing.Point(17, 97)
        Me._btnPoint_0.Name = "_btnPoint_0"
        Me._btnPoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnPoint_0.Size = New System.Drawing.Size(17, 18)
        Me._btnPoint_0.TabIndex = 1
        Me._btnPoint_0.Text = ","
        Me._btnPoint_0.UseVisualStyleBackColor = False
        '
        '_btnNum_0
        '
        Me._btnNum_0.BackColor = System.Drawing.SystemColors.Control
        Me._btnNum_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._btnNum_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._btnNum_0.Location = New System.Drawing.Point(1, 97)
        Me._btnNum_0.Name = "_btnNum_0"
        Me._btnNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._btnNum_0.Size = New System.Drawing.Size(17, 18)
        Me._btnNum_0.TabIndex = 0
        Me._btnNum_0.Text = "0"
        Me._btnNum_0.UseVisualStyleBackColor = False
        '
        'lblIndi
        '
        Me.lblIndi.BackColor = System.Drawing.SystemColors.Control
        Me.lblIndi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIndi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIndi.ForeColor = System.Drawing.Color.Red
        Me.lblIndi.Location = New System.Drawing.Point(0, 24)
        Me.lblIndi.Name = "lblIndi"
        Me.lblIndi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIndi.Size = New System.Drawing.Size(86, 21)
        Me.lblIndi.TabIndex = 19
        Me.lblIndi.Text = "Text"
        Me.lblIndi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmInpCalc
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(104, 114)
        Me.Controls.Add(Me._btnFunc_6)
        Me.Controls.Add(Me._btnFunc_5)
        Me.Controls.Add(Me._btnFunc_4)
        Me.Controls.Add(Me._btnFunc_2)
        Me.Controls.Add(Me._btnFunc_3)
        Me.Controls.Add(Me._btnFunc_1)
        Me.Controls.Add(Me.btnEnter)
        Me.Controls.Add(Me._btnNum_9)
        Me.Controls.Add(Me._btnNum_8)
        Me.Controls.Add(Me._btnNum_7)
        Me.Controls.Add(Me._btnNum_6)
        Me.Controls.Add(Me._btnNum_5)
        Me.Controls.Add(Me._btnNum_4)
        Me.Controls.Add(Me._btnNum_3)
        Me.Controls.Add(Me._btnNum_2)
        Me.Controls.Add(Me._btnNum_1)
        Me.Controls.Add(Me._btnPoint_1)
        Me.Controls.Add(Me._btnPoint_0)
        Me.Controls.Add(Me._btnNum_0)
        Me.Controls.Add(Me.lblIndi)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(244, 220)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInpCalc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calclator"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
