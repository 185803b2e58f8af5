' The form lets the user pick between two radio options and, for the second, choose a flywheel
' entry from a combo box whose items depend on gstrSeri and gintCyl. Load saves gflgFlyWheel and
' gstrFlyWheel first, because the radio and combo handlers write those globals as soon as the user
' acts, and Cancel writes the saved values back. OK requires a combo entry when the second option
' is checked, then records the choice in gintFlgOptTypeTemp and gstrFlgFlyWheelTemp. Load restores
' those values when a project id is set and gblnfrmGD2 is true. The item list is rebuilt whenever
' the form is activated or focus enters the combo.
Imports CalroLio.Common

Namespace RecipW
Friend Class frmGD2
    Inherits System.Windows.Forms.Form
    '***********************************************************************************************
    '   処理名    : ＧＤ２設定
    '***********************************************************************************************
    Private mstrFlyWheelCombo As String
    ''' <summary>
    ''' Holds gflgFlyWheel as it was at Load (-1 means the second option). Cancel writes it back.
    ''' </summary>
    Private mflgFlyWheelSave As Short
    ''' <summary>
    ''' Holds gstrFlyWheel as it was at Load, for Cancel to restore.
    ''' </summary>
    Private mstrFlyWheelSave As String
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : 設定ボタンクリック
    '***********************************************************************************************
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Only the second option needs a non-empty combo text. The first option closes without any
        ' check.
        If (_optType_1.Checked = True) Then
            If cboFlyWheel.Text = "" Then
                ' The prompt appears only when gblnFlgRetrieve is True. Either way the form stays
                ' open.
                If gblnFlgRetrieve = True Then
                    MsgBox(modWordReading(gstrMainWordFile, 272), MsgBoxStyle.OkOnly, "RECIPW")   '選択してください。
                End If
                ' Leaving here skips every global update below, so a rejected OK commits nothing.
                Exit Sub
            Else
                Close()
            End If
        Else
            Close()
        End If
        ' Close does not leave this handler, so everything from here on runs on every OK click,
        ' except one that left the form open above. mstrFlyWheelCombo is read back by Load when
        ' gflgFlyWheel is -1.
        If _optType_1.Checked Then '＃１手動の時クリア
            mstrFlyWheelCombo = cboFlyWheel.Text
        Else
            mstrFlyWheelCombo = ""
        End If

        ' This is set on every OK that gets past the check, whichever option is chosen.
        gblnFlgGD2 = True

        ' The first option stores an empty name, so a later Load that restores it sets the combo
        ' text to "". If neither button is checked, the temp globals keep their old values.
        If _optType_0.Checked = True Then
            gintFlgOptTypeTemp = 0
            gstrFlgFlyWheelTemp = ""
        ElseIf _optType_1.Checked = True Then
            gintFlgOptTypeTemp = 1
            gstrFlgFlyWheelTemp = cboFlyWheel.Text
        End If
        gblnfrmGD2Temp = True

    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : ＧＤ２キャンセル
    '***********************************************************************************************
    Private Sub cmdCansel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCansel.Click
        ' Reverts only what the radio and combo handlers changed live. gblnFlgGD2 and the temp
        ' globals set by an earlier OK are left as they are.
        gflgFlyWheel = mflgFlyWheelSave
        gstrFlyWheel = mstrFlyWheelSave
        Close()
    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : フライホイール選択
    '***********************************************************************************************
	Private Sub cboFlyWheel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFlyWheel.SelectedIndexChanged
        ' This writes gstrFlyWheel as soon as the selection changes, before OK. Cancel restores
        ' the value saved at Load. Setting SelectedIndex = 0 in frmFlyWheelCboSetting also lands here.
        gstrFlyWheel = cboFlyWheel.Text
    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : コンボボックスフォーカス
    '***********************************************************************************************
	Private Sub cboFlyWheel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFlyWheel.Enter
        ' Rebuilding clears Items on every focus entry. For series that preselect index 0, this
        ' also fires SelectedIndexChanged and overwrites gstrFlyWheel.
        frmFlyWheelCboSetting()
    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : フォームのアクティブ化
    '***********************************************************************************************
	Private Sub frmGD2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        cboFlyWheel.Items.Clear()
        ' Activated fires each time the form regains focus, so the list is rebuilt whenever the
        ' user returns from another window.
        Call frmFlyWheelCboSetting()
    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : フォームロード時処理
    '***********************************************************************************************
	Private Sub frmGD2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        ' This is captured before any radio button is set below, because setting one raises
        ' Opttype_CheckedChanged, which rewrites gflgFlyWheel.
        mflgFlyWheelSave = gflgFlyWheel
        mstrFlyWheelSave = gstrFlyWheel
        'フォームの位置設定
        Call modPictCenter(Me)
        'キャプションの表示
        Call frmCaptionSetting()
        'フォントサイズ変更
        Call frmFontSetting()
        'フォントサイズ変更
        Call ChangeFontStyle(Me)
        'フライホイールコンボボックスデータロード
        Call frmFlyWheelCboSetting()

        ' Only -1 selects the second option. For example, 0 or 1 checks the first option, empties
        ' the combo text and disables the combo.
        If gflgFlyWheel = -1 Then '高伝達数のフライホイール
            ' This raises Opttype_CheckedChanged, which sets gflgFlyWheel to -1 and enables the
            ' combo.
            _optType_1.Checked = True
            cboFlyWheel.Text = mstrFlyWheelCombo
        Else
            _optType_0.Checked = True
            cboFlyWheel.Text = ""
        End If

        If gflgFlyWheel = -1 Then '高伝達数のフライホイール
            cboFlyWheel.Enabled = True
        Else
            cboFlyWheel.Enabled = False
        End If

        ' And does not short-circuit, so all three parts are evaluated. "".Equals returns False
        ' for Nothing, so a missing id simply fails the test. When the test passes, the values
        ' stored by a previous OK replace the choice made above.
        If (gstrProjectId IsNot Nothing) And ("".Equals(gstrProjectId) = False) And gblnfrmGD2 Then
            ' Both buttons are cleared first. Unchecking raises CheckedChanged, but the handler
            ' ignores unchecked senders. If gintFlgOptTypeTemp is neither 0 nor 1, both buttons
            ' stay unchecked.
            _optType_0.Checked = False
            _optType_1.Checked = False

            If gintFlgOptTypeTemp = 0 Then
                _optType_0.Checked = True
            ElseIf gintFlgOptTypeTemp = 1 Then
                _optType_1.Checked = True
            End If
            ' The combo text is restored even for the first option, where OK stored "".
            cboFlyWheel.Text = gstrFlgFlyWheelTemp
        End If

        Cursor.Current = Cursors.Default
    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : ラジオボタンが選択された時の処理
    '***********************************************************************************************
	Private Sub Opttype_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optType_1.CheckedChanged, _optType_0.CheckedChanged
        Dim Index As Short
        ' eventSender is an Object, so Checked is resolved at run time. The event fires for both
        ' the button being checked and the one being cleared, and only the checked one acts.
        If eventSender.Checked Then
            Index = 0
            If eventSender Is _optType_0 Then
                Index = 0
            ElseIf eventSender Is _optType_1 Then
                Index = 1
            End If

            ' gflgFlyWheel follows the radio buttons immediately; Cancel restores the value
            ' saved at Load.
            If _optType_1.Checked = True Then
                cboFlyWheel.Enabled = True
                gflgFlyWheel = -1 '高伝達数のフライホイール
            Else
                cboFlyWheel.Enabled = False
                gflgFlyWheel = 0 '高伝達数のフライホイール
            End If
        End If

    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : ＧＤ２フォームコンボボックスへデータ（フライホイール）挿入
    '***********************************************************************************************
    Private Sub frmFlyWheelCboSetting()
        ' Each call starts from an empty list, so repeated Activated and Enter calls never
        ' accumulate duplicates.
        cboFlyWheel.Items.Clear()
        ' Series and cylinder count together choose the items. Any combination not matched below
        ' leaves the list empty. For example, gstrSeri "A" with gintCyl 6 gives "D406 C-6" and
        ' "D406 SPC-4".
        If (gstrSeri = "WA") Or (gstrSeri = "A") Then '２０１３年３月～仕様追加対応
            ' Cylinder codes such as 42 and 62 share a branch with 4 and 6, so they get the same
            ' items.
            Select Case gintCyl
                Case 2
                    cboFlyWheel.Items.Add("D350 C-4")
                    cboFlyWheel.Items.Add("D350 SPC-4")
                Case 4, 42
                    cboFlyWheel.Items.Add("D406 C-4")
                    cboFlyWheel.Items.Add("D406 SPC-4")
                Case 6, 62
                    cboFlyWheel.Items.Add("D406 C-6")
                    cboFlyWheel.Items.Add("D406 SPC-4")
                Case 8
                    cboFlyWheel.Items.Add("D406 C-8")
                    cboFlyWheel.Items.Add("D406 SPC-4")
            End Select

        ElseIf (gstrSeri = "WB") Or (gstrSeri = "B") Then '２０１３年３月～仕様追加対応
            Select Case gintCyl
                Case 4, 42
                    cboFlyWheel.Items.Add("D460 C-8")
                    cboFlyWheel.Items.Add("D460 SPC-8")
                Case 6, 62
                    cboFlyWheel.Items.Add("D460 C-10")
                    cboFlyWheel.Items.Add("D460 SPC-8")
                Case 8
                    cboFlyWheel.Items.Add("D460 C-12")
                    cboFlyWheel.Items.Add("D460 SPC-8")
                Case 12, 124
                    ' This entry's text is read from the main word file (item 239) rather than
                    ' written as a literal.
                    cboFlyWheel.Items.Add(modWordReading(gstrMainWordFile, 239))
            End Select
        ElseIf gstrSeri = "C" Then
            Select Case gintCyl
                Case 4
                    cboFlyWheel.Items.Add("D261 C-4")
                    cboFlyWheel.Items.Add("D261 SPC-4")
                Case 6, 62
                    cboFlyWheel.Items.Add("D261 C-6")
                    cboFlyWheel.Items.Add("D261 SPC-4")
                Case 8
                    cboFlyWheel.Items.Add("D261 C-8")
                    cboFlyWheel.Items.Add("D261 SPC-4")
            End Select
        ElseIf gstrSeri = "WJ" Then
            Select Case gintCyl
                Case 4
                    cboFlyWheel.Items.Add("D406 C-4")
                    ' Series with a single item preselect it. That fires
                    ' cboFlyWheel_SelectedIndexChanged and sets gstrFlyWheel even while the first
                    ' option is active. Two-item series leave nothing selected.
                    cboFlyWheel.SelectedIndex = 0
                Case 6
                    cboFlyWheel.Items.Add("D406 C-5")
                    cboFlyWheel.SelectedIndex = 0
                Case 8
                    cboFlyWheel.Items.Add("D406 C-6")
                    cboFlyWheel.SelectedIndex = 0
            End Select
        ElseIf gstrSeri = "K" Then
            Select Case gintCyl
                Case 12
                    cboFlyWheel.Items.Add(modWordReading(gstrMainWordFile, 239))
                    cboFlyWheel.SelectedIndex = 0
                Case 2, 4, 6, 8
                    cboFlyWheel.Items.Add("D282.6 5V-5")
                    cboFlyWheel.SelectedIndex = 0
            End Select
        ElseIf gstrSeri = "HK" Then
            ' HK adds its single entry whatever the cylinder count.
            cboFlyWheel.Items.Add(modWordReading(gstrMainWordFile, 239))
            cboFlyWheel.SelectedIndex = 0
        ElseIf gstrSeri = "L" Then '2015/2/16追加
            Select Case gintCyl
                Case 4
                    cboFlyWheel.Items.Add("D394 C-4")
                    cboFlyWheel.SelectedIndex = 0
                Case 6
                    cboFlyWheel.Items.Add("D394 C-6")
                    cboFlyWheel.SelectedIndex = 0
                Case 8
                    cboFlyWheel.Items.Add("D394 C-8")
                    cboFlyWheel.SelectedIndex = 0
            End Select
        ElseIf (gstrSeri = "WBH") Then
            Select Case gintCyl
                Case 4, 42
                    cboFlyWheel.Items.Add("D460 C-8")
                    cboFlyWheel.Items.Add("D460 SPC-8")
                Case 6, 62
                    cboFlyWheel.Items.Add("D460 C-10")
                    cboFlyWheel.Items.Add("D460 SPC-8")
                Case 8
                    cboFlyWheel.Items.Add("D460 C-12")
                    cboFlyWheel.Items.Add("D460 SPC-8")
            End Select
        ElseIf gstrSeri = "M" Then
            Select Case gintCyl
                Case 2, 4, 6, 8, 62
                    ' For M, the same three entries are offered for every listed cylinder count.
                    cboFlyWheel.Items.Add("8V-4")
                    cboFlyWheel.Items.Add("8V-5")
                    cboFlyWheel.Items.Add("8V-6")
            End Select
        End If
    End Sub
    '-------- END --------

    '***********************************************************************************************
    '   処理名    : キャプションの表示
    '***********************************************************************************************
    Private Sub frmCaptionSetting()
        'フォームキャプションの表示
        Me.Text = modWordReading(gstrSubWordFile, 974)

        '各項目部数設定フォーム（サブルーチン）のキャプション再設定
        _optType_0.Text = modWordReading(gstrSubWordFile, 970)
        ' The captions come from the sub word file (items 970 to 974). The OK prompt reads the
        ' main word file.
        _optType_1.Text = modWordReading(gstrSubWordFile, 971)
        cmdOK.Text = modWordReading(gstrSubWordFile, 972)
        cmdCansel.Text = modWordReading(gstrSubWordFile, 973)
    End Sub
    '-------- END --------

    '******************************************************************************
    '   処理名  : GD2 フォントサイズ変更
    '   機能説明: フォントサイズを最小にする
    '******************************************************************************
    Private Sub frmFontSetting()
        ' This adjusts the form first and then each control. Load then calls ChangeFontStyle on
        ' the whole form after this.
        modFrmFontNameSizeChange(Me)
        modCtrlFontNameSizeChange(_optType_0)
        modCtrlFontNameSizeChange(_optType_1)
        modCtrlFontNameSizeChange(cmdOK)
        modCtrlFontNameSizeChange(cmdCansel)
    End Sub
    '-------- END --------

End Class
End Namespace
