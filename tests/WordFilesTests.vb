Option Strict Off
Option Explicit On

Imports System.Linq
Imports System.Reflection
Imports CalroLio

''' <summary>
''' Messages of the launcher, Common and SCREWW (word files src/data/m*, s*) shown through the
''' program's own readers with their titles, for the shipped edition and for SCREWW's English (Wusa).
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

End Class
