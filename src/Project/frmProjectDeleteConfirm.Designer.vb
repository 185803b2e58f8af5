Namespace Project
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectDeleteConfirm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectDeleteConfirm))
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.lblCreateTime = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblProjectNameValue = New System.Windows.Forms.Label()
        Me.lblCompanyNameValue = New System.Windows.Forms.Label()
        Me.lblCreateTimeValue = New System.Windows.Forms.Label()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.lblCaution = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProjectName
        '
        Me.lblProjectName.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblProjectName.Location = New System.Drawing.Point(41, 21)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(86, 20)
        Me.lblProjectName.TabIndex = 0
        Me.lblProjectName.Text = "lblProjectName"
        '
        'lblCreateTime
        '
        Me.lblCreateTime.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCreateTime.Location = New System.Drawing.Point(41, 74)
        Me.lblCreateTime.Name = "lblCreateTime"
        Me.lblCreateTime.Size = New System.Drawing.Size(78, 20)
        Me.lblCreateTime.TabIndex = 1
        Me.lblCreateTime.Text = "lblCreateTime"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCompanyName.Location = New System.Drawing.Point(41, 47)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(78, 20)
        Me.lblCompanyName.TabIndex = 2
        Me.lblCompanyName.Text = "lblCompanyName"
        '
        'lblProjectNameValue
        '
        Me.lblProjectNameValue.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblProjectNameValue.Location = New System.Drawing.Point(131, 21)
        Me.lblProjectNameValue.Name = "lblProjectNameValue"
        Me.lblProjectNameValue.Size = New System.Drawing.Size(217, 20)
        Me.lblProjectNameValue.TabIndex = 3
        Me.lblProjectNameValue.Text = "lblProjectNameValue"
        '
        'lblCompanyNameValue
        '
        Me.lblCompanyNameValue.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCompanyNameValue.Location = New System.Drawing.Point(131, 47)
        Me.lblCompanyNameValue.Name = "lblCompanyNameValue"
        Me.lblCompanyNameValue.Size = New System.Drawing.Size(218, 20)
        Me.lblCompanyNameValue.TabIndex = 4
        Me.lblCompanyNameValue.Text = "lblCompanyNameValue"
        '
        'lblCreateTimeValue
        '
        Me.lblCreateTimeValue.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCreateTimeValue.Location = New System.Drawing.Point(131, 74)
        Me.lblCreateTimeValue.Name = "lblCreateTimeValue"
        Me.lblCreateTimeValue.Size = New System.Drawing.Size(217, 20)
        Me.lblCreateTimeValue.TabIndex = 5
        Me.lblCreateTimeValue.Text = "lblCreateTimeValue"
        '
        'lblQuestion
        '
        Me.lblQuestion.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblQuestion.Location = New System.Drawing.Point(5, 111)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(383, 20)
        Me.lblQuestion.TabIndex = 6
        Me.lblQuestion.Text = "lblQuestion"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCaution
        '
        Me.lblCaution.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCaution.ForeColor = System.Drawing.Color.Red
        Me.lblCaution.Location = New System.Drawing.Point(2, 179)
        Me.lblCaution.Name = "lblCaution"
        Me.lblCaution.Size = New System.Drawing.Size(386, 20)
        Me.lblCaution.TabIndex = 7
        Me.lblCaution.Text = "lblCaution"
        Me.lblCaution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnYes
        '
        Me.btnYes.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYes.Location = New System.Drawing.Point(44, 147)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(75, 23)
        Me.btnYes.TabIndex = 9
        Me.btnYes.Text = "Yes"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNo.Location = New System.Drawing.Point(280, 147)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(75, 23)
        Me.btnNo.TabIndex = 8
        Me.btnNo.Text = "No"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'frmProjectDeleteConfirm
        '
        Me.AcceptButton = Me.btnNo
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(398, 217)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.lblCaution)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.lblCreateTimeValue)
        Me.Controls.Add(Me.lblCompanyNameValue)
        Me.Controls.Add(Me.lblProjectNameValue)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lblCreateTime)
        Me.Controls.Add(Me.lblProjectName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProjectDeleteConfirm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmProjectDeleteConfirm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents lblCreateTime As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblProjectNameValue As System.Windows.Forms.Label
    Friend WithEvents lblCompanyNameValue As System.Windows.Forms.Label
    Friend WithEvents lblCreateTimeValue As System.Windows.Forms.Label
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents lblCaution As System.Windows.Forms.Label
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
End Class
End Namespace
