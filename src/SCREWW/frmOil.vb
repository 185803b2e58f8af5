' Edits the oil parameters that the rest of the program keeps in basGlobal variables: oil
' temperature, two linked pressures, and the oil's specific heat and density. Each value has a
' text box and a combo box that chooses its display unit. frmOil_Load copies the globals into
' private fields, fills the unit lists, and colors each value by comparing it with a computed
' default and with the gobjAppLimit limit checks. Editing a text box parses the text in the chosen
' unit back into its field, and changing a unit redraws the text from the field; mblnFlgOilChange
' keeps these two paths from feeding each other. The OK button writes the fields back to the
' globals, saves the displayed texts for a later reopen, and closes the form.
Option Strict Off
Option Explicit On
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basCommon

Namespace SCREWW
''' <summary>
''' Every edited value stays in the form's own fields until OK is pressed, so the cancel button only
''' has to close the form and the globals keep their earlier values.
''' </summary>
Friend Class frmOil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared while code writes formatted values into the text boxes, so the TextChanged handlers
    ''' do not parse them. Without it, rounded display text would be read back and replace the exact
    ''' stored value, and the two pressure boxes would keep triggering each other.
    ''' </summary>
    Private mblnFlgOilChange As Boolean 'オイル仕様変更中か否か

    Private mdblToil As Double  '温度
    ''' <summary>
    ''' Kept equal to mdblPoil minus gdblPd by the two pressure TextChanged handlers, in the unit
    ''' the converter stores.
    ''' </summary>
    Private mdbldPoil As Double  '確定差圧　弁の差の値
    Private mdblPoil As Double     '確定圧力 吸込－吐出　圧力の差

    Private mdblSHoil As Double 'オイルの比熱
    Private mdblDoil As Double  'オイルの密度

    'UPGRADE_WARNING: イベント cbodPoil.SelectedIndexChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub cbodPoil_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbodPoil.SelectedIndexChanged
        Dim dblTemp As Double
        Dim strTemp As String

        ' A unit switch changes only the display: the stored value is converted into the newly
        ' chosen unit and rounded, with the guard off so that txtdPoil_TextChanged does not parse
        ' the rounded text back into mdbldPoil.
        mblnFlgOilChange = False
        strTemp = cbodPoil.Text
        dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Pres(strTemp, mdbldPoil)
        txtdPoil.Text = RoundFormat(dblTemp, strTemp)
        ' Left True on exit even when this runs during frmOil_Load, so text writes that come later
        ' in Load do reach the TextChanged handlers.
        mblnFlgOilChange = True
        ' Restores the normal cursor, which frmOil_Load and cmdOil_Click switch to the wait
        ' cursor.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cbodPoil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cbodPoil.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            ' F1 opens help topic 5; frmOil_KeyDown handles the same key event as well and reacts
            ' to Enter.
            Call MsgHelp(5)
        End If
    End Sub

    Private Sub cboPoil_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPoil.SelectedIndexChanged

        Dim dblTemp As Double
        Dim strTemp As String

        ' Same unit-switch pattern as cbodPoil, applied to mdblPoil and txtPoil.
        mblnFlgOilChange = False
        strTemp = cboPoil.Text
        dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Pres(strTemp, mdblPoil)
        txtPoil.Text = RoundFormat(dblTemp, strTemp)
        mblnFlgOilChange = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cboPoil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboPoil.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(5)
        End If
    End Sub

    'UPGRADE_WARNING: イベント cboProp.SelectedIndexChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub cboProp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cboProp_0.SelectedIndexChanged, _cboProp_1.SelectedIndexChanged
        Dim dblTemp As Double
        Dim intIndex As Short
        Dim intFlag As Short
        Dim strUCom As String

        intIndex = 0
        strUCom = String.Empty

        mblnFlgOilChange = False
        ' One handler serves both property combos: the sender gives index 0 for specific heat
        ' (mdblSHoil) and index 1 for density (mdblDoil). An unknown sender keeps index 0.
        If eventSender Is _cboProp_0 Then
            intIndex = 0
        ElseIf eventSender Is _cboProp_1 Then
            intIndex = 1
        End If

        If intIndex = 0 Then
            strUCom = _cboProp_0.Text
        ElseIf intIndex = 1 Then
            strUCom = _cboProp_1.Text
        End If

        Select Case intIndex
            Case 0 : dblTemp = CalroLio.Common.basUnit.IndiUnitCh_SpecificHeat(strUCom, mdblSHoil)
            Case 1 : dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Density(strUCom, mdblDoil)
        End Select

        If intIndex = 0 Then
            _txtProp_0.Text = RoundFormat(dblTemp, strUCom)
        ElseIf intIndex = 1 Then
            _txtProp_1.Text = RoundFormat(dblTemp, strUCom)
        End If

        mblnFlgOilChange = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cboProp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles _cboProp_0.KeyDown, _cboProp_1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim intIndex As Short

        intIndex = 0
        If eventSender Is _cboProp_0 Then
            intIndex = 0
        ElseIf eventSender Is _cboProp_1 Then
            intIndex = 1
        End If

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            ' Both property combos open help topic 6; the index is not used to choose the topic.
            Call MsgHelp(6)
        End If
    End Sub

    'UPGRADE_WARNING: イベント cboToil.SelectedIndexChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub cboToil_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboToil.SelectedIndexChanged
        Dim dblTemp As Double
        Dim strTemp As String

        ' Temperature uses its own converter pair, and the guard is handled the same way as in the
        ' pressure combos.
        mblnFlgOilChange = False
        strTemp = cboToil.Text
        dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Temp(strTemp, mdblToil)
        txtToil.Text = RoundFormat(dblTemp, strTemp)
        mblnFlgOilChange = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cboToil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboToil.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(6)
        End If
    End Sub

    'UPGRADE_WARNING: イベント chkOil.CheckStateChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub chkOil_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _chkOil_0.CheckStateChanged, _chkOil_1.CheckStateChanged, _chkOil_2.CheckStateChanged
        Dim dblTemp As Double
        Dim intIndex As Short
        Dim strTemp As String
        Dim intFlgOil As Short

        intIndex = 0
        If eventSender Is _chkOil_0 Then
            intIndex = 0
        ElseIf eventSender Is _chkOil_1 Then
            intIndex = 1
        ElseIf eventSender Is _chkOil_2 Then
            intIndex = 2
        End If

        ' Only the second check box does any work here; _chkOil_0 is read only when OK is pressed.
        ' This handler does not test mblnFlgOilChange, so setting the box inside frmOil_Load also
        ' runs it.
        If intIndex = 1 Then

            If _chkOil_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' Both properties are set to -1 and passed to InitializePropOil, with oil flag 0
                ' when the box is checked and 2 when it is unchecked. The text boxes below are
                ' then refreshed from whatever the two fields hold after the call.
                mdblSHoil = -1 '密閉型の比熱は1.62に初期化する(222SがNEXで192Sなと0.94に初期化される)
                mdblDoil = -1  '174→1.4に初期化する
                intFlgOil = 0
                Call InitializePropOil(gstrRef, gstrFlgOil, intFlgOil, mdblSHoil, mdblDoil)
            Else
                '開放型の比熱は(222S,187L,174S)は2.64(2640)に初期化する(174L,187SはNEX)
                mdblSHoil = -1  '缶裂け対策2004.10.13　オイルの物性値は仕様によらず完全初期化する
                mdblDoil = -1   'オイルの密度は1.4に初期化する
                intFlgOil = 2
                Call InitializePropOil(gstrRef, gstrFlgOil, intFlgOil, mdblSHoil, mdblDoil)
            End If

            ' The guard is off while both boxes are written, so the refreshed texts are not parsed
            ' back into the fields that were just set.
            mblnFlgOilChange = False
            strTemp = _cboProp_0.Text
            dblTemp = CalroLio.Common.basUnit.IndiUnitCh_SpecificHeat(strTemp, mdblSHoil)
            _txtProp_0.Text = RoundFormat(dblTemp, strTemp)
            strTemp = _cboProp_1.Text
            dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Density(strTemp, mdblDoil)
            _txtProp_1.Text = RoundFormat(dblTemp, strTemp)
            mblnFlgOilChange = True

        End If

    End Sub

    Private Sub chkOil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles _chkOil_0.KeyDown, _chkOil_1.KeyDown, _chkOil_2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim intIndex As Short

        intIndex = 0
        If eventSender Is _chkOil_0 Then
            intIndex = 0
        ElseIf eventSender Is _chkOil_1 Then
            intIndex = 1
        ElseIf eventSender Is _chkOil_2 Then
            intIndex = 2
        End If

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            ' F1 on any of the three check boxes opens help topic 4.
            Call MsgHelp(4)
        End If
    End Sub

    'UPGRADE_WARNING: イベント cmdOil.Click はこのコントロールの初期化中に発生することがあります。
    Private Sub cmdOil_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdOil_0.Click, _cmdOil_1.Click, _cmdOil_2.Click
        Dim intIndex As Short

        intIndex = 0
        If eventSender Is _cmdOil_0 Then
            intIndex = 0
        ElseIf eventSender Is _cmdOil_1 Then
            intIndex = 1
        ElseIf eventSender Is _cmdOil_2 Then
            intIndex = 2
        End If

        ' Button 0 commits the values and closes, button 1 closes without touching any global, and
        ' button 2 shows help topic 44.
        Select Case intIndex
            Case 0
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' The form is hidden first, so the combo resets below, which fire
                ' SelectedIndexChanged and rewrite every text box, happen out of sight.
                Call Me.Hide()
                ' Temperature is copied back only when gstrFlgOCA is "N" or gblnFlgAquaWithWater
                ' is True. In the one case where frmOil_Load disables txtToil (cycle 3, gstrFlgOCA
                ' "Y", no aqua-with-water), this test is false, so the untouched field is not
                ' written.
                If gstrFlgOCA = "N" Then
                    gdblToil = mdblToil
                ElseIf gblnFlgAquaWithWater = True Then
                    gdblToil = mdblToil
                End If
                gdblPoil = mdblPoil
                gdbldPoil = mdbldPoil


                If gstrRef = "R134a" Then
                    ' For R134a the first box maps to the oil type code: checked gives "MO" and
                    ' unchecked gives "EO". frmOil_Load applies the same mapping in reverse.
                    Select Case _chkOil_0.CheckState
                        Case System.Windows.Forms.CheckState.Checked : gstrFlgOil = "MO"
                        Case System.Windows.Forms.CheckState.Unchecked : gstrFlgOil = "EO"
                    End Select
                ElseIf gstrRef = "AMMONIA" Then
                    'KHK  7/30 まず1段目の電熱を抑制する
                    'PN45の場合は常に性能変換を入れる, PN46の電熱抑制はデフォルトで入れない
                    If _chkOil_1.CheckState = System.Windows.Forms.CheckState.Checked Then    '1段目の電熱を入れる場合
                        ' For ammonia, a checked second box always gives 0.
                        gintFlgPN46 = 0
                    Else                                    '1段目の電熱を入れない場合
                        ' An unchecked box keeps an existing 1 and otherwise sets 2, so 0 becomes
                        ' 2. Because frmOil_Load shows any value above 0 as unchecked, the box
                        ' state survives a reopen.
                        If gintFlgPN46 = 1 Then
                            '既にPN46が選択済の場合は固定
                        Else                                    '未選択の場合
                            gintFlgPN46 = 2                     '0.9の性能劣化は選択可能とする
                        End If
                        ' Mid counts from 1, so this tests characters 11 to 14 of gstrEdition.
                        ' Outside the "Pjpn" and "Plab" codes the flag is forced to 0 whatever the
                        ' box shows; frmOil_Load hides the box for those editions.
                        If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then '日本版、パートナー版以外の場合
                            gintFlgPN46 = 0
                        End If
                    End If
                    ' Recomputed only for ammonia, and only after gintFlgPN46 is settled.
                    gblnFlgInjStopL = Initialize1stOilInj_Stop()
                End If

                gdblSHoil = mdblSHoil
                gdblDoil = mdblDoil


                ' Resetting each unit combo to its default unit fires the SelectedIndexChanged
                ' handlers, which rewrite every text box in that unit. The texts saved next are
                ' therefore in default units, which is what frmOil_Load assumes when it restores
                ' them through UnitItem_Temp and the related calls.
                cboToil.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Temp, enmTemp)
                cboPoil.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Pres, enmPres)
                cbodPoil.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Pres, enmPres)
                _cboProp_0.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_SpecificHeat, enmSpecificHeat)
                _cboProp_1.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Density, enmDensity)

                '*************************　ADD　START　Visual Basic バージョンアップ　*************************
                gdblTxtToilTemp = CDbl(txtToil.Text)  '温度
                ' These lines, together with the temperature line above, save the displayed
                ' rounded texts rather than the fields, so a reopened form shows exactly what was
                ' shown at OK. CDbl reads them using the current culture.
                gdblTxtPoilTemp = CDbl(txtPoil.Text)  '確定圧力 吸込－吐出　圧力の差
                gdblTxtdPoilTemp = CDbl(txtdPoil.Text)   '確定差圧　弁の差の値
                gblnChkOil0Temp = _chkOil_0.Checked
                gblnChkOil1Temp = _chkOil_1.Checked
                gdblTxtProp0Temp = CDbl(_txtProp_0.Text) 'オイルの比熱
                gdblTxtProp1Temp = CDbl(_txtProp_1.Text)  'オイルの密度
                ' Marks that the saved texts above hold a committed state.
                gblnfrmOilTemp = True    'オイルパラメータフォームがアンロードされた後か否か

                Call Me.Close()
            Case 1
                'UPGRADE_WARNING: Screen はこのコードを修正する必要のある新しいプロパティの既定値を持っています。 ヘルプ リンクをクリックしてください。
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Cancel writes nothing back; the edited fields belong to the form and are
                ' discarded with it.
                Call Me.Close()
            Case 2
                Call MsgHelp(44)
        End Select
    End Sub

    Private Sub frmOil_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim dblToil, dblPoil As Double  '確定差圧　弁の差の値
        Dim dblToilII, dblPoilII, dbldPoilII, dblSHoilII, dblDoilII As Double
        Dim dblSHoil As Double 'オイルの比熱
        Dim dblDoil As Double  'オイルの密度
        Dim intFlgOil As Double
        Dim intIndex As Short
        Dim intNo As Short
        Dim intCount As Short
        Dim strTemp, strUCom As String
        Dim strChk As String

        strTemp = String.Empty
        strChk = String.Empty

        'オイルパラメータフォームがロードされた直後
        cboToil.Items.Clear()
        cboPoil.Items.Clear()
        cbodPoil.Items.Clear()

        ' Every control starts enabled, unchecked and white, so the refrigerant and edition rules
        ' below begin from one known state.
        _cmdOil_0.Enabled = True
        _chkOil_0.Enabled = True
        _chkOil_0.Checked = False
        _chkOil_1.Enabled = True
        _chkOil_1.Checked = False
        _chkOil_2.Enabled = True
        _chkOil_2.Checked = False
        _cboProp_0.Items.Clear()
        _cboProp_1.Items.Clear()
        cboToil.Enabled = True
        cboToil.BackColor = System.Drawing.Color.White
        txtToil.BackColor = System.Drawing.Color.White
        cboPoil.Enabled = True
        cboPoil.BackColor = System.Drawing.Color.White
        txtPoil.BackColor = System.Drawing.Color.White
        cbodPoil.Enabled = True
        cbodPoil.BackColor = System.Drawing.Color.White
        txtdPoil.BackColor = System.Drawing.Color.White
        _cboProp_0.Enabled = True
        _cboProp_0.BackColor = System.Drawing.Color.White
        _txtProp_0.BackColor = System.Drawing.Color.White
        _cboProp_1.Enabled = True
        _cboProp_1.BackColor = System.Drawing.Color.White
        _txtProp_1.BackColor = System.Drawing.Color.White

        'UPGRADE_WARNING: Screen はこのコードを修正する必要のある新しいプロパティの既定値を持っています。 ヘルプ リンクをクリックしてください。
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Cleared here, but each unit combo handler fired by the SelectedIndex assignments below
        ' sets it back to True, so the later text writes in this method do run the TextChanged
        ' handlers.
        mblnFlgOilChange = False

        Call basPicture.FormCenter(Me)
        Me.Text = WordCaption(67) 'ＯＩＬテキスト設定

        'フォントサイズなどの設定
        Call frmOilcmdCaption()
        Call frmOillblCaption()
        Call frmOilfraCaption()
        Call frmOilchkCaption()

        Call basPicture.FormFontStyle(Me) 'フォームのフォント設定
        Call basPicture.ControlFontStyle(_cmdOil_0) 'アイコンのフォント設定
        Call basPicture.ControlFontStyle(_cmdOil_1) 'アイコンのフォント設定
        Call basPicture.ControlFontStyle(_cmdOil_2) 'アイコンのフォント設定
        Call basPicture.ControlFontStyle(fraTemp)
        Call basPicture.ControlFontStyle(fraPress)
        Call basPicture.ControlFontStyle(lblToil)
        Call basPicture.ControlFontStyle(lblPoil)
        Call basPicture.ControlFontStyle(lbldPoil)
        Call basPicture.ControlFontStyle(_lblProp_0)
        Call basPicture.ControlFontStyle(_lblProp_1)
        Call basPicture.ControlFontStyle(_chkOil_0)
        Call basPicture.ControlFontStyle(_chkOil_1)
        Call basPicture.ControlFontStyle(_chkOil_2)
        '-------------------------------------------------------------------------------------------

        'フォントスタイル変更
        Call ChangeFontStyle(Me)

        '----------------------------------------------------------------------------------------
        '各仕様値のコンボボックスの初期化
        If gstrRef = "R134a" Then
            ' R134a uses only the first box, which shows the oil type; the second box is disabled.
            Select Case gstrFlgOil
                Case "MO" : _chkOil_0.CheckState = System.Windows.Forms.CheckState.Checked
                Case "EO" : _chkOil_0.CheckState = System.Windows.Forms.CheckState.Unchecked
            End Select
            _chkOil_1.Enabled = False
        ElseIf gstrRef = "AMMONIA" Then
            ' For ammonia, any gintFlgPN46 above 0 shows the box unchecked, and 0 or below shows
            ' it checked. This can run chkOil_CheckStateChanged; the property blocks further down
            ' then replace its reset with the global values.
            Select Case gintFlgPN46
                Case Is > 0 : _chkOil_1.CheckState = System.Windows.Forms.CheckState.Unchecked '新版実装（Default True->False）
                Case Else : _chkOil_1.CheckState = System.Windows.Forms.CheckState.Checked '旧版
            End Select
            _chkOil_0.Enabled = False
            ' The second box stays enabled only in these cases: single stage unless gstrDiam
            ' starts with "40"; cycle 2 for SCV or UD/G when neither gstrDiam nor gstrDiamL is
            ' "400"; cycle 3 for SCV, UD/G or J unless gstrDiam is "400".
            Select Case gintCycle
                Case 1     '単段
                    If Strings.Left(gstrDiam, 2) = "40" Then
                        _chkOil_1.Enabled = False
                    End If
                Case 2
                    If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then
                        _chkOil_1.Enabled = False
                    End If
                    If gstrDiam = "400" Or gstrDiamL = "400" Then
                        _chkOil_1.Enabled = False
                    End If
                Case 3  '２段　ＳＣＶ　ＵＤ／Ｇ　Ｊ
                    If gstrSeri <> "SCV" And gstrSeri <> "UD/G" And gstrSeri <> "J" Then
                        _chkOil_1.Enabled = False
                    End If
                    If gstrDiam = "400" Then
                        _chkOil_1.Enabled = False
                    End If
            End Select
        Else
            ' Other refrigerants use neither box.
            _chkOil_0.Enabled = False
            _chkOil_1.Enabled = False
        End If

        '2004.10.25 日本版、パートナー版以外では性能変換2をグレーアウトにしておく
        If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then
            ' The box is hidden rather than disabled outside the "Pjpn" and "Plab" edition codes.
            _chkOil_1.Visible = False '実装時は、必要になるかも
        End If

        ' For the two SSC diameters the pressure boxes can be edited only while gblnFlgProtIn is
        ' False.
        If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
            If gblnFlgProtIn = True Then
                txtPoil.Enabled = False
                txtdPoil.Enabled = False
            Else
                txtPoil.Enabled = True
                txtdPoil.Enabled = True
            End If
        End If

        ' Entry 0 returns the number of units as text, which Option Strict Off converts on
        ' assignment to a Short. Entries 1 to that count are the unit names in list order.
        Call CalroLio.Common.basUnit.UnitEntry_Temp(0, strTemp)
        intNo = strTemp

        For intCount = 1 To intNo
            Call CalroLio.Common.basUnit.UnitEntry_Temp(intCount, strTemp)
            cboToil.Items.Add(strTemp)
        Next
        ' Selecting the default unit fires cboToil_SelectedIndexChanged, which displays mdblToil
        ' as it currently stands and leaves the guard True. The next lines then overwrite the text
        ' from gdblToil.
        cboToil.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Temp, enmTemp)
        strUCom = UnitItem_Temp()
        dblToilII = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUCom, gdblToil)
        txtToil.Text = RoundFormat(dblToilII, strUCom)
        ' The field is assigned after the text, so the exact global replaces the value that
        ' txtToil_TextChanged parsed from the rounded display.
        mdblToil = gdblToil

        Call CalroLio.Common.basUnit.UnitEntry_Pres(0, strTemp)
        intNo = strTemp
        For intCount = 1 To intNo
            Call CalroLio.Common.basUnit.UnitEntry_Pres(intCount, strTemp)
            cboPoil.Items.Add(strTemp)
        Next
        cboPoil.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Pres, enmPres)
        strUCom = UnitItem_Pres()
        dblPoilII = CalroLio.Common.basUnit.IndiUnitCh_Pres(strUCom, gdblPoil)
        txtPoil.Text = RoundFormat(dblPoilII, strUCom)
        ' Same order as for temperature: the exact global replaces what txtPoil_TextChanged parsed
        ' from the text.
        mdblPoil = gdblPoil

        Call CalroLio.Common.basUnit.UnitEntry_Pres(0, strTemp)
        intNo = strTemp
        For intCount = 1 To intNo
            Call CalroLio.Common.basUnit.UnitEntry_Pres(intCount, strTemp)
            cbodPoil.Items.Add(strTemp)
        Next
        cbodPoil.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Pres, enmPres)
        strUCom = UnitItem_Pres()
        dbldPoilII = CalroLio.Common.basUnit.IndiUnitCh_Pres(strUCom, gdbldPoil)
        txtdPoil.Text = RoundFormat(dbldPoilII, strUCom)
        ' Writing txtdPoil also runs txtdPoil_TextChanged, which sets mdblPoil to the parsed
        ' difference plus gdblPd and rewrites txtPoil. Only mdbldPoil is reset to its global here.
        mdbldPoil = gdbldPoil

        Call CalroLio.Common.basUnit.UnitEntry_SpecificHeat(0, strTemp)
        intNo = strTemp
        For intCount = 1 To intNo
            Call CalroLio.Common.basUnit.UnitEntry_SpecificHeat(intCount, strTemp)
            _cboProp_0.Items.Add(strTemp)
        Next
        _cboProp_0.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_SpecificHeat, enmSpecificHeat)
        strUCom = UnitItem_SpecificHeat()
        dblSHoilII = CalroLio.Common.basUnit.IndiUnitCh_SpecificHeat(strUCom, gdblSHoil)
        _txtProp_0.Text = RoundFormat(dblSHoilII, strUCom)
        ' Specific heat follows the same fill, select, display and then assign order as the blocks
        ' above.
        mdblSHoil = gdblSHoil

        Call CalroLio.Common.basUnit.UnitEntry_Density(0, strTemp)
        intNo = strTemp
        For intCount = 1 To intNo
            Call CalroLio.Common.basUnit.UnitEntry_Density(intCount, strTemp)
            _cboProp_1.Items.Add(strTemp)
        Next
        _cboProp_1.SelectedIndex = basDelegation.GetComboBoxListIndex(UnitItem_Density, enmDensity)
        strUCom = UnitItem_Density()
        dblDoilII = CalroLio.Common.basUnit.IndiUnitCh_Density(strUCom, gdblDoil)
        _txtProp_1.Text = RoundFormat(dblDoilII, strUCom)
        ' Density follows the same pattern; strUCom keeps this unit until the restore block at the
        ' end of Load.
        mdblDoil = gdblDoil

        ' Both branches compute the same defaults. dblToil and dblPoil are used only as color
        ' references below; dblPoil serves the differential pressure.
        Select Case gintCycle
            Case 1, 2 '２段と単段でNo1を切り分ける 178SSC 2009.03.18
                '吐出温度の計算
                dblToil = InitializeToil(gstrSeri, gstrDiam)
                '確定差圧の計算
                dblPoil = InitializedPoil(gstrSeri, gstrDiam)
            Case Else
                '吐出温度の計算
                dblToil = InitializeToil(gstrSeri, gstrDiam)
                '確定差圧の計算
                dblPoil = InitializedPoil(gstrSeri, gstrDiam)
        End Select

        'オイルパラメータフォームがロードされた直後
        Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, dblSHoil, dblDoil)
        ' InitializePropOil receives the locals dblSHoil and dblDoil, which serve as defaults for
        ' coloring the property boxes. SetTextColor compares each current global with its default
        ' and returns an OLE color.
        txtToil.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblToil, dblToil))
        Select Case gintCycle
            Case 1, 2    'stop % VR 2009/04/27
                ' The limit check reports through strChk. "RCharc" turns the text red and
                ' overrides the default-based color.
                Call gobjAppLimit.O_KY_KK(gblnFlgProtIn, gstrDiam, strChk, gdblToil)
                If (strChk = "RCharc") Then
                    txtToil.ForeColor = System.Drawing.Color.Red
                End If
            Case 3
                ' For cycle 3 with gstrFlgOCA "Y" and no aqua-with-water, the temperature cannot
                ' be edited and no limit check runs.
                If gstrFlgOCA = "Y" Then
                    If gblnFlgAquaWithWater = False Then
                        txtToil.Enabled = False
                    Else
                        Call gobjAppLimit.O_KY_KK(gblnFlgProtIn, gstrDiam, strChk, gdblToil)
                        If (strChk = "RCharc") Then
                            txtToil.ForeColor = System.Drawing.Color.Red
                        End If
                    End If
                Else
                    Call gobjAppLimit.O_KY_KK(gblnFlgProtIn, gstrDiam, strChk, gdblToil)
                    If (strChk = "RCharc") Then
                        txtToil.ForeColor = System.Drawing.Color.Red
                    End If
                End If
        End Select

        ' A negative differential is compared against -0.5 instead of the computed default. A NaN
        ' matches neither case and keeps its current color.
        Select Case gdbldPoil
            Case Is >= 0
                txtdPoil.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdbldPoil, dblPoil))
            Case Is < 0
                txtdPoil.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdbldPoil, -0.5))
            Case Else
        End Select

        Select Case gintCycle
            Case 1, 2
                'UPGRADE_WARNING: オブジェクト gobjAppLimit.S_KY_KK の既定のプロパティをサポートできません。 ICorrect. の新しいプロパティを表示するには、ヘルプ リンクをクリックしてください。
                Call gobjAppLimit.S_KY_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, gstrDiam, gstrLeng, gstrPort, gdblPd, gdblPs, strChk, gdbldPoil)
            Case 3
                Call gobjAppLimit.S_KY_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, gstrDiam, gstrLeng, gstrPort, gdblPd, gdblPs, strChk, gdbldPoil)
        End Select
        If (strChk = "RCharc") Then
            txtdPoil.ForeColor = System.Drawing.Color.Red
        End If
        ' txtPoil always takes txtdPoil's color, because both show the same pressure offset by
        ' gdblPd.
        txtPoil.ForeColor = txtdPoil.ForeColor
        '各仕様値のロード直後の色付け
        _txtProp_0.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblSHoil, dblSHoil))
        _txtProp_1.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblDoil, dblDoil))

        ' Characters 6 to 9 of gstrEdition decide whether the help button is shown.
        If Mid(gstrEdition, 6, 4) = "Wusa" Or Mid(gstrEdition, 6, 4) = "Wrus" Then '米国版、パートナー版
            _cmdOil_2.Visible = False
        End If

        '**************************　ADD　START　Visual Basic バージョンアップ　****************************
        'プロジェクトがオープンされていて、前回オイルパラメータフォームがアンロードされていた場合
        If Not gstrProjectId Is Nothing And Not "".Equals(gstrProjectId) And gblnfrmOil Then
            txtToil.Text = RoundFormat(gdblTxtToilTemp, UnitItem_Temp())  '温度
            txtPoil.Text = RoundFormat(gdblTxtPoilTemp, UnitItem_Pres())  '確定圧力 吸込－吐出　圧力の差
            txtdPoil.Text = RoundFormat(gdblTxtdPoilTemp, UnitItem_Pres())   '確定差圧　弁の差の値
            _chkOil_0.Checked = gblnChkOil0Temp
            _chkOil_1.Checked = gblnChkOil1Temp
            _txtProp_0.Text = RoundFormat(gdblTxtProp0Temp, UnitItem_SpecificHeat()) 'オイルの比熱
            _txtProp_1.Text = RoundFormat(gdblTxtProp1Temp, strUCom)  'オイルの密度
        End If
        '**************************　ADD　END　Visual Basic バージョンアップ　******************************

        mblnFlgOilChange = True
        'UPGRADE_WARNING: Screen はこのコードを修正する必要のある新しいプロパティの既定値を持っています。 ヘルプ リンクをクリックしてください。
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub frmOilchkCaption()
        ' Captions come from WordCaption by message number; _chkOil_2 gets no caption here.
        _chkOil_0.Text = WordCaption(0)
        _chkOil_1.Text = WordCaption(196) '性能変換
    End Sub

    Private Sub frmOilcmdCaption()
        _cmdOil_0.Text = WordCaption(163) 'Ｏキャプション設定
        _cmdOil_1.Text = WordCaption(97) 'Ｃキャプション設定
        _cmdOil_2.Text = WordCaption(98) 'Ｈキャプション設定
    End Sub

    Private Sub frmOilfraCaption()
        fraPress.Text = WordCaption(7) 'P テキスト設定
        fraTemp.Text = WordCaption(6) 'T テキスト設定
        fraProp.Text = WordCaption(183) '特性値テキスト設定
    End Sub

    Private Sub frmOillblCaption()
        lbldPoil.Text = WordCaption(12) 'ΔP テキスト設定
        lblPoil.Text = WordCaption(21) 'DP テキスト設定
        lblToil.Text = WordCaption(34) 'T テキスト設定
        _lblProp_0.Text = WordCaption(184) '比熱Cp テキスト設定
        _lblProp_1.Text = WordCaption(185) '密度ρ テキスト設定
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub frmOilOKButton()
        ' OK stays enabled only while none of the five text boxes has a red background. Each
        ' TextChanged handler whitens its own box before calling this, so correcting one field
        ' re-enables OK only when the other fields are valid too.
        If (System.Drawing.ColorTranslator.ToOle(txtToil.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)) Or _
           (System.Drawing.ColorTranslator.ToOle(txtPoil.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)) Or _
           (System.Drawing.ColorTranslator.ToOle(txtdPoil.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)) Or _
           (System.Drawing.ColorTranslator.ToOle(_txtProp_0.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)) Or _
           (System.Drawing.ColorTranslator.ToOle(_txtProp_1.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)) Then
            _cmdOil_0.Enabled = False
        Else
            _cmdOil_0.Enabled = True
        End If
    End Sub

    'UPGRADE_WARNING: イベント txtdPoil.TextChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub txtdPoil_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtdPoil.TextChanged
        Dim dblTemp As Double
        Dim strTemp As String

        ' Skipped while code itself is writing the box.
        If mblnFlgOilChange = False Then Exit Sub
        ' Any run-time error in the steps below, including the unit conversion, jumps to ErrPart.
        On Error GoTo ErrPart
        ' Both pressure boxes are whitened because they are linked; OK is then recomputed from the
        ' state of the other fields.
        txtPoil.BackColor = System.Drawing.Color.White
        txtdPoil.BackColor = System.Drawing.Color.White
        frmOilOKButton()
        cboPoil.Enabled = True
        cbodPoil.Enabled = True
        strTemp = cbodPoil.Text
        'UPGRADE_WARNING: オブジェクト CalcUnitCh_Pres() の既定のプロパティをサポートできません。 Formula. の新しいプロパティを表示するには、ヘルプ リンクをクリックしてください。
        mdbldPoil = CalroLio.Common.basUnit.CalcUnitCh_Pres(strTemp, txtdPoil.Text)
        ' For example, with gdblPd 1.0 and an entered difference of 0.3 (in stored units),
        ' mdblPoil becomes 1.3, which is then shown in cboPoil's unit.
        mdblPoil = mdbldPoil + gdblPd

        strTemp = cboPoil.Text
        dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Pres(strTemp, mdblPoil)
        ' The guard is off so that this write does not run txtPoil_TextChanged and feed back into
        ' mdbldPoil.
        mblnFlgOilChange = False
        txtPoil.Text = RoundFormat(dblTemp, strTemp)
        mblnFlgOilChange = True

        Exit Sub

ErrPart:
        ' Resume Next continues with the statement after the one that failed, so the field keeps
        ' its previous value and the rest of the handler still runs. The red box keeps OK disabled
        ' until a later edit succeeds.
        txtdPoil.BackColor = System.Drawing.Color.Red
        _cmdOil_0.Enabled = False
        cbodPoil.Enabled = False
        Resume Next
    End Sub

    Private Sub txtdPoil_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtdPoil.Enter
        Call basGlobal.gobjDelegation.OnGotFocus(txtdPoil)
    End Sub

    Private Sub txtdPoil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtdPoil.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(36)
        End If
    End Sub

    'UPGRADE_WARNING: イベント txtPoil.TextChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub txtPoil_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPoil.TextChanged
        Dim dblTemp As Double
        Dim strTemp As String

        If mblnFlgOilChange = False Then Exit Sub
        On Error GoTo ErrPart
        txtPoil.BackColor = System.Drawing.Color.White
        txtdPoil.BackColor = System.Drawing.Color.White
        frmOilOKButton()
        cboPoil.Enabled = True
        cbodPoil.Enabled = True
        strTemp = cboPoil.Text
        mdblPoil = CalroLio.Common.basUnit.CalcUnitCh_Pres(strTemp, txtPoil.Text)
        ' Inverse of txtdPoil_TextChanged: entering 1.3 with gdblPd 1.0 gives mdbldPoil 0.3, which
        ' is shown in cbodPoil's unit.
        mdbldPoil = mdblPoil - gdblPd

        strTemp = cbodPoil.Text
        dblTemp = CalroLio.Common.basUnit.IndiUnitCh_Pres(strTemp, mdbldPoil)
        mblnFlgOilChange = False
        txtdPoil.Text = RoundFormat(dblTemp, strTemp)
        mblnFlgOilChange = True

        Exit Sub

ErrPart:
        ' Marks only txtPoil and its unit combo; the rest of the handler then resumes after the
        ' failing statement.
        txtPoil.BackColor = System.Drawing.Color.Red
        _cmdOil_0.Enabled = False
        cboPoil.Enabled = False
        Resume Next
    End Sub

    Private Sub txtPoil_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPoil.Enter
        Call basGlobal.gobjDelegation.OnGotFocus(txtPoil)
    End Sub

    Private Sub txtPoil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPoil.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(39)
        End If
    End Sub

    'UPGRADE_WARNING: イベント txtProp.TextChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub txtProp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtProp_0.TextChanged, _txtProp_1.TextChanged
        Dim intIndex As Short
        Dim strUCom As String

        intIndex = 0
        If eventSender Is _txtProp_0 Then
            intIndex = 0
        ElseIf eventSender Is _txtProp_1 Then
            intIndex = 1
        End If

        strUCom = String.Empty

        ' The sender is resolved before the guard test, but nothing is changed while the guard is
        ' False.
        If mblnFlgOilChange = False Then Exit Sub
        On Error GoTo ErrPart

        If intIndex = 0 Then
            _txtProp_0.BackColor = System.Drawing.Color.White
        ElseIf intIndex = 1 Then
            _txtProp_1.BackColor = System.Drawing.Color.White
        End If

        frmOilOKButton()

        If intIndex = 0 Then
            _cboProp_0.Enabled = True
        ElseIf intIndex = 1 Then
            _cboProp_1.Enabled = True
        End If

        If intIndex = 0 Then
            strUCom = _cboProp_0.Text
        ElseIf intIndex = 1 Then
            strUCom = _cboProp_1.Text
        End If

        Select Case intIndex
            ' Only the edited property is parsed; no other field is derived from it.
            Case 0 : mdblSHoil = CalroLio.Common.basUnit.CalcUnitCh_SpecificHeat(strUCom, _txtProp_0.Text)
            Case 1 : mdblDoil = CalroLio.Common.basUnit.CalcUnitCh_Density(strUCom, _txtProp_1.Text)
        End Select

        Exit Sub

ErrPart:
        ' Only the failing box and its own unit combo are marked; the other property keeps its
        ' state.
        If intIndex = 0 Then
            _txtProp_0.BackColor = System.Drawing.Color.Red
        ElseIf intIndex = 1 Then
            _txtProp_1.BackColor = System.Drawing.Color.Red
        End If
        _cmdOil_0.Enabled = False

        If intIndex = 0 Then
            _cboProp_0.Enabled = False
        ElseIf intIndex = 1 Then
            _cboProp_1.Enabled = False
        End If
        Resume Next

    End Sub

    Private Sub txtProp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtProp_0.Enter, _txtProp_1.Enter
        Dim intIndex As Short

        intIndex = 0
        If eventSender Is _txtProp_0 Then
            intIndex = 0
            Call basGlobal.gobjDelegation.OnGotFocus(_txtProp_0)
        ElseIf eventSender Is _txtProp_1 Then
            intIndex = 1
            Call basGlobal.gobjDelegation.OnGotFocus(_txtProp_1)
        End If
    End Sub

    Private Sub txtProp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles _txtProp_0.KeyDown, _txtProp_1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim intIndex As Short

        intIndex = 0
        If eventSender Is _txtProp_0 Then
            intIndex = 0
        ElseIf eventSender Is _txtProp_1 Then
            intIndex = 1
        End If

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            ' Both property boxes open help topic 51.
            Call MsgHelp(51)
        End If
    End Sub

    'UPGRADE_WARNING: イベント txtToil.TextChanged はこのコントロールの初期化中に発生することがあります。
    Private Sub txtToil_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtToil.TextChanged
        Dim strTemp As String

        ' Skipped while code itself is writing the box.
        If mblnFlgOilChange = False Then Exit Sub

        On Error GoTo ErrPart
        txtToil.BackColor = System.Drawing.Color.White
        frmOilOKButton()
        cboToil.Enabled = True

        strTemp = cboToil.Text
        ' Temperature has no linked field, so it is parsed on its own.
        mdblToil = CalroLio.Common.basUnit.CalcUnitCh_Temp(strTemp, txtToil.Text)

        Exit Sub

ErrPart:
        ' A bad temperature disables OK and the unit combo until a later edit parses.
        txtToil.BackColor = System.Drawing.Color.Red
        _cmdOil_0.Enabled = False
        cboToil.Enabled = False
        Resume Next

    End Sub

    Private Sub txtToil_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtToil.Enter
        Call basGlobal.gobjDelegation.OnGotFocus(txtToil)
    End Sub

    Private Sub txtToil_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtToil.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(20)
        End If
    End Sub

    ''' <summary>
    ''' Runs alongside the per-control KeyDown handlers. Enter in any input control presses OK.
    ''' PerformClick raises Click only when the button can be selected, so while an invalid field
    ''' keeps OK disabled, Enter does nothing.
    ''' </summary>
    Private Sub frmOil_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _txtProp_0.KeyDown, _txtProp_1.KeyDown, _cboProp_0.KeyDown, _cboProp_1.KeyDown, _chkOil_0.KeyDown, _chkOil_1.KeyDown, _chkOil_2.KeyDown, txtToil.KeyDown, cboToil.KeyDown, txtPoil.KeyDown, cboPoil.KeyDown, txtdPoil.KeyDown, cbodPoil.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then
            _cmdOil_0.PerformClick()
        End If
    End Sub

End Class
End Namespace
