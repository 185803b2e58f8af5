Imports System.Reflection
Imports S = CalroLio.SCREWW
Imports G = CalroLio.SCREWW.basGlobal

' SCREWW の仕事を起動メニューから画面・ダイアログ・メニューの手続きを通して確かめる
Public Class ScrewJobsTests

    ' ランチャーと同じく起動し、SCREWW 起動メニューのボタン (0 単段, 1 単機２段, 2 組合せ２段) で画面を開く
    ' (メッセージは画面と同じく出るので、Dialogs の中で使う)
    Friend Shared Function OpenScreen(ByVal intButton As Integer) As Form
        ' Calls the launcher's Main first, so each test starts from shared state as at a real
        ' launch. The tests that change gstrEdition call Main again at their end to put the
        ' edition back, and any edition they set must come after this call.
        DraviDor.basDravidor.Main()
        Common.gblnFlgRetrieve = True
        ' The menu comes from the My.Forms default instance, so later lookups in the tests reach
        ' this same form object until it is closed and disposed.
        Dim frmMenu As S.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart
        frmMenu.Show()
        ' The button name is built from the index: 0 gives "_cmd3DAction_0". PerformClick does
        ' nothing on a hidden button, which is why the menu is shown first. The click handler runs
        ' synchronously, so the screen is open when this returns.
        CType(frmMenu.Controls("_cmd3DAction_" & intButton), Button).PerformClick()
        ' Buttons 1 and 2 both return frmComp_1, so one compound form serves both two-stage modes
        ' and only gintCycle tells them apart. The CType gives both branches of If the type Form.
        Return If(intButton = 0, CType(S.frmSing_1, Form), S.frmComp_1)
    End Function

    ' 画面の非公開の手続きをプログラムが呼ぶのと同じく呼ぶ (Enter キーの KeyPress など)
    Friend Shared Sub Run(ByVal frm As Form, ByVal strName As String, ParamArray args() As Object)
        ' Instance methods are looked up by name, public or not, so private event handlers can be
        ' called. An unknown name gives Nothing and Invoke then throws. The arguments in args are
        ' matched to the handler's parameters in order.
        frm.GetType().GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, args)
    End Sub

    ' ダイアログのボタンを押す
    Friend Shared Sub Press(ByVal frm As Form, ByVal strButton As String)
        ' A search with searchAllChildren True also looks inside nested containers. The first
        ' match is used, and no match makes the (0) index throw.
        CType(frm.Controls.Find(strButton, True)(0), Button).PerformClick()
    End Sub

    ' 文字を入れて Enter を押す
    Friend Shared Sub Enter(ByVal frm As Form, ByVal strBox As String, ByVal strText As String)
        Dim ctl As Control = frm.Controls.Find(strBox, True)(0)
        ' The text is set before the handler runs because the handler reads the control's current
        ' text.
        ctl.Text = strText
        ' The handler name comes from the control name with any leading underscore dropped:
        ' "txtTc" gives "txtTc_KeyPress". Chr(13) is the carriage return that the Enter key
        ' delivers to KeyPress.
        Run(frm, strBox.TrimStart("_"c) & "_KeyPress", ctl, New KeyPressEventArgs(Chr(13)))
    End Sub

    ' 開いた MsgBox を閉じてその本文を Shown に集め、名前で登録したダイアログには答える (画面のタイマーで)
    Friend Class Dialogs
        Implements IDisposable
        ''' <summary>
        ''' Holds message box texts, the names of answered forms and the messages of exceptions
        ''' raised inside answers, in the order they were seen. Tests compare it exactly or clear it
        ''' before a step.
        ''' </summary>
        Friend ReadOnly Shown As New List(Of String)
        ''' <summary>
        ''' Keyed by form Name, or by type name when Name is empty. Calling Answer again with the
        ''' same key replaces the earlier action, so a test can answer the same dialog differently
        ''' later on.
        ''' </summary>
        Private ReadOnly answers As New Dictionary(Of String, Action(Of Form))
        ''' <summary>
        ''' Forms already handled that are still visible. Without this set, a dialog that stays open
        ''' across several ticks would be answered again on each tick.
        ''' </summary>
        Private ReadOnly done As New HashSet(Of Form)
        ''' <summary>
        ''' The timer is enabled when Dialogs is constructed, so it runs for the whole Using block.
        ''' Its ticks arrive through the message loop, including the loop a modal dialog runs, which
        ''' is how the timer reaches dialogs while the test is blocked inside PerformClick.
        ''' </summary>
        Private WithEvents tmr As New Timer With {.Interval = 30, .Enabled = True}

        Friend Sub Answer(ByVal strForm As String, ByVal act As Action(Of Form))
            answers(strForm) = act
        End Sub

        Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
            ' ToList takes a snapshot, because closing or answering a form inside the loop changes
            ' OpenForms, and enumerating a changed collection throws.
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Not frm.Visible OrElse done.Contains(frm) Then Continue For
                ' Forms with an empty Name fall back to their type name, which is how the tests
                ' match "MessageBoxForm", "DialogForm" and "Form".
                Dim strName As String = If(frm.Name = "", frm.GetType().Name, frm.Name)
                If strName = "MessageBoxForm" Then
                    ' 最初のボタン (OK / はい) で答える
                    Mark(frm)
                    ' Reads the box's private fields by reflection, because a message box exposes
                    ' neither its text nor its buttons.
                    Shown.Add(CStr(Field(frm, "msgbox_text")))
                    CType(Field(frm, "buttons"), Button())(0).PerformClick()
                ElseIf answers.ContainsKey(strName) Then
                    Mark(frm)
                    Shown.Add(strName)
                    ' The action is copied to a local before it is posted, so a later Answer that
                    ' replaces this key does not change what this dialog gets.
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

        ' 既定インスタンスのダイアログは閉じても捨てられず、次にまた開く: 閉じたときに忘れる (次のタイマーを待たずに)
        Private Sub Mark(ByVal frm As Form)
            ' The form stays in done until it hides, so an answer that is still running is not
            ' started a second time on a later tick.
            done.Add(frm)
            AddHandler frm.VisibleChanged, AddressOf Forget
        End Sub

        Private Sub Forget(ByVal sender As Object, ByVal e As EventArgs)
            Dim frm As Form = CType(sender, Form)
            ' VisibleChanged also fires when the form is shown. Only the hide ends the tracking.
            If frm.Visible Then Return
            done.Remove(frm)
            ' The handler is removed so that each showing adds exactly one handler, instead of
            ' piling up one per reopen.
            RemoveHandler frm.VisibleChanged, AddressOf Forget
        End Sub

        ''' <summary>
        ''' Reads a private instance field by name. An unknown name gives Nothing from GetField, and
        ''' the GetValue call then throws.
        ''' </summary>
        Private Shared Function Field(ByVal frm As Form, ByVal strField As String) As Object
            Return frm.GetType().GetField(strField, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing the timer stops the ticks, so dialogs opened after the Using block are no
            ' longer closed or answered by this instance.
            tmr.Dispose()
        End Sub
    End Class

    ' 1. 起動メニュー: 単段・単機２段・組合せ２段がそれぞれの画面とサイクルを開き、Esc (隠れた Cancel ボタン) で版情報
    <Fact>
    Public Sub StartMenuOpensEachScreenAndVersion()
        Using d As New Dialogs
            ' Opens and closes each screen in turn. The array maps the button to the expected
            ' cycle: button 0 gives 3, button 1 gives 1 and button 2 gives 2.
            For Each intButton As Integer In {0, 1, 2}
                Dim frm As Form = OpenScreen(intButton)
                Assert.True(frm.Visible)
                Assert.Equal({3S, 1S, 2S}(intButton), G.gintCycle)
                frm.Close()
            Next
            ' Registered before the Escape key is sent, because the version form opens from within
            ' the key handling.
            d.Answer("frmVersion", Sub(f) f.Close())
            Dim frmMenu As S.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart
            frmMenu.Show()
            ' ProcessDialogKey is protected, so it is reached through Run, with the key as its
            ' single argument.
            Run(frmMenu, "ProcessDialogKey", Keys.Escape)
            ' Filters the list because Shown may also hold message box texts from opening the
            ' screens.
            Assert.Equal({"frmVersion"}, d.Shown.Where(Function(x) x = "frmVersion"))
            frmMenu.Close()
        End Using
    End Sub

    ' ツリーの機種 (葉) をクリックする
    Friend Shared Sub ClickModel(ByVal frm As Form, ByVal tvw As TreeView, ByVal strModel As String)
        ' Searches only the second level of the tree: top nodes are groups and models sit one
        ' level below them. First throws when no leaf has that text.
        Dim nod As TreeNode = tvw.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = strModel)
        ' The handler takes the clicked node from the event arguments: left button, one click, at
        ' 0, 0.
        Run(frm, "tvwModel_NodeMouseClick", tvw, New TreeNodeMouseClickEventArgs(nod, MouseButtons.Left, 1, 0, 0))
    End Sub

    ' 2. 単段の計算: 範囲外の Tc は警告 13 で限界値に直り、温度・回転数・負荷・圧力・エコノマイザ・機種・冷媒の各入力が
    ' 結果を動かし、警告 (#T#) は警告欄に出る
    <Fact>
    Public Sub SingleStageScreenComputesFromEachInput()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            ' 70 is out of range. The warning box is answered with its first button, and the text
            ' box then holds the limit, 58.5.
            Enter(frm, "txtTc", "70")
            Assert.Contains("凝縮温度が使用範囲外です。", d.Shown)
            Assert.Equal("58.5", frm.txtTc.Text)
            ' Each Enter triggers a recalculation, so Tc and Te are set one after the other.
            Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-10")
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            Assert.InRange(dblRt, 100.0, 2000.0)
            Assert.True(CDbl(frm.txtBkw.Text) > 0)
            Assert.Contains("使用冷媒は単段では運転出来ない差圧です。", frm.txtWarning.Text)
            Enter(frm, "cboRpm", "3550")
            ' The ratio is taken against the capacity read before the speed change. Load and speed
            ' are later set back to 100 and 2950 before the pressure step.
            Assert.InRange(CDbl(frm.txtRt.Text) / dblRt, 1.1, 1.3)
            Enter(frm, "txtIndiLo", "50")
            ' At half load, the capacity must fall to between 0.4 and 0.7 of the earlier value.
            Assert.InRange(CDbl(frm.txtRt.Text), 0.4 * dblRt, 0.7 * dblRt)
            Enter(frm, "txtIndiLo", "100") : Enter(frm, "cboRpm", "2950")
            ' Entering a discharge pressure recomputes Tc from it, which the range check below
            ' confirms.
            Enter(frm, "txtPd", "1.5")
            Assert.InRange(CDbl(frm.txtTc.Text), 38.0, 39.0)
            ' The baseline is read again so the economizer comparison is made against the result
            ' at the new pressure.
            dblRt = CDbl(frm.txtRt.Text)
            ' Sets the check state directly; the next assertion expects the capacity to have risen
            ' without any further input.
            frm.chkElectromizer.CheckState = CheckState.Checked
            Assert.True(CDbl(frm.txtRt.Text) > dblRt)
            ClickModel(frm, frm.tvwModel, "250VL*-M")
            ' Choosing a model changes the model label, which then reads A250VL*-M.
            Assert.Equal("A250VL*-M", frm.lblModelIndi.Text)
            Assert.True(CDbl(frm.txtRt.Text) > 2 * dblRt)
            ' Cleared so that the next Contains only sees messages raised by the refrigerant
            ' change.
            d.Shown.Clear()
            frm.cboRef.Text = "R134a"
            ' After the refrigerant change to R134a, the label's leading letter reads R instead of
            ' A.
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
            ' Tc -20 below Te -10 makes the two temperatures reverse. The message appears once Te
            ' is entered.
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
            ' Answers are registered before the screen opens, so these dialogs are handled whether
            ' they appear while opening or during later calculations.
            d.Answer("frmMHSini", Sub(f) Press(f, "_cmdMHS_0"))
            d.Answer("frmOilCooler", Sub(f) Press(f, "_cmdOilCooler_0"))
            Dim frm As S.frmComp = OpenScreen(1)
            ' Set after OpenScreen, because its call to Main would reset the edition.
            Common.gstrEdition = "Ejpn_Wjpn_Plab_Umyk_Lfac"
            Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-35")
            ' The intermediate temperature must fall between Te -35 and Tc 35.
            Assert.InRange(G.gdblTm, -35.0, 35.0)
            Assert.True(CDbl(frm.txtRt.Text) > 0)
            frm.cboRef.Text = "R404A"
            ClickModel(frm, frm._tvwModel_0, "1290SSC")
            ' The first tree's choice appears in the label ending in H.
            Assert.Equal("R1290SSC", frm.lblModelIndiH.Text)
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            Assert.True(frm._chkShortcutRotor_1.Visible)
            ' The check state is set first, then the MouseUp handler is invoked directly. After
            ' both steps gstrFlgCutRatioL must read "10" and the capacity must drop.
            frm._chkShortcutRotor_1.CheckState = CheckState.Checked
            Run(frm, "chkShortcutRotor_MouseUp", frm._chkShortcutRotor_1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.Equal("10", G.gstrFlgCutRatioL)
            Assert.True(CDbl(frm.txtRt.Text) < dblRt)
            frm.Close()
        End Using
        DraviDor.basDravidor.Main()   ' 版を元に戻す
    End Sub

    ' 組合せ２段: 両ツリーで機種を選び OK で計算; 低段 J は油分離器を入れ、詳細結果の流れが「特殊」になる
    <Fact>
    Public Sub SeparateScreenComputesWithOilSeparator()
        Using d As New Dialogs
            Dim frm As S.frmComp = OpenScreen(2)
            Enter(frm, "txtTc", "35") : Enter(frm, "txtTe", "-35")
            ' With the default models this screen ends up with the oil separator checked, and the
            ' result file's flow line reads special.
            Assert.Equal(CheckState.Checked, frm.chkOilSeparator.CheckState)
            ' datasres.tmp is read relative to the working directory and reflects the latest
            ' calculation.
            Assert.Contains("フロー：特殊", IO.File.ReadAllText("datasres.tmp"))
            ClickModel(frm, frm._tvwModel_0, "250VM*-M") : ClickModel(frm, frm._tvwModel_1, "250VLLD-M")
            ' After both trees are clicked, the capacity shows "-" until the calculation button is
            ' run.
            Assert.Equal("-", frm.txtRt.Text)
            Run(frm, "cmdCalc_Click", frm.cmdCalc, EventArgs.Empty)
            Assert.Equal({"A250VM*-M", "A250VLLD-M"}, {frm.lblModelIndiH.Text, frm.lblModelIndiL.Text})
            Assert.True(CDbl(frm.txtRt.Text) > 0)
            frm.chkOilSeparator.CheckState = CheckState.Unchecked
            ' Unchecking the separator rewrites the flow line to standard.
            Assert.Contains("フロー：標準", IO.File.ReadAllText("datasres.tmp"))
            frm.Close()
        End Using
    End Sub
    ' 3. 詳細結果: 計算結果のファイルを表に出し、名前を付けて保存 (タイトル + "IS" + 表)、2 行のコピー、印刷 (PNG ページ)
    <Fact>
    Public Sub DetailResultShowsSavesCopiesAndPrintsTheResult()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            Enter(frm, "txtTc", "35")
            frm.cmdDetail.PerformClick()
            ' The result forms are counted, and count - 1 is the newest one.
            Dim frmResult As S.frmDResult = S.frmDResultInstance(S.MFrmDResultCount - 1)
            ' Lines reading "IS" are dropped; the grid holds the remaining rows plus one header
            ' row. With 40 data lines, for example, the grid has 41 rows.
            Dim strRows() As String = IO.File.ReadAllLines("datasres.tmp").Where(Function(x) x <> "IS").ToArray()
            Assert.Equal(strRows.Length + 1, frmResult.grdDResult.Rows)
            ' A full path is used because it is typed into the save dialog's file box.
            Dim strFile As String = IO.Path.GetFullPath("screw-result.txt")
            ' Deleted first, so a file left from an earlier run cannot satisfy the reads below.
            IO.File.Delete(strFile)
            ' The save dialog is matched by type name. The answer fills the combo box showing
            ' "*.txt" with the path and presses the button labelled "Save".
            d.Answer("DialogForm", Sub(f)
                                       Dim ctls As IEnumerable(Of Control) = f.Controls.Cast(Of Control)
                                       ctls.OfType(Of ComboBox).First(Function(c) c.Text = "*.txt").Text = strFile
                                       ctls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                   End Sub)
            frmResult.txtTitle.Text = "案件A"
            frmResult.mnuNewSave.PerformClick()
            Dim strSaved() As String = IO.File.ReadAllLines(strFile)
            ' The saved file starts with the title line, then "IS", then the first data row.
            Assert.Equal({"案件A", "IS", strRows(0)}, strSaved.Take(3))
            ' The answer lambda captured the variable strFile, not its value, so the next save is
            ' given this new path.
            strFile = "/proc/screw-result.txt"       ' 書けない場所: 黙って終わらず、保存できなかったと出る
            frmResult.mnuNewSave.PerformClick()
            Assert.Contains(d.Shown, Function(x) x.Contains("保存できませんでした"))
            With frmResult.grdDResult
                ' Grid row n holds strRows(n - 1) because row 0 is the header, so rows 6 to 7 are
                ' strRows(5) and strRows(6).
                .Row = 6 : .Col = 1 : .RowSel = 7 : .ColSel = 3
            End With
            frmResult.mnuCopyItem.PerformClick()
            Assert.Equal(strRows(5) & vbCrLf & strRows(6), Clipboard.GetText())     ' 行の区切りは CR LF
            Dim strPage As String = "print_SCREWW_1.png"
            ' Deleted first, so only this print can create the page file.
            IO.File.Delete(strPage)
            frmResult.mnuPrint.PerformClick()
            Assert.True(IO.File.Exists(strPage))
            frm.Close()
        End Using
    End Sub
    ' 4. 連続計算: Tc 40→30 を 5 おきに 3 点、結果は詳細結果の 3 列になり、ファイル›印刷で PNG ページになる
    <Fact>
    Public Sub SweepComputesEachPointIntoTheDetailTable()
        Using d As New Dialogs
            d.Answer("frmCalc", Sub(f)
                                    Dim frmSweep As S.frmCalc = f
                                    ' 40 down to 30 in steps of 5 gives three points: 40, 35 and
                                    ' 30.
                                    frmSweep.txtTcMax.Text = "40" : frmSweep.txtTcMin.Text = "30" : frmSweep.txtTcInt.Text = "5"
                                    Press(f, "_cmdCalc_0")
                                End Sub)
            Dim frm As S.frmSing = OpenScreen(0)
            ' The count before the sweep; a finished sweep adds exactly one result form.
            Dim intCount As Integer = S.MFrmDResultCount
            frm.mnuCalc.PerformClick()
            Assert.Equal(intCount + 1, S.MFrmDResultCount)
            Dim frmResult As S.frmDResult = S.frmDResultInstance(S.MFrmDResultCount - 1)
            ' The first two cells of the line are the item and the unit, so Skip(2) leaves one
            ' value per sweep point.
            Dim strTc() As String = IO.File.ReadAllLines("datasres.tmp").First(Function(x) x.StartsWith("凝縮温度")).Split(vbTab)
            Assert.Equal({"40.0", "35.0", "30.0"}, strTc.Skip(2))
            Assert.Equal(6, frmResult.grdDResult.Cols)
            ' The repeat flag must read False again once the sweep has finished.
            Assert.False(G.gblnFlgRepeat)
            ' Deleted first, so the print from the File menu must create the page again.
            IO.File.Delete("print_SCREWW_1.png")
            frm.mnuPrint.PerformClick()
            Assert.True(IO.File.Exists("print_SCREWW_1.png"))
            ' 参考範囲外の回転数 (1400/1300) でも連続計算する
            d.Answer("frmCalc", Sub(f)
                                    Fill("", {"txtRpmMax", "1400", "txtRpmMin", "1300", "txtRpmInt", "100"}, "_cmdCalc_0")(f)
                                    ' If the first button leaves the dialog open, the second
                                    ' button is pressed. Either way, a second result form must
                                    ' appear.
                                    If f.Visible Then Press(f, "_cmdCalc_1")
                                End Sub)
            frm.mnuCalc.PerformClick()
            Assert.Equal(intCount + 2, S.MFrmDResultCount)
            frm.Close()
            ' 組合せ２段の 121 点の表 (32767 文字超) も全部コピーできる
            Dim frmComp As S.frmComp = OpenScreen(2)
            ' Te from -30 to -40 in steps of 1 gives 11 points. With the Tc step set to 1, this is
            ' the 121-point table in the comment above.
            d.Answer("frmCalc", Fill("", {"txtTcInt", "1", "txtTeMax", "-30", "txtTeMin", "-40", "txtTeInt", "1", "txtRpmInt", "0"}, "_cmdCalc_0"))
            frmComp.mnuCalc.PerformClick()
            frmResult = S.frmDResultInstance(S.MFrmDResultCount - 1)
            ' Extends the selection from the current cell to the last row and column, so the copy
            ' takes the whole table.
            frmResult.grdDResult.RowSel = frmResult.grdDResult.Rows - 1 : frmResult.grdDResult.ColSel = frmResult.grdDResult.Cols - 1
            frmResult.mnuCopyItem.PerformClick()
            Assert.True(Clipboard.GetText().Length > 32767)
            frmComp.Close()
        End Using
    End Sub
    ' 全機種: 冷媒・ポートに合う機種を表に並べ (コピーで取り出せる)、選んでいた機種 (J はポート V) に戻る
    <Fact>
    Public Sub AllModelsListsTheModelsAndReturnsToTheChosenOne()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            frm.cboRef.Text = "R22"
            Dim strModel As String = frm.lblModelIndi.Text
            ' With R22, the chosen model reads R170JL-V, so its port letter is V.
            Assert.Equal("R170JL-V", strModel)
            frm.cmdAModels.PerformClick()
            ' Last picks the newest form with that name, in case an earlier one is still listed.
            Dim frmModels As Form = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Name = "frmAModels")
            Press(frmModels, "cmdCopy")
            ' The copy separates rows with CR LF and cells with tabs, so row 0 is the header.
            Dim strRows() As String = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal("R22" & vbTab & "Capacity" & vbTab & "Absorbed Power" & vbTab & "Swept Volume", strRows(0))
            Assert.StartsWith("R125S**-M" & vbTab, strRows(3))
            Assert.StartsWith("Ri160L-M" & vbTab, strRows(40))
            Assert.Equal(strModel, frm.lblModelIndi.Text)
            frmModels.Close()
            frm.Close()
        End Using
    End Sub

    ' 機種検索: 満たす機種がなければ注記して元の機種 (ポートも) に戻り、あればその機種をツリーで選ぶ
    <Fact>
    Public Sub SearchPicksTheFirstModelAboveTheNeededCapacity()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            ' Each case is "needed capacity, expected label". 100000 finds no model and keeps
            ' A170JL-V; 1000 selects A250VM*-M.
            For Each strCase As String In {"100000 A170JL-V", "1000 A250VM*-M"}
                d.Answer("Form", Sub(f)
                                     ' The answer runs during this iteration's menu click, so it
                                     ' reads this iteration's case.
                                     f.Controls.OfType(Of TextBox).First().Text = Split(strCase)(0)
                                     f.AcceptButton.PerformClick()
                                 End Sub)
                frm.mnuSearch.PerformClick()
                Assert.Equal(Split(strCase)(1), frm.lblModelIndi.Text)
            Next
            Assert.Contains("必要な冷凍能力を満たす機種がありません。", d.Shown)
            Assert.Equal("250VM*-M", frm.tvwModel.SelectedNode.Text)
            ' After the search, the capacity must exceed the 1000 that was asked for.
            Assert.True(CDbl(frm.txtRt.Text) > 1000)
            frm.Close()
        End Using
    End Sub
    ' 5. 表示: SI/GI/FI で単位、警告音、詳細、English で英語の単語ファイル (カスタマイズは LauncherJobsTests)
    <Fact>
    Public Sub ViewMenusChangeUnitsBeepDetailAndLanguage()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            Enter(frm, "txtTc", "35")
            ' The third unit item shows Fahrenheit: 35 degC becomes 35 × 9 / 5 + 32 = 95.0.
            frm._mnuUnit_2.PerformClick()
            Assert.Equal({"95.0", "F", "kBTU/H", "rpm"}, {frm.txtTc.Text, frm.cboTc.Text, frm.cboRT.Text, frm.lblURpm.Text})
            frm._mnuUnit_1.PerformClick()
            Assert.Equal({"13.9", "kgf/cm2A"}, {frm.txtPd.Text, frm.cboPd.Text})
            ' Back to the first unit item, so the later steps run in the units the tests started
            ' with.
            frm._mnuUnit_0.PerformClick()
            frm.mnuBeep.PerformClick()
            ' The beep item must set gstrFlgBeep to "N".
            Assert.Equal("N", G.gstrFlgBeep)
            Dim intCount As Integer = S.MFrmDResultCount
            frm.mnuDetail.PerformClick()
            Assert.Equal(intCount + 1, S.MFrmDResultCount)
            ' English is switched on and then off again, so the menu text returns to Japanese.
            frm.mnuUSIndi.PerformClick()
            Assert.Equal({"File", "Capacity"}, {frm.mnuFile.Text, frm.lblRT.Text})
            frm.mnuUSIndi.PerformClick()
            Assert.Equal("ファイル", frm.mnuFile.Text)
            frm.Close()
        End Using
    End Sub
    ' 詳細結果ファイルの行 (項目 タブ 単位 タブ 値)
    Private Shared Function Result(ByVal ParamArray strCells() As String) As Boolean
        ' The cells are joined with tabs and searched as a substring, so fewer cells match any
        ' value. For example, ("断熱効率", "[%]") matches the row whatever its value is. The file is
        ' read again on each call, so it reflects the latest result.
        Return IO.File.ReadAllText("datasres.tmp").Contains(String.Join(vbTab, strCells))
    End Function

    ' ラジオボタンを選び、文字を入れて、ボタンを押す答え
    Private Shared Function Fill(ByVal strOption As String, ByVal strPairs() As String, ByVal strButton As String) As Action(Of Form)
        ' Returns an action without running it; it runs only when the timer answers the dialog.
        Return Sub(f)
                   ' An empty option name skips the radio button.
                   If strOption <> "" Then CType(f.Controls.Find(strOption, True)(0), RadioButton).Checked = True
                   ' strPairs alternates control name and text, so it is read in steps of 2. An
                   ' odd length makes the last i + 1 out of range.
                   For i As Integer = 0 To strPairs.Length - 1 Step 2
                       f.Controls.Find(strPairs(i), True)(0).Text = strPairs(i + 1)
                   Next
                   Press(f, strButton)
               End Sub
    End Function

    ' 6. 設定・特殊のダイアログ: 給油温度、サーモサイフォン、吸込過熱度、圧力損失、サイドロード、トルクの圧力が次の結果を変える
    <Fact>
    Public Sub SetupDialogsChangeTheNextResult()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            Enter(frm, "txtTc", "35")
            Dim dblTd As Double = G.gdblTd
            d.Answer("frmOil", Fill("", {"txtToil", "60"}, "_cmdOil_0"))
            frm.mnuOil.PerformClick()
            ' The oil temperature row shows 60.0*, and Td must rise above the earlier value.
            Assert.True(Result("給油温度", "[degC]", "60.0*") And G.gdblTd > dblTd)
            d.Answer("frmOilCooler", Fill("_optOilCooler_1", {}, "_cmdOilCooler_0"))
            frm.mnuOilCooler.PerformClick()
            Assert.True(Result("<<サーモサイフォン式オイルクーラー>>"))
            dblTd = G.gdblTd
            ' Option 1 with a superheat of 2 must set gstrFlgLgc to "Y" and lower Td.
            d.Answer("frmSuperHeat", Fill("_optSh_1", {"txtSh", "2"}, "_cmdSh_0"))
            frm.mnuSh.PerformClick()
            Assert.True(G.gstrFlgLgc = "Y" And G.gdblTd < dblTd)
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            d.Answer("frmDropPress", Fill("", {"txtDrPs", "0.01", "txtDrPd", "0.02"}, "_cmdAction_0"))
            frm.mnuDropPress.PerformClick()
            ' After the pressure-loss entries of 0.01 and 0.02, suction and discharge pressure
            ' must read 0.276 and 1.38.
            Assert.Equal({"0.276", "1.38"}, {frm.txtPs.Text, frm.txtPd.Text})
            Assert.True(CDbl(frm.txtRt.Text) < dblRt)
            ' 数でない入力のあと「再加熱なし」に戻して OK: 落ちずに閉じる
            d.Answer("frmSuperHeat", Sub(f)
                                         CType(f.Controls.Find("_optSh_1", True)(0), RadioButton).Checked = True
                                         f.Controls.Find("txtSh", True)(0).Text = "x"
                                         Fill("_optSh_0", {}, "_cmdSh_0")(f)
                                     End Sub)
            d.Shown.Clear()
            frm.mnuSh.PerformClick()
            ' Only the form name may be recorded, so no message box and no exception must have
            ' occurred.
            Assert.Equal({"frmSuperHeat"}, d.Shown)
            Dim dblKw As Double = CDbl(frm.txtBkw.Text)
            d.Answer("frmSideLoad", Fill("rdoSL", {"txtSL", "50"}, "_cmdSL_0"))
            frm.mnuSL.PerformClick()
            ' The side-load item must be checked and the absorbed power must rise.
            Assert.True(frm.mnuSL.Checked And CDbl(frm.txtBkw.Text) > dblKw)
            frm._mnuSpecial_ktrq_Pra_1.PerformClick()
            d.Answer("frmKtrq", Fill("_optPresCondition_1", {"_txtPres_0", "0.3", "_txtPres_1", "1.6"}, "_cmdAction_0"))
            frm._mnuSpecial_ktrq_Pra_3.PerformClick()
            Assert.True(Result("トルク計算：標準ロータ"))
            Assert.True(Result("吸込圧力", "[MPaA]", "0.300") And Result("吐出圧力", "[MPaA]", "1.60"))
            ' 指定の圧力を赤くしてから計算条件の圧力に戻すと OK が押せて、計算条件の圧力になる
            d.Answer("frmKtrq", Sub(f)
                                     CType(f.Controls.Find("_optPresCondition_1", True)(0), RadioButton).Checked = True
                                     f.Controls.Find("_txtPres_0", True)(0).Text = "x"
                                     CType(f.Controls.Find("_optPresCondition_0", True)(0), RadioButton).Checked = True
                                     ' An assertion failure here is caught by Dialogs and lands in
                                     ' Shown, so the Equal after the click also catches it.
                                     Assert.True(CType(f.Controls.Find("_cmdAction_0", True)(0), Button).Enabled)
                                     Press(f, "_cmdAction_0")
                                 End Sub)
            d.Shown.Clear()
            frm._mnuSpecial_ktrq_Pra_3.PerformClick()
            Assert.Equal({"frmKtrq"}, d.Shown)
            ' The suction pressure row must match the screen's Ps, and gblnFlgKtrqPres must be
            ' set.
            Assert.True(G.gblnFlgKtrqPres And Result("吸込圧力", "[MPaA]", frm.txtPs.Text))
            frm.Close()
        End Using
    End Sub

    ' 特殊 B (Umyk 版でパスワード後に出るメニュー; 試験はメニューを直に押す): 効率の行、保護解除、PN46 油、係数、解除、
    ' 冷媒の追加、REFPROP とその冷媒一覧、JK ポートの機種ツリー、旧 R134a
    <Fact>
    Public Sub OptionMenusChangeTheNextResult()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            ' Set after OpenScreen, because Main resets the edition.
            Common.gstrEdition = "Ejpn_Wjpn_Plab_Umyk_Lfac"
            ClickModel(frm, frm.tvwModel, "160VL*-M")
            frm.mnuEv.PerformClick() : frm.mnuSEad.PerformClick() : frm.mnuSEis.PerformClick()
            Assert.True(Result("体積効率比", "[%]", "100") And Result("断熱効率", "[%]") And Result("等温効率", "[%]"))
            frm.mnuPro.PerformClick() : frm.mnuProO.PerformClick()
            Assert.False(G.gblnFlgProtIn Or G.gblnFlgProtOut)
            frm._mnuSpecialB_Oilsup_0.PerformClick()
            Assert.True(Result("潤滑油：PN46油"))
            frm.mnuInjStop.PerformClick()
            Assert.True(G.gblnFlgInjStop)
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            ' An evaporator factor of -10 must scale the capacity by 0.9. Precision 0 compares
            ' rounded values, so 1000 must give 900.
            d.Answer("frmOptionFactor", Fill("", {"txtEvFH", "-10"}, "_cmdFactor_0"))
            frm.mnuKeisuu.PerformClick()
            Assert.Equal(0.9 * dblRt, CDbl(frm.txtRt.Text), 0)
            d.Answer("frmOptionClear", Sub(f) Press(f, "_cmdOpEnd_0"))
            frm.mnuCloseB.PerformClick()
            ' Clearing the options brings the capacity back to its value before the factor, and
            ' gstrFlgEv back to "N".
            Assert.Equal(dblRt, CDbl(frm.txtRt.Text))
            Assert.Equal("N", G.gstrFlgEv)
            frm.mnuRef.PerformClick()
            ' The first click adds refrigerants: the combo box then holds one item per
            ' tab-separated entry of ZList. The second click removes them again.
            Assert.Equal(G.gobjRefrigerant.ZList().Split(vbTab).Length, frm.cboRef.Items.Count)
            frm.mnuRef.PerformClick()
            d.Answer("frmRefpropVer", Sub(f) Press(f, "_cmdRefVer_0"))
            ' Called directly rather than through PerformClick.
            frm.mnuRefprop_Click(frm.mnuRefprop, EventArgs.Empty)
            Assert.Equal({800S, 2S}, {G.gobjRefrigerant.intRefpropVer, G.gintRefpropFlg})
            frm.mnuRefpropB.PerformClick()
            Assert.Equal(3S, G.gintRefpropFlg)
            ' The messages about refrigerants and REFPROP must appear in exactly this order.
            Assert.Equal({"冷媒を追加しました。", "追加した冷媒を解除しました。", "REFPROPの物性値で計算します。", "冷媒と潤滑油の物性値を初期化しました。"},
                         d.Shown.Where(Function(x) x.Contains("冷媒") Or x.Contains("REFPROP")))
            frm.mnuRefprop_Click(frm.mnuRefprop, EventArgs.Empty)
            frm.mnuJKport.PerformClick()
            ' With JK ports on, the model tree must list 160L**-M. The second click switches them
            ' off again.
            Assert.Contains("160L**-M", frm.tvwModel.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) n.Text))
            frm.mnuJKport.PerformClick()
            frm.cboRef.Text = "R134a"
            frm.mnuSpecial_OldR134a.PerformClick()
            Assert.True(Result("R134a：旧特性で計算しています。"))
            frm.Close()
        End Using
        DraviDor.basDravidor.Main()   ' 版を元に戻す
    End Sub

    ' 単機２段の 1290SSC: 設定›MHS の選択、旧 R404A 特性の行、低段油噴射停止、エコノマイザ解除; 組合せ２段の高段 170JL の
    ' ロータ GD2 は単段の 170JL と同じ
    <Fact>
    Public Sub CompoundDialogsChangeTheNextResult()
        Using d As New Dialogs
            Dim frmSing As S.frmSing = OpenScreen(0)
            frmSing._mnuSpecial_ktrq_Pra_1.PerformClick()
            ' The inertia line from the single-stage result, compared as a whole line with the
            ' compound result.
            Dim strGD2 As String = IO.File.ReadAllLines("datasres.tmp").First(Function(x) x.StartsWith("慣性モーメント"))
            frmSing.Close()
            Dim frm As S.frmComp = OpenScreen(2)
            frm._mnuSpecial_ktrq_Pra_1.PerformClick()
            Assert.True(Result(strGD2))
            Dim dblRt As Double = CDbl(frm.txtRt.Text)
            frm.mnuLsc.PerformClick()
            ' The economizer item must set gstrFlgLsc to "N" and lower the capacity.
            Assert.True(G.gstrFlgLsc = "N" And CDbl(frm.txtRt.Text) < dblRt)
            frm.mnuInjStopL.PerformClick()
            Assert.Contains("低段の油噴射を停止して計算します。", d.Shown)
            frm.Close()
            ' Registered before the single-machine two-stage screen opens, because its dialogs
            ' must be answered.
            d.Answer("frmMHSini", Sub(f) Press(f, "_cmdMHS_0"))
            d.Answer("frmOilCooler", Sub(f) Press(f, "_cmdOilCooler_0"))
            frm = OpenScreen(1)
            frm.cboRef.Text = "R404A"
            ClickModel(frm, frm._tvwModel_0, "1290SSC")
            frm.mnuSpecial_OldR404AR507A.PerformClick()
            Assert.True(Result("R404A/R507A：旧特性で計算しています。"))
            ' Motor option 1 must set gstrFlgMotor to "27H".
            d.Answer("frmMHSini", Fill("_optMotor_1", {}, "_cmdMHS_0"))
            frm.mnuMHS.PerformClick()
            Assert.Equal("27H", G.gstrFlgMotor)
            frm.Close()
        End Using
    End Sub
    ' 7. ファイルメニューの切替: レシプロへ行き戻ると単段は前の冷媒・機種で計算を続ける; 単機２段・組合せ２段・単段を行き来する
    <Fact>
    Public Sub FileMenusSwitchScreensAndComeBackFromRecip()
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            frm.cboRef.Text = "R22"
            ClickModel(frm, frm.tvwModel, "250VL*-M")
            frm.mnuRecip.PerformClick()
            ' The reciprocating screen is found by form name among the open forms.
            Dim frmRecip As RecipW.frmRecipW = Application.OpenForms("frmRecipW")
            Assert.True(frmRecip.Visible And Not frm.Visible)
            frmRecip.mnuScrew.PerformClick()
            Dim frmMenu As S.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart
            frmMenu._cmd3DAction_0.PerformClick()
            ' The start menu reuses the same single-stage form, so the refrigerant and model
            ' chosen before the switch are kept.
            Assert.Same(frm, S.frmSing_1)
            Enter(frm, "txtTc", "35")
            Assert.Equal("R250VL*-M", frm.lblModelIndi.Text)
            ' Each step is "menu item, expected cycle". "mnuSComp 1" clicks the field "_mnuSComp"
            ' on the current screen and expects cycle 1.
            For Each strStep As String In {"mnuSComp 1", "mnuSSepa 2", "mnuSSepa 1", "mnuSSing 3", "mnuSSepa 2", "mnuSSing 3"}
                ' The current screen is chosen by the cycle before the click: 3 means single
                ' stage, otherwise compound.
                Dim frmNow As Form = If(G.gintCycle = 3, CType(S.frmSing_1, Form), S.frmComp_1)
                CType(frmNow.GetType().GetField("_" & Split(strStep)(0), BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmNow), ToolStripMenuItem).PerformClick()
                Assert.Equal(CShort(Split(strStep)(1)), G.gintCycle)
                ' The old screen must be disposed even when the compound form replaces itself,
                ' such as from cycle 2 to 1.
                Assert.True(If(G.gintCycle = 3, CType(S.frmSing_1, Form), S.frmComp_1).Visible And frmNow.IsDisposed)
            Next
            S.frmSing_1.Close()
        End Using
    End Sub
    ' 吸込過熱度と圧力損失の設定 (単段) と性能 EA のチェック (単機２段) は、プロジェクトの保存で失われず、開き直したプロジェクトにも戻る
    <Fact>
    Public Sub SuperHeatAndDropPressSettingsAreKeptWithTheProject()
        Common.basCommon.GetAppPath()
        ' The project file is deleted and the project id cleared, so the new project is the only
        ' one saved.
        IO.File.Delete(Project.basProjectFile.mcstrFileName)
        Common.gstrProjectId = Nothing
        Using d As New Dialogs
            Dim frm As S.frmSing = OpenScreen(0)
            d.Answer("frmSuperHeat", Fill("_optSh_1", {"txtSh", "2"}, "_cmdSh_0"))
            frm.mnuSh.PerformClick()
            d.Answer("frmDropPress", Fill("", {"txtDrPs", "0.01", "txtDrPd", "0.02"}, "_cmdAction_0"))
            frm.mnuDropPress.PerformClick()
            d.Answer("frmProjectInfo", Sub(f) Press(f, "btnOK"))
            frm.ctlProject1.tsbNewProject.PerformClick()
            Assert.True(G.gintFlgOptSh = 1 And G.gblnfrmSuperHeat And G.gblnfrmDropPress)
            ' The flags are reset, so only the retrieve below can set them again.
            G.gintFlgOptSh = 0 : G.gblnfrmSuperHeat = False : G.gblnfrmDropPress = False
            d.Answer("frmProjectList", Sub(f)
                                           ' The first list entry is selected before OK is
                                           ' pressed.
                                           CType(f, Project.frmProjectList).lvwProject.Items(0).Selected = True
                                           Press(f, "btnOK")
                                       End Sub)
            frm.ctlProject1.tsbRetrieve.PerformClick()
            Assert.True(G.gintFlgOptSh = 1 And G.gblnfrmSuperHeat And G.gblnfrmDropPress)
            S.frmSing_1.Close()
            ' 単機２段: 性能 EA のチェックも保存したプロジェクトから戻る
            IO.File.Delete(Project.basProjectFile.mcstrFileName)
            Dim frmComp As S.frmComp = OpenScreen(1)
            ' The EA item starts checked on a fresh compound screen.
            Assert.True(frmComp._mnuENA_1.Checked)
            frmComp.ctlProject1.tsbNewProject.PerformClick()
            frmComp.ctlProject1.tsbRetrieve.PerformClick()
            ' Retrieving opens a new frmComp_1 instance, which must still have EA checked.
            Assert.True(S.frmComp_1._mnuENA_1.Checked And S.frmComp_1 IsNot frmComp)
            S.frmComp_1.Close()
        End Using
        ' Clears the project id again after the test.
        Common.gstrProjectId = Nothing
    End Sub

    ' 8. 版の関門: F5 は Umyk 版でだけパスワード画面を開き、違うパスワードでは注記して特殊メニューを出さない (両画面)
    <Fact>
    Public Sub F5OpensThePasswordDialogOnlyInTheUmykEdition()
        Using d As New Dialogs
            ' The password "x" is refused, so the special menus stay hidden.
            d.Answer("frmPassword", Fill("", {"txtOpPath", "x"}, "_cmdOp_0"))
            Dim frm As S.frmSing = OpenScreen(0)
            ' In the edition set by Main, F5 opens nothing, so Shown stays empty.
            Run(frm, "tvwModel_KeyDown", frm.tvwModel, New KeyEventArgs(Keys.F5))
            Assert.Empty(d.Shown)
            Common.gstrEdition = "Ejpn_Wjpn_Plab_Umyk_Lfac"
            Run(frm, "tvwModel_KeyDown", frm.tvwModel, New KeyEventArgs(Keys.F5))
            ' Shown records the password form's name, then the message about the wrong password.
            Assert.Equal({"frmPassword", "パスワードが違います。"}, d.Shown)
            Assert.False(frm.mnuOptiB.Visible Or frm.mnuOptiC.Visible)
            frm.Close()
            Dim frmComp As S.frmComp = OpenScreen(1)
            ' Set again because OpenScreen called Main.
            Common.gstrEdition = "Ejpn_Wjpn_Plab_Umyk_Lfac"
            Run(frmComp, "tvwModel_KeyDown", frmComp._tvwModel_0, New KeyEventArgs(Keys.F5))
            ' The two earlier entries plus the form name and the message again make 4.
            Assert.Equal(4, d.Shown.Count)
            Assert.False(frmComp.mnuOptiB.Visible)
            frmComp.Close()
        End Using
        DraviDor.basDravidor.Main()   ' 版を元に戻す
    End Sub
End Class
