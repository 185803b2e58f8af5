Option Strict Off
Option Explicit On

Imports System.Linq
Imports CalroLio

''' <summary>
''' RecipW word files (src/data/MaiWord*.txt, SubWord*.txt) read the way the program reads them:
''' the file names modFileNameSetting chooses from the edition, read by number with modWordReading.
''' </summary>
Public Class RecipWordFilesTests

    ' The build folder (CodeBase), where the build puts the data files. GetAppPath would take the
    ' runner's shadow copy, and the current folder is shared with tests running in parallel.
    Private Function InDataFolder(ByVal FileName As String) As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(
            New Uri(GetType(RecipW.basRECIPW).Assembly.CodeBase).LocalPath), FileName)
    End Function

    Private Function ReadWords(ByVal Edition As String, ByVal Menu As ToolStripMenuItem) As String
        Common.basGlobal.gstrEdition = Edition
        RecipW.basRECIPW.modFileNameSetting(Menu)
        Return RecipW.basRECIPW.modWordReading(InDataFolder(RecipW.basGlobal.gstrMainWordFile), 302) & "|" &
            RecipW.basRECIPW.modWordReading(InDataFolder(RecipW.basGlobal.gstrSubWordFile), 10)
    End Function

    ' Each word code of the edition (characters 6-9) chooses its own pair of files.
    <Theory>
    <InlineData("Ejpn Wjpn Plab Upcg Lfac", "係数解除|単段")>
    <InlineData("Eusa Wusa Pusa Upcg Lfac", "No Regional Factor|Single Stage")>
    Public Sub EditionChoosesWordFiles(ByVal Edition As String, ByVal Expected As String)
        Assert.Equal(Expected, ReadWords(Edition, New ToolStripMenuItem()))
    End Sub

    ' Option > English display (mnuUSIndi) switches a Japanese edition to English and back.
    <Fact>
    Public Sub EnglishDisplaySwitchesAndBack()
        Dim menu As New ToolStripMenuItem()
        ReadWords("Ejpn Wjpn Plab Upcg Lfac", menu)
        RecipW.basRECIPW.modEditionWordChng(menu, Common.basGlobal.gstrEdition)
        Assert.Equal("No Regional Factor|Single Stage", ReadWords(Common.basGlobal.gstrEdition, menu))
        Assert.True(menu.Checked)
        RecipW.basRECIPW.modEditionWordChng(menu, Common.basGlobal.gstrEdition)
        Assert.Equal("係数解除|単段", ReadWords(Common.basGlobal.gstrEdition, menu))
    End Sub

    ' An entry missing from one language would silently give the last line of that file, so
    ' the English file holds the same "NNN: " keys as the Japanese file.
    <Theory>
    <InlineData("MaiWord")>
    <InlineData("SubWord")>
    Public Sub LanguagesHoldTheSameKeys(ByVal Name As String)
        Dim keys = Function(Suffix As String) String.Join(",",
            IO.File.ReadAllLines(InDataFolder(Name & Suffix & ".txt")).Select(Function(L) L.Substring(0, 5)))
        Assert.Matches("^(\d{3}: ,)*\d{3}: $", keys("J"))
        Assert.Equal(keys("J"), keys("E"))
    End Sub

End Class
