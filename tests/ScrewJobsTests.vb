Imports System.Reflection
Imports S = CalroLio.SCREWW
Imports G = CalroLio.SCREWW.basGlobal

' SCREWW の仕事を起動メニューから画面・ダイアログ・メニューの手続きを通して確かめる
Public Class ScrewJobsTests

    ' ランチャーと同じく起動し、SCREWW 起動メニューのボタン (0 単段, 1 単機２段, 2 組合せ２段) で画面を開く
    Friend Shared Function OpenScreen(ByVal intButton As Integer) As Form
        DraviDor.basDravidor.Main()
        Common.gblnFlgRetrieve = False
        Dim frmMenu As S.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart
        frmMenu.Show()
        CType(frmMenu.Controls("_cmd3DAction_" & intButton), Button).PerformClick()
        Return If(intButton = 0, CType(S.frmSing_1, Form), S.frmComp_1)
    End Function

    ' 画面の非公開の手続きをプログラムが呼ぶのと同じく呼ぶ (Enter キーの KeyPress など)
    Friend Shared Sub Run(ByVal frm As Form, ByVal strName As String, ParamArray args() As Object)
        frm.GetType().GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, args)
    End Sub

    ' 文字を入れて Enter を押す
    Friend Shared Sub Enter(ByVal frm As Form, ByVal strBox As String, ByVal strText As String)
        Dim ctl As Control = frm.Controls.Find(strBox, True)(0)
        ctl.Text = strText
        Run(frm, strBox.TrimStart("_"c) & "_KeyPress", ctl, New KeyPressEventArgs(Chr(13)))
    End Sub

    ' 開いた MsgBox を閉じてその本文を Shown に集め、名前で登録したダイアログには答える (画面のタイマーで)
    Friend Class Dialogs
        Implements IDisposable
        Friend ReadOnly Shown As New List(Of String)
        Private ReadOnly answers As New Dictionary(Of String, Action(Of Form))
        Private ReadOnly done As New HashSet(Of Form)
        Private WithEvents tmr As New Timer With {.Interval = 30, .Enabled = True}

        Friend Sub Answer(ByVal strForm As String, ByVal act As Action(Of Form))
            answers(strForm) = act
        End Sub

        Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Not frm.Visible OrElse done.Contains(frm) Then Continue For
                If frm.GetType().Name = "MessageBoxForm" Then
                    done.Add(frm)
                    Shown.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                    frm.Close()
                ElseIf answers.ContainsKey(frm.Name) Then
                    done.Add(frm)
                    Shown.Add(frm.Name)
                    answers(frm.Name)(frm)
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Dispose()
        End Sub
    End Class

    ' 1. 起動メニュー: 単段・単機２段・組合せ２段がそれぞれの画面とサイクルを開き、Esc (隠れた Cancel ボタン) で版情報
    <Fact>
    Public Sub StartMenuOpensEachScreenAndVersion()
        For Each intButton As Integer In {0, 1, 2}
            Dim frm As Form = OpenScreen(intButton)
            Assert.True(frm.Visible)
            Assert.Equal({3S, 1S, 2S}(intButton), G.gintCycle)
            frm.Close()
        Next
        Using d As New Dialogs
            d.Answer("frmVersion", Sub(f) f.Close())
            Dim frmMenu As S.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart
            frmMenu.Show()
            Run(frmMenu, "ProcessDialogKey", Keys.Escape)
            Assert.Equal({"frmVersion"}, d.Shown)
            frmMenu.Close()
        End Using
    End Sub

    ' 2. 単段の計算: Tc/Te を入れて Enter で能力・動力が出る; 負荷を下げると能力が減る
    <Fact>
    Public Sub SingleStageComputesFromTheTypedConditions()
        Dim frm As S.frmSing = OpenScreen(0)
        Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-10")
        Dim dblRt As Double = CDbl(frm.txtRt.Text)
        Assert.InRange(dblRt, 100.0, 2000.0)
        Assert.True(CDbl(frm.txtBkw.Text) > 0)
        Enter(frm, "txtIndiLo", "50")
        Assert.InRange(CDbl(frm.txtRt.Text), 0.3 * dblRt, 0.6 * dblRt)
        frm.Close()
    End Sub
End Class
