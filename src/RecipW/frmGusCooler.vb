' Edits the gas cooler settings in one of two modes: either the gas cooler outlet temperature is
' entered directly, or it is derived from a pinch, an approach and water inlet and outlet
' temperatures. On load the form fills the unit combos and shows the shared global values
' converted to the unit gstrTcUnit. The option buttons decide which group of inputs is enabled.
' Leave handlers, which the Enter key also runs, clamp each entry against fixed limits and against
' its partner field, but they rewrite only their text box. OK alone converts the texts back,
' writes the globals, the derived outlet temperature and the display strings, and sets
' gblnfrmGusCoolerTemp; Cancel only closes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common.basCommon
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basIoPCcall
Imports CalroLio.WordRead.clsWord
Imports Newtone.ProtectKit.Win.Password
Imports System.Windows.Forms

Namespace RecipW
    ''' <summary>
    ''' The form declares no fields of its own; every value it shows or stores lives in globals
    ''' declared outside this class, so its state between openings is whatever those globals hold.
    ''' </summary>
    Friend Class frmGusCooler
        Inherits System.Windows.Forms.Form
        '****************************************************************************
        '*  【コントロール配列】
        '*      なし
        '*
        '****************************************************************************


        '-----------------------------------------------------------------
        '[cmdFactor_Click]
        '   機能：OK、Cancelボタン押下処理
        '  引数：
        '    In：eventSender　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub cmdFactor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdFactor_2.Click, _cmdFactor_0.Click, _cmdFactor_1.Click
            Dim Index As Short
            Dim strCrLf As String

            ' OK, Cancel and Help share this handler, so the button is told apart by comparing the
            ' sender's identity: 0 is OK, 1 is Cancel, 2 is Help.
            If eventSender Is _cmdFactor_0 Then
                Index = 0
            ElseIf eventSender Is _cmdFactor_1 Then
                Index = 1
            ElseIf eventSender Is _cmdFactor_2 Then
                Index = 2
            End If

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor 'mouse cursor shapes to an hourglass
            strCrLf = vbCrLf

            ' From here any run-time error, such as CSng on empty or non-numeric text, jumps to
            ' the handler below; it shows word 980's sibling message 721 only when gblnFlgRetrieve
            ' is set and resumes at the next statement, so OK still finishes the remaining
            ' assignments and closes the form.
            On Error GoTo Err_Renamed
            'パラメータ読込の処理
            Select Case Index
                Case 0 'Case "OK"
                    'パラメータ保存の処理
                    'ガスクーラーピンチ温度入力フラグ設定
                    If _OptiPd_0.Checked = True Then
                        'ガスクーラー出口温度入力
                        gflgGCPinchTempInput = False
                    Else
                        'ピンチ温度入力
                        gflgGCPinchTempInput = True
                    End If
                    ' Temperature differences (pinch, approach) go through CalcUnitCh_dTemp and
                    ' absolute temperatures through CalcUnitCh_Temp, each read in the unit chosen
                    ' in its own combo, so every field may use a different unit.
                    gsngdTPinch = CalcUnitCh_dTemp(VB.Trim(cboTpinch.Text), CSng(txtTpinch.Text))
                    gsngTwIn = CalcUnitCh_Temp(VB.Trim(cboTWaterIn.Text), CSng(txtTWaterIn.Text))
                    gsngTwOut = CalcUnitCh_Temp(VB.Trim(CboTWaterOut.Text), CSng(txtTWaterOut.Text))
                    gsngdTapro = CalcUnitCh_dTemp(VB.Trim(cboTapro.Text), CSng(txtTapro.Text))
                    ' In pinch mode the outlet text is ignored and the outlet becomes the water
                    ' inlet plus the approach; for example an inlet of 20 and an approach of 10
                    ' give 30, in whatever unit the two Calc conversions return.
                    If gflgGCPinchTempInput = True Then
                        gsngGcOut = gsngTwIn + gsngdTapro
                    Else
                        gsngGcOut = CalcUnitCh_Temp(VB.Trim(cboGCout.Text), CSng(txtGCOut.Text))
                    End If

                    'オプション設定
                    If _OptiPd_0.Checked = True Then
                        ' This flag is kept apart from gflgGCPinchTempInput for the project branch
                        ' of Load, and it keeps its old value when neither button is checked.
                        gblnFlgOptiPdTemp = False
                    ElseIf _OptiPd_1.Checked = True Then
                        gblnFlgOptiPdTemp = True
                    End If

                    'ディスプレイプロパティの終了処理を行う
                    cboTpinch.SelectedIndex = 0
                    ' Resetting a unit combo raises SelectedIndexChanged wherever the index
                    ' actually changes, which rewrites that text box from the global just stored
                    ' above; cboGCout is not reset.
                    cboTapro.SelectedIndex = 0
                    cboTWaterIn.SelectedIndex = 0
                    CboTWaterOut.SelectedIndex = 0

                    ' The display strings are built after the combo resets, so they hold each
                    ' value in the unit at index 0. Load later turns these strings back into
                    ' numbers by implicit conversion, which Option Strict Off allows.
                    gstrTxtTpinchTemp = IndiUnitCh_Temp(VB.Trim(cboTpinch.Text), CSng(gsngdTPinch))
                    gstrTxtTaproTemp = IndiUnitCh_Temp(VB.Trim(cboTapro.Text), CSng(gsngdTapro))
                    gstrTxtTWaterInTemp = IndiUnitCh_Temp(VB.Trim(cboTWaterIn.Text), CSng(gsngTwIn))
                    gstrTWaterOutTemp = IndiUnitCh_Temp(VB.Trim(CboTWaterOut.Text), CSng(gsngTwOut))

                    ' This flag is set only on OK, after all the values above have been stored.
                    gblnfrmGusCoolerTemp = True
                    Me.Close()

                Case 1 'Case "CANCEL"
                    Me.Close()

                Case 2 'help
                    ' Help opens as a modal dialog, and this form stays open behind it.
                    frmGusCoolerhelp.ShowDialog()

            End Select

            'カーソルを元に戻す
            System.Windows.Forms.Cursor.Current = Cursors.Default

            Exit Sub
Err_Renamed:
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrSubWordFile, 721), MsgBoxStyle.OkOnly, "RECIPW")
            End If
            Resume Next
        End Sub

        '-----------------------------------------------------------------
        '[frmGusCooler_Load]
        '   機能：Formイニシャライズ処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub frmGusCooler_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor 'mouse cursor shapes to an hourglass
            'Formのセンタリング処理
            modPictCenter(Me)


            'キャプションの設定
            modCaptionSetting()

            'フォント種類・サイズの設定処理
            frmFontSetting()

            '全コントロールのフォント名処理
            ChangeFontStyle(CType(Me, System.Windows.Forms.Control))

            'Comboの設定処理
            frmCboSetting()

            ' The combos must already be filled by frmCboSetting; each text box then shows its
            ' stored global in gstrTcUnit, the same unit that frmCboSetting put into each combo's
            ' text, so any value a SelectedIndexChanged event wrote earlier is overwritten here.
            txtGCOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gsngGcOut), "Off", gstrTcUnit))
            txtTpinch.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTcUnit, gsngdTPinch), "Off", gstrTcUnit))
            txtTWaterIn.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gsngTwIn), "Off", gstrTcUnit))
            txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gsngTwOut), "Off", gstrTcUnit))
            txtTapro.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTcUnit, gsngdTapro), "Off", gstrTcUnit))
            ' Setting a button raises OptiPd_CheckedChanged with the same enable pattern, but no
            ' event fires when the button was already checked, so the pattern is also applied here
            ' directly.
            If gflgGCPinchTempInput = True Then
                _OptiPd_1.Checked = True
                lblGCOut.Enabled = False
                lblTpinch.Enabled = True
                lblWaterIn.Enabled = True
                lblWaterOut.Enabled = True
                lblTapro.Enabled = True
                txtGCOut.Enabled = False
                txtTpinch.Enabled = True
                txtTWaterIn.Enabled = True
                txtTWaterOut.Enabled = True
                txtTapro.Enabled = True
                cboGCout.Enabled = False
                cboTpinch.Enabled = True
                cboTWaterIn.Enabled = True
                CboTWaterOut.Enabled = True
                cboTapro.Enabled = True
            Else
                _OptiPd_0.Checked = True
                lblGCOut.Enabled = True
                lblTpinch.Enabled = False
                lblWaterIn.Enabled = False
                lblWaterOut.Enabled = False
                lblTapro.Enabled = False
                txtGCOut.Enabled = True
                txtTpinch.Enabled = False
                txtTWaterIn.Enabled = False
                txtTWaterOut.Enabled = False
                txtTapro.Enabled = False
                cboGCout.Enabled = True
                cboTpinch.Enabled = False
                cboTWaterIn.Enabled = False
                CboTWaterOut.Enabled = False
                cboTapro.Enabled = False
            End If

            ' Mid is 1-based, so characters 6 to 9 of gstrEdition are compared; the Help button
            ' stays visible only for that edition.
            If Not Mid(gstrEdition, 6, 4) = "Wjpn" Then
                _cmdFactor_2.Visible = False
            End If

            ' With a non-empty project id and gblnfrmGusCooler set, the mode and four inputs are
            ' restored from what the last OK saved, while the outlet box keeps the value from
            ' gsngGcOut. Not is used rather than OrElse, so all three tests are always evaluated.
            If Not (gstrProjectId Is Nothing) And Not ("".Equals(gstrProjectId)) And gblnfrmGusCooler = True Then
                ' Both buttons are cleared first so that checking the saved one is a real state
                ' change and raises CheckedChanged, which sets the matching enable pattern.
                _OptiPd_0.Checked = False
                _OptiPd_1.Checked = False
                If gblnFlgOptiPdTemp = False Then
                    _OptiPd_0.Checked = True
                ElseIf gblnFlgOptiPdTemp = True Then
                    _OptiPd_1.Checked = True
                End If
                ' The saved display strings are passed where a number is expected and are
                ' converted implicitly under Option Strict Off before rounding.
                txtTpinch.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTcUnit, gstrTxtTpinchTemp), "Off", gstrTcUnit))
                txtTapro.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTcUnit, gstrTxtTaproTemp), "Off", gstrTcUnit))
                txtTWaterIn.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gstrTxtTWaterInTemp), "Off", gstrTcUnit))
                txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gstrTWaterOutTemp), "Off", gstrTcUnit))
            End If
            'カーソルを元に戻す
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Sub

        '-----------------------------------------------------------------
        '[modCaptionSetting]
        '   機能：Formのキャプションの設定
        '  引数：なし
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub modCaptionSetting()

            ' All captions are looked up by numeric id in gstrSubWordFile, so the wording is
            ' changed in that file rather than in this code.
            Me.Text = modWordReading(gstrSubWordFile, 950)    ' GC
            _OptiPd_0.Text = modWordReading(gstrSubWordFile, 951)   '吐出圧力を設定
            _OptiPd_1.Text = modWordReading(gstrSubWordFile, 952)   'ピンチ温度を設定
            lblGCOut.Text = modWordReading(gstrSubWordFile, 953)    'ガスクーラー出口温度
            lblTpinch.Text = modWordReading(gstrSubWordFile, 954)   '加熱器ピンチ温度
            lblWaterIn.Text = modWordReading(gstrSubWordFile, 956)  '加熱器給水温度
            lblWaterOut.Text = modWordReading(gstrSubWordFile, 957) '加熱器出湯温度
            lblTapro.Text = modWordReading(gstrSubWordFile, 955)    '加熱器アプローチ温度
            _cmdFactor_0.Text = modWordReading(gstrSubWordFile, 958)    'ＯＫ
            _cmdFactor_1.Text = modWordReading(gstrSubWordFile, 959)    'キャンセル
            _cmdFactor_2.Text = modWordReading(gstrSubWordFile, 960)    'ヘルプ

        End Sub

        '-----------------------------------------------------------------
        '[frmCboSetting]
        '   機能：ｺﾝﾎﾞﾎﾞｯｸｽリストの設定
        '  引数：なし
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub frmCboSetting()
            Dim Cnt As Short
            Dim unitlbl As String

            unitlbl = String.Empty

            'クリア
            cboGCout.Items.Clear()
            ' The lists are emptied first so that a repeated call does not add the unit entries
            ' twice.
            cboTpinch.Items.Clear()
            cboTWaterIn.Items.Clear()
            CboTWaterOut.Items.Clear()
            cboTapro.Items.Clear()

            ' comboリストの設定
            UnitEntry_Temp(0, unitlbl)
            ' The call with 0 leaves the loop's upper bound in unitlbl, which is converted from
            ' text to a number. Each later call with Cnt replaces unitlbl with one entry, and that
            ' entry is added to all five combos so they all offer the same list in the same order.
            For Cnt = 1 To unitlbl
                UnitEntry_Temp(Cnt, unitlbl)
                cboGCout.Items.Add(unitlbl)
                cboTpinch.Items.Add(unitlbl)
                cboTWaterIn.Items.Add(unitlbl)
                CboTWaterOut.Items.Add(unitlbl)
                cboTapro.Items.Add(unitlbl)
            Next Cnt

            ' Every combo starts on gstrTcUnit, the unit that Load uses when it fills the text
            ' boxes.
            cboGCout.Text = gstrTcUnit
            cboTpinch.Text = gstrTcUnit
            cboTWaterIn.Text = gstrTcUnit
            CboTWaterOut.Text = gstrTcUnit
            cboTapro.Text = gstrTcUnit
        End Sub

        '-----------------------------------------------------------------
        '[frmFontSetting]
        '   機能：フォント種類・サイズの設定
        '  引数：なし
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub frmFontSetting()

            'フォームのフォント変更処理
            modFrmFontNameSizeChange(Me)

            ' Only the option buttons, labels and command buttons are passed here; the text boxes
            ' and combos are not.
            modCtrlFontNameSizeChange(_OptiPd_0)
            modCtrlFontNameSizeChange(_OptiPd_1)
            modCtrlFontNameSizeChange(lblGCOut)
            modCtrlFontNameSizeChange(lblTpinch)
            modCtrlFontNameSizeChange(lblWaterIn)
            modCtrlFontNameSizeChange(lblWaterOut)
            modCtrlFontNameSizeChange(lblTapro)
            modCtrlFontNameSizeChange(_cmdFactor_0)
            modCtrlFontNameSizeChange(_cmdFactor_1)
            modCtrlFontNameSizeChange(_cmdFactor_2)

        End Sub

        '-----------------------------------------------------------------
        '[OptiPd_CheckedChanged]
        '   機能：オプションボタン切替処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub OptiPd_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _OptiPd_0.CheckedChanged, _OptiPd_1.CheckedChanged
            Dim Index As Short

            ' Both buttons raise this event on every switch, including the one losing its check,
            ' so the Checked guard lets only the button gaining the check update the controls.
            If CBool(eventSender.Checked) Then
                Index = 0
                If eventSender Is _OptiPd_0 Then
                    Index = 0
                ElseIf eventSender Is _OptiPd_1 Then
                    Index = 1
                End If
                ' The enable pattern follows the buttons' state rather than the sender, so the
                ' first mode enables only the outlet group and the second enables only the four
                ' pinch-mode groups.
                If _OptiPd_0.Checked = True Then
                    '吐出圧力を設定の場合
                    lblGCOut.Enabled = True
                    lblTpinch.Enabled = False
                    lblWaterIn.Enabled = False
                    lblWaterOut.Enabled = False
                    lblTapro.Enabled = False
                    txtGCOut.Enabled = True
                    txtTpinch.Enabled = False
                    txtTWaterIn.Enabled = False
                    txtTWaterOut.Enabled = False
                    txtTapro.Enabled = False
                    cboGCout.Enabled = True
                    cboTpinch.Enabled = False
                    cboTWaterIn.Enabled = False
                    CboTWaterOut.Enabled = False
                    cboTapro.Enabled = False
                ElseIf _OptiPd_1.Checked = True Then
                    'ピンチ温度を設定の場合
                    lblGCOut.Enabled = False
                    lblTpinch.Enabled = True
                    lblWaterIn.Enabled = True
                    lblWaterOut.Enabled = True
                    lblTapro.Enabled = True
                    txtGCOut.Enabled = False
                    txtTpinch.Enabled = True
                    txtTWaterIn.Enabled = True
                    txtTWaterOut.Enabled = True
                    txtTapro.Enabled = True
                    cboGCout.Enabled = False
                    cboTpinch.Enabled = True
                    cboTWaterIn.Enabled = True
                    CboTWaterOut.Enabled = True
                    cboTapro.Enabled = True
                End If
            End If
        End Sub

        '-----------------------------------------------------------------
        '[cboGCout_SelectedIndexChanged]
        '   機能：単位コンボ選択変更時処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub cboGCout_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGCout.SelectedIndexChanged
            Dim str As String

            str = VB.Trim(cboGCout.Text)
            ' The value is redisplayed from the global gsngGcOut, not from the current text, so an
            ' edit not yet stored by OK is replaced by the stored value shown in the new unit.
            txtGCOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), gsngGcOut), "Off", VB.Trim(str)))
        End Sub

        Private Sub cboTpinch_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTpinch.SelectedIndexChanged
            Dim str As String

            str = VB.Trim(cboTpinch.Text)
            ' As with the outlet, the value is taken from gsngdTPinch but goes through the
            ' difference conversion, since the pinch is a temperature difference.
            txtTpinch.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), gsngdTPinch), "Off", VB.Trim(str)))
        End Sub

        Private Sub cboTWaterIn_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTWaterIn.SelectedIndexChanged
            Dim str As String

            str = VB.Trim(cboTWaterIn.Text)
            ' This redisplays gsngTwIn in the new unit and discards any unsaved edit in the box.
            txtTWaterIn.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), gsngTwIn), "Off", VB.Trim(str)))
        End Sub

        Private Sub CboTWaterOut_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboTWaterOut.SelectedIndexChanged
            Dim str As String

            str = VB.Trim(CboTWaterOut.Text)
            ' This redisplays gsngTwOut in the new unit and discards any unsaved edit in the box.
            txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), gsngTwOut), "Off", VB.Trim(str)))
        End Sub

        Private Sub cboTapro_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTapro.SelectedIndexChanged
            Dim str As String

            str = VB.Trim(cboTapro.Text)
            ' This redisplays gsngdTapro with the difference conversion and discards any unsaved
            ' edit in the box.
            txtTapro.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), gsngdTapro), "Off", VB.Trim(str)))
        End Sub

        '-----------------------------------------------------------------
        '[txtGCOut_Enter]
        '   機能：Enterイベント処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtGCOut_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGCOut.Enter
            ' For non-empty text, searching the text within itself returns 1, so SelectionStart
            ' becomes 0 and the whole entry is selected when the box gains focus.
            txtGCOut.SelectionStart = InStr(txtGCOut.Text, txtGCOut.Text) - 1
            txtGCOut.SelectionLength = Len(txtGCOut.Text)
        End Sub

        '-----------------------------------------------------------------
        '[txtGCOut_KeyPress]
        '   機能：キー押下処理（ENTER時にLEAVEイベント発生）
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　　eventArgs　　　パラメータ
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtGCOut_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGCOut.KeyPress
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            ' The Enter key (13) runs the Leave check at once and is then swallowed: KeyChar
            ' becomes Chr(0) and Handled keeps the box from receiving the key. Every other key
            ' passes through unchanged.
            If KeyAscii = 13 Then
                KeyAscii = 0
                txtGCOut_Leave(txtGCOut, New System.EventArgs())
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If

        End Sub

        '-----------------------------------------------------------------
        '[txtGCOut_Leave]
        '   機能：テキストボックス・フォーカスロストチェック処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtGCOut_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGCOut.Leave
            ' Checking of the outlet value is handed to modChngGcout, which gets the box, its unit
            ' and the globals gsngGcOut and gsngTe; this form applies no limits of its own to the
            ' outlet.
            modChngGcout(txtGCOut, VB.Trim(cboGCout.Text), gsngGcOut, gsngTe)
        End Sub

        Private Sub txtTapro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTapro.Enter
            txtTapro.SelectionStart = InStr(txtTapro.Text, txtTapro.Text) - 1
            txtTapro.SelectionLength = Len(txtTapro.Text)
        End Sub

        '-----------------------------------------------------------------
        '[txtTapro_KeyPress]
        '   機能：キー押下処理（ENTER時にLEAVEイベント発生）
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　　eventArgs　　　パラメータ
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTapro_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTapro.KeyPress
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

            ' Enter checks the approach at once, as in the outlet box.
            If KeyAscii = 13 Then
                KeyAscii = 0
                txtTapro_Leave(txtTapro, New System.EventArgs())
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        End Sub

        '-----------------------------------------------------------------
        '[txtTapro_Leave]
        '   機能：テキストボックス・フォーカスロストチェック処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTapro_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTapro.Leave
            Dim str As String

            'アプローチより大きいピンチは設定できない
            str = VB.Trim(cboTapro.Text)
            ' Any error, for example CSng on empty or non-numeric text, jumps to the handler,
            ' which restores the text from gsngdTapro, the value last stored by OK.
            On Error GoTo Err_Renamed
            ' The lower limit of 5 is compared after conversion by CalcUnitCh_dTemp; for example
            ' an entry of 3 is replaced by 5, converted back into the approach box's unit.
            If CalcUnitCh_dTemp(str, CSng(txtTapro.Text)) < 5 Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                txtTapro.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), 5), "Off", VB.Trim(str)))
            End If
            ' Both sides are converted before the comparison, so the approach and pinch combos may
            ' be set to different units.
            If CalcUnitCh_dTemp(VB.Trim(cboTapro.Text), CSng(txtTapro.Text)) < CalcUnitCh_dTemp(VB.Trim(cboTpinch.Text), CSng(txtTpinch.Text)) Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                ' When the approach is below the pinch, it is raised to the pinch, shown in the
                ' approach unit.
                txtTapro.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), CalcUnitCh_dTemp(VB.Trim(cboTpinch.Text), CSng(txtTpinch.Text))), "Off", VB.Trim(str)))
            End If
            ' The text always goes once more through RoundFormat, whether or
            ' not a limit was applied.
            txtTapro.Text = CStr(gobjRar3.RoundFormat(CSng(txtTapro.Text), "Off", VB.Trim(str)))
            Exit Sub
Err_Renamed:
            ' This is reached only through an error; the stored global wins over whatever was
            ' typed.
            txtTapro.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), gsngdTapro), "Off", VB.Trim(str)))
        End Sub

        Private Sub txtTpinch_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTpinch.Enter
            txtTpinch.SelectionStart = InStr(txtTpinch.Text, txtTpinch.Text) - 1
            txtTpinch.SelectionLength = Len(txtTpinch.Text)
        End Sub

        '-----------------------------------------------------------------
        '[txtTpinch_KeyPress]
        '   機能：キー押下処理（ENTER時にLEAVEイベント発生）
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　　eventArgs　　　パラメータ
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTpinch_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTpinch.KeyPress
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

            ' Enter checks the pinch at once, as in the outlet box.
            If KeyAscii = 13 Then
                KeyAscii = 0
                txtTpinch_Leave(txtTpinch, New System.EventArgs())
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        End Sub

        '-----------------------------------------------------------------
        '[txtTpinch_Leave]
        '   機能：テキストボックス・フォーカスロストチェック処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTpinch_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTpinch.Leave
            Dim str As String

            'プロセスガス/水温度差３℃未満ならエラー
            str = VB.Trim(cboTpinch.Text)
            ' Any error, for example non-numeric text in this box or in the approach box, restores
            ' the pinch text from gsngdTPinch.
            On Error GoTo Err_Renamed
            ' The minimum is 3 after conversion; for example an entry of 2 is replaced by 3, shown
            ' in the pinch unit.
            If CalcUnitCh_dTemp(str, CSng(txtTpinch.Text)) < 3 Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                txtTpinch.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), 3), "Off", VB.Trim(str)))
            End If
            'Tpinchがtaproより大きい場合エラー
            If CalcUnitCh_dTemp(VB.Trim(cboTapro.Text), CSng(txtTapro.Text)) < CalcUnitCh_dTemp(VB.Trim(cboTpinch.Text), CSng(txtTpinch.Text)) Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                ' The pinch is lowered to the approach, converted into the pinch unit; for example
                ' a pinch of 8 with an approach of 6 leaves 6.
                txtTpinch.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), CalcUnitCh_dTemp(VB.Trim(cboTapro.Text), CSng(txtTapro.Text))), "Off", VB.Trim(str)))
            End If
            ' A final rounding runs on every path, so a valid entry is also reformatted by
            ' RoundFormat in the pinch unit.
            txtTpinch.Text = CStr(gobjRar3.RoundFormat(CSng(txtTpinch.Text), "Off", VB.Trim(str)))
            Exit Sub
Err_Renamed:
            ' The text is restored from the stored global, converted with the pinch box's current
            ' unit.
            txtTpinch.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_dTemp(VB.Trim(str), gsngdTPinch), "Off", VB.Trim(str)))
        End Sub

        Private Sub txtTWaterIn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTWaterIn.Enter
            txtTWaterIn.SelectionStart = InStr(txtTWaterIn.Text, txtTWaterIn.Text) - 1
            txtTWaterIn.SelectionLength = Len(txtTWaterIn.Text)
        End Sub

        '-----------------------------------------------------------------
        '[txtTWaterIn_KeyPress]
        '   機能：キー押下処理（ENTER時にLEAVEイベント発生）
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　　eventArgs　　　パラメータ
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTWaterIn_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTWaterIn.KeyPress
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            ' Enter checks the water inlet at once, as in the outlet box.
            If KeyAscii = 13 Then
                KeyAscii = 0
                txtTWaterIn_Leave(txtTWaterIn, New System.EventArgs())
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        End Sub

        '-----------------------------------------------------------------
        '[txtTWaterIn_Leave]
        '   機能：テキストボックス・フォーカスロストチェック処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTWaterIn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTWaterIn.Leave
            Dim str As String

            'Twin>TwOutならエラー
            str = VB.Trim(cboTWaterIn.Text)
            ' A conversion error in either water box restores the inlet text from gsngTwIn.
            On Error GoTo Err_Renamed
            ' The water inlet may not exceed the water outlet; if it does, it is lowered to the
            ' outlet temperature.
            If CalcUnitCh_Temp(VB.Trim(CboTWaterOut.Text), CSng(txtTWaterOut.Text)) < CalcUnitCh_Temp(VB.Trim(cboTWaterIn.Text), CSng(txtTWaterIn.Text)) Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                ' For example an inlet of 60 with an outlet of 50 sets the inlet to 50, shown in
                ' the inlet unit.
                txtTWaterIn.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), CalcUnitCh_Temp(VB.Trim(CboTWaterOut.Text), CSng(txtTWaterOut.Text))), "Off", VB.Trim(str)))
            End If
            ' This rounding runs whether or not the inlet was lowered.
            txtTWaterIn.Text = CStr(gobjRar3.RoundFormat(CSng(txtTWaterIn.Text), "Off", VB.Trim(str)))
            Exit Sub
Err_Renamed:
            txtTWaterIn.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), gsngTwIn), "Off", VB.Trim(str)))
        End Sub

        Private Sub txtTWaterOut_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTWaterOut.Enter
            txtTWaterOut.SelectionStart = InStr(txtTWaterOut.Text, txtTWaterOut.Text) - 1
            txtTWaterOut.SelectionLength = Len(txtTWaterOut.Text)
        End Sub

        '-----------------------------------------------------------------
        '[txtTWaterOut_KeyPress]
        '   機能：キー押下処理（ENTER時にLEAVEイベント発生）
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　　eventArgs　　　パラメータ
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTWaterOut_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTWaterOut.KeyPress
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            ' Enter checks the water outlet at once, as in the outlet box.
            If KeyAscii = 13 Then
                KeyAscii = 0
                txtTWaterOut_Leave(txtTWaterOut, New System.EventArgs())
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        End Sub

        '-----------------------------------------------------------------
        '[txtTWaterOut_Leave]
        '   機能：テキストボックス・フォーカスロストチェック処理
        '  引数：
        '    In：eventSender 　　イベント発生オブジェクト
        '    　  eventArgs　　　イベント
        '   Ret：なし
        '   備考：
        '-----------------------------------------------------------------
        Private Sub txtTWaterOut_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTWaterOut.Leave
            Dim str As String

            '100度以上の場合はエラー
            str = VB.Trim(CboTWaterOut.Text)
            ' A conversion error in either water box restores the outlet text from gsngTwOut.
            On Error GoTo Err_Renamed
            ' A value of 100 or more after conversion becomes 99, shown in the outlet unit; for
            ' example 105 becomes 99.
            If CalcUnitCh_Temp(VB.Trim(CboTWaterOut.Text), CSng(txtTWaterOut.Text)) >= 100 Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), 99), "Off", VB.Trim(str)))
            End If
            'Twin>TwOutならエラー
            str = VB.Trim(CboTWaterOut.Text)
            ' This check runs after the cap of 99, so when the two conflict the raise to the inlet
            ' value is what remains in the box.
            If CalcUnitCh_Temp(VB.Trim(CboTWaterOut.Text), CSng(txtTWaterOut.Text)) < CalcUnitCh_Temp(VB.Trim(cboTWaterIn.Text), CSng(txtTWaterIn.Text)) Then
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrSubWordFile, 980), MsgBoxStyle.OkOnly, "RECIPW")
                End If
                txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), CalcUnitCh_Temp(VB.Trim(cboTWaterIn.Text), CSng(txtTWaterIn.Text))), "Off", VB.Trim(str)))
            End If
            ' A final rounding in the outlet unit runs on every path that does not raise an error.
            txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(CSng(txtTWaterOut.Text), "Off", VB.Trim(str)))
            Exit Sub
Err_Renamed:
            txtTWaterOut.Text = CStr(gobjRar3.RoundFormat(IndiUnitCh_Temp(VB.Trim(str), gsngTwOut), "Off", VB.Trim(str)))
        End Sub

    End Class
End Namespace
