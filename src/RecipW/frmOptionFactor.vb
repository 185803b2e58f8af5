' Lets the user edit two option coefficients, shown as percentages, and stores them as fractions
' in shared global values. On load the two text boxes are filled from gsngEvCoeff and gsngKwCoeff,
' or from the temp copies when a project id is set and gblnfrmOptionFactor is True. The first
' button validates and saves both values and closes the form, the second closes without saving,
' and the third shows a help message; Enter in either box acts as the first button. Key presses in
' the boxes go through modChkKeyPres, and double-clicking a label opens modInpCalclator beside the
' matching box.
Imports CalroLio.Common

Namespace RecipW
Friend Class frmOptionFactor

    ''' <summary>
    ''' One handler serves all three buttons; the sender is compared with each button to pick Index
    ''' 0 (set), 1 (cancel) or 2 (help), and a sender matching none keeps Index 0 and takes the set
    ''' path.
    ''' </summary>
    Private Sub cmdFactor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdFactor_0.Click, _cmdFactor_1.Click, _cmdFactor_2.Click
        Dim Index As Short = 0
        If eventSender Is _cmdFactor_0 Then
            Index = 0
        ElseIf eventSender Is _cmdFactor_1 Then
            Index = 1
        ElseIf eventSender Is _cmdFactor_2 Then
            Index = 2
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim strMsg As String : Dim strMsg1 As String : Dim strMsg2 As String
        strMsg = vbLf

        '**********************************************************
        '* メニューバーのサブオプションの値の設定・取消処理
        '* 　オプション係数の設定
        '*
        '*
        '*
        '*   Parameter:
        '*       Optionボタンの番号   by Val in       Integer
        '*
        '**********************************************************

        On Error GoTo ErrHandle

        Select Case Index
            Case 0
                ' Val reads only the leading number, so non-numeric text counts as 0 and passes
                ' this check, and a trailing % is ignored; either value being negative rejects
                ' both, and the boxes are refilled from the stored coefficients while the form
                ' stays open.
                If Val(txtEvF.Text) < 0 Or Val(Me.txtBKWF.Text) < 0 Then
                    If gblnFlgRetrieve Then
                        ' Messages appear only when gblnFlgRetrieve is set; otherwise the reset
                        ' happens silently.
                        MsgBox(modWordReading(gstrSubWordFile, 700), , "RECIPW")
                    End If
                    txtEvF.Text = gobjRar3.RoundFormat(gsngEvCoeff * 100, "Off", "%")
                    txtBKWF.Text = gobjRar3.RoundFormat(gsngKwCoeff * 100, "Off", "%")
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                Else
                    ' Each percentage becomes a fraction, e.g. 85 becomes 0.85. It is then copied
                    ' into the temp globals, and gblnfrmOptionFactorTemp is raised before the form
                    ' closes.
                    gsngEvCoeff = Val(txtEvF.Text) / 100
                    gsngKwCoeff = Val(txtBKWF.Text) / 100
                    gstrFlgTxtEvFTemp = gsngEvCoeff
                    gstrTxtBKWFTemp = gsngKwCoeff
                    gblnfrmOptionFactorTemp = True
                    Me.Close()
                End If
            Case 1
                ' Closes without touching any stored coefficient or temp value.
                Me.Close()
            Case 2
                ' The help text is message 711 and message 712 joined by the line feed held in
                ' strMsg, titled with message 710; the form stays open afterwards.
                strMsg1 = modWordReading(gstrSubWordFile, 711) & strMsg
                strMsg1 = strMsg1 & modWordReading(gstrSubWordFile, 712)
                '-------------------------------------------------------
                '   ﾍルプ表示選択処理
                '-------------------------------------------------------
                If gblnFlgRetrieve Then
                    MsgBox(strMsg1, 0, modWordReading(gstrSubWordFile, 710))
                End If
        End Select
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

ErrHandle:
        ' Any runtime error raised in the cases above jumps here and reports message 721, again
        ' only when gblnFlgRetrieve is set.
        If gblnFlgRetrieve Then
            MsgBox(modWordReading(gstrSubWordFile, 721), , "RECIPW")
        End If
        txtEvF.Text = gobjRar3.RoundFormat(gsngEvCoeff * 100, "Off", "%")
        txtBKWF.Text = gobjRar3.RoundFormat(gsngKwCoeff * 100, "Off", "%")
        ' The stored values are shown again and the dialog stays open.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub

    Private Sub frmOptionFactor_KeyPress(ByVal eventSender As System.Object, _
                                         ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) _
                                         Handles txtBKWF.KeyPress, txtEvF.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        '***********************************************************************************
        '* Name   : frmOptionFactor_KeyPress()
        '* Contents: 読み取り専用のテキストボックスでは、TABを無効にして、以前の編集データが保存
        '*           されるようにする。最後の処理として、KeyAscii=0とし、ビープをキャンセルする
        '* Argument: eventSender: 呼び出し元    eventArgs：引数 
        '* Returns : If KeyCode = 13 : Enterキー
        '*           If KeyCode = 9  : Tabキー
        '* Called  :
        '*
        '***********************************************************************************

        '******************************************
        '*  文字入力チェック
        '******************************************
        modChkKeyPres(KeyAscii)

        ' KeyAscii, as left after modChkKeyPres, is written back to the event; a zero also marks
        ' the key handled so the box ignores it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub frmOptionFactor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor '砂時計処理

        modPictCenter(Me)                           ' フォームのセンタリング
        frmCaptionSetting()                         ' キャプションの表示
        modFontSetting()                            ' フォント設定
        ChangeFontStyle(Me)                         ' フォントサイズ

        Me.txtEvF.Text = gobjRar3.RoundFormat(gsngEvCoeff * 100, "Off", "%")
        Me.txtBKWF.Text = gobjRar3.RoundFormat(gsngKwCoeff * 100, "Off", "%")

        ' The temp copies replace the live coefficients only when gstrProjectId is non-empty and
        ' gblnfrmOptionFactor is True; otherwise the values set just above remain.
        If Not gstrProjectId Is Nothing And Not "".Equals(gstrProjectId) And gblnfrmOptionFactor = True Then
            Me.txtEvF.Text = gobjRar3.RoundFormat(gstrFlgTxtEvFTemp * 100, "Off", "%")
            Me.txtBKWF.Text = gobjRar3.RoundFormat(gstrTxtBKWFTemp * 100, "Off", "%")
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default        '砂時計解除
    End Sub

    Private Sub frmCaptionSetting()
        '*******************************************************
        '* キャプションの表示
        '*******************************************************

        'フォーム/コントロールにキャプションを表示する
        Me.Text = modWordReading(gstrSubWordFile, 700) '"オプション係数の設定"
        Me.lblEv.Text = modWordReading(gstrSubWordFile, 701) '"体積効率係数"
        Me.lblBKW.Text = modWordReading(gstrSubWordFile, 702) '"軸動力係数"
        Me._cmdFactor_0.Text = modWordReading(gstrSubWordFile, 703) '"設定"
        Me._cmdFactor_1.Text = modWordReading(gstrSubWordFile, 704) '"ｷｬﾝｾﾙ"
        Me._cmdFactor_2.Text = modWordReading(gstrSubWordFile, 705) '"ﾍﾙﾌﾟ"
    End Sub

    Private Sub lblBKW_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBKW.DoubleClick
        ' The calculator position is the right edge and top of the box, in form coordinates plus
        ' the form position, e.g. form Left 100, box Left 80 and Width 60 give 240; both globals
        ' are set before modInpCalclator is called.
        gintInpCalRight = Me.Left + Me.txtBKWF.Left + Me.txtBKWF.Width
        gintInpCalTop = Me.Top + Me.txtBKWF.Top

        modInpCalclator(Me.txtBKWF)
    End Sub

    Private Sub lblEv_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEv.DoubleClick
        ' Same placement as for the BKWF box, computed from txtEvF instead.
        gintInpCalRight = Me.Left + Me.txtEvF.Left + Me.txtEvF.Width
        gintInpCalTop = Me.Top + Me.txtEvF.Top

        modInpCalclator(Me.txtEvF)
    End Sub

    Private Sub modFontSetting()
        ' The form font is set first, then each of the three buttons and the two labels.
        modFrmFontNameSizeChange(Me)
        modCtrlFontNameSizeChange(_cmdFactor_0)
        modCtrlFontNameSizeChange(_cmdFactor_1)
        modCtrlFontNameSizeChange(_cmdFactor_2)
        modCtrlFontNameSizeChange(lblEv)
        modCtrlFontNameSizeChange(lblBKW)
    End Sub

    Private Sub txtBKWF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBKWF.Enter
        ' Selection always starts at 0, even in an empty box, and the whole text is replaced by
        ' typing.
        Me.txtBKWF.SelectionStart = 0
        Me.txtBKWF.SelectionLength = Len(Me.txtBKWF.Text)
    End Sub

    Private Sub txtEvF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEvF.Enter
        ' Selects the whole text on entry, the same way as txtBKWF.
        Me.txtEvF.SelectionStart = 0
        Me.txtEvF.SelectionLength = Len(Me.txtEvF.Text)
    End Sub

    ''' <summary>
    ''' Handles both boxes, so Enter in either runs the full set path, including the negative check
    ''' and the close on success.
    ''' </summary>
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEvF.KeyDown, txtBKWF.KeyDown
        ' ENTER キーが押された場合
        If e.KeyCode = Keys.Enter Then
            ' 実行ボタン（cmdEnd）を押されたことにする
            Me._cmdFactor_0.PerformClick()
        End If
    End Sub

End Class
End Namespace
