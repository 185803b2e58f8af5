Imports CalroLio.Common

Namespace Project
''' <summary>
''' Lists the projects of ALLFILE.DAT saved for the area chosen in cboArea (preset to strArea). OK
''' returns the chosen project in the public fields; in delete mode only Yes in
''' frmProjectDeleteConfirm returns OK.
''' </summary>
Public Class frmProjectList
    ''' <summary>区分(呼び出し元が設定し、OK で選んだプロジェクトの区分になる)</summary>
    Public strArea As String
    ''' <summary>削除モード</summary>
    Public blnDeleting As Boolean
    ''' <summary>
    ''' These fields stay unset until OK, when btnOK_Click fills them from fields 0 to 3 of the
    ''' selected project's array.
    ''' </summary>
    Public strProjectId As String
    Public strUserName As String
    Public strCompanyName As String
    Public strProjectName As String

    Private Sub frmProjectList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        basCommon.ChangeFontStyle(Me)
        If blnDeleting Then Me.Text = basWord.CaptionDRAVIDOR(47) Else Me.Text = basWord.CaptionDRAVIDOR(46)
        lblArea.Text = basWord.CaptionDRAVIDOR(61)
        colProjectName.Text = basWord.CaptionDRAVIDOR(48)
        colCompanyName.Text = basWord.CaptionDRAVIDOR(49)
        colUserName.Text = basWord.CaptionDRAVIDOR(50)
        colCreateTime.Text = basWord.CaptionDRAVIDOR(53)
        colModel.Text = basWord.CaptionDRAVIDOR(60)
        btnOK.Text = basWord.CaptionDRAVIDOR(10)
        btnCancel.Text = basWord.CaptionDRAVIDOR(1)
        ' 区分を選ぶと一覧が作られる(該当しない区分なら一覧は空)
        cboArea.SelectedItem = strArea
    End Sub

    ''' <summary>
    ''' The full project list is read again on every area change and filtered by field 4, so the
    ''' view holds only projects whose area equals the combo text. Clearing the items drops the
    ''' selection, so OK is disabled until a row is picked again. A Nothing list leaves the view
    ''' empty.
    ''' </summary>
    Private Sub cboArea_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboArea.SelectedIndexChanged
        Dim listProject As List(Of String()) = basProjectFile.GetProjectList()
        lvwProject.Items.Clear()
        btnOK.Enabled = False
        If listProject Is Nothing Then Exit Sub
        ' 列: 0 ID, 1 作成者, 2 会社名, 3 プロジェクト名, 4 区分, 5 作成時間, 6-7 機種
        For Each arrProject As String() In listProject
            If arrProject(4) = cboArea.Text Then
                ' The Tag keeps the whole field array for btnOK_Click. The model column joins
                ' fields 6 and 7 and trims the result, so "A" and "" show as "A" with no trailing
                ' space.
                lvwProject.Items.Add(New ListViewItem(New String() {arrProject(3), arrProject(2), arrProject(1), arrProject(5), Trim(arrProject(6) & " " & arrProject(7))})).Tag = arrProject
            End If
        Next
    End Sub

    Private Sub lvwProject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwProject.SelectedIndexChanged
        ' OK is enabled only while a row is selected, which lets btnOK_Click read SelectedItems(0)
        ' without checking the count.
        btnOK.Enabled = lvwProject.SelectedItems.Count > 0
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim arrProject As String() = lvwProject.SelectedItems(0).Tag
        If blnDeleting Then
            Using fConfirm As New frmProjectDeleteConfirm
                fConfirm.strProjectName = arrProject(3)
                fConfirm.strCompanyName = arrProject(2)
                fConfirm.strCreateTime = arrProject(5)
                ' No or closing the confirmation keeps the list open.
                If fConfirm.ShowDialog() <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End Using
        End If
        ' The public fields are written only once any delete confirmation has passed. strArea is
        ' replaced by the project's own area.
        strProjectId = arrProject(0)
        strUserName = arrProject(1)
        strCompanyName = arrProject(2)
        strProjectName = arrProject(3)
        strArea = arrProject(4)
        Me.DialogResult = Windows.Forms.DialogResult.OK : Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves the public fields as the caller set them.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close()
    End Sub
End Class
End Namespace
