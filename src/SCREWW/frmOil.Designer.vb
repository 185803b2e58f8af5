Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOil
#Region "Windows フォーム デザイナで生成されたコード "
    <Global.System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <Global.System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents _chkOil_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkOil_1 As System.Windows.Forms.CheckBox
    Public WithEvents _txtProp_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtProp_0 As System.Windows.Forms.TextBox
    Public WithEvents _cboProp_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboProp_0 As System.Windows.Forms.ComboBox
    Public WithEvents _lblProp_1 As System.Windows.Forms.Label
    Public WithEvents _lblProp_0 As System.Windows.Forms.Label
    Public WithEvents fraProp As System.Windows.Forms.GroupBox
    Public WithEvents txtPoil As System.Windows.Forms.TextBox
    Public WithEvents txtdPoil As System.Windows.Forms.TextBox
    Public WithEvents cboPoil As System.Windows.Forms.ComboBox
    Public WithEvents cbodPoil As System.Windows.Forms.ComboBox
    Public WithEvents lblPoil As System.Windows.Forms.Label
    Public WithEvents lbldPoil As System.Windows.Forms.Label
    Public WithEvents fraPress As System.Windows.Forms.GroupBox
    Public WithEvents txtToil As System.Windows.Forms.TextBox
    Public WithEvents cboToil As System.Windows.Forms.ComboBox
    Public WithEvents lblToil As System.Windows.Forms.Label
    Public WithEvents fraTemp As System.Windows.Forms.GroupBox
    Public WithEvents _chkOil_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cmdOil_2 As System.Windows.Forms.Button
    Public WithEvents _cmdOil_1 As System.Windows.Forms.Button
    Public WithEvents _cmdOil_0 As System.Windows.Forms.Button
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOil))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._chkOil_2 = New System.Windows.Forms.CheckBox()
        Me._chkOil_1 = New System.Windows.Forms.CheckBox()
        Me.fraProp = New System.Windows.Forms.GroupBox()
        Me._txtProp_1 = New System.Windows.Forms.TextBox()
        Me._txtProp_0 = New System.Windows.Forms.TextBox()
        Me._cboProp_1 = New System.Windows.Forms.ComboBox()
        Me._cboProp_0 = New System.Windows.Forms.ComboBox()
        Me._lblProp_1 = New System.Windows.Forms.Label()
        Me._lblProp_0 = New System.Windows.Forms.Label()
        Me.fraPress = New System.Windows.Forms.GroupBox()
        Me.txtPoil = New System.Windows.Forms.TextBox()
        Me.txtdPoil = New System.Windows.Forms.TextBox()
        Me.cboPoil = New System.Windows.Forms.ComboBox()
        Me.cbodPoil = New System.Windows.Forms.ComboBox()
        Me.lblPoil = New System.Windows.Forms.Label()
        Me.lbldPoil = New System.Windows.Forms.Label()
        Me.fraTemp = New System.Windows.Forms.GroupBox()
        Me.txtToil = New System.Windows.Forms.TextBox()
        Me.cboToil = New System.Windows.Forms.ComboBox()
        Me.lblToil = New System.Windows.Forms.Label()
        Me._chkOil_0 = New System.Windows.Forms.CheckBox()
        Me._cmdOil_2 = New System.Windows.Forms.Button()
        Me._cmdOil_1 = New System.Windows.Forms.Button()
        Me._cmdOil_0 = New System.Windows.Forms.Button()
        Me.fraProp.SuspendLayout()
        Me.fraPress.SuspendLayout()
        Me.fraTemp.SuspendLayout()
        Me.SuspendLayout()
        '
        '_chkOil_2
        '
        Me._chkOil_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkOil_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOil_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOil_2.Location = New System.Drawing.Point(36, 232)
        Me._chkOil_2.Name = "_chkOil_2"
        Me._chkOil_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOil_2.Size = New System.Drawing.Size(245, 18)
        Me._chkOil_2.TabIndex = 10
        Me._chkOil_2.Text = "souyousei"
        Me._chkOil_2.UseVisualStyleBackColor = False
        Me._chkOil_2.Visible = False
        '
        '_chkOil_1
        '
        Me._chkOil_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkOil_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOil_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOil_1.Location = New System.Drawing.Point(20, 216)
        Me._chkOil_1.Name = "_chkOil_1"
        Me._chkOil_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOil_1.Size = New System.Drawing.Size(261, 18)
        Me._chkOil_1.TabIndex = 9
        Me._chkOil_1.Text = "souyousei"
        Me._chkOil_1.UseVisualStyleBackColor = False
        '
        'fraProp
        '
        Me.fraProp.BackColor = System.Drawing.SystemColors.Control
        Me.fraProp.Controls.Add(Me._txtProp_1)
        Me.fraProp.Controls.Add(Me._txtProp_0)
        Me.fraProp.Controls.Add(Me._cboProp_1)
        Me.fraProp.Controls.Add(Me._cboProp_0)
        Me.fraProp.Controls.Add(Me._lblProp_1)
        Me.fraProp.Controls.Add(Me._lblProp_0)
        Me.fraProp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraProp.Location = New System.Drawing.Point(20, 260)
        Me.fraProp.Name = "fraProp"
        Me.fraProp.Padding = New System.Windows.Forms.Padding(0)
        Me.fraProp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraProp.Size = New System.Drawing.Size(261, 105)
        Me.fraProp.TabIndex = 11
        Me.fraProp.TabStop = False
        Me.fraProp.Text = "prop"
        '
        '_txtProp_1
        '
        Me._txtProp_1.AcceptsReturn = True
        Me._txtProp_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtProp_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtProp_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtProp_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtProp_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtProp_1.Location = New System.Drawing.Point(188, 64)
        Me._txtProp_1.MaxLength = 0
        Me._txtProp_1.Multiline = True
        Me._txtProp_1.Name = "_txtProp_1"
        Me._txtProp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtProp_1.Size = New System.Drawing.Size(57, 20)
        Me._txtProp_1.TabIndex = 13
        Me._txtProp_1.Text = "Density"
        Me._txtProp_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtProp_0
        '
        Me._txtProp_0.AcceptsReturn = True
        Me._txtProp_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtProp_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtProp_0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._txtProp_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtProp_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtProp_0.Location = New System.Drawing.Point(188, 24)
        Me._txtProp_0.MaxLength = 0
        Me._txtProp_0.Multiline = True
        Me._txtProp_0.Name = "_txtProp_0"
        Me._txtProp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtProp_0.Size = New System.Drawing.Size(57, 20)
        Me._txtProp_0.TabIndex = 12
        Me._txtProp_0.Text = "SHeat"
        Me._txtProp_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cboProp_1
        '
        Me._cboProp_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboProp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboProp_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboProp_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboProp_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._cboProp_1.Location = New System.Drawing.Point(100, 64)
        Me._cboProp_1.Name = "_cboProp_1"
        Me._cboProp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboProp_1.Size = New System.Drawing.Size(77, 20)
        Me._cboProp_1.TabIndex = 23
        Me._cboProp_1.TabStop = False
        '
        '_cboProp_0
        '
        Me._cboProp_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboProp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboProp_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboProp_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboProp_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._cboProp_0.Location = New System.Drawing.Point(100, 24)
        Me._cboProp_0.Name = "_cboProp_0"
        Me._cboProp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboProp_0.Size = New System.Drawing.Size(77, 20)
        Me._cboProp_0.TabIndex = 22
        Me._cboProp_0.TabStop = False
        '
        '_lblProp_1
        '
        Me._lblProp_1.AutoSize = True
        Me._lblProp_1.BackColor = System.Drawing.Color.Transparent
        Me._lblProp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblProp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblProp_1.Location = New System.Drawing.Point(9, 68)
        Me._lblProp_1.Name = "_lblProp_1"
        Me._lblProp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblProp_1.Size = New System.Drawing.Size(44, 12)
        Me._lblProp_1.TabIndex = 21
        Me._lblProp_1.Text = "Density"
        '
        '_lblProp_0
        '
        Me._lblProp_0.BackColor = System.Drawing.Color.Transparent
        Me._lblProp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblProp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblProp_0.Location = New System.Drawing.Point(8, 28)
        Me._lblProp_0.Name = "_lblProp_0"
        Me._lblProp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblProp_0.Size = New System.Drawing.Size(87, 16)
        Me._lblProp_0.TabIndex = 20
        Me._lblProp_0.Text = "SHeat"
        '
        'fraPress
        '
        Me.fraPress.BackColor = System.Drawing.SystemColors.Control
        Me.fraPress.Controls.Add(Me.txtPoil)
        Me.fraPress.Controls.Add(Me.txtdPoil)
        Me.fraPress.Controls.Add(Me.cboPoil)
        Me.fraPress.Controls.Add(Me.cbodPoil)
        Me.fraPress.Controls.Add(Me.lblPoil)
        Me.fraPress.Controls.Add(Me.lbldPoil)
        Me.fraPress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPress.Location = New System.Drawing.Point(20, 88)
        Me.fraPress.Name = "fraPress"
        Me.fraPress.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPress.Size = New System.Drawing.Size(261, 105)
        Me.fraPress.TabIndex = 5
        Me.fraPress.TabStop = False
        Me.fraPress.Text = "press"
        '
        'txtPoil
        '
        Me.txtPoil.AcceptsReturn = True
        Me.txtPoil.BackColor = System.Drawing.SystemColors.Window
        Me.txtPoil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPoil.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPoil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoil.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPoil.Location = New System.Drawing.Point(188, 25)
        Me.txtPoil.MaxLength = 0
        Me.txtPoil.Multiline = True
        Me.txtPoil.Name = "txtPoil"
        Me.txtPoil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPoil.Size = New System.Drawing.Size(57, 22)
        Me.txtPoil.TabIndex = 6
        Me.txtPoil.Text = "txtPoil"
        Me.txtPoil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdPoil
        '
        Me.txtdPoil.AcceptsReturn = True
        Me.txtdPoil.BackColor = System.Drawing.SystemColors.Window
        Me.txtdPoil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtdPoil.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtdPoil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtdPoil.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtdPoil.Location = New System.Drawing.Point(188, 61)
        Me.txtdPoil.MaxLength = 0
        Me.txtdPoil.Multiline = True
        Me.txtdPoil.Name = "txtdPoil"
        Me.txtdPoil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtdPoil.Size = New System.Drawing.Size(57, 22)
        Me.txtdPoil.TabIndex = 7
        Me.txtdPoil.TabStop = False
        Me.txtdPoil.Text = "txtdPoil"
        Me.txtdPoil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboPoil
        '
        Me.cboPoil.BackColor = System.Drawing.Color.White
        Me.cboPoil.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPoil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPoil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPoil.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPoil.Location = New System.Drawing.Point(100, 25)
        Me.cboPoil.Name = "cboPoil"
        Me.cboPoil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPoil.Size = New System.Drawing.Size(81, 20)
        Me.cboPoil.TabIndex = 14
        Me.cboPoil.TabStop = False
        '
        'cbodPoil
        '
        Me.cbodPoil.BackColor = System.Drawing.Color.White
        Me.cbodPoil.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbodPoil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbodPoil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbodPoil.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cbodPoil.Location = New System.Drawing.Point(100, 61)
        Me.cbodPoil.Name = "cbodPoil"
        Me.cbodPoil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbodPoil.Size = New System.Drawing.Size(81, 20)
        Me.cbodPoil.TabIndex = 13
        Me.cbodPoil.TabStop = False
        '
        'lblPoil
        '
        Me.lblPoil.BackColor = System.Drawing.Color.Transparent
        Me.lblPoil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPoil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPoil.Location = New System.Drawing.Point(14, 24)
        Me.lblPoil.Name = "lblPoil"
        Me.lblPoil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPoil.Size = New System.Drawing.Size(79, 30)
        Me.lblPoil.TabIndex = 16
        Me.lblPoil.Text = "poil"
        '
        'lbldPoil
        '
        Me.lbldPoil.BackColor = System.Drawing.Color.Transparent
        Me.lbldPoil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldPoil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbldPoil.Location = New System.Drawing.Point(12, 58)
        Me.lbldPoil.Name = "lbldPoil"
        Me.lbldPoil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldPoil.Size = New System.Drawing.Size(86, 47)
        Me.lbldPoil.TabIndex = 15
        Me.lbldPoil.Text = "dpoil"
        '
        'fraTemp
        '
        Me.fraTemp.BackColor = System.Drawing.SystemColors.Control
        Me.fraTemp.Controls.Add(Me.txtToil)
        Me.fraTemp.Controls.Add(Me.cboToil)
        Me.fraTemp.Controls.Add(Me.lblToil)
        Me.fraTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTemp.Location = New System.Drawing.Point(20, 20)
        Me.fraTemp.Name = "fraTemp"
        Me.fraTemp.Padding = New System.Windows.Forms.Padding(0)
        Me.fraTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTemp.Size = New System.Drawing.Size(261, 61)
        Me.fraTemp.TabIndex = 3
        Me.fraTemp.TabStop = False
        Me.fraTemp.Text = "temp"
        '
        'txtToil
        '
        Me.txtToil.AcceptsReturn = True
        Me.txtToil.BackColor = System.Drawing.SystemColors.Window
        Me.txtToil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtToil.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtToil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtToil.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtToil.Location = New System.Drawing.Point(188, 24)
        Me.txtToil.MaxLength = 0
        Me.txtToil.Multiline = True
        Me.txtToil.Name = "txtToil"
        Me.txtToil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtToil.Size = New System.Drawing.Size(57, 22)
        Me.txtToil.TabIndex = 4
        Me.txtToil.Text = "txtToil"
        Me.txtToil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboToil
        '
        Me.cboToil.BackColor = System.Drawing.Color.White
        Me.cboToil.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboToil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboToil.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboToil.Location = New System.Drawing.Point(100, 24)
        Me.cboToil.Name = "cboToil"
        Me.cboToil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboToil.Size = New System.Drawing.Size(81, 20)
        Me.cboToil.TabIndex = 17
        Me.cboToil.TabStop = False
        '
        'lblToil
        '
        Me.lblToil.BackColor = System.Drawing.Color.Transparent
        Me.lblToil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblToil.Location = New System.Drawing.Point(13, 24)
        Me.lblToil.Name = "lblToil"
        Me.lblToil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToil.Size = New System.Drawing.Size(79, 37)
        Me.lblToil.TabIndex = 18
        Me.lblToil.Text = "toil"
        '
        '_chkOil_0
        '
        Me._chkOil_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkOil_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOil_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOil_0.Location = New System.Drawing.Point(20, 200)
        Me._chkOil_0.Name = "_chkOil_0"
        Me._chkOil_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOil_0.Size = New System.Drawing.Size(261, 18)
        Me._chkOil_0.TabIndex = 8
        Me._chkOil_0.Text = "souyousei"
        Me._chkOil_0.UseVisualStyleBackColor = False
        '
        '_cmdOil_2
        '
        Me._cmdOil_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOil_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOil_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOil_2.Location = New System.Drawing.Point(20, 380)
        Me._cmdOil_2.Name = "_cmdOil_2"
        Me._cmdOil_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOil_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdOil_2.TabIndex = 2
        Me._cmdOil_2.Text = "h"
        Me._cmdOil_2.UseVisualStyleBackColor = False
        '
        '_cmdOil_1
        '
        Me._cmdOil_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOil_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOil_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdOil_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOil_1.Location = New System.Drawing.Point(116, 380)
        Me._cmdOil_1.Name = "_cmdOil_1"
        Me._cmdOil_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOil_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdOil_1.TabIndex = 1
        Me._cmdOil_1.Text = "c"
        Me._cmdOil_1.UseVisualStyleBackColor = False
        '
        '_cmdOil_0
        '
        Me._cmdOil_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdOil_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdOil_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdOil_0.Location = New System.Drawing.Point(204, 380)
        Me._cmdOil_0.Name = "_cmdOil_0"
        Me._cmdOil_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdOil_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdOil_0.TabIndex = 0
        Me._cmdOil_0.Text = "o"
        Me._cmdOil_0.UseVisualStyleBackColor = False
        '
        'frmOil
        '
        Me.AcceptButton = Me._cmdOil_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdOil_1
        Me.ClientSize = New System.Drawing.Size(299, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me._chkOil_2)
        Me.Controls.Add(Me._chkOil_1)
        Me.Controls.Add(Me.fraProp)
        Me.Controls.Add(Me.fraPress)
        Me.Controls.Add(Me.fraTemp)
        Me.Controls.Add(Me._chkOil_0)
        Me.Controls.Add(Me._cmdOil_2)
        Me.Controls.Add(Me._cmdOil_1)
        Me.Controls.Add(Me._cmdOil_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(142, 130)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOil"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "oil"
        Me.fraProp.ResumeLayout(False)
        Me.fraProp.PerformLayout()
        Me.fraPress.ResumeLayout(False)
        Me.fraPress.PerformLayout()
        Me.fraTemp.ResumeLayout(False)
        Me.fraTemp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
End Namespace
