Imports System.Linq
Imports System.Reflection
Imports R = CalroLio.RecipW
Imports G = CalroLio.RecipW.basGlobal
Imports C = CalroLio.Common.basGlobal

' レシプロの仕事を起動と同じ道 (DraviDor のレシプロボタン → frmRecipW → 計算画面) で確かめる。
' 出たメッセージは閉じて文を Boxes.Shown に集め、名前を登録したダイアログには利用者と同じ操作で答える
Public Class RecipJobsTests
    Implements IDisposable

    Private ReadOnly Boxes As New ScrewJobsTests.Dialogs

    ' 試験ごとに見張りを止める (他の試験のメッセージを閉じない)
    Public Sub Dispose() Implements IDisposable.Dispose
        Boxes.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the default instance through My.Forms on every access, so after that form is disposed
    ''' the next access yields a new instance rather than the dead one.
    ''' </summary>
    Private Shared ReadOnly Property Recip As R.frmRecipW
        Get
            Return Global.CalroLio.My.MyProject.Forms.frmRecipW
        End Get
    End Property

    ' 起動画面のレシプロボタンで開始画面を開き、画面ボタン (0 単段, 1 単機二段, 2 組合せ二段) で計算画面を開く。
    ' 版は起動が決めたものを試しの版で置き換える
    Private Function Open(ByVal intScreen As Integer, Optional ByVal strEdition As String = "Ejpn_Wjpn_Pjpn_Upcg_Lfac") As Form
        ' Clearing the collected message texts first means later Contains checks on Boxes.Shown
        ' see only messages raised from this Open onward.
        Boxes.Shown.Clear()
        Dim start As DraviDor.frmStart = Global.CalroLio.My.MyProject.Forms.CalroLio_DraviDor_frmStart
        start.Show()
        ' These globals are set after start.Show(), so anything the start screen's load writes is
        ' replaced. They are set before the Recip button click, so the Recip start screen already
        ' sees the test edition.
        C.gstrEdition = strEdition : C.gblnFlgRetrieve = True
        start._cmd3DAction_1.PerformClick()
        ' Open resets this after the Recip start screen has come up, since that screen can read
        ' the flag back from settings (see EditionGateAndInitialSettings). Tests that want
        ' recalculation on every input set it to -1 after Open returns.
        G.gflgCalc = 0                                          ' 自動計算は試験が決める
        ' The array literal is indexed by intScreen, so a value outside 0 to 2 throws before any
        ' form opens. The If chain below then returns the matching global form for the button
        ' pressed.
        CType({Recip._cmdRecip_0, Recip._cmdRecip_1, Recip._cmdRecip_2}(intScreen), Button).PerformClick()
        Return If(intScreen = 0, CType(G.frmResin_1, Form), If(intScreen = 1, G.frmReCom_1, G.frmReSepa_1))
    End Function

    Private Shared Function Find(ByVal frm As Form, ByVal strName As String) As Control
        ' Searches all nested containers and takes the first match. A name with no control gives
        ' an empty array, so indexing it throws and the test fails at that step.
        Return frm.Controls.Find(strName, True)(0)
    End Function

    Private Shared Function Menu(ByVal frm As Form, ByVal strName As String) As ToolStripMenuItem
        ' Menu items are not in Controls, so the item is fetched by late-bound property access on
        ' the form's own member. A misspelled name fails at run time.
        Return CType(CallByName(frm, strName, CallType.Get), ToolStripMenuItem)
    End Function

    Private Shared Sub Raise(ByVal ctl As Control, ByVal strEvent As String, ByVal e As EventArgs)
        ' Calls the protected OnXxx method of Control through reflection, so the event's handlers
        ' run as if the user had acted, without focus or a message loop. Invoke dispatches to any
        ' override. The EventArgs passed must be the type the method expects, such as KeyEventArgs
        ' for KeyDown and KeyPressEventArgs for KeyPress.
        GetType(Control).GetMethod("On" & strEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {e})
    End Sub

    ' 入力欄に打って離れる (画面の Leave に結ばれた処理が走る)
    Private Shared Sub Type(ByVal frm As Form, ByVal strBox As String, ByVal strText As String)
        ' The text is set before Leave is raised, so the screen's Leave handler reads the new
        ' value.
        Find(frm, strBox).Text = strText
        Raise(Find(frm, strBox), "Leave", EventArgs.Empty)
    End Sub

    ' ダイアログの入力欄を埋めてボタンを押す答え
    Private Sub Reply(ByVal strDialog As String, ByVal strButton As String, ParamArray ByVal astrBoxText() As String)
        ' Each test calls this before the click that opens the dialog, so the answer is already
        ' registered when the dialog appears. The arguments pair a box name with its text. For
        ' example, ("frmRepeat", "_btnAct_0", "txtTcE", "48", "txtTcD", "5") sets txtTcE to 48 and
        ' txtTcD to 5, then presses _btnAct_0. An odd count throws at i + 1.
        Boxes.Answer(strDialog, Sub(dlg)
                                    For i As Integer = 0 To astrBoxText.Length - 1 Step 2
                                        Find(dlg, astrBoxText(i)).Text = astrBoxText(i + 1)
                                    Next
                                    ScrewJobsTests.Press(dlg, strButton)
                                End Sub)
    End Sub

    Private Shared Function Result() As String
        ' Rereads the whole result file on each call, so it always reflects the last calculation
        ' that wrote it.
        Return IO.File.ReadAllText(G.conResultFile)
    End Function

    Private Shared Function Row(ByVal strLabel As String) As String
        ' Returns the first CRLF-separated line that starts with the label followed by a tab. For
        ' example, Row("冷媒") gives "冷媒" & vbTab & "R22". First throws when no row matches, which
        ' makes a missing row fail the test.
        Return Result().Split({vbCrLf}, StringSplitOptions.None).First(Function(s) s.StartsWith(strLabel & vbTab))
    End Function

    ' 1. 開始画面: 三つの画面、英語表示、スクリューへ、終了
    <Fact>
    Public Sub StartScreenOpensEachScreenEnglishScrewAndExit()
        ' Each calculation screen must replace the Recip start screen on show. The screen is
        ' disposed before the next index opens another.
        For i As Integer = 0 To 2
            Dim f As Form = Open(i)
            Assert.True(f.Visible And Not Recip.Visible)
            f.Dispose()
        Next
        Recip.Show()
        ' The same menu item toggles the label language: the first click gives English and the
        ' second gives Japanese again.
        Recip.mnuUSindi.PerformClick()
        Assert.Equal("Single Stage", Recip._lblRecip_0.Text)
        Recip.mnuUSindi.PerformClick()
        Assert.Equal("単段", Recip._lblRecip_0.Text)
        ' The screw start screen is hidden afterwards so it does not stay visible into later
        ' tests.
        Recip.mnuScrew.PerformClick()
        Assert.True(Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart.Visible And Not Recip.Visible)
        Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart.Hide()
        Recip.Show()
        Recip.mnuExit.PerformClick()
        Assert.False(Global.CalroLio.My.MyProject.Forms.CalroLio_DraviDor_frmStart.Visible)
    End Sub
    ' 2. 計算: 自動計算 (gflgCalc = -1) では入力のたびに計算して制限の言葉を出し、冷媒・回転数で結果が変わり、
    ' datarres.tmp に書く
    <Fact>
    Public Sub EachScreenRecalculatesOnInputAndWritesTheResult()
        For i As Integer = 0 To 2
            Dim f As Form = Open(i)
            ' Set after Open, because Open always leaves the flag at 0. From here on, every Leave
            ' raised by Type runs a calculation.
            G.gflgCalc = -1
            ' The single-stage screen (0) gets Te -10, and the two-stage screens get -40.
            Type(f, "txtTc", "35") : Type(f, "txtTe", If(i = 0, "-10", "-40"))
            Type(f, "txtTe", "x")                               ' 数でない文字は前の値に戻す (終了しない)
            ' Val reads the leading number, so the box must hold the earlier value again, not "x".
            Assert.Equal(If(i = 0, -10, -40), Val(Find(f, "txtTe").Text))
            Dim strRT As String = Find(f, "lblRTIndi").Text
            Assert.NotEqual("", strRT)
            ' The ammonia notice comes from the automatic calculation. Boxes closes that message
            ' and keeps its text in Shown, which is joined here so any entry can match.
            Assert.Contains("アンモニア冷媒で計算しています。", String.Join(vbLf, Boxes.Shown))
            ' The separate two-stage screen (2) keeps its speed in txtRpmL, and the other two
            ' screens use txtRpm.
            Type(f, If(i = 2, "txtRpmL", "txtRpm"), "1200")
            Assert.True(Val(Find(f, "lblRTIndi").Text) > Val(strRT))
            ' Setting the combo text raises no Leave, so cmdCalc is pressed to write the result
            ' with R22.
            CType(Find(f, "cboRef"), ComboBox).Text = "R22"
            ScrewJobsTests.Press(f, "cmdCalc")
            Assert.Equal("冷媒" & vbTab & "R22", Row("冷媒"))
            f.Dispose()
        Next
        ' Restores manual calculation for whatever runs next.
        G.gflgCalc = 0
    End Sub

    ' 3. 組合せ二段: 蒸発温度を打って Enter / 離れると Pe を直し、Refprop メニューが冷媒一覧を切り替える
    <Fact>
    Public Sub SeparateTwoStageTeAndRefpropMenuAreJoined()
        Dim f As Form = Open(2, "Ejpn_Wjpn_Pjpn_Umyk_Lfac")
        ' Builds the expected Pe text the same way for each Te. It takes the AMMONIA saturation
        ' pressure from Zpres, converts it to MPaA, and formats it with RoundFormat "Off". The
        ' string comparisons below therefore match only if the screen uses the same unit and
        ' rounding.
        Dim Pe = Function(sngTe As Single) G.gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres("MPaA", G.gobjRefrigerant.Zpres("AMMONIA", sngTe)), "Off", "MPaA")
        Find(f, "txtTe").Text = "-40"
        ' Chr(13) is the Enter key, the first of the two paths that update Pe. Type on the next
        ' line covers the Leave path.
        Raise(Find(f, "txtTe"), "KeyPress", New KeyPressEventArgs(Chr(13)))
        Assert.Equal(Pe(-40), Find(f, "txtPe").Text)
        Type(f, "txtTe", "-30")
        Assert.Equal(Pe(-30), Find(f, "txtPe").Text)
        Reply("frmRefprop", "ok")
        Menu(f, "mnuRefprop").PerformClick()
        ' Uses And so both the menu check mark and the global flag are checked.
        Assert.True(Menu(f, "mnuRefprop").Checked And G.gflgRefprop)
        Assert.Contains("PROPANE", CType(Find(f, "cboRef"), ComboBox).Items.Cast(Of String))
        ' A second click turns Refprop off again so the shared flag does not carry into other
        ' tests.
        Menu(f, "mnuRefprop").PerformClick()
        Assert.False(G.gflgRefprop)
        Find(f, "txtTc").Text = "" : Raise(Find(f, "txtTc"), "Enter", EventArgs.Empty)        ' 空の欄に入っても落ちない
        f.Dispose()
    End Sub

    ' 4. 詳細結果 (表・コピー)、印刷、繰り返し計算、所要能力からの機種検索
    <Fact>
    Public Sub DetailPrintRepeatAndModelSearch()
        Dim f As Form = Open(0)
        Type(f, "txtTc", "35") : Type(f, "txtTe", "-10")
        ScrewJobsTests.Press(f, "cmdCalc")
        ' cmdIndi opens a detailed-result form. The newest one sits at index MFrmDResultCount - 1
        ' of frmDResultInstance, which is why every access below uses that index.
        ScrewJobsTests.Press(f, "cmdIndi")
        R.frmDResultInstance(R.MFrmDResultCount - 1).mnuCopyItem_Click(Nothing, Nothing)    ' 開いた直後のコピーは表全体
        Assert.Contains(vbCrLf & "機種" & vbTab & "2K", Clipboard.GetText())
        With R.frmDResultInstance(R.MFrmDResultCount - 1).grdDResult
            ' Selects row 3, columns 1 to 2, so the second copy yields only the model label and
            ' value rather than the whole table.
            .Row = 3 : .Col = 1 : .RowSel = 3 : .ColSel = 2
        End With
        R.frmDResultInstance(R.MFrmDResultCount - 1).mnuCopyItem_Click(Nothing, Nothing)
        Assert.Equal("機種" & vbTab & "2K", Clipboard.GetText())
        ' Removing the old image ensures the ink check can pass only on a page printed by this
        ' test.
        IO.File.Delete("print_RECIPW_1.png")
        ScrewJobsTests.Press(f, "cmdPrint")                                  ' 1 条件でも 1 ページに印字する
        Assert.True(ControlsTests.Inked("print_RECIPW_1.png", 0, 0.2))
        ' The end of 48 with a step of 5 from Tc 35 gives 35, 40 and 45. The next step, 50, would
        ' pass 48, so the row stops at 45.
        Reply("frmRepeat", "_btnAct_0", "txtTcE", "48", "txtTcD", "5")
        Menu(f, "mnuCalc").PerformClick()                                   ' 割り切れない幅は終了値を越えない
        Assert.Equal("凝縮温度" & vbTab & "[degC]" & vbTab & "35.0" & vbTab & "40.0" & vbTab & "45.0", Row("凝縮温度"))
        Assert.Equal(0S, G.gintHorL)                                        ' 単段は段の選択を持たない
        ' Speed from 1000 to 1200 in steps of 200 gives exactly two columns. Each value is written
        ' right-aligned with a leading space.
        Reply("frmRepeat", "_btnAct_0", "txtRpmS", "1000", "txtRpmE", "1200", "txtRpmD", "200")
        Menu(f, "mnuCalc").PerformClick()
        Assert.Equal("回転数" & vbTab & "[min-1]" & vbTab & " 1000" & vbTab & " 1200", Row("回転数"))
        Menu(f, "mnuSelectModel").PerformClick()
        Find(f, "txtRequiredRT").Text = "" : Raise(Find(f, "txtRequiredRT"), "Enter", EventArgs.Empty)    ' 空の欄に入っても落ちない
        Find(f, "txtRequiredRT").Text = "50"
        ' Fills cboSelectModel with candidate models for the required 50 typed above.
        ScrewJobsTests.Press(f, "_btnSelect_0")
        Dim cbo As ComboBox = Find(f, "cboSelectModel")
        Assert.Contains(cbo.Items.Cast(Of String), Function(s) s.StartsWith("4 HK x"))    ' HK は自分の気筒数で調べる
        ' Choosing the first candidate must set the shown model to 2K.
        cbo.SelectedIndex = 0
        Assert.Equal("2K", Find(f, "lblModelIndi").Text)
        f.Dispose()
        Dim h As Form = Open(1)                             ' 単機二段: 選んだ機種の気筒数を出し、出力メニューも選んだ機種で書く
        Type(h, "txtTc", "35") : Type(h, "txtTe", "-40")
        ScrewJobsTests.Press(h, "cmdCalc")
        Menu(h, "mnuSelectModel").PerformClick()
        Find(h, "txtRequiredRT").Text = "60"
        ScrewJobsTests.Press(h, "_btnSelect_0")
        cbo = Find(h, "cboSelectModel")
        ' FindIndex returns -1 when no "62 A x" entry exists. That clears the selection, and the
        ' cylinder check then fails.
        cbo.SelectedIndex = cbo.Items.Cast(Of String).ToList().FindIndex(Function(s) s.StartsWith("62 A x"))
        Assert.Equal("62", Trim(Find(h, "cboCyl").Text))
        ' mnuRTh writes the result using the chosen model, so the model row starts with 62A and a
        ' heating capacity row appears.
        Menu(h, "mnuRTh").PerformClick()
        Assert.StartsWith("機種" & vbTab & "62A", Row("機種"))
        Assert.Contains("加熱能力", Result())
        h.Dispose()
    End Sub

    ' 5. 設定ダイアログの値が次の計算結果を変える (L 形 4 気筒、過熱度 5 K)
    <Theory>
    <InlineData("mnuSh", "frmShSetting", "BtnOK", "TxtTtlDeg", "10", "過熱度" & vbTab & "[degC]" & vbTab & "10.0")>
    <InlineData("mnuDropPress", "frmDropPress", "_cmdAction_0", "txtDrPs", "0.01", "吸入圧力損失" & vbTab & "[MPaA]" & vbTab & "0.010")>
    <InlineData("mnuCoeff", "frmOptionFactor", "_cmdFactor_0", "txtEvF", "90", "<*TitleN ")>
    <InlineData("mnuGD2", "frmGD2", "cmdOK", "cboFlyWheel", "", "慣性モーメント J")>
    Public Sub SettingDialogsChangeTheNextResult(strMenu As String, strDialog As String, strButton As String, strBox As String, strValue As String, strExpected As String)
        Dim f As Form = Open(0)
        ' Series L with superheat 5 gives a baseline run whose result must not yet hold the
        ' expected text. That proves the text comes from the dialog's setting.
        CType(Find(f, "cboSeri"), ComboBox).Text = "L"
        Type(f, "txtTc", "35") : Type(f, "txtTe", "-10") : Type(f, "txtSh", "5")
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.DoesNotContain(strExpected, Result())
        ' Each data row names the menu that opens the dialog, the box to fill, its value and the
        ' confirming button.
        Reply(strDialog, strButton, strBox, strValue)
        Menu(f, strMenu).PerformClick()
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.Contains(strExpected, Result())
        f.Dispose()
        ' Puts the shared globals back to 1, 0 and False so later tests start from those values.
        G.gsngEvCoeff = 1 : G.gsngDrPs = 0 : G.gblnFlgGD2 = False
    End Sub

    ' 5. 設定メニュー: 油冷却器・弁・加熱能力・体積効率・性能地域・出力保護
    <Theory>
    <InlineData("_mnuOilCoolerType_1", "オイルクーラー: 直膨式")>
    <InlineData("_mnuValve_2", "機種" & vbTab & "2K-B")>
    <InlineData("mnuRTh", "加熱能力")>
    <InlineData("mnuEv", "体積効率")>
    <InlineData("_mnuPerformance_1", "< TitleU >")>
    <InlineData("mnuOutFormProtect", "出力保護を解除しています。")>
    Public Sub OptionMenusChangeTheResult(strMenu As String, strExpected As String)
        ' Same pattern as the dialog theory: the text must be absent in a plain run and present
        ' after one menu click and a recalculation.
        Dim f As Form = Open(0)
        Type(f, "txtTc", "35") : Type(f, "txtTe", "-10")
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.DoesNotContain(strExpected, Result())
        Menu(f, strMenu).PerformClick()
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.Contains(strExpected, Result())
        f.Dispose()
    End Sub
    ' 5. 起動トルク (印刷は PDF プリンタ stubs/pdf-printer へ、詳細を結果に)、サイドロード、電卓、カスタマイズ (次の画面の初期値)
    <Fact>
    Public Sub TorqueSideLoadCalculatorAndCustomize()
        Dim f As Form = Open(0)
        CType(Find(f, "cboSeri"), ComboBox).Text = "L"
        Type(f, "txtTc", "35") : Type(f, "txtTe", "-10")
        ' PDFs already in the folder are listed first, so only a file produced by this test can
        ' count as new.
        Dim strPdf As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim strOldPdf() As String = If(IO.Directory.Exists(strPdf), IO.Directory.GetFiles(strPdf, "*.pdf"), {})
        ' Inside the torque dialog the handlers run in order: print, then detail, then exit. Exit
        ' closes the dialog so the menu click returns.
        Boxes.Answer("frmRstrq", Sub(dlg)
                                     CType(dlg, R.frmRstrq).mnuPrint_Click(Nothing, Nothing)
                                     CType(dlg, R.frmRstrq).mnuDetail_Click(Nothing, Nothing)
                                     CType(dlg, R.frmRstrq).mnuExit_Click(Nothing, Nothing)
                                 End Sub)
        Menu(f, "mnuRSTrq").PerformClick()
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.StartsWith("To" & vbTab & "[N.m]" & vbTab, Row("To"))
        Dim strNewPdf() As String = {}
        For i As Integer = 1 To 300                             ' 印刷の列は後から PDF を書く
            ' Polls up to 300 times at 100 ms, about 30 seconds. A file counts only once its text
            ' ends with %%EOF, so a partly written PDF is ignored.
            If IO.Directory.Exists(strPdf) Then strNewPdf = IO.Directory.GetFiles(strPdf, "*.pdf").Except(strOldPdf).Where(Function(s) IO.File.ReadAllText(s).TrimEnd().EndsWith("%%EOF")).ToArray()
            If strNewPdf.Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Single(strNewPdf)
        ' Sets the detail switch back to off after the torque dialog's detail handler ran.
        R.gstrdetail = "off"
        ' Keys 1, 2, 0, 0 then Enter enter 1200, which the calculator returns to txtRpm.
        Boxes.Answer("frmInpCalc", Sub(dlg)
                                       For Each strKey As String In {"_btnNum_1", "_btnNum_2", "_btnNum_0", "_btnNum_0", "btnEnter"}
                                           ScrewJobsTests.Press(dlg, strKey)
                                       Next
                                   End Sub)
        Raise(Find(f, "lblRpm"), "DoubleClick", EventArgs.Empty)
        Assert.Equal("1200", Trim(Find(f, "txtRpm").Text))
        Dim strFiles() As String = {"datascus.dat", "datascusr1.dat"}
        ' Saves each customize file's text, or Nothing when it does not exist, for the restore
        ' loop after the checks.
        Dim strOld() As String = strFiles.Select(Function(s) If(IO.File.Exists(s), IO.File.ReadAllText(s), Nothing)).ToArray()
        Reply("frmCustomize", "_cmdCustomize_0", "txtTc", "30", "txtTe", "-15")
        Menu(f, "mnucustmize").PerformClick()
        f.Dispose()
        f = Open(0)
        ' The customized 30 and -15 come back on the next screen with one decimal.
        Assert.Equal({"30.0", "-15.0"}, {Find(f, "txtTc").Text, Find(f, "txtTe").Text})
        Boxes.Answer("frmInpCalc", Sub(dlg)
                                       CType(dlg, R.frmInpCalc).mnuRoundType_Click(CType(dlg, R.frmInpCalc)._mnuRoundType_0, Nothing)   ' 丸めなし
                                       ' With no rounding, 600, then _btnFunc_1, then 700 must
                                       ' give 1300, so _btnFunc_1 acts as addition here. Enter is
                                       ' pressed twice.
                                       For Each strKey As String In {"_btnNum_6", "_btnNum_0", "_btnNum_0", "_btnFunc_1", "_btnNum_7", "_btnNum_0", "_btnNum_0", "btnEnter", "btnEnter"}
                                           ScrewJobsTests.Press(dlg, strKey)
                                       Next
                                   End Sub)
        Raise(Find(f, "lblRpm"), "DoubleClick", EventArgs.Empty)
        Assert.Equal("1300", Trim(Find(f, "txtRpm").Text))
        f.Dispose()
        For i As Integer = 0 To 1                               ' カスタマイズのファイルを元に戻す
            If strOld(i) Is Nothing Then IO.File.Delete(strFiles(i)) Else IO.File.WriteAllText(strFiles(i), strOld(i))
        Next
        Dim h As Form = Open(1)
        Type(h, "txtTc", "35") : Type(h, "txtTe", "-40")
        ' Side load 10 kW must appear with two decimals as 10.00 in the result.
        Reply("frmSideLoad", "_cmdSL_0", "txtSL", "10")
        Menu(h, "mnuSideLoad").PerformClick()
        ScrewJobsTests.Press(h, "cmdCalc")
        Assert.Equal("サイドロード熱量" & vbTab & "[kW]" & vbTab & "10.00", Row("サイドロード熱量"))
        h.Dispose()
        ' Clears the side-load global so later results do not carry it.
        G.gsngCSL = 0
    End Sub

    ' 5. 初期ファイル設定: 解説ページを RecipW.dat に足し、開き直して題と本文を読む (日本語の Windows と同じ
    ' 文字コード 932 で書く)
    <Fact>
    Public Sub InitialFileKeepsManualPages()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is switched before opening the screen and restored only after both
        ' dialogs have run.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        Dim f As Form = Open(0)
        ' Mod binds tighter than &, so a number from 0 to 999 is appended to the title. This makes
        ' repeated runs less likely to reuse an existing page.
        Dim strTitle As String = "選定の手順" & Now.Ticks Mod 1000
        Dim strTotal() As String = {"", ""}
        Boxes.Answer("frmIniFile", Sub(dlg)
                                       ' The record count is read before and after the delete
                                       ' button, so the later assertion can show that deleting
                                       ' right after opening removes nothing.
                                       strTotal(0) = Trim(Find(dlg, "lblTotalRec").Text)
                                       ScrewJobsTests.Press(dlg, "_btnManu_2")          ' 開いた直後の削除は設定の記録 1 を消さない
                                       strTotal(1) = Trim(Find(dlg, "lblTotalRec").Text)
                                       Find(dlg, "cboTitl").Text = strTitle
                                       Find(dlg, "txtManu").Text = "所要能力から機種を探す。"
                                       ' Stores the new page under the title; _btnFile_1 is the
                                       ' last press in both answers.
                                       ScrewJobsTests.Press(dlg, "_btnManu_0")
                                       ScrewJobsTests.Press(dlg, "_btnFile_1")
                                   End Sub)
        Menu(f, "mnuInitFile").PerformClick()
        Dim strText As String = ""
        Boxes.Answer("frmIniFile", Sub(dlg)
                                       Find(dlg, "cboTitl").Text = strTitle
                                       ' btnDisp loads the body for the typed title into txtManu,
                                       ' which is read before the dialog ends.
                                       ScrewJobsTests.Press(dlg, "btnDisp")
                                       strText = Find(dlg, "txtManu").Text
                                       ScrewJobsTests.Press(dlg, "_btnFile_1")
                                   End Sub)
        Menu(f, "mnuInitFile").PerformClick()
        Threading.Thread.CurrentThread.CurrentCulture = culture
        Assert.Equal(strTotal(0), strTotal(1))
        Assert.Equal("所要能力から機種を探す。", Trim(strText))
        f.Dispose()
    End Sub

    ' 5. CO2 超臨界 (Refprop、ガスクーラー): FI 単位でも過熱度・ピンチ温度差は温度差として換算する
    <Fact>
    Public Sub GasCoolerInFahrenheitKeepsTemperatureDifferences()
        Dim f As Form = Open(0, "Ejpn_Wjpn_Pjpn_Umyk_Lfac")
        ' Switches to the Fahrenheit unit system; UnitSystemsAndScreenSwitching shows 35 becoming
        ' 95.0 under this item.
        Menu(f, "_mnuUnit_2").PerformClick()
        Reply("frmRefprop", "ok")
        Menu(f, "mnuRefprop").PerformClick()
        ' The gas-cooler answer is registered before the refrigerant and temperature inputs. The
        ' 5.4 F pinch difference is stored as 3.0 K (5.4 / 1.8).
        Reply("frmGusCooler", "_cmdFactor_0", "txtTpinch", "5.4")
        CType(Find(f, "cboRef"), ComboBox).Text = "CO2"
        CType(Find(f, "cboSeri"), ComboBox).Text = "HT"
        ' In Fahrenheit, 14 is -10 °C and 95 is 35 °C.
        Type(f, "txtTe", "14") : Type(f, "txtTc", "95")
        Assert.True(G.gflgSuperCritical)
        Assert.Equal(3.0, G.gsngdTPinch, 3)
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.Equal("過熱度" & vbTab & "[F]" & vbTab & "9.0", Row("過熱度"))     ' 既定の 5 K
        Boxes.Answer("frmGusCooler", Sub(dlg)
                                         Type(dlg, "txtTpinch", "7.2")                   ' 離れても F の温度差のまま
                                         CType(Find(dlg, "_OptiPd_1"), RadioButton).Checked = True   ' ピンチ温度を設定
                                         ScrewJobsTests.Press(dlg, "_cmdFactor_0")
                                     End Sub)
        Menu(f, "mnuGCSet").PerformClick()
        ' 7.2 F as a temperature difference is 4.0 K (7.2 / 1.8); it is not converted as an
        ' absolute temperature.
        Assert.Equal(4.0, G.gsngdTPinch, 3)
        ScrewJobsTests.Press(f, "cmdCalc")                      ' 結果の温度差も F の温度差 (既定の接近 5 K)
        Assert.Equal("加熱器ピンチ温度差" & vbTab & "[F]" & vbTab & "7.2", Row("加熱器ピンチ温度差"))
        ' The default 5 K approach shows as 9.0 F (5 × 1.8).
        Assert.Equal("加熱器アプローチ温度差" & vbTab & "[F]" & vbTab & "9.0", Row("加熱器アプローチ温度差"))
        ' Refprop is turned off and SI restored so neither setting leaks into other tests.
        Menu(f, "mnuRefprop").PerformClick()
        Menu(f, "_mnuUnit_0").PerformClick()
        f.Dispose()
    End Sub

    ' 6. 単位系 SI/GI/FI の切替と、画面どうし・スクリューへの切替
    <Fact>
    Public Sub UnitSystemsAndScreenSwitching()
        For i As Integer = 2 To 0 Step -1                     ' 計算できなかった (Tc = Te) 直後の切替
            Dim h As Form = Open(i)
            ScrewJobsTests.Press(h, "cmdCalc")
            ' Screen 2 is skipped here; the model-search step runs only on screens 0 and 1.
            If i < 2 Then                                       ' 機種検索の必要冷凍能力は単位を換えても利用者の値のまま
                Menu(h, "mnuSelectModel").PerformClick()
                Find(h, "txtRequiredRT").Text = "100"
                Menu(h, "_mnuUnit_1").PerformClick()
                Assert.InRange(Val(Find(h, "txtRequiredRT").Text), 85.9, 86.1)    ' 100 kW = 86.0 Mcal/h
            End If
            ' Fahrenheit then SI, straight after the failed calculation, must not throw.
            Menu(h, "_mnuUnit_2").PerformClick()
            Menu(h, "_mnuUnit_0").PerformClick()
            h.Dispose()
        Next
        Dim f As Form = Open(0)
        ScrewJobsTests.Press(f, "cmdCalc")
        Type(f, "txtTc", "35") : Type(f, "txtTe", "-10")
        ScrewJobsTests.Press(f, "cmdCalc")
        Dim dblKw As Double = Val(Find(f, "lblRTIndi").Text)
        Menu(f, "_mnuUnit_2").PerformClick()
        ' 35 °C × 1.8 + 32 = 95.0 °F.
        Assert.Equal("95.0", Find(f, "txtTc").Text)
        ' A capacity ratio near 3.41 means the shown value switched from kW to kBTU/H.
        Assert.InRange(Val(Find(f, "lblRTIndi").Text) / dblKw, 3.41, 3.42)      ' kBTU/H
        Menu(f, "_mnuUnit_1").PerformClick()
        ' A ratio near 0.86 matches kW to Mcal/h, the same factor as the 100 to 86 check above.
        Assert.InRange(Val(Find(f, "lblRTIndi").Text) / dblKw, 0.855, 0.865)    ' Mcal/h
        Menu(f, "_mnuUnit_0").PerformClick()
        Menu(f, "mnuReCom").PerformClick()
        Assert.True(G.frmReCom_1.Visible And Not f.Visible)
        ' The switch handlers are called directly on the global forms. Each must show the next
        ' screen and hide the current one.
        G.frmReCom_1.mnuReSepa_Click(Nothing, Nothing)
        Assert.True(G.frmReSepa_1.Visible And Not G.frmReCom_1.Visible)
        G.frmReSepa_1.mnuScrew_Click(Nothing, Nothing)
        Assert.True(Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart.Visible)
        Global.CalroLio.My.MyProject.Forms.CalroLio_SCREWW_frmStart.Hide()
        G.frmReSepa_1.Dispose()
    End Sub

    ' 7. 版の門 (Umyk): F5 で合言葉の画面が開き、違う合言葉では設定画面は開かない。設定画面 (門の先) の
    ' 自動計算の選択は RecipW.dat に残り、開始画面が読み戻す。Upcg 版では F5 は何もしない
    <Fact>
    Public Sub EditionGateAndInitialSettings()
        ' Opens and closes a screen only to bring the Recip start screen up under the Upcg
        ' edition.
        Open(0, "Ejpn_Wjpn_Pjpn_Upcg_Lfac").Dispose()
        Recip.Show()
        Dim blnAsked As Boolean = False
        Boxes.Answer("frmPWord", Sub(dlg)
                                     blnAsked = True
                                     Find(dlg, "txtPassWord").Text = "wrong"
                                     ScrewJobsTests.Press(dlg, "_btnAct_0")
                                 End Sub)
        ' Any settings dialog reached here is closed at once.
        Boxes.Answer("frmIniFile", Sub(dlg) dlg.Close())
        Dim F5 As New KeyEventArgs(Keys.F5)
        Raise(Recip, "KeyDown", F5)
        ' Under Upcg, F5 must not open the password dialog.
        Assert.False(blnAsked)
        ' The edition is changed on the global without reopening, so the next F5 uses the new
        ' value.
        C.gstrEdition = "Ejpn_Wjpn_Pjpn_Umyk_Lfac"
        Raise(Recip, "KeyDown", F5)
        Assert.True(blnAsked)
        ' A wrong password leaves the password flag at 0, so the settings dialog is not reached.
        Assert.Equal(0S, R.gflgPword)
        Boxes.Answer("frmIniFile", Sub(dlg)
                                       CType(Find(dlg, "_optCalc_0"), RadioButton).Checked = True
                                       ScrewJobsTests.Press(dlg, "_btnFile_0")
                                   End Sub)
        ' gintInitFile is set before the settings dialog is constructed and shown directly. The
        ' registered answer then selects _optCalc_0 and saves with _btnFile_0.
        R.gintInitFile = 10
        Dim ini As New R.frmIniFile
        ini.ShowDialog()
        ' Hiding and showing the start screen makes it read the saved choice back into gflgCalc.
        Recip.Hide() : Recip.Show()
        Assert.Equal(-1S, G.gflgCalc)
        ' Resets automatic calculation after the check.
        G.gflgCalc = 0
        R.basRECIPW.modEnvironmentWordPerformance()
        Recip.Hide()
    End Sub

    ' 2. 使用範囲: 範囲外の吐出圧力・回転数は限界値に直され、保護解除で計算すると回転数の限界の言葉が結果に入る
    <Fact>
    Public Sub OutOfRangeSpeedAndPressureAreLimited()
        ' Screen 0 returns the frmResin form, so its boxes are reached as fields below.
        Dim f As R.frmResin = Open(0)
        Type(f, "txtTe", "-10") : Type(f, "txtTc", "60")        ' NH3 60 °C は K の最高吐出圧力を超える
        ' Only a range is checked, since the exact limit is not fixed here.
        Assert.InRange(Val(f.txtTc.Text), 45, 55)
        Type(f, "txtRpm", "2500")
        ' A speed of 2500 is cut to the 1800 limit while protection is on.
        Assert.Equal("1800", Trim(f.txtRpm.Text))
        ' With protection released, 2500 is kept, and the result must contain the word the word
        ' file gives for 224.
        Menu(f, "mnuProtect").PerformClick()
        Type(f, "txtRpm", "2500")
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.Equal("2500", Trim(f.txtRpm.Text))
        Assert.Contains(R.basRECIPW.modWordReading(G.gstrMainWordFile, 224), Result())
        f.cboSeri.Text = "M" : f.cboCyl.Text = "4" : Type(f, "txtRpm", "500")   ' M の低速の言葉は印付きの文字でなく数で見る
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.Contains(R.basRECIPW.modWordReading(G.gstrMainWordFile, 277), Result())
        f.Dispose()
    End Sub

    ' 2. 計算できない点: 単段は致命的エラーで結果を出さず、二段は計算不能 (52 = 0) の列に印を書く
    <Fact>
    Public Sub ImpossiblePointsAreReported()
        Dim f As Form = Open(0)
        Type(f, "txtTe", "-60") : Type(f, "txtTc", "45")         ' 圧力比が大きすぎて体積効率がない
        ScrewJobsTests.Press(f, "cmdCalc")
        Assert.True(G.gblnFlgFatalErr)
        ' After a fatal error the capacity label stays empty.
        Assert.Equal("", Find(f, "lblRTIndi").Text)
        f.Dispose()
        Dim h As Form = Open(1)
        Type(h, "txtTe", "-40") : Type(h, "txtTc", "35") : Type(h, "txtScm", "60")   ' 中間冷却器で過冷却できない
        ScrewJobsTests.Press(h, "cmdCalc")
        ' The two-stage case is not fatal; it marks its impossible column and keeps the message
        ' text.
        Assert.False(G.gblnFlgFatalErr)
        Assert.Contains(vbTab & "XXXXX", Result())               ' 計算不能の列の印
        Assert.Contains(R.basRECIPW.modWordReading(G.gstrMainWordFile, 257), Result())   ' 計算不能の言葉も残る
        h.Dispose()
        h = Open(2)                                              ' 組合せ二段は計算不能の言葉を結果に残す
        Type(h, "txtTe", "-40") : Type(h, "txtTc", "35") : Type(h, "txtScm", "80")
        ScrewJobsTests.Press(h, "cmdCalc")
        Assert.Contains(R.basRECIPW.modWordReading(G.gstrMainWordFile, 257), Result())
        h.Dispose()
    End Sub
End Class
