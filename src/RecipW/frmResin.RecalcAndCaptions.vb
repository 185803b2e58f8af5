' Runs the resin form's calculation and keeps the compressor combo boxes, right-click handling and
' captions in step with it. cmdCalc_Change checks the selected refrigerant and model, gives the
' REFPROP flag and version to gobjRefrigerant and the five gobjRar objects, and can recompute Pc
' for the supercritical gas cooler case. It then runs tandan on Inouts, fills and writes the
' result arrays, and shows model, OC type, RT and kW in the chosen units. Changing cboCyl refills
' the load list, and changing the load reruns the calculation when gflgCalc is -1. The fields
' mintCyl, mintLoad, mstrRef and mstrSeri carry the current selection between these methods.
Option Strict Off
Option Explicit On

Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    Private Sub cmdCalc_Change()

        '受渡変数の定義------------------------------------------------------
        Dim strKwUnit As String = String.Empty '計算機能
        Dim strModel As String = String.Empty '計算機能
        Dim strRtUnit As String = String.Empty	   '計算機能

        ' RcRefModelChk fills intRefChk, and a value of 0 stops the run. Each early exit in this
        ' method restores the default cursor first, or the wait cursor set below would stay on.
        Dim intRefChk As Short	'計算機能

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Results are hidden and text boxes reset before any check, so a stopped run shows no
        ' earlier figures.
        frmResultFalse()

        'Textbox初期化
        frmTxtInitialize()

        'データチェック部-----------------------------------------------------
        If mnuProtect.Checked = False Then
            ' 冷媒のチェック
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intRefChk)
            If intRefChk = 0 Then System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            If intRefChk = 0 Then Exit Sub
        End If
        ' In supercritical mode the HT series calculates only with REFPROP enabled. Otherwise the
        ' method returns with no message.
        If gflgSuperCritical And (mstrSeri = "HT") Then
            If gflgRefprop = False Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' Booster and oil cooler settings are applied only after the checks pass and before the
        ' calculation.
        frmflgBoosterSetting()
        frmflgOilCoolerSetting()
        ''データチェック部

        ' refpropの設定を計算部に転送する
        If gflgRefprop Then
            ' gobjRefrigerant and all five gobjRar objects receive one flag value. The version
            ' goes from gintRefpVer through gintRefpropVer to each of them.
            With gobjRefrigerant
                .FlgRefprop = True
                gobjRar1.FlgRefprop = .FlgRefprop
                gobjRar2.FlgRefprop = .FlgRefprop
                gobjRar3.FlgRefprop = .FlgRefprop
                gobjRar4.FlgRefprop = .FlgRefprop
                gobjRar5.FlgRefprop = .FlgRefprop
            End With

            With gobjRefrigerant
                gintRefpropVer = gintRefpVer
                .intRefpropVer = gintRefpropVer
                gobjRar1.intRefpropVer = .intRefpropVer
                gobjRar2.intRefpropVer = .intRefpropVer
                gobjRar3.intRefpropVer = .intRefpropVer
                gobjRar4.intRefpropVer = .intRefpropVer
                gobjRar5.intRefpropVer = .intRefpropVer
            End With
        Else
            ' With REFPROP off only the flag is cleared, and the version fields keep whatever they
            ' last held.
            If gflgRefprop = False Then
                With gobjRefrigerant
                    .FlgRefprop = False
                    gobjRar1.FlgRefprop = .FlgRefprop
                    gobjRar2.FlgRefprop = .FlgRefprop
                    gobjRar3.FlgRefprop = .FlgRefprop
                    gobjRar4.FlgRefprop = .FlgRefprop
                    gobjRar5.FlgRefprop = .FlgRefprop
                End With
            End If
        End If

        If gflgSuperCritical Then
            ' When the gas cooler pinch temperature is an input, msngPc is recomputed from the
            ' pressure drop values. It is then shown in txtPc, converted to the unit in cboPc and
            ' rounded for it.
            If gflgGCPinchTempInput Then
                'CO2ガスクーラ圧損変化による入力条件　更新(Pc計算実施)
                basRECIPW.modCo2GusCoolerPdcla(mstrRef, msngDrPd, msngDrPs, msngSh, msngTe, msngPe, msngPc)
                txtPc.Text = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres(Trim(cboPc.Text), msngPc), "Off", Trim(cboPc.Text))
                If gblnFlgFatalErr Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        ' tandan runs on Inouts between frmReplaceArray and frmReplaceValue. gblnFlgFatalErr is
        ' tested only after all three, so frmReplaceValue runs even on a fatal error.
        frmReplaceArray()

        gobjRar1.tandan(Inouts)
        frmReplaceValue()

        If gblnFlgFatalErr Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' One calculation is passed to frmResultArraySetting. ReDim without Preserve discards
        ' earlier results: (1, 33) gives 2 by 34 elements and (1, 2) gives 2 by 3.
        mintCalcCount = 1

        '配列再定義
        ReDim msngResult(1, 33)
        ReDim msngResultmsg(1, 2)
        frmResultArraySetting(mintCalcCount)

        ' frmResultFileOut runs before the error test, so it is called whether or not the results
        ' are displayed.
        frmResultFileOut()

        'エラーがある場合 (mflgTotalErr = 0)
        If mflgTotalErr = 0 And mnuProtect.Checked = False Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Else    '機種表示

            lblModelIndi.Text = mstrModel

            'OC形式表示
            lblOcIndi.Text = basRECIPW.modOcTyp(mflgDXOC, mflgWOC)

            strRtUnit = Trim(cboRT.Text)
            strKwUnit = Trim(cboKW.Text)

            ' RT and kW are converted from their internal values to the units chosen in cboRT and
            ' cboKW, then rounded and formatted for those units.
            lblRTIndi.Text = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(strRtUnit, msngRT), "Off", strRtUnit)
            lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strKwUnit, msngKw), "Off", strKwUnit)

            frmResultTrue()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub	   ' Fin of cmdCalc_Change

    ''' <summary>
    ''' Selects the cboCyl entry whose text equals mintCyl and runs the change handler, which
    ''' overwrites both fields. It then restores mintCyl and mintLoad as saved on entry. Example:
    ''' with mintCyl 4 and mintLoad 50, item "4" is selected and the handler sets mintLoad from the
    ''' refilled load list, then both go back to 4 and 50. Equals compares each item with a string,
    ''' so only string items can match. With no match nothing changes.
    ''' </summary>
    Private Sub ChangeCboCyl()

        ':インスタンス選択変更時、RPM、Load設定を一時保存する.(IDW)*********
        Dim tempCyl As Short
        Dim tempLoad As Short
        tempCyl = mintCyl
        tempLoad = mintLoad

        Dim i As Integer

        For i = 0 To cboCyl.Items.Count - 1
            If cboCyl.Items.Item(i).Equals(CStr(mintCyl)) Then
                ' CShort throws if cboCyl.Text is not numeric. The value is set back two lines
                ' later.
                mintCyl = CShort(cboCyl.Text)
                cboCyl.SelectedIndex = i
                mintCyl = tempCyl
                cboCyl_SelectedIndexChanged_Event()
                Exit For
            End If
        Next i
        mintCyl = tempCyl
        mintLoad = tempLoad
    End Sub


    ''' <summary>
    ''' Parses cboCyl.Text with CShort, so non-numeric text raises an exception. It hides results
    ''' and resets the rpm text to black (OLE color 0). It then refills cboLoad for the current
    ''' refrigerant, series and count, and takes mintLoad from the new load text before the error
    ''' check runs.
    ''' </summary>
    Private Sub cboCyl_SelectedIndexChanged_Event()
        Dim intGenCyl As Short

        ':圧縮機台数 ****************************************************
        intGenCyl = CShort(cboCyl.Text)
        frmResultFalse()
        'インスタンス用*************************************************
        txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
        mintCyl = intGenCyl

        '   圧縮機台数設定関連load情報の設定
        basRECIPW.RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        mintLoad = CShort(cboLoad.Text)

        frmRefCompErrcheck_Change()

    End Sub	   'Fin of Cyl change

    ''' <summary>
    ''' Follows the ChangeCboCyl pattern for the load only. mintLoad is restored only inside a
    ''' match, and with no matching item it is never changed. The Single from CType narrows to Short
    ''' under Option Strict Off, so "75" becomes 75.
    ''' </summary>
    Private Sub ChangeCboLoad()

        ':インスタンス選択変更時、RPMロード設定を一時保存する.(IDW)***********
        Dim tempLoad As Short

        tempLoad = mintLoad

        Dim i As Integer

        For i = 0 To cboLoad.Items.Count - 1
            If cboLoad.Items.Item(i).Equals(CStr(mintLoad)) Then
                mintLoad = CType(cboLoad.Text, Single)
                cboLoad.SelectedIndex = i
                mintLoad = tempLoad
                cboLoad_SelectedIndexChanged_Event()
                Exit For
            End If
        Next i

    End Sub

    ''' <summary>
    ''' gflgCalc = -1 is VB's integer True. So choosing a load, or reselecting one through
    ''' ChangeCboLoad, reruns cmdCalc_Change just as the calculate button does.
    ''' </summary>
    Private Sub cboLoad_SelectedIndexChanged_Event()
        frmResultFalse()
        mintLoad = CShort(cboLoad.Text)

        'ドロップダウンセレクト時も、計算が動作する様にサブルーチン呼出し
        If gflgCalc = -1 Then Call cmdCalc_Change()

    End Sub


    Private Sub frmResin_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' MouseButtons values are bit flags: Left is &H100000 and Right is &H200000. Dividing by
        ' &H100000 therefore gives 1 or 2. ModifierKeys divided by &H10000 gives 1 for Shift, 2
        ' for Ctrl and 4 for Alt, summed when keys are combined.
        Dim Button As Short = eventArgs.Button \ &H100000 ' マウスのどのボタンが押されたか調べる
        Dim Shift_Renamed As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000 ' Shift,Ctrl,Altキーのどれが押されたか調べる
        Dim X As Single = eventArgs.X 'マウスポインタの座標を得る
        Dim Y As Single = eventArgs.Y
        Dim flgPoint As Short

        ' Only the right button runs the point checks; all six run in turn and each gets the same
        ' flgPoint.
        If Button = 2 Then '右ボタン
            Call frmResin_MouseDown_sPcPointCheck(Button, Shift_Renamed, X, Y, flgPoint)
            Call frmResin_MouseDown_sPePointCheck(Button, Shift_Renamed, X, Y, flgPoint)
            Call frmResin_MouseDown_sTcPointCheck(Button, Shift_Renamed, X, Y, flgPoint)
            Call frmResin_MouseDown_sTePointCheck(Button, Shift_Renamed, X, Y, flgPoint)
            Call frmResin_MouseDown_sShPointCheck(Button, Shift_Renamed, X, Y, flgPoint)
            Call frmResin_MouseDown_sScPointCheck(Button, Shift_Renamed, X, Y, flgPoint)
        End If
    End Sub

    ''' <summary>
    ''' Reads each menu, label, frame and button caption from gstrMainWordFile by entry number
    ''' through modWordReading. The language therefore follows that word file, and the entry numbers
    ''' do not follow control order. mnuManu is enabled only when characters 6 to 9 of gstrEdition
    ''' read "Wjpn"; Mid counts from 1.
    ''' </summary>
    Private Sub frmCaptionSetting()
        'Language readingUS/JP **


        If Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wjpn" Then mnuManu.Enabled = True Else mnuManu.Enabled = False
        'MAINMENU


        Me.Text = modWordReading(gstrMainWordFile, 1)
        mnuFile.Text = modWordReading(gstrMainWordFile, 10)
        mnuReCom.Text = modWordReading(gstrMainWordFile, 12)
        mnuReSepa.Text = modWordReading(gstrMainWordFile, 13)
        mnuScrew.Text = modWordReading(gstrMainWordFile, 14)
        mnuScroll.Text = modWordReading(gstrMainWordFile, 16)
        mnuExit.Text = modWordReading(gstrMainWordFile, 15)
        mnuIndi.Text = modWordReading(gstrMainWordFile, 21)
        _mnuUnit_0.Text = modWordReading(gstrMainWordFile, 22)
        _mnuUnit_1.Text = modWordReading(gstrMainWordFile, 23)
        _mnuUnit_2.Text = modWordReading(gstrMainWordFile, 24)
        mnucustmize.Text = modWordReading(gstrMainWordFile, 25)
        mnuSet.Text = modWordReading(gstrMainWordFile, 30)
        mnuOilCooler.Text = modWordReading(gstrMainWordFile, 31)
        _mnuOilCoolerType_0.Text = modWordReading(gstrMainWordFile, 32)
        _mnuOilCoolerType_1.Text = modWordReading(gstrMainWordFile, 33)
        _mnuOilCoolerType_2.Text = modWordReading(gstrMainWordFile, 34)
        mnuOil.Text = modWordReading(gstrMainWordFile, 35)
        mnuGCSet.Text = modWordReading(gstrMainWordFile, 58)
        mnuCalc.Text = modWordReading(gstrMainWordFile, 39)
        mnuSelectModel.Text = modWordReading(gstrMainWordFile, 51)
        mnuOptionA.Text = modWordReading(gstrMainWordFile, 45)
        mnuSh.Text = modWordReading(gstrMainWordFile, 46)
        mnuDropPress.Text = modWordReading(gstrMainWordFile, 47)
        mnuRSTrq.Text = modWordReading(gstrMainWordFile, 53)
        mnuJHRf.Text = modWordReading(gstrMainWordFile, 55)
        mnuGD2.Text = modWordReading(gstrMainWordFile, 56)
        mnuRTh.Text = modWordReading(gstrMainWordFile, 57)
        mnuVSetting.Text = modWordReading(gstrMainWordFile, 40)
        _mnuValve_0.Text = modWordReading(gstrMainWordFile, 42)
        _mnuValve_1.Text = modWordReading(gstrMainWordFile, 43)
        _mnuValve_2.Text = modWordReading(gstrMainWordFile, 44)
        mnuOptionB.Text = modWordReading(gstrMainWordFile, 300)
        mnuPsetting.Text = modWordReading(gstrMainWordFile, 301)
        _mnuPerformance_0.Text = modWordReading(gstrMainWordFile, 302)
        _mnuPerformance_1.Text = modWordReading(gstrMainWordFile, 303)
        _mnuPerformance_2.Text = modWordReading(gstrMainWordFile, 304)
        _mnuPerformance_3.Text = modWordReading(gstrMainWordFile, 305)
        _mnuPerformance_4.Text = modWordReading(gstrMainWordFile, 306)
        mnuProtect.Text = modWordReading(gstrMainWordFile, 307)
        mnuEv.Text = modWordReading(gstrMainWordFile, 308)
        mnuOilcon.Text = modWordReading(gstrMainWordFile, 318)
        mnuUSIndi.Text = modWordReading(gstrMainWordFile, 309)
        mnuCoeff.Text = modWordReading(gstrMainWordFile, 310)
        mnuRef.Text = modWordReading(gstrMainWordFile, 311)
        mnuRefprop.Text = modWordReading(gstrMainWordFile, 54)
        mnuRefpropB.Text = modWordReading(gstrMainWordFile, 317)
        mnuOldSeries.Text = modWordReading(gstrMainWordFile, 312)
        mnuOperate.Text = modWordReading(gstrMainWordFile, 313)
        mnuEdition.Text = modWordReading(gstrMainWordFile, 315)
        mnuCbtn.Text = modWordReading(gstrMainWordFile, 316)
        mnuManu.Text = modWordReading(gstrMainWordFile, 314)
        mnuHelp.Text = modWordReading(gstrMainWordFile, 48)
        mnuHelpVersionInfo.Text = modWordReading(gstrMainWordFile, 52)
        lblRef.Text = modWordReading(gstrMainWordFile, 60)
        fraComp.Text = modWordReading(gstrMainWordFile, 61)
        lblSeri.Text = modWordReading(gstrMainWordFile, 80)
        lblCyl.Text = modWordReading(gstrMainWordFile, 64)
        lblRpm.Text = modWordReading(gstrMainWordFile, 65)
        lblLoad.Text = modWordReading(gstrMainWordFile, 66)
        lblSpecial.Text = modWordReading(gstrMainWordFile, 93)
        cmdCalc.Text = modWordReading(gstrMainWordFile, 81)
        fraSelect.Text = modWordReading(gstrMainWordFile, 86)
        lblRquiredRT.Text = modWordReading(gstrMainWordFile, 87)
        _btnSelect_0.Text = modWordReading(gstrMainWordFile, 88)
        _btnSelect_1.Text = modWordReading(gstrMainWordFile, 89)
        lblSelectModel.Text = modWordReading(gstrMainWordFile, 90)
        lblResult.Text = modWordReading(gstrMainWordFile, 68)
        lblModel.Text = modWordReading(gstrMainWordFile, 69)
        lblOc.Text = modWordReading(gstrMainWordFile, 82)
        ' Unlike the other lines, this one sets a result and not a caption: the OC type is worked
        ' out from mflgDXOC and mflgWOC.
        lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)
        lblRT.Text = modWordReading(gstrMainWordFile, 70)
        lblKW.Text = modWordReading(gstrMainWordFile, 71)
        cmdPrint.Text = modWordReading(gstrMainWordFile, 74)
        cmdIndi.Text = modWordReading(gstrMainWordFile, 75)
    End Sub
End Class
End Namespace
