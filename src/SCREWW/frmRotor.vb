' A dialog that lets the user pick a standard ("N") or old ("Y") setting for the rotor, and in
' cycle 2 also for the L rotor, stored in the shared globals gstrFlgOldUDG and gstrFlgOldUDGL. On
' load, the current global flags preselect the option buttons. Each check fires a CheckedChanged
' handler that records the pick in RotorNo or RotorLNo. Only the OK button copies those fields
' back to the globals, through RotorKakuteiKou in cycles 1 and 3 or RotorKakuteiOtu in cycle 2, so
' cancelling leaves the globals as they were. gintCycle decides both what is shown and what is
' saved.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace SCREWW
Friend Class frmRotor

    ''' <summary>
    ''' Index of the checked rotor option, 0 or 1. It stays 0 until an option is checked, so
    ''' committing with nothing checked writes "N".
    ''' </summary>
    Dim RotorNo As Short
    ''' <summary>
    ''' Same as RotorNo for the L rotor options. It is only committed in cycle 2.
    ''' </summary>
    Dim RotorLNo As Short

    '------------------------------------------------------------
    '   cmdRotor_Click
    '   arg1:Controls >>> CommandButton
    '------------------------------------------------------------
    Private Sub cmdRotor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdRotor_2.Click, _cmdRotor_1.Click, _cmdRotor_0.Click
        ' Maps the clicked button to 0 (OK), 1 (cancel) or 2 (help).
        Dim Index As Short = 0
        If eventSender Is _cmdRotor_0 Then
            Index = 0
        ElseIf eventSender Is _cmdRotor_1 Then
            Index = 1
        ElseIf eventSender Is _cmdRotor_2 Then
            Index = 2
        End If

        Dim i As Short : Dim result As Short
        Select Case Index
            '閉じるボタン
            Case 0
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' Cycles 1 and 3 commit only the main flag, and cycle 2 commits both flags. Any
                ' other cycle value saves nothing but still closes.
                Select Case gintCycle
                    Case 1, 3 '前工程
                        RotorKakuteiKou()
                        '２行・３行
                    Case 2
                        RotorKakuteiOtu()
                End Select

                ' Close runs after the commit, so callers see the updated globals once the dialog
                ' is gone.
                Call Close()
                '取消ボタン
            Case 1
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' Cancel closes without calling either commit routine, so the globals keep their
                ' previous values.
                Call Close()
                '[ヘルプ]
            Case 2
                'ヘルプコンテキスト
                result = 1
                ' Opens help with context 1.
                Call basWord.MsgHelp(result)
        End Select
    End Sub

    '------------------------------------------------------------
    '   frmRotor_Load()
    '------------------------------------------------------------
    Private Sub frmRotor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'フォームの表示座標
        Call FormCenter(Me)
        'フォームキャプション表示
        Me.Text = WordCaption(63)
        'コマンドボタンキャプション表示
        Call frmRotorcmdCaption()
        Call frmRotoroptCaption()
        Call frmRotorfraCaption()
        'フォントスタイル設定
        Call FormFontStyle((Me))

        Call ControlFontStyle(Me._cmdRotor_0)
        Call ControlFontStyle(Me._cmdRotor_1)
        Call ControlFontStyle(Me._cmdRotor_2)
        Call ControlFontStyle(Me._fraRotor_0)
        Call ControlFontStyle(Me._fraRotor_1)
        Call ControlFontStyle(Me._optRotor_0)
        Call ControlFontStyle(Me._optRotor_1)

        Call ControlFontStyle(Me._optRotorL_0)
        Call ControlFontStyle(Me._optRotorL_1)

        Call CalroLio.Common.basCommon.ChangeFontStyle((Me))

        '//履歴
        Select Case gintCycle
            Case 1, 3
                ' Setting Checked raises optRotor_CheckedChanged, so RotorNo starts at the stored
                ' flag. A flag other than "N" or "Y" checks nothing and leaves RotorNo at 0.
                Select Case gstrFlgOldUDG
                    Case "N"
                        Me._optRotor_0.Checked = True
                    Case "Y"
                        Me._optRotor_1.Checked = True
                End Select
                ' The L rotor frame is hidden in cycles 1 and 3 because its options are not saved
                ' there.
                Me._fraRotor_1.Visible = False
            Case 2
                Select Case gstrSeri
                    Case "UD/G"
                        Select Case gstrFlgOldUDG
                            Case "N"
                                Me._optRotor_0.Checked = True
                            Case "Y"
                                Me._optRotor_1.Checked = True
                        End Select
                    ' For these series both buttons are disabled and left unchecked. RotorNo stays
                    ' 0, so OK writes "N".
                    Case "SCV", "V", "FM", "i"
                        Me._optRotor_0.Enabled = False
                        Me._optRotor_1.Enabled = False
                    Case Else
                End Select

                ' The L rotor follows the same rules, keyed on gstrSeriL and gstrFlgOldUDGL.
                Select Case gstrSeriL
                    Case "UD/G"
                        Select Case gstrFlgOldUDGL
                            Case "N"
                                Me._optRotorL_0.Checked = True
                            Case "Y"
                                Me._optRotorL_1.Checked = True
                        End Select
                    Case "SCV", "V", "FM", "i"
                        Me._optRotorL_0.Enabled = False
                        Me._optRotorL_1.Enabled = False
                    Case Else
                End Select
        End Select

        'ヘルプ
        If (Mid(CalroLio.Common.basGlobal.gstrEdition, 6, 4) = "Wusa") Or (Mid(CalroLio.Common.basGlobal.gstrEdition, 6, 4) = "Wrus") Then
            ' Mid takes four characters starting at position 6 of the edition string. When they
            ' equal "Wusa" or "Wrus", the help button is hidden.
            Me._cmdRotor_2.Visible = False
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '------------------------------------------------------------
    '   frmRotorcmdCaption()
    '------------------------------------------------------------
    Private Sub frmRotorcmdCaption()
        Me._cmdRotor_0.Text = WordCaption(163) 'o
        Me._cmdRotor_1.Text = WordCaption(97) 'c
        Me._cmdRotor_2.Text = WordCaption(98) 'h
    End Sub

    '------------------------------------------------------------
    '   frmRotorfraCaption()
    '------------------------------------------------------------
    Private Sub frmRotorfraCaption()
        Select Case gintCycle
            Case 1, 3
                ' In cycles 1 and 3 the rotor frame gets an empty caption. Only cycle 2 shows a
                ' title on it.
                Me._fraRotor_0.Text = ""
            Case 2
                Me._fraRotor_0.Text = WordCaption(43) 'Rotor
        End Select
        Me._fraRotor_1.Text = WordCaption(42) 'RotorL
    End Sub

    '------------------------------------------------------------
    '   frmRotoroptCaption()
    '------------------------------------------------------------
    Private Sub frmRotoroptCaption()
        Me._optRotor_0.Text = WordCaption(73) 'std h
        Me._optRotor_1.Text = WordCaption(74) 'old h

        Me._optRotorL_0.Text = WordCaption(73) 'std l
        Me._optRotorL_1.Text = WordCaption(74) 'old l

    End Sub

    '------------------------------------------------------------
    '   RotorKakuteiKou()
    '   見出し確定処理（前工程対象）
    '------------------------------------------------------------
    Private Sub RotorKakuteiKou()
        '歯面デフォルト
        Select Case RotorNo
            '標準歯面
            Case 0
                ' A RotorNo other than 0 or 1 leaves the flag untouched. After this Select, cycle
                ' 1 also copies the flag into gstrFlgOldUDGL, so the L rotor starts from the same
                ' setting, while cycle 3 leaves the L flag alone.
                gstrFlgOldUDG = "N"
                '旧式歯面UD/G
            Case 1
                gstrFlgOldUDG = "Y"
        End Select

        '前工程でローター標準個数初期歯面を保存
        If gintCycle = 1 Then gstrFlgOldUDGL = gstrFlgOldUDG

    End Sub

    '------------------------------------------------------------
    '   RotorKakuteiOtu()
    '   見出し確定処理（前工程対象）
    '------------------------------------------------------------
    Private Sub RotorKakuteiOtu()
        '歯面デフォルト
        Select Case RotorNo
            '標準歯面
            Case 0
                ' Both flags are committed independently. For example, RotorNo = 1 and RotorLNo =
                ' 0 give gstrFlgOldUDG = "Y" and gstrFlgOldUDGL = "N".
                gstrFlgOldUDG = "N"
                '旧式歯面UD/G
            Case 1
                gstrFlgOldUDG = "Y"
        End Select
        Select Case RotorLNo
            '標準歯面
            Case 0
                gstrFlgOldUDGL = "N"
                '旧式歯面UD/G
            Case 1
                gstrFlgOldUDGL = "Y"
        End Select

    End Sub

    '------------------------------------------------------------
    '   optRotor_Click()
    '   arg1:Controls >>> OptionButton
    '------------------------------------------------------------
    Private Sub optRotor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optRotor_0.CheckedChanged, _optRotor_1.CheckedChanged
        ' Checking one option unchecks its sibling, which raises this event a second time with
        ' Checked False. This guard ignores that call so RotorNo follows the newly checked button.
        ' Checked is read late-bound, since Option Strict is off.
        If eventSender.Checked Then
            Dim Index As Short = 0
            If eventSender Is _optRotor_0 Then
                Index = 0
            ElseIf eventSender Is _optRotor_1 Then
                Index = 1
            End If
            '履歴
            Select Case Index
                Case 0
                    Me.RotorNo = 0
                Case 1
                    Me.RotorNo = 1
            End Select
        End If
    End Sub
    '------------------------------------------------------------
    '   optRotorL_Click()
    '------------------------------------------------------------
    Private Sub optRotorL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optRotorL_0.CheckedChanged, _optRotorL_1.CheckedChanged
        ' Same guard as for the rotor options, so only the newly checked L option updates
        ' RotorLNo.
        If eventSender.Checked Then
            Dim Index As Short = 0
            If eventSender Is _optRotorL_0 Then
                Index = 0
            ElseIf eventSender Is _optRotorL_1 Then
                Index = 1
            End If
            '履歴（小ローター）
            Select Case Index
                Case 0
                    Me.RotorLNo = 0
                Case 1
                    Me.RotorLNo = 1
            End Select
        End If
    End Sub
End Class
End Namespace
