Namespace Project
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectList
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.cboArea = New System.Windows.Forms.ComboBox()
        Me.lvwProject = New System.Windows.Forms.ListView()
        Me.colProjectName = New System.Windows.Forms.ColumnHeader()
        Me.colCompanyName = New System.Windows.Forms.ColumnHeader()
        Me.colUserName = New System.Windows.Forms.ColumnHeader()
        Me.colCreateTime = New System.Windows.Forms.ColumnHeader()
        Me.colModel = New System.Windows.Forms.ColumnHeader()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblArea
        '
        Me.lblArea.Location = New System.Drawing.Point(12, 15)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(100, 20)
        Me.lblArea.TabIndex = 0
        Me.lblArea.Text = "lblArea"
        '
        'cboArea
        '
        Me.cboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArea.Items.AddRange(New Object() {"スクリュー単段", "スクリュー単機２段機", "スクリュー組合せ２段機", "レシプロ単段", "レシプロ単機二段", "レシプロ組合せ二段"})
        Me.cboArea.Location = New System.Drawing.Point(118, 12)
        Me.cboArea.Name = "cboArea"
        Me.cboArea.Size = New System.Drawing.Size(220, 20)
        Me.cboArea.TabIndex = 1
        '
        'lvwProject
        '
        Me.lvwProject.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colProjectName, Me.colCompanyName, Me.colUserName, Me.colCreateTime, Me.colModel})
        Me.lvwProject.FullRowSelect = True
        Me.lvwProject.HideSelection = False
        Me.lvwProject.Location = New System.Drawing.Point(12, 44)
        Me.lvwProject.MultiSelect = False
        Me.lvwProject.Name = "lvwProject"
        Me.lvwProject.Size = New System.Drawing.Size(660, 260)
        Me.lvwProject.TabIndex = 2
        Me.lvwProject.View = System.Windows.Forms.View.Details
        '
        'colProjectName
        '
        Me.colProjectName.Width = 160
        '
        'colCompanyName
        '
        Me.colCompanyName.Width = 120
        '
        'colUserName
        '
        Me.colUserName.Width = 100
        '
        'colCreateTime
        '
        Me.colCreateTime.Width = 130
        '
        'colModel
        '
        Me.colModel.Width = 140
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(470, 316)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 25)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(577, 316)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmProjectList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(684, 353)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lvwProject)
        Me.Controls.Add(Me.cboArea)
        Me.Controls.Add(Me.lblArea)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProjectList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmProjectList"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents lvwProject As System.Windows.Forms.ListView
    Friend WithEvents colProjectName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompanyName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCreateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colModel As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
