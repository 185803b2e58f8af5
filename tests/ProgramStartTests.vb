Imports CalroLio.Project

''' <summary>
''' Jobs of the forms the program was missing: the progress window's stop request and the project
''' list (area filter, returned fields, delete confirmation).
''' </summary>
Public Class ProgramStartTests

    <Fact>
    Public Sub StopButtonOfProgressWindowStopsOnlyRecipW()
        Dim i As Short = 1
        RecipW.basRECIPW.GaugePercent(0, i)
        Dim f As Common.frmIndicator = Global.CalroLio.My.MyProject.Forms.frmIndicator
        Assert.True(f.cmdStop.Visible)
        f.cmdStop.PerformClick()
        RecipW.basRECIPW.GaugePercent(1, i)
        Assert.Equal(10000S, i)
        RecipW.basRECIPW.GaugePercent(2, i)

        SCREWW.basDelegation.GaugePercent(0)
        Assert.False(Global.CalroLio.My.MyProject.Forms.frmIndicator.cmdStop.Visible)
        For Each intState As Short In {1S, 1S, 1S, 2S}   ' the rest of SCREWW.frmStart's steps
            SCREWW.basDelegation.GaugePercent(intState)
        Next
    End Sub

    ''' <summary>A fresh ALLFILE.DAT with a two-machine screw project and a recip one, then the list.</summary>
    Private Function ShowList(strArea As String, blnDeleting As Boolean) As frmProjectList
        Common.basCommon.GetAppPath()
        IO.File.Delete(basProjectFile.mcstrFileName)
        Dim values() As String = Split(Space(316))   ' 317 empty values
        values(315) = "1612 H" : values(316) = "1612 L"
        basProjectFile.CreateProject("id1", "user a", "co", "two stage", "スクリュー組合せ２段機", values)
        basProjectFile.CreateProject("id2", "user b", "co", "recip", "レシプロ単段", Split(Space(365)))
        Dim f As New frmProjectList With {.strArea = strArea, .blnDeleting = blnDeleting}
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub ProjectListShowsTheAreaAndReturnsTheChosenProject()
        Dim f As frmProjectList = ShowList("スクリュー組合せ２段機", False)
        Assert.Equal(1, f.lvwProject.Items.Count)
        Assert.Equal("1612 H 1612 L", f.lvwProject.Items(0).SubItems(4).Text)
        f.cboArea.SelectedItem = "レシプロ単段"
        f.lvwProject.Items(0).Selected = True
        f.btnOK.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal({"id2", "user b", "recip", "レシプロ単段"}, {f.strProjectId, f.strUserName, f.strProjectName, f.strArea})
    End Sub

    <Fact>
    Public Sub DeleteModeReturnsOnlyAfterYes()
        Dim f As frmProjectList = ShowList("レシプロ単段", True)
        f.lvwProject.Items(0).Selected = True
        For Each strButton As String In {"btnNo", "btnYes"}
            f.BeginInvoke(Sub() CType(Application.OpenForms("frmProjectDeleteConfirm").Controls(strButton), Button).PerformClick())
            f.btnOK.PerformClick()
            Assert.Equal(strButton = "btnYes", f.DialogResult = DialogResult.OK)
        Next
        Assert.Equal("id2", f.strProjectId)
    End Sub
End Class
