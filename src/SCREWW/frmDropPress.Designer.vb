Namespace SCREWW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDropPress
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents txtDrPd As System.Windows.Forms.TextBox
    Public WithEvents txtDrPs As System.Windows.Forms.TextBox
    Public WithEvents linDimPsa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDimPda As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDimPsc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDimPsb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDimPdb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDimPdc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPsa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPda As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDrPd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linDrPs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linH As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linP As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linExp As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEva As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linCon As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linLd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPd As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblPrs As System.Windows.Forms.Label
    Public WithEvents lblEnt As System.Windows.Forms.Label
    Public WithEvents linPrs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblDrPdUnit As System.Windows.Forms.Label
    Public WithEvents lblDrPsUnit As System.Windows.Forms.Label
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDropPress))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.linDimPsa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDimPda = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDimPsc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDimPsb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDimPdb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDimPdc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPsa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPda = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDrPd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linDrPs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linH = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linP = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linExp = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linEva = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linCon = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGc = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGb = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linGa = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linLd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPd = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.linPrs = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me.txtDrPd = New System.Windows.Forms.TextBox()
        Me.txtDrPs = New System.Windows.Forms.TextBox()
        Me.lblPrs = New System.Windows.Forms.Label()
        Me.lblEnt = New System.Windows.Forms.Label()
        Me.lblDrPdUnit = New System.Windows.Forms.Label()
        Me.lblDrPsUnit = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.linDimPsa, Me.linDimPda, Me.linDimPsc, Me.linDimPsb, Me.linDimPdb, Me.linDimPdc, Me.linPsa, Me.linPda, Me.linDrPd, Me.linDrPs, Me.linH, Me.linP, Me.linExp, Me.linEva, Me.linCon, Me.linLc, Me.linLa, Me.linLb, Me.linGc, Me.linGb, Me.linGa, Me.linLd, Me.linPd, Me.linPs, Me.linPrs})
        Me.ShapeContainer1.Size = New System.Drawing.Size(475, 306)
        Me.ShapeContainer1.TabIndex = 9
        Me.ShapeContainer1.TabStop = False
        '
        'linDimPsa
        '
        Me.linDimPsa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDimPsa.Name = "linDimPsa"
        Me.linDimPsa.X1 = 268
        Me.linDimPsa.X2 = 268
        Me.linDimPsa.Y1 = 200
        Me.linDimPsa.Y2 = 220
        '
        'linDimPda
        '
        Me.linDimPda.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDimPda.Name = "linDimPda"
        Me.linDimPda.X1 = 324
        Me.linDimPda.X2 = 324
        Me.linDimPda.Y1 = 56
        Me.linDimPda.Y2 = 76
        '
        'linDimPsc
        '
        Me.linDimPsc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDimPsc.Name = "linDimPsc"
        Me.linDimPsc.X1 = 256
        Me.linDimPsc.X2 = 268
        Me.linDimPsc.Y1 = 220
        Me.linDimPsc.Y2 = 220
        '
        'linDimPsb
        '
        Me.linDimPsb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDimPsb.Name = "linDimPsb"
        Me.linDimPsb.X1 = 256
        Me.linDimPsb.X2 = 268
        Me.linDimPsb.Y1 = 200
        Me.linDimPsb.Y2 = 200
        '
        'linDimPdb
        '
        Me.linDimPdb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDimPdb.Name = "linDimPdb"
        Me.linDimPdb.X1 = 312
        Me.linDimPdb.X2 = 324
        Me.linDimPdb.Y1 = 56
        Me.linDimPdb.Y2 = 56
        '
        'linDimPdc
        '
        Me.linDimPdc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDimPdc.Name = "linDimPdc"
        Me.linDimPdc.X1 = 312
        Me.linDimPdc.X2 = 324
        Me.linDimPdc.Y1 = 76
        Me.linDimPdc.Y2 = 76
        '
        'linPsa
        '
        Me.linPsa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPsa.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPsa.BorderWidth = 2
        Me.linPsa.Name = "linPsa"
        Me.linPsa.X1 = 220
        Me.linPsa.X2 = 248
        Me.linPsa.Y1 = 200
        Me.linPsa.Y2 = 200
        '
        'linPda
        '
        Me.linPda.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPda.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPda.BorderWidth = 2
        Me.linPda.Name = "linPda"
        Me.linPda.X1 = 272
        Me.linPda.X2 = 296
        Me.linPda.Y1 = 76
        Me.linPda.Y2 = 76
        '
        'linDrPd
        '
        Me.linDrPd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDrPd.BorderWidth = 2
        Me.linDrPd.Name = "linDrPd"
        Me.linDrPd.X1 = 272
        Me.linDrPd.X2 = 304
        Me.linDrPd.Y1 = 76
        Me.linDrPd.Y2 = 56
        '
        'linDrPs
        '
        Me.linDrPs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linDrPs.BorderWidth = 2
        Me.linDrPs.Name = "linDrPs"
        Me.linDrPs.X1 = 220
        Me.linDrPs.X2 = 240
        Me.linDrPs.Y1 = 200
        Me.linDrPs.Y2 = 220
        '
        'linH
        '
        Me.linH.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linH.BorderWidth = 2
        Me.linH.Name = "linH"
        Me.linH.X1 = 56
        Me.linH.X2 = 324
        Me.linH.Y1 = 232
        Me.linH.Y2 = 232
        '
        'linP
        '
        Me.linP.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linP.BorderWidth = 2
        Me.linP.Name = "linP"
        Me.linP.X1 = 56
        Me.linP.X2 = 56
        Me.linP.Y1 = 24
        Me.linP.Y2 = 232
        '
        'linExp
        '
        Me.linExp.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linExp.BorderWidth = 2
        Me.linExp.Name = "linExp"
        Me.linExp.X1 = 120
        Me.linExp.X2 = 120
        Me.linExp.Y1 = 76
        Me.linExp.Y2 = 200
        '
        'linEva
        '
        Me.linEva.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linEva.BorderWidth = 2
        Me.linEva.Name = "linEva"
        Me.linEva.X1 = 120
        Me.linEva.X2 = 220
        Me.linEva.Y1 = 200
        Me.linEva.Y2 = 200
        '
        'linCon
        '
        Me.linCon.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linCon.BorderWidth = 2
        Me.linCon.Name = "linCon"
        Me.linCon.X1 = 120
        Me.linCon.X2 = 272
        Me.linCon.Y1 = 76
        Me.linCon.Y2 = 76
        '
        'linLc
        '
        Me.linLc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLc.Name = "linLc"
        Me.linLc.X1 = 108
        Me.linLc.X2 = 132
        Me.linLc.Y1 = 112
        Me.linLc.Y2 = 72
        '
        'linLa
        '
        Me.linLa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLa.Name = "linLa"
        Me.linLa.X1 = 64
        Me.linLa.X2 = 88
        Me.linLa.Y1 = 232
        Me.linLa.Y2 = 160
        '
        'linLb
        '
        Me.linLb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLb.Name = "linLb"
        Me.linLb.X1 = 88
        Me.linLb.X2 = 108
        Me.linLb.Y1 = 160
        Me.linLb.Y2 = 112
        '
        'linGc
        '
        Me.linGc.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGc.Name = "linGc"
        Me.linGc.X1 = 260
        Me.linGc.X2 = 272
        Me.linGc.Y1 = 120
        Me.linGc.Y2 = 44
        '
        'linGb
        '
        Me.linGb.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGb.Name = "linGb"
        Me.linGb.X1 = 252
        Me.linGb.X2 = 260
        Me.linGb.Y1 = 172
        Me.linGb.Y2 = 120
        '
        'linGa
        '
        Me.linGa.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linGa.Name = "linGa"
        Me.linGa.X1 = 244
        Me.linGa.X2 = 252
        Me.linGa.Y1 = 232
        Me.linGa.Y2 = 172
        '
        'linLd
        '
        Me.linLd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linLd.Name = "linLd"
        Me.linLd.X1 = 132
        Me.linLd.X2 = 152
        Me.linLd.Y1 = 72
        Me.linLd.Y2 = 44
        '
        'linPd
        '
        Me.linPd.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPd.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPd.BorderWidth = 2
        Me.linPd.Name = "linPd"
        Me.linPd.X1 = 56
        Me.linPd.X2 = 120
        Me.linPd.Y1 = 76
        Me.linPd.Y2 = 76
        '
        'linPs
        '
        Me.linPs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPs.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.linPs.BorderWidth = 2
        Me.linPs.Name = "linPs"
        Me.linPs.X1 = 56
        Me.linPs.X2 = 120
        Me.linPs.Y1 = 200
        Me.linPs.Y2 = 200
        '
        'linPrs
        '
        Me.linPrs.BorderColor = System.Drawing.SystemColors.WindowText
        Me.linPrs.BorderWidth = 2
        Me.linPrs.Name = "linPrs"
        Me.linPrs.X1 = 240
        Me.linPrs.X2 = 304
        Me.linPrs.Y1 = 220
        Me.linPrs.Y2 = 56
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Location = New System.Drawing.Point(32, 272)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_2.Size = New System.Drawing.Size(77, 22)
        Me._cmdAction_2.TabIndex = 4
        Me._cmdAction_2.Text = "h"
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Location = New System.Drawing.Point(284, 272)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(77, 22)
        Me._cmdAction_1.TabIndex = 3
        Me._cmdAction_1.Text = "c"
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Location = New System.Drawing.Point(372, 272)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(77, 22)
        Me._cmdAction_0.TabIndex = 2
        Me._cmdAction_0.Text = "o"
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        'txtDrPd
        '
        Me.txtDrPd.AcceptsReturn = True
        Me.txtDrPd.BackColor = System.Drawing.SystemColors.Window
        Me.txtDrPd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDrPd.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDrPd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDrPd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDrPd.Location = New System.Drawing.Point(332, 56)
        Me.txtDrPd.MaxLength = 0
        Me.txtDrPd.Multiline = True
        Me.txtDrPd.Name = "txtDrPd"
        Me.txtDrPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDrPd.Size = New System.Drawing.Size(53, 22)
        Me.txtDrPd.TabIndex = 0
        Me.txtDrPd.Text = "d"
        Me.txtDrPd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDrPs
        '
        Me.txtDrPs.AcceptsReturn = True
        Me.txtDrPs.BackColor = System.Drawing.SystemColors.Window
        Me.txtDrPs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDrPs.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDrPs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDrPs.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDrPs.Location = New System.Drawing.Point(276, 200)
        Me.txtDrPs.MaxLength = 0
        Me.txtDrPs.Multiline = True
        Me.txtDrPs.Name = "txtDrPs"
        Me.txtDrPs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDrPs.Size = New System.Drawing.Size(53, 22)
        Me.txtDrPs.TabIndex = 1
        Me.txtDrPs.Text = "s"
        Me.txtDrPs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPrs
        '
        Me.lblPrs.AutoSize = True
        Me.lblPrs.BackColor = System.Drawing.Color.Transparent
        Me.lblPrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrs.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPrs.Location = New System.Drawing.Point(40, 112)
        Me.lblPrs.Name = "lblPrs"
        Me.lblPrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrs.Size = New System.Drawing.Size(12, 12)
        Me.lblPrs.TabIndex = 8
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
        Me.lblEnt.Location = New System.Drawing.Point(176, 236)
        Me.lblEnt.Name = "lblEnt"
        Me.lblEnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnt.Size = New System.Drawing.Size(12, 12)
        Me.lblEnt.TabIndex = 7
        Me.lblEnt.Text = "h"
        Me.lblEnt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDrPdUnit
        '
        Me.lblDrPdUnit.AutoSize = True
        Me.lblDrPdUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblDrPdUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrPdUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDrPdUnit.Location = New System.Drawing.Point(395, 60)
        Me.lblDrPdUnit.Name = "lblDrPdUnit"
        Me.lblDrPdUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrPdUnit.Size = New System.Drawing.Size(23, 12)
        Me.lblDrPdUnit.TabIndex = 6
        Me.lblDrPdUnit.Text = "ddu"
        '
        'lblDrPsUnit
        '
        Me.lblDrPsUnit.AutoSize = True
        Me.lblDrPsUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblDrPsUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrPsUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDrPsUnit.Location = New System.Drawing.Point(339, 204)
        Me.lblDrPsUnit.Name = "lblDrPsUnit"
        Me.lblDrPsUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrPsUnit.Size = New System.Drawing.Size(23, 12)
        Me.lblDrPsUnit.TabIndex = 5
        Me.lblDrPsUnit.Text = "dsu"
        '
        'frmDropPress
        '
        Me.AcceptButton = Me._cmdAction_0
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdAction_1
        Me.ClientSize = New System.Drawing.Size(475, 306)
        Me.ControlBox = False
        Me.Controls.Add(Me._cmdAction_2)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me.txtDrPd)
        Me.Controls.Add(Me.txtDrPs)
        Me.Controls.Add(Me.lblPrs)
        Me.Controls.Add(Me.lblEnt)
        Me.Controls.Add(Me.lblDrPdUnit)
        Me.Controls.Add(Me.lblDrPsUnit)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(68, 110)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDropPress"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "dp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
