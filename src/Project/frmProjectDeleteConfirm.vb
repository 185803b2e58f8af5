' Confirmation dialog shown before a project is deleted. The caller sets the three public fields
' before showing it. On load, captions come from the shared caption table and the fields are
' copied into the value labels. The buttons close it with Yes or No as the result.
Imports CalroLio.Common

Namespace Project
Public Class frmProjectDeleteConfirm
    ''' <summary>プロジェクト名</summary>
    Public strProjectName As String
    ''' <summary>会社名</summary>
    Public strCompanyName As String
    ''' <summary>作成時間</summary>
    Public strCreateTime As String

    ''' <summary>
    ''' The fields are read only here, so values assigned after the form has loaded are never
    ''' displayed.
    ''' </summary>
    Private Sub frmProjectDeleteConfirm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' フォントをゴシック体にする
        basCommon.ChangeFontStyle(Me)

        ' ダイアログのタイトル
        lblProjectName.Text = basWord.CaptionDRAVIDOR(58)
        lblCompanyName.Text = basWord.CaptionDRAVIDOR(59)
        lblCreateTime.Text = basWord.CaptionDRAVIDOR(53)
        lblQuestion.Text = basWord.CaptionDRAVIDOR(54)
        lblCaution.Text = basWord.CaptionDRAVIDOR(55)
        btnYes.Text = basWord.CaptionDRAVIDOR(56)
        btnNo.Text = basWord.CaptionDRAVIDOR(57)
        Me.Text = basWord.CaptionDRAVIDOR(52)

        lblProjectNameValue.Text = strProjectName
        lblCompanyNameValue.Text = strCompanyName
        lblCreateTimeValue.Text = strCreateTime
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' DialogResultをYesにする(削除する)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        ' On a modal dialog, setting DialogResult already closes the form.
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        ' DialogResultをNoにする(キャンセル)
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
End Namespace
