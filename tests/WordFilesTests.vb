Option Strict Off
Option Explicit On

Imports System.Linq
Imports System.Reflection
Imports CalroLio

''' <summary>
''' Word files of the launcher, Common, Project and SCREWW (src/data/m*, s*) read through the
''' program's own readers, for the shipped edition and for SCREWW's Special > English (Wusa).
''' </summary>
Public Class WordFilesTests

    Private Const JPN As String = "Ejpn_Wjpn_Pjpn_Upcg_Lfac"
    Private Const ENG As String = "Ejpn_Wusa_Pjpn_Upcg_Lfac"

    ' Runs a reader that shows a message box, closes the box and returns "title|text"
    ' (Mono's message box keeps its text in the field msgbox_text).
    Private Function Box(ByVal Show As Action) As String
        Dim Got As String = Nothing
        Dim Tick As New Timer With {.Interval = 100}
        AddHandler Tick.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToList()
                    Got = f.Text & "|" & CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                    f.DialogResult = DialogResult.OK
                Next
            End Sub
        Common.basGlobal.gblnFlgRetrieve = True
        Tick.Start() : Show() : Tick.Stop()
        Return Got
    End Function

    ' One caption of each caption family: launcher/Common (mcap), SCREWW captions, result items, print words.
    <Theory>
    <InlineData(JPN, "終了|スクリュー単段|冷凍能力|ご質問・お問い合わせ")>
    <InlineData(ENG, "Exit|Screw single stage|Capacity|Questions and inquiries")>
    Public Sub CaptionsFollowTheEdition(ByVal Edition As String, ByVal Expected As String)
        Common.basGlobal.gstrEdition = Edition
        Assert.Equal(Expected, String.Join("|", Common.basWord.CaptionDRAVIDOR(2), SCREWW.basWord.WordCaption(87),
                                           SCREWW.basWord.WordItem(10), SCREWW.basWord.WordPrint(0)))
    End Sub

    ' One message of each message family, with its title; a multi-line entry stops at the next number.
    ' English help is not read from a file (MsgHelp's own rule for Wusa).
    <Theory>
    <InlineData(JPN, "DRAVIDOR|DRAVIDORはすでに起動しています。" & vbCrLf, "警告|Viは制御上の限界を超えています。",
                "注意|パスワードが違います。", "SCREWW ヘルプ|温度の単位を選択します。" & vbCrLf)>
    <InlineData(ENG, "DRAVIDOR|DRAVIDOR is already running." & vbCrLf, "Warning|Vi exceeds the control limit.",
                "Notice|The password is not correct.", "Screw Performance - Help|File not found")>
    Public Sub MessagesShowTheirTitleAndText(ByVal Edition As String, ByVal Launcher As String, ByVal Warning As String,
                                             ByVal Note As String, ByVal Help As String)
        Common.basGlobal.gstrEdition = Edition
        SCREWW.basGlobal.gstrFlgBeep = "N"
        Assert.Equal(Launcher, Box(Sub() Common.basWord.MsgDRAVIDOR(16)))
        Assert.Equal(Warning, Box(Sub() SCREWW.basWord.MsgWarning(5)))
        Assert.Equal(Note, Box(Sub() SCREWW.basWord.MsgNote(4)))
        Assert.Equal(Help, Box(Sub() SCREWW.basWord.MsgHelp(6)))
    End Sub

    ' Warnings raised by the calculation checks are marked #T#: they go into the screen's warning box,
    ' one per line, instead of a message box.
    <Fact>
    Public Sub CalculationWarningsGoToTheWarningBox()
        Common.basGlobal.gstrEdition = JPN
        SCREWW.basGlobal.gintCycle = 3
        SCREWW.basGlobal.frmSing_1 = New SCREWW.frmSing
        Assert.Null(Box(Sub()
                            SCREWW.basWord.MsgWarning(32)
                            SCREWW.basWord.MsgWarning(182)
                        End Sub))
        Assert.Equal("圧縮機の吐出ガス温度は130℃を超えています。" & vbCrLf & "給油温度が60℃を超えています。",
                     SCREWW.basGlobal.frmSing_1.txtWarning.Text)
        SCREWW.basGlobal.frmSing_1.Dispose()
    End Sub

    ' The start texts, version notes and manuals the edition names are beside the program.
    <Fact>
    Public Sub DocumentsNamedByTheEditionAreShipped()
        Common.basGlobal.gstrEdition = JPN
        Dim Start As String = Nothing
        Assert.Null(Box(Sub() Start = SCREWW.basWord.frmStartWord()))
        Assert.StartsWith("SCREWW" & vbCrLf, Start)
        Common.basCommon.GetAppPath()
        For Each Name As String In {"Sta", "Ver", "Ins"}
            Assert.True(IO.File.Exists(Common.basWord.GetWordFileName(Name)), Name)
        Next
        For Each Edition As String In {JPN, ENG}
            Common.basGlobal.gstrEdition = Edition
            Assert.True(IO.File.Exists(SCREWW.basWord.GetFileName("Inst")), Edition)
        Next
    End Sub

    ' An entry missing from one language shows "..." or "?" there, so both languages hold the same numbers.
    <Theory>
    <InlineData("mcap")> <InlineData("mmsg")> <InlineData("scapt")> <InlineData("sitem")>
    <InlineData("sprin")> <InlineData("swarn")> <InlineData("snote")>
    Public Sub LanguagesHoldTheSameNumbers(ByVal Name As String)
        Common.basCommon.GetAppPath()
        Dim Keys = Function(Lang As String) String.Join(",", IO.File.ReadAllLines(Name & Lang & ".dat").
                                                   Where(Function(L) L Like "###:*").Select(Function(L) L.Substring(0, 4)))
        Assert.NotEmpty(Keys("jp"))
        Assert.Equal(Keys("jp"), Keys("us"))
    End Sub

End Class
