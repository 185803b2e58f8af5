' Drives the compressor-recommendation form's selection, cylinder, load and unit controls. The
' selection button does one of two things. It can walk the series and cylinder counts supplied by
' gobjRar4, solve for the speed at which each candidate just meets the required capacity, and list
' every candidate that converges and passes the limit checks. Or it can commit the series,
' cylinder count and speed typed into the form. The other handlers keep shared state (mintCyl,
' mintLoad, msngRpm and the stored power and pressures) in step with the combo boxes, and rerun
' cmdCalc_Click when automatic recalculation is on (gflgCalc = -1).
Option Strict Off
Option Explicit On

Imports ATLRar1071
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form

	Public WithEvents cmdCalc As System.Windows.Forms.Button
    ''' <summary>
    ''' Power Packs line shapes drawn on the form, declared WithEvents so their events can be bound
    ''' with Handles clauses.
    ''' </summary>
    Public WithEvents linCongas As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsHint As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrs As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linEvaA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linConA As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linInt As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGc As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents limGb As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linGa As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsHgas As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents linPrsL As Microsoft.VisualBasic.PowerPacks.LineShape

    '仕様欄より"MODEL"クリック(コンプ選定)
	Private Sub btnSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnSelect_0.Click, _btnSelect_1.Click
		' Index tells the two buttons apart: 0 runs the search and 1 commits the typed machine;
		' any other sender falls through to 0.
		Dim Index As Short = 0
        If eventSender Is _btnSelect_0 Then
            Index = 0
        ElseIf eventSender Is _btnSelect_1 Then
            Index = 1
        End If
        Dim ErrFlag, i, J As Short
        Dim MinRpm, StdRpm, MaxRpm, Dt2min, Dt2, Dt2L, Ztemp As Single
        Dim cntModel As Short
        Dim MaxSeri As Short
        Dim MaxCyl As Short
        Dim chkSeri As Short
        Dim ShowModel As Short
		Dim strDummy, TempStr As String

		strDummy = String.Empty

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' From here any runtime error jumps to CalcComp_Exit, so a failure partway through the
        ' search still reports the models found so far and resets mstrSeri and mintCyl.
        On Error GoTo CalcComp_Exit
        Select Case Index
            Case 0 '選定一覧 ←クリック

                '2007/09/17  Recipw.exe より移植
                If cboRequiredRT.Text = "" Then cboRequiredRT.Text = "0"
                ' The required capacity is converted out of the unit chosen in cboRequiredRT. A
                ' zero or negative result stops the search before any series is read.
                Dt2min = CalcUnitCh_Heat(Trim(cboRequiredRT.Text), txtRequiredRT.Text)
                If Dt2min <= 0 Then
                    If gblnFlgRetrieve Then
                        MsgBox(modWordReading(gstrMainWordFile, 258), , "RECIPW")
                    End If
                    txtRequiredRT.Focus()
                    txtRequiredRT.Text = "0"
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


                ' chkSeri is passed to every RecomSeriesEntry and RecomCylEntry call, so the
                ' series names and cylinder lists come from the same set (old series when -1).
                If mnuOldSeries.Checked = True Then
                    chkSeri = -1
                Else
                    chkSeri = 0
                End If
                ' The load is fixed at 100 for the whole search, so every candidate is evaluated
                ' under the same load.
                mintLoad = 100
                cboLoad.Text = Str(mintLoad)
                ' Index 0 returns the number of entries in strDummy, and indexes 1 to that count
                ' return the entries themselves; RecomCylEntry below follows the same pattern.
                gobjRar4.RecomSeriesEntry(chkSeri, 0, strDummy)
                MaxSeri = Val(strDummy)
                mintCalcCount = 0
                cboSelectModel.Items.Clear()
                For J = 1 To MaxSeri  '①Recomseriesentry
                    gobjRar4.RecomSeriesEntry(chkSeri, J, strDummy)
                    mstrSeri = strDummy

                    If _mnuValve_1.Checked = True Then
                        mflgBooster = 0
                    Else
                        mflgBooster = -1
                    End If
                    frmOilCoolerSetting()

                    '2007.09.18 追加 ここから
                    gobjRar4.RecomCylEntry(chkSeri, mstrSeri, 0, strDummy)
                    MaxCyl = Val(strDummy)
                    For i = 1 To MaxCyl
                        gobjRar4.RecomCylEntry(chkSeri, mstrSeri, i, strDummy) '②Recomcylentry
                        mintCyl = Val(strDummy)
                        If mnuProtect.Checked = False Then
                            ' When the model check returns 0, Exit For abandons the rest of this
                            ' series' cylinder counts, but the series loop carries on.
                            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, ShowModel)
                            If ShowModel = 0 Then Exit For
                        End If

                        ' The speeds 1000 and 1500 are the two starting points of the secant
                        ' search, and the first calculation runs at the upper one.
                        MinRpm = 1000 : MaxRpm = 1500
                        msngRpm = MaxRpm '2007.09.19 修正
                        ' CompNidan works on Inouts, so form state is moved in before the call and
                        ' the results are moved back after it. msngRT and mflgNotCalc are valid
                        ' only after frmReplaceValue.
                        Call frmReplaceArray()
                        gobjRar1.CompNidan(Inouts) '入力値を判定
                        Call frmReplaceValue()
                        ' mflgNotCalc = 0 means there was no result at 1500, so this cylinder
                        ' count gets no list entry.
                        If mflgNotCalc = 0 Then
                        Else
                            ' Dt2 is the capacity surplus over the requirement at the older speed
                            ' point. It is positive when that speed already exceeds the
                            ' requirement.
                            Dt2 = msngRT - Dt2min

                            For cntModel = 1 To 30
                                msngRpm = MinRpm '2007.09.19  修正
                                Call frmReplaceArray() '   入力変数移動
                                gobjRar1.CompNidan(Inouts) '入力値を判定
                                Call frmReplaceValue() '   入力変数移動
                                If mflgNotCalc = 0 Then GoTo NextCyl      '計算不可なら次の機種へ
                                Dt2L = msngRT - Dt2min '2007.10.18 Recip.exeより
                                StdRpm = MinRpm
                                ' This is a secant step toward the speed where surplus is zero.
                                ' For example, with Max 1500 and Dt2 +20, and Min 1000 and Dt2L
                                ' -10, the next speed is (1500*-10 - 1000*20)/(-10-20) = 1166.67.
                                MinRpm = (MaxRpm * Dt2L - MinRpm * Dt2) / (Dt2L - Dt2) '2007.10.18 Recip.exeより
                                ' The search converges when the new speed is within 0.01% of the
                                ' one just evaluated. If all 30 passes run without converging,
                                ' cntModel ends at 31 and the check before listing drops the
                                ' model.
                                If Math.Abs(MinRpm - StdRpm) <= Math.Abs(0.0001 * MinRpm) Then Exit For
                                ' The point just evaluated becomes the older point for the next
                                ' secant step.
                                MaxRpm = StdRpm
                                Dt2 = Dt2L '2007.10.18 Recip.exeより

                            Next cntModel

                            ' ErrFlag -1 means the candidate passes, and any check that fails sets
                            ' it to 0. With mnuProtect checked no check runs, so every converged
                            ' candidate is listed.
                            ErrFlag = -1

                            ' The checks stop at the first failure by jumping to LimitChk_End.
                            ' They use msngRpm, which is the last speed actually calculated
                            ' (StdRpm), along with that calculation's pressures and temperatures.
                            If mnuProtect.Checked = False Then
                                'Pumpの選定範囲チェック
                                gobjRar2.RcCompLimitChk("Rpm", ErrFlag, msngRpm, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End

                                '使用範囲チェック@MODELチェック
                                gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, ErrFlag)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Head", ErrFlag, msngPm, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Ps", ErrFlag, msngPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Pd", ErrFlag, msngPd, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Pd-Ps", ErrFlag, msngPd - msngPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                ' Both ratio checks use the "Pd/Ps" limit: first Pd/Pm, then
                                ' Pm/Ps. The two "Td" checks likewise test msngT2 and then msngT2L
                                ' against one limit.
                                gobjRar2.RcCompLimitChk("Pd/Ps", ErrFlag, msngPd / msngPm, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Pd/Ps", ErrFlag, msngPm / msngPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Td", ErrFlag, msngT2, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                gobjRar2.RcCompLimitChk("Td", ErrFlag, msngT2L, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                ' 吐出し温度しきい値
                                Ztemp = gobjRefrigerant.Ztemp(mstrRef, msngPd)
                                ' The Tdmin floor comes from the refrigerant at discharge pressure
                                ' msngPd for msngT2, and is recomputed at msngPm for msngT2L.
                                gobjRar2.RcCompLimitChk("Tdmin", ErrFlag, msngT2, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), Ztemp)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                Ztemp = gobjRefrigerant.Ztemp(mstrRef, msngPm)
                                gobjRar2.RcCompLimitChk("Tdmin", ErrFlag, msngT2L, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), Ztemp)
                                If ErrFlag = 0 Then GoTo LimitChk_End
                                '吐出し温度しきい値
LimitChk_End:
                            End If

                            ' For example, a candidate that converged on pass 4 with no failed
                            ' check is listed, while one with cntModel = 31 or ErrFlag = 0 is not.
                            If cntModel <= 30 And ErrFlag = -1 Then
                                mintCalcCount = mintCalcCount + 1
                                ' The speed shown is rounded to tens. For example, 1166.67 gives
                                ' Int(117.567) = 117, shown as 1170, while 1160.9 gives
                                ' Int(116.99) = 116, shown as 1160.
                                TempStr = Trim(Str(mintCyl)) & " " & Trim(mstrSeri) & " x " & Trim(Str(Int(MinRpm / 10 + 0.9) * 10)) & " min-1"
                                cboSelectModel.Items.Add((TempStr))
                            End If
                        End If  'フラグ調査
                        '2007.09.18 追加 ここまで
NextCyl:
                    Next i '台数

                Next J 'シリーズ

' This label is reached both after the loops finish and from the error handler, so the result
' summary is always written.
CalcComp_Exit:
                '選定台数算出
                If mintCalcCount = 0 Then
                    cboSelectModel.Text = modWordReading(gstrMainWordFile, 91) 'に適合するコンプレッサーが有りません'
                    lblSelectModel.Enabled = True
                    txtRequiredRT.Focus()
                Else
                    lblSelectModel.Enabled = True
                    cboSelectModel.Text = Str(mintCalcCount) & modWordReading(gstrMainWordFile, 92) '80からに変更 2008/04/21
                End If
                '2007.10.19  Retにより転記処理を移動
                cboSelectModel.Enabled = True
                'Comp選定処理終了

                mstrSeri = "Select"
                ' Clearing the series and cylinder after the search means no candidate is left as
                ' the current machine, and a later cboCyl change always differs from 0.
                mintCyl = 0

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case 1
                fraSelect.Visible = False
                fraComp.Visible = True
                mstrSeri = Trim(cboSeri.Text)
                mintCyl = Val(cboCyl.Text)
                msngRpm = CSng(txtRpm.Text)
                ' CShort(True) is -1, which matches the gflgCalc = -1 tests that trigger automatic
                ' recalculation.
                gflgCalc = CShort(mnuCbtn.Checked)
                mnuCbtn.Enabled = True
                mnuCalc.Enabled = True
                mnuSelectModel.Checked = False

        End Select

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub


    '機種が変更された.
    Private Sub cboCyl_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCyl.SelectedIndexChanged
        Dim tmpCyl As Short
        Dim ErrFlag As Short

        ' CShort throws if the combo text is not numeric.
        tmpCyl = CShort(cboCyl.Text)

        '変更がある時のみ自動再計算
        If mintCyl = tmpCyl Then Exit Sub
        ' ON ERROR資料画面解除
        Call frmResultFalse()
        ' OLE color 0 is black, which resets any highlight on the speed box.
        txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0&)

        If mnuProtect.Checked = False Then
            cboCyl_SelectedIndexChanged_sC_RefModelChk(ErrFlag, tmpCyl)
            ' When the model check fails, the handler exits before mintCyl is updated, so the
            ' previous cylinder count stays current.
            If ErrFlag = 0 Then Exit Sub
        End If

        mintCyl = tmpCyl 'グロ-バル変数へ値を受け渡す
        'Loadのコントロール設定処理はDEFAULT SUBへ
        Call RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        ' mintLoad is read only after RcLoadCboSetting has refilled cboLoad for the new cylinder
        ' count.
        mintLoad = CShort(cboLoad.Text)
        '回転数設定
        Call modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, Mid(gintInitFile, 2, 1), 0)
        If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs)   '自動再計算
    End Sub
    '''''''''''''''''  フォーム DEFAULT　関数 ''''''''''''
    Sub cboCyl_SelectedIndexChanged_sC_RefModelChk(ByRef flgErr As Short, ByRef tmpCyl As Short)

        '使用範囲チェック@MODELチェック
        gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, tmpCyl, flgErr)
        ' flgErr = 0 means the model check failed. The message is shown only when gblnFlgRetrieve
        ' is set.
        If flgErr = 0 Then
            If gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 254), , "RECIPW")
            End If
        End If
    End Sub

    Private Sub cboCyl_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCyl.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' modClickErr can set KeyAscii to 0 to reject a key. Handled then stops the combo from
        ' receiving the character. The other KeyPress handlers below work the same way.
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    'KW単位前から入力変更
    Private Sub cboKW_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKW.SelectedIndexChanged
        Dim UnitStr As String
        UnitStr = Trim(cboKW.Text)
        ' The label is always rebuilt from the stored msngKw, so switching units back and forth
        ' never accumulates rounding from the displayed text.
        lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(UnitStr, msngKw), "Off", UnitStr)
    End Sub


    Private Sub cboKW_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboKW.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboLoad_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoad.SelectedIndexChanged
        ' When the load is unchanged, the handler exits so that results are not cleared and no
        ' recalculation runs.
        If mintLoad = CSng(cboLoad.Text) Then
            Exit Sub
        Else
            Call frmResultFalse()
            mintLoad = Val(cboLoad.Text)
            If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs)   '自動再計算
        End If
    End Sub

    Private Sub cboLoad_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboLoad.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '吸入圧力単位前から入力変更
    Private Sub cboPc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPc.SelectedIndexChanged
        Dim UnitStr As String
        UnitStr = Trim(cboPc.Text)
        ' As with power, the stored msngPc is reconverted to the newly chosen unit. cboPe and
        ' cboPm do the same for msngPe and msngPm.
        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(UnitStr, msngPc), "Off", UnitStr)
    End Sub
    Private Sub cboPc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '蒸発圧力単位前から入力変更
    Private Sub cboPe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPe.SelectedIndexChanged
        Dim UnitStr As String
        UnitStr = Trim(cboPe.Text)
        ' Only the display of txtPe changes; msngPe keeps its stored value.
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(UnitStr, msngPe), "Off", UnitStr)
    End Sub
    Private Sub cboPe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPe.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    '凝縮圧力単位前から入力変更
    Private Sub cboPm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPm.SelectedIndexChanged
        Dim UnitStr As String
        UnitStr = Trim(cboPm.Text)
        '2008/02/15 tempPm　msngpmへ変更
        lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(UnitStr, msngPm), "Off", UnitStr)
    End Sub
    Private Sub cboPm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
End Namespace
