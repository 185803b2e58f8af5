Imports System.Reflection
Imports S = CalroLio.SCREWW
Imports G = CalroLio.SCREWW.basGlobal

' SCREWW の仕事を起動メニューから画面・ダイアログ・メニューの手続きを通して確かめる
Public Class ScrewJobsTests

    ' ランチャーと同じく起動し、SCREWW 起動メニューのボタン (0 単段, 1 単機２段, 2 組合せ２段) で画面を開く
    ' (メッセージは画面と同じく出るので、Dialogs の中で使う)
    Friend Shared Function OpenScreen(ByVal intButton As Integer) As Form
        DraviDor.basDravidor.Main()
        Common.gblnFlgRetrieve = True
        Dim frmMenu As S.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart
        frmMenu.Show()
        CType(frmMenu.Controls("_cmd3DAction_" & intButton), Button).PerformClick()
        Return If(intButton = 0, CType(S.frmSing_1, Form), S.frmComp_1)
    End Function

    ' 画面の非公開の手続きをプログラムが呼ぶのと同じく呼ぶ (Enter キーの KeyPress など)
    Friend Shared Sub Run(ByVal frm As Form, ByVal strName As String, ParamArray args() As Object)
        frm.GetType().GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, args)
    End Sub

    ' ダイアログのボタンを押す
    Friend Shared Sub Press(ByVal frm As Form, ByVal strButton As String)
        CType(frm.Controls.Find(strButton, True)(0), Button).PerformClick()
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
                Dim strName As String = If(frm.Name = "", frm.GetType().Name, frm.Name)
                If strName = "MessageBoxForm" Then
                    ' 最初のボタン (OK / はい) で答える
                    done.Add(frm)
                    Shown.Add(CStr(Field(frm, "msgbox_text")))
                    CType(Field(frm, "buttons"), Button())(0).PerformClick()
                ElseIf answers.ContainsKey(strName) Then
                    done.Add(frm)
                    Shown.Add(strName)
                    Dim act As Action(Of Form) = answers(strName)
                    ' タイマーの外 (画面のメッセージ) で答える: 答えが開く次のダイアログもタイマーが見る
                    frm.BeginInvoke(Sub()
                                        Try
                                            act(frm)
                                        Catch ex As Exception
                                            Shown.Add(ex.Message)
                                            frm.Close()
                                        End Try
                                    End Sub)
                End If
            Next
        End Sub

        Private Shared Function Field(ByVal frm As Form, ByVal strField As String) As Object
            Return frm.GetType().GetField(strField, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
        End Function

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

    ' ツリーの機種 (葉) をクリックする
    Friend Shared Sub ClickModel(ByVal frm As Form, ByVal tvw As TreeView, ByVal strModel As String)
        Dim nod As TreeNode = tvw.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = strModel)
        Run(frm, "tvwModel_NodeMouseClick", tvw, New TreeNodeMouseClickEventArgs(nod, MouseButtons.Left, 1, 0, 0))
    End Sub

    ' 2. 単段の計算: 温度・回転数・負荷・圧力・エコノマイザ・機種・冷媒の各入力が結果を動かす
    <Fact>
    Public Sub SingleStageScreenComputesFromEachInput()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-10")
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            Assert.InRange(dblRt, 100.0, 2000.0)
            Assert.True(CDbl(frm.txtBkw.Text) > 0)
            Enter(frm, "cboRpm", "3550")
            Assert.InRange(CDbl(frm.txtRt.Text) / dblRt, 1.1, 1.3)
            Enter(frm, "txtIndiLo", "50")
            Assert.InRange(CDbl(frm.txtRt.Text), 0.4 * dblRt, 0.7 * dblRt)
            Enter(frm, "txtIndiLo", "100") : Enter(frm, "cboRpm", "2950")
            Enter(frm, "txtPd", "1.5")
            Assert.InRange(CDbl(frm.txtTc.Text), 38.0, 39.0)
            dblRt = CDbl(frm.txtRt.Text)
            frm.chkElectromizer.CheckState = CheckState.Checked
            Assert.True(CDbl(frm.txtRt.Text) > dblRt)
            ClickModel(frm, frm.tvwModel, "250VL*-M")
            Assert.Equal("A250VL*-M", frm.lblModelIndi.Text)
            Assert.True(CDbl(frm.txtRt.Text) > 2 * dblRt)
            d.Shown.Clear()
            frm.cboRef.Text = "R134a"
            Assert.Equal("R250VL*-M", frm.lblModelIndi.Text)
            Assert.Contains("R134aを選択しました。潤滑油の種類を確認してください。", d.Shown)
            frm.Close()
        End Using
    End Sub

    ' 計算できない条件 (Tc < Te) は警告 45 を出し、印刷と結果を止める
    <Fact>
    Public Sub ImpossibleConditionsShowTheWarningAndDisableResults()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            Enter(frm, "txtTc", "-20") : Enter(frm, "txtTe", "-10")
            Assert.Contains("温度と圧力の初期値が逆転しています。", d.Shown)
            Assert.False(frm.cmdPrint.Enabled)
            frm.Close()
        End Using
    End Sub

    ' 単機２段: 中間温度が Te と Tc の間; 1290SSC は R404A (Umyk 版) でショートカットロータを選べ、能力が減る
    <Fact>
    Public Sub CompoundScreenComputesAndShortcutRotorCutsCapacity()
        Using d As New Dialogs
            d.Answer("frmMHSini", Sub(f) Press(f, "_cmdMHS_0"))
            d.Answer("frmOilCooler", Sub(f) Press(f, "_cmdOilCooler_0"))
            Dim frm As S.frmComp = OpenScreen(1)
            Common.gstrEdition = "Ejpn_Wjpn_Plab_Umyk_Lfac"
            Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-35")
            Assert.InRange(G.gdblTm, -35.0, 35.0)
            Assert.True(CDbl(frm.txtRt.Text) > 0)
            frm.cboRef.Text = "R404A"
            ClickModel(frm, frm._tvwModel_0, "1290SSC")
            Assert.Equal("R1290SSC", frm.lblModelIndiH.Text)
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            Assert.True(frm._chkShortcutRotor_1.Visible)
            frm._chkShortcutRotor_1.CheckState = CheckState.Checked
            Run(frm, "chkShortcutRotor_MouseUp", frm._chkShortcutRotor_1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.Equal("10", G.gstrFlgCutRatioL)
            Assert.True(CDbl(frm.txtRt.Text) < dblRt)
            frm.Close()
        End Using
    End Sub

    ' 組合せ２段: 両ツリーで機種を選び OK で計算; 低段 J は油分離器を入れ、詳細結果の流れが「特殊」になる
    <Fact>
    Public Sub SeparateScreenComputesWithOilSeparator()
        Using d As New Dialogs
            Dim frm As S.frmComp = OpenScreen(2)
            Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-35")
            Assert.Equal(CheckState.Checked, frm.chkOilSeparator.CheckState)
            Assert.Contains("フロー：特殊", IO.File.ReadAllText("datasres.tmp"))
            ClickModel(frm, frm._tvwModel_0, "250VM*-M") : ClickModel(frm, frm._tvwModel_1, "250VLLD-M")
            Assert.Equal("-", frm.txtRt.Text)
            Run(frm, "cmdCalc_Click", frm.cmdCalc, EventArgs.Empty)
            Assert.Equal({"A250VM*-M", "A250VLLD-M"}, {frm.lblModelIndiH.Text, frm.lblModelIndiL.Text})
            Assert.True(CDbl(frm.txtRt.Text) > 0)
            frm.chkOilSeparator.CheckState = CheckState.Unchecked
            Assert.Contains("フロー：標準", IO.File.ReadAllText("datasres.tmp"))
            frm.Close()
        End Using
    End Sub
    ' 3. 詳細結果: 計算結果のファイルを表に出し、名前を付けて保存 (タイトル + "IS" + 表)、コピー、印刷 (PNG ページ)
    <Fact>
    Public Sub DetailResultShowsSavesCopiesAndPrintsTheResult()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            Enter(frm, "txtTc", "35")
            frm.cmdDetail.PerformClick()
            Dim frmResult As S.frmDResult = S.frmDResultInstance(S.MFrmDResultCount - 1)
            Dim strRows() As String = IO.File.ReadAllLines("datasres.tmp").Where(Function(x) x <> "IS").ToArray()
            Assert.Equal(strRows.Length + 1, frmResult.grdDResult.Rows)
            Dim strFile As String = IO.Path.GetFullPath("screw-result.txt")
            IO.File.Delete(strFile)
            d.Answer("DialogForm", Sub(f)
                                       Dim ctls As IEnumerable(Of Control) = f.Controls.Cast(Of Control)
                                       ctls.OfType(Of ComboBox).First(Function(c) c.Text = "*.txt").Text = strFile
                                       ctls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                   End Sub)
            frmResult.txtTitle.Text = "案件A"
            frmResult.mnuNewSave.PerformClick()
            Dim strSaved() As String = IO.File.ReadAllLines(strFile)
            Assert.Equal({"案件A", "IS", strRows(0)}, strSaved.Take(3))
            With frmResult.grdDResult
                .Row = 6 : .Col = 1 : .RowSel = 6 : .ColSel = 3
            End With
            frmResult.mnuCopyItem.PerformClick()
            Assert.Equal(strRows(5), Clipboard.GetText())
            Dim strPage As String = "print_SCREWW_1.png"
            IO.File.Delete(strPage)
            frmResult.mnuPrint.PerformClick()
            Assert.True(IO.File.Exists(strPage))
            frm.Close()
        End Using
    End Sub
End Class
