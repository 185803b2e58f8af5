' A dialog for choosing between two superheat options and, for the second option, entering a
' superheat value in the unit taken from the cycle form's combo box. Load copies the global
' gdblShIn into the working field mdblShIn and shows it converted to that unit. Each parsable edit
' of txtSh converts the text back into mdblShIn, and a text that does not parse turns the box red
' and disables OK. OK writes mdblShIn back to gdblShIn, checks it with ProtectShInlet, maps the
' chosen option onto gstrFlgLgc and stores the option and text in the ...Temp globals, which Load
' restores for a project. The two flag fields keep the text handlers quiet while Load fills the
' controls.
Imports CalroLio.Common

Namespace SCREWW
Friend Class frmSuperHeat
    Inherits System.Windows.Forms.Form

    '******************************************************************
    ' 関数概要　　　: SuperheatUI
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    '
    '-- Variable --
    Dim mblnFlgShLoad As Boolean
    ''' <summary>
    ''' mblnFlgShLoad (above) is True only while Load runs, which keeps optSh_CheckedChanged from
    ''' moving focus. mblnFlgShChange stays False until the end of Load, so txtSh_TextChanged
    ''' ignores the text that Load and the option handler write.
    ''' </summary>
    Dim mblnFlgShChange As Boolean
    ''' <summary>
    ''' Working superheat value in the unit of gdblShIn. It reaches gdblShIn only when OK is
    ''' pressed, so Cancel leaves the global untouched.
    ''' </summary>
    Dim mdblShIn As Double
    '******************************************************************
    ' ルーチン名　　: cmdSh_Click
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub cmdSh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSh_0.Click, _cmdSh_1.Click, _cmdSh_2.Click
        ' The three buttons share this handler, and the sender picks the index: 0 for OK, 1 for
        ' Cancel and 2 for help.
        Dim index As Short = 0
        If eventSender Is _cmdSh_0 Then
            index = 0
        ElseIf eventSender Is _cmdSh_1 Then
            index = 1
        ElseIf eventSender Is _cmdSh_2 Then
            index = 2
        End If

        Select Case index
            Case 0
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' frmSuperHeatcmdOK runs first, so gdblShIn and gstrFlgLgc are updated before the
                ' option and text are saved below.
                frmSuperHeatcmdOK()
                If _optSh_0.Checked = True Then
                    gintFlgOptSh = 0
                Else
                    gintFlgOptSh = 1
                End If
                ' The raw text is kept when it parses. Otherwise the working value converted to
                ' the displayed unit is stored, so gdblTxtShTemp holds a displayed-unit value in
                ' both cases.
                If IsNumeric(txtSh.Text) Then
                    gdblTxtShTemp = CDbl(txtSh.Text)
                Else
                    gdblTxtShTemp = IndiUnitCh_dTemp(_lblSh_2.Text, mdblShIn)
                End If
                gintFlgOptShTemp = gintFlgOptSh
                ' Kept with the project like the other dialogs' flags (ControlToProject copies it).
                gblnfrmSuperHeatTemp = True

                Me.Close()

            Case 1
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                '２−２）　 Superheatのキャンセルボタン押下時
                '　（１）Superheatを閉じる
                Me.Close()
            Case 2
                MsgHelp(12)
        End Select

    End Sub
    '******************************************************************
    ' ルーチン名　　: frmSuperHeat_Load
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub frmSuperHeat_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtSh.BackColor = System.Drawing.Color.White
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '初期処理
        mblnFlgShLoad = True    'フラグの初期化
        mblnFlgShChange = False 'フラグの初期化

        'フォームの最初の位置をセンタリングする
        Call FormCenter(Me)
        'タイトル
        Me.Text = WordCaption(61)
        'コマンドボタン
        Call frmSuperHeatcmdCaption()
        'ラベル
        Call frmSuperHeatlblCaption()
        'オプション
        Call frmSuperHeatoptCaption()
        'フォント
        Call FormFontStyle(Me)
        Call ControlFontStyle(Me._cmdSh_0)
        Call ControlFontStyle(Me._cmdSh_1)
        Call ControlFontStyle(Me._cmdSh_2)
        Call ControlFontStyle(Me._optSh_0)
        Call ControlFontStyle(Me._optSh_1)
        Call ControlFontStyle(Me._lblSh_0)
        Call ControlFontStyle(Me._lblSh_1)
        Call ControlFontStyle(Me._lblSh_2)
        ' 小数点の表示桁数を統一
        Call ChangeFontStyle(Me)
        'データのグローバル変数からテキストボックスへの表示
        'ユニット系の取得（デフォルト系の表示）
        mdblShIn = gdblShIn     'Superheatをワークへ代入
        ' Option 0 corresponds to gstrFlgLgc "N" and option 1 to "Y", and any other value leaves
        ' the radios as designed. Checking a radio here already runs optSh_CheckedChanged, whose
        ' text write is ignored by TextChanged because mblnFlgShChange is still False.
        Select Case gstrFlgLgc
            Case "N"
                '-- 機能あり（再加熱を行う）
                _optSh_0.Checked = True
            Case "Y"
                'Superheat未使用
                _optSh_1.Checked = True
        End Select

        ' Option 0 takes no value, so the unit labels and the text box are greyed out.
        If _optSh_0.Checked = True Then
            _lblSh_0.Enabled = False
            _lblSh_1.Enabled = False
            _lblSh_2.Enabled = False
            txtSh.Enabled = False
        End If
        '----------------------------------------
        '読み込みの時にSuperheatの表示をInputユニット系列単位に換算する
        '----------------------------------------
        Dim strUnit As String
        Dim dblValue As Double

        ' _lblSh_2 holds the unit text set by frmSuperHeatlblCaption, so that call has to come
        ' before this read.
        strUnit = _lblSh_2.Text
        dblValue = IndiUnitCh_dTemp(strUnit, gdblShIn)

        txtSh.Text = RoundFormat(dblValue, strUnit)
        txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblShIn, 0))


        '＊＊＊☆☆ UnitSys='Wusa','Wrus'の場合 32Hを表示しない
        If (Mid(gstrEdition, 6, 4) = "Wusa") Or (Mid(gstrEdition, 6, 4) = "Wrus") Then
            ' The help button is hidden when characters 6 to 9 of gstrEdition are Wusa or Wrus.
            _cmdSh_2.Visible = False '［Hモード選択画面］
        End If
        '計算済の場合、
        If (gstrProjectId IsNot Nothing) And (Not "".Equals(gstrProjectId)) And gblnfrmSuperHeat Then
            _optSh_0.Checked = False
            _optSh_1.Checked = False
            If gintFlgOptShTemp = 0 Then
                _optSh_0.Checked = True
            Else
                _optSh_1.Checked = True
            End If
            txtSh.Text = CStr(gdblTxtShTemp)
        End If

        'フラグの初期化
        mblnFlgShLoad = False
        ' From here on, edits of txtSh update mdblShIn.
        mblnFlgShChange = True
        '============================================================
        txtSh.SelectAll()

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '******************************************************************
    ' ルーチン名　　: frmSuperHeatcmdCaption
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub frmSuperHeatcmdCaption()

        _cmdSh_0.Text = WordCaption(163)  'Ｏ．Ｋ．
        _cmdSh_1.Text = WordCaption(97)  'キャンセル
        _cmdSh_2.Text = WordCaption(98)  'ｈ
    End Sub
    '******************************************************************
    ' ルーチン名　　: frmSuperHeatcmdOK
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub frmSuperHeatcmdOK()
        '２−１）　 Superheatの確定ボタン押下時
        'インプットユニットでの指定値をSI換算値に戻して、グローバル変数にセットする
        '（１）保護データが無い場合、
        Dim strSi As String = String.Empty

        'SI 単位に戻す
        If _optSh_0.Checked = False Then
            ' Only for option 1, the working value becomes the global. ProtectShInlet is given
            ' gdblSh and gdblShIn, and its strSi result "Y" raises warning 40.
            gdblShIn = mdblShIn
            Call ProtectShInlet(gdblSh, strSi, gdblShIn)
            If strSi = "Y" Then Call MsgWarning(40)

            '再加熱ありのデータセット
            If gstrFlgLgc = "N" Then gstrFlgLgc = "Y"
        Else
            '（２）保護データが有る場合、
            '再加熱ありのデータセット
            If _optSh_0.Checked = True Then
                ' Option 0 maps back to "N". In both branches, a gstrFlgLgc value other than "Y"
                ' or "N" is left as it is.
                If gstrFlgLgc = "Y" Then gstrFlgLgc = "N"
            End If
        End If

    End Sub
    '******************************************************************
    ' ルーチン名　　: frmSuperHeatlblCaption
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub frmSuperHeatlblCaption()

        Dim dblValueTemp As Double
        Dim strValueTemp As String
        Dim strUnitTemp As String = String.Empty
        ' The unit comes from the superheat combo of frmComp_1 for cycles 1 and 2 and of frmSing_1
        ' for cycle 3. Any other cycle leaves it empty.
        Select Case gintCycle
            Case 1, 2
                strUnitTemp = frmComp_1.cboSh.Text
            Case 3
                strUnitTemp = frmSing_1.cboSh.Text
        End Select
        dblValueTemp = IndiUnitCh_dTemp(strUnitTemp, gdblSh)
        strValueTemp = RoundFormat(dblValueTemp, strUnitTemp)

        _lblSh_0.Text = WordCaption(53)
        ' The second label embeds gdblSh converted and rounded to the same unit. _lblSh_2 keeps
        ' the bare unit text that every conversion in this form reads.
        _lblSh_1.Text = WordCaption(54) & strValueTemp & " " & strUnitTemp & WordCaption(55)
        _lblSh_2.Text = strUnitTemp


    End Sub
    '******************************************************************
    ' ルーチン名　　: frmSuperHeatoptCaption
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub frmSuperHeatoptCaption()

        _optSh_0.Text = WordCaption(83)
        _optSh_1.Text = WordCaption(84)
    End Sub
    '******************************************************************
    ' ルーチン名　　: optSh_CheckedChanged
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub optSh_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optSh_0.CheckedChanged, _optSh_1.CheckedChanged

        Dim index As Short

        Dim strUnit As String
        Dim dblValue As Double

        ' eventSender is typed Object, so Checked is read late-bound. Only the radio that became
        ' checked updates the controls, while the one being cleared goes straight to the
        ' AcceptsReturn update.
        If eventSender.Checked Then

            index = 0
            If eventSender Is _optSh_0 Then
                index = 0
            ElseIf eventSender Is _optSh_1 Then
                index = 1
            End If

            Select Case index
                Case 0
                    _lblSh_0.Enabled = False
                    _lblSh_1.Enabled = False
                    _lblSh_2.Enabled = False
                    txtSh.Enabled = False
                    txtSh.BackColor = System.Drawing.Color.White
                    _cmdSh_0.Enabled = True

                Case 1
                    _lblSh_0.Enabled = True
                    _lblSh_1.Enabled = True
                    _lblSh_2.Enabled = True
                    txtSh.Enabled = True
                    ' Focus is not moved while Load runs.
                    If (mblnFlgShLoad = False) Then
                        txtSh.Focus()
                    End If
                    strUnit = _lblSh_2.Text
                    ' Switching to option 1 rewrites the text from mdblShIn and replaces whatever
                    ' was typed. After Load, that rewrite fires TextChanged, which recomputes
                    ' mdblShIn from the rounded text and turns the box white again.
                    dblValue = IndiUnitCh_dTemp(strUnit, mdblShIn)

                    'デフォルト系単位の表示
                    txtSh.Text = RoundFormat(dblValue, strUnit)
            End Select
        End If

        '-- 1998.08.07
        If _cmdSh_0.Enabled Then
            ' Enter handling in the text box follows the OK button: AcceptsReturn is False while
            ' OK is enabled and True while it is disabled.
            txtSh.AcceptsReturn = False
        Else
            txtSh.AcceptsReturn = True
        End If
        '-- END
    End Sub
    '******************************************************************
    ' ルーチン名　　: txtSh_TextChanged
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub txtSh_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.TextChanged

        Dim strUnit As String

        ' Nothing is done while Load fills the box.
        If Not mblnFlgShChange Then Exit Sub

        On Error GoTo txtSh_Err

        txtSh.BackColor = System.Drawing.Color.White
        ' Each change first treats the text as valid, and a failed parse below reverses this.
        _cmdSh_0.Enabled = True

        If _cmdSh_0.Enabled Then
            txtSh.AcceptsReturn = False
        Else
            txtSh.AcceptsReturn = True
        End If

        strUnit = _lblSh_2.Text
        ' A text that CDbl cannot parse jumps to txtSh_Err; Resume Next then lands on Exit Sub, so
        ' mdblShIn keeps the last value that parsed.
        mdblShIn = CalcUnitCh_dTemp(strUnit, CDbl(txtSh.Text))
        Exit Sub
' Example: typing "1a" makes CDbl fail, so the box turns red, OK is disabled and AcceptsReturn
' becomes True until a parsable text is typed. An empty box takes the same path.
txtSh_Err:
        txtSh.BackColor = System.Drawing.Color.Red
        _cmdSh_0.Enabled = False

        If _cmdSh_0.Enabled Then
            txtSh.AcceptsReturn = False
        Else
            txtSh.AcceptsReturn = True
        End If
        Resume Next
    End Sub
    '******************************************************************
    ' ルーチン名　　: txtSh_Enter
    ' 処理概要　　　:
    ' 戻り値　　　　:
    ' 機能説明　　　:
    ' 備考　　　　　:
    ' 更新履歴　　　:
    '******************************************************************
    Private Sub txtSh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Enter
        ' Focus handling for the text box is passed to the shared gobjDelegation object.
        gobjDelegation.OnGotFocus(txtSh)
    End Sub
End Class
End Namespace
