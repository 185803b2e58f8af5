' Runs a password dialog. Load clears the entry box, applies fonts and captions, then centers the
' form. All three buttons share one Click handler that picks an index from the sender. Confirm
' checks the trimmed, lower-cased entry against a string chosen by the mode in global gflgPword
' (10, 11 or 12), writes the outcome back into that same global and closes, so callers read
' gflgPword once the dialog has closed. Cancel closes without touching gflgPword, and the helper
' button shows a message that depends on the mode.
Option Strict Off
Option Explicit On
Namespace RecipW
Friend Class frmPWord
    Inherits System.Windows.Forms.Form
    Private Sub btnAct_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnAct_2.Click, _btnAct_1.Click, _btnAct_0.Click
        ' Index stays 0 if the sender matches none of the three buttons, so the handler then
        ' behaves as the confirm button.
        Dim Index As Short = 0
        If eventSender Is _btnAct_0 Then
            Index = 0
        ElseIf eventSender Is _btnAct_1 Then
            Index = 1
        ElseIf eventSender Is _btnAct_2 Then
            Index = 2
        End If

        Dim strMsg As String = ""

        Select Case Index
            '確認ボタン制御
            Case 0
                ' Any mode other than 10, 11 or 12 leaves gflgPword unchanged, but the form still
                ' closes.
                Select Case gflgPword
                    Case 10
                        ' Trim and LCase run before the comparison, so surrounding spaces and
                        ' letter case in the entry do not matter; for example, "  Password_A "
                        ' becomes "password_a".
                        If LCase(Trim(txtPassWord.Text)) = "PASSWORD_A" Or LCase(Trim(txtPassWord.Text)) = "password_a" Then
                            gflgPword = True
                        Else
                            gflgPword = False
                        End If

                    Case 11
                        If LCase(Trim(txtPassWord.Text)) = "PASSWORD_B" Or LCase(Trim(txtPassWord.Text)) = "password_b" Then
                            gflgPword = True
                        Else
                            gflgPword = False
                        End If

                    Case 12
                        If LCase(Trim(txtPassWord.Text)) = "PASSWORD_A" Or LCase(Trim(txtPassWord.Text)) = "password_a" Then
                            gflgPword = True
                        Else
                            gflgPword = False
                        End If

                End Select

                Me.Close()

                '中止ボタン制御
            Case 1
                Me.Close()
                '補助ボタン制御
            Case 2
                ' The message joins the strings modWordReading returns for 762, then " C " in mode
                ' 11 only, then 763 and a line break, then 761. Mode 12 uses 764 in place of the
                ' first part.
                Select Case gflgPword

                    Case 10, 11
                        strMsg = modWordReading(gstrSubWordFile, 762)
                        If gflgPword = 10 Then
                            strMsg = strMsg & ""
                        End If
                        If gflgPword = 11 Then
                            strMsg = strMsg & " C "
                        End If
                        strMsg = strMsg & modWordReading(gstrSubWordFile, 763) & Chr(13) & Chr(10)
                        strMsg = strMsg & modWordReading(gstrSubWordFile, 761)
                        ' The message box appears only when gblnFlgRetrieve is True, with the
                        ' string for 760 as its title. Otherwise the click does nothing visible.
                        If CalroLio.Common.basGlobal.gblnFlgRetrieve = True Then
                            MsgBox(strMsg, vbApplicationModal, modWordReading(gstrSubWordFile, 760))
                        End If

                    Case 12
                        strMsg = modWordReading(gstrSubWordFile, 764)
                        strMsg = strMsg & Chr(13) & Chr(10)
                        strMsg = strMsg & modWordReading(gstrSubWordFile, 761)

                        If CalroLio.Common.basGlobal.gblnFlgRetrieve = True Then
                            MsgBox(strMsg, vbApplicationModal, modWordReading(gstrSubWordFile, 760))
                        End If

                End Select

        End Select

    End Sub

    Private Sub frmPWord_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '初期設定はクリアする
        txtPassWord.Clear()

        'フォント設定
        frmFontSetting()

        'コントロール背景フォーム設定
        CalroLio.Common.basCommon.ChangeFontStyle(Me)

        '各種キャプション書き込み
        frmCaptionSetting()

        modPictCenter(Me)

    End Sub
    ''' <summary>
    ''' Each caption is fetched by number from gstrSubWordFile: 750 for the title bar, 751 for the
    ''' label, and 752 to 754 for buttons 0 to 2.
    ''' </summary>
    Private Sub frmCaptionSetting()

        Dim intNum As Short

        intNum = 750
        Me.Text = modWordReading(gstrSubWordFile, intNum)

        intNum = 751
        Label1.Text = modWordReading(gstrSubWordFile, intNum)

        intNum = 752
        Me._btnAct_0.Text = modWordReading(gstrSubWordFile, intNum)

        intNum = 753
        Me._btnAct_1.Text = modWordReading(gstrSubWordFile, intNum)

        intNum = 754
        Me._btnAct_2.Text = modWordReading(gstrSubWordFile, intNum)

    End Sub
    ''' <summary>
    ''' Sets the form font first, then passes each control through modCtrlFontNameSizeChange and
    ''' assigns it back to its field. Under Option Strict Off, that assignment from Control to the
    ''' field's own type is an implicit narrowing conversion.
    ''' </summary>
    Private Sub frmFontSetting()

        Dim ctlX As System.Windows.Forms.Control

        modFrmFontNameSizeChange(Me)

        ctlX = Label1
        modCtrlFontNameSizeChange(ctlX)
        Me.Label1 = ctlX

        '確認ボタン
        ctlX = _btnAct_0
        modCtrlFontNameSizeChange(ctlX)
        Me._btnAct_0 = ctlX

        '中止ボタン
        ctlX = _btnAct_1
        modCtrlFontNameSizeChange(ctlX)
        Me._btnAct_1 = ctlX

        '補助ボタン
        ctlX = _btnAct_2
        modCtrlFontNameSizeChange(ctlX)
        Me._btnAct_2 = ctlX

    End Sub

End Class
End Namespace
