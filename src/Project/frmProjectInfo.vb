' A dialog that edits a project's name, company and author, pre-filled from shared globals when it
' loads. Each text box's change handler paints that box red when it is empty and keeps OK disabled
' while any box is red. OK copies the three texts into the public string fields and closes with
' DialogResult.OK, so callers read those fields after the dialog returns. blnUpdate must be set
' before loading because it picks the title.
Namespace Project
Public Class frmProjectInfo
    Public strProjectName As String
    Public strCompanyName As String
    Public strUserName As String
    Public blnUpdate As Boolean

    Private Sub frmProjectInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Cursor.Current = Cursors.WaitCursor
        Call SCREWW.basPicture.SetFontsStyle(Me)
        Call Common.basCommon.ChangeFontStyle(Me)
        ' The TextChanged handlers are run once after filling the text boxes, so any field loaded empty is
        ' already red with OK disabled when the dialog opens.
        Call frmProjectInfoCaption()
        Call txtProjectName_TextChanged(txtProjectName, System.EventArgs.Empty)
        Call txtUserCompany_TextChanged(txtUserCompany, System.EventArgs.Empty)
        Call txtUserName_TextChanged(txtUserName, System.EventArgs.Empty)
    End Sub
    Private Sub frmProjectInfoCaption()
        btnOK.Text = Common.basWord.CaptionDRAVIDOR(10)
        btnCancel.Text = Common.basWord.CaptionDRAVIDOR(1)
        lblProjectName.Text = Common.basWord.CaptionDRAVIDOR(48)
        lblUserCompany.Text = Common.basWord.CaptionDRAVIDOR(49)
        lblUserName.Text = Common.basWord.CaptionDRAVIDOR(50)
        ' blnUpdate is read only here, so changing it after Load does not change the title.
        If blnUpdate Then Me.Text = Common.basWord.CaptionDRAVIDOR(45) Else Me.Text = Common.basWord.CaptionDRAVIDOR(44)
        'プロジェクト名
        txtProjectName.Text = Common.basGlobal.gstrProjectName
        '所属会社
        txtUserCompany.Text = Common.basGlobal.gstrCompanyName
        '作成者
        txtUserName.Text = Common.basGlobal.gstrUserName
    End Sub
    Private Sub txtProjectName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjectName.TextChanged
        ' The box is reset to white before the check so its own old red does not keep OK disabled.
        ' For example, if the other two boxes are filled, this box turns white, OK is enabled, and
        ' then OK is turned off again only if this text is empty.
        txtProjectName.BackColor = Color.White
        Call frmProjectInfoOKButton()
        If txtProjectName.Text = String.Empty Then
            btnOK.Enabled = False : txtProjectName.BackColor = Color.Red
        End If
    End Sub
    Private Sub frmProjectInfoOKButton()
        ' Background colour serves as the validity flag, so any red box disables OK.
        If txtProjectName.BackColor = Color.Red Or txtUserCompany.BackColor = Color.Red Or txtUserName.BackColor = Color.Red Then
            btnOK.Enabled = False
        Else
            btnOK.Enabled = True
        End If
    End Sub
    Private Sub txtUserCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCompany.TextChanged
        txtUserCompany.BackColor = Color.White
        Call frmProjectInfoOKButton()
        If txtUserCompany.Text = String.Empty Then
            btnOK.Enabled = False : txtUserCompany.BackColor = Color.Red
        End If
    End Sub
    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        txtUserName.BackColor = Color.White
        Call frmProjectInfoOKButton()
        If txtUserName.Text = String.Empty Then
            btnOK.Enabled = False : txtUserName.BackColor = Color.Red
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The public string fields are left unchanged, so they keep whatever values they held
        ' before.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' These fields are written only here, once OK is clicked.
        strUserName = txtUserName.Text
        strCompanyName = txtUserCompany.Text
        strProjectName = txtProjectName.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK : Me.Close()
    End Sub
End Class
End Namespace
