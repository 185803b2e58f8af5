Namespace Common
Friend Class frmVersion
    '''=========================================================
    '''<summary>ｺﾏﾝﾄﾞﾎﾞﾀﾝ処理</summary>
    '''<remarks></remarks>
    '''=========================================================
    Private Sub cmdVer_Click(eventSender As Object, eventArgs As EventArgs) Handles _cmdVer_0.Click, _cmdVer_1.Click, _cmdVer_2.Click
        ''' <param name="eventSender">押下されたボタン</param>
        ''' <param name="eventArgs"></param>
        ''' <param name="Index">配列定義されているボタン時の呼出し時の配列要素番号を保持する</param>
        Dim Index As Short = 0
        ' Identifies the clicked button by reference identity rather than by name; Index starts at
        ' 0, so a sender that matches none of the three buttons is handled as the OK button.
        If eventSender Is _cmdVer_0 Then
            Index = 0
        ElseIf eventSender Is _cmdVer_1 Then
            Index = 1
        ElseIf eventSender Is _cmdVer_2 Then
            Index = 3
        End If
        With Me
            ' Only index values 0 and 1 have a case; any other value passes through the Select and
            ' leaves the form open with nothing done.
            Select Case Index
                Case 0              ' OKボタン
                    Me.Close()
                    Exit Sub
                Case 1              ' 単位変更時
                    ' Leaves the form open and hands 3 to OpenTextFile, so this dialog stays on
                    ' screen while that call runs.
                    Call CalroLio.SCREWW.basWord.OpenTextFile(3)
                    Exit Sub
            End Select
        End With
    End Sub

    '''=========================================================
    '''<summary>画面のロード</summary>
    '''<remarks></remarks>
    '''=========================================================
    Private Sub frmVersion_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        ' Shows the wait cursor for the whole load sequence; it is set back to the default only
        ' after captions and fonts have been applied.
        Cursor.Current = Cursors.WaitCursor

        ' The global gstrFrmArea picks the caption and which of two icons is shown. The three
        ' screw variants, and any unmatched value, show _imgIcon_0 with caption 63. The three
        ' reciprocating variants show _imgIcon_3 with caption 64. Each branch sets both icons, so
        ' exactly one of them ends up visible.
        Select Case gstrFrmArea

            Case "スクリュー単段"
                _lblVer_0.Text = CaptionDRAVIDOR(63)
                _imgIcon_0.Visible = True
                _imgIcon_3.Visible = False
            Case "スクリュー単機２段機"
                _lblVer_0.Text = CaptionDRAVIDOR(63)
                _imgIcon_0.Visible = True
                _imgIcon_3.Visible = False
            Case "スクリュー組合せ２段機"
                _lblVer_0.Text = CaptionDRAVIDOR(63)
                _imgIcon_0.Visible = True
                _imgIcon_3.Visible = False
            Case "レシプロ単段"
                _lblVer_0.Text = CaptionDRAVIDOR(64)
                _imgIcon_0.Visible = False
                _imgIcon_3.Visible = True
            Case "レシプロ単機二段"
                _lblVer_0.Text = CaptionDRAVIDOR(64)
                _imgIcon_0.Visible = False
                _imgIcon_3.Visible = True
            Case "レシプロ組合せ二段"
                _lblVer_0.Text = CaptionDRAVIDOR(64)
                _imgIcon_0.Visible = False
                _imgIcon_3.Visible = True

            Case Else
                _lblVer_0.Text = CaptionDRAVIDOR(63)
                _imgIcon_0.Visible = True
                _imgIcon_3.Visible = False

        End Select

        ' The form is centred before any caption text is filled in.
        Call CalroLio.SCREWW.basPicture.FormCenter(Me)               ' 画面中央

        '2015/03/12
        Me.Text = CaptionDRAVIDOR(19)
        '----------


        '----- 2008.12.04 -----
        Call frmVersioncmdCaption()                                     ' ｺﾏﾝﾄﾞ･ヘッダーキャプション
        ' Captions are filled before SetFontsStyle and ChangeFontStyle run, so the font changes
        ' are applied to controls that already hold their final text.
        Call frmVersionlblCaption()                                     ' ラベルキャプション
        '----------------------

        Call CalroLio.SCREWW.basPicture.SetFontsStyle(Me) 'Vista font
        '----- 2009.03.27 -----
        Call ChangeFontStyle(Me)
        '----------------------

        Cursor.Current = Cursors.Default

    End Sub

    '''=========================================================
    '''<summary>ｺﾏﾝﾄﾞ･ヘッダーキャプション</summary>
    '''<remarks></remarks>
    '''=========================================================
    Private Sub frmVersioncmdCaption()

        '----- 2008.12.04 -----
        _cmdVer_0.Text = CaptionDRAVIDOR(10)                              'Ok
        '----------------------

    End Sub

    '''=========================================================
    '''<summary>ラベルキャプション</summary>
    '''<remarks></remarks>
    '''=========================================================
    Private Sub frmVersionlblCaption()

        ' The version label joins a fixed prefix with the global gstrLVer, so the text shown
        ' follows whatever that global holds when the form loads.
        Me._lblVer_1.Text = "2015." + "ver1" + CalroLio.SCREWW.basGlobal.gstrLVer    ' スクリュー
        _lblVer_2.Text = CaptionDRAVIDOR(20)
        _lblVer_3.Text = "2015-3-31"

    End Sub

    '''=========================================================
    '''<summary>アイコンクリック時処理</summary>
    '''<remarks></remarks>
    '''=========================================================
    Private Sub imgIcon_Click(eventSender As Object, eventArgs As EventArgs) Handles _imgIcon_0.Click, _imgIcon_2.Click
        ' Only _imgIcon_2 maps to 1; a click on _imgIcon_0 keeps index 0 and does nothing further.
        Dim Index As Short = 0
        If eventSender Is _imgIcon_0 Then
            Index = 0
        ElseIf eventSender Is _imgIcon_2 Then
            Index = 1
        End If
        ''' <param name="eventSender">対象ｵﾌﾞｼﾞｪｸﾄ</param>
        ''' <param name="eventArgs"></param>
        ''' <param name="Index">配列定義されているオブジェクト時の配列要素番号</param>
        Dim strBuf As String

        If Index = 1 Then
            ' Mid is 1-based, so this takes characters 6 through 9 of gstrEdition. For an edition
            ' string shorter than six characters, Mid returns an empty string, and the comparison
            ' below simply fails without raising an error.
            strBuf = Mid(gstrEdition, 6, 4)
            If strBuf = "Wusa" Then
                ' The message box appears only when the edition check and the gblnFlgRetrieve flag
                ' are both true.
                If gblnFlgRetrieve = True Then
                    MsgBox("Made in Japan", MsgBoxStyle.OkOnly, "#")
                End If
            End If
        End If

    End Sub

    Private Sub _lblVer_4_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub _imgIcon_3_Click(sender As Object, e As System.EventArgs) Handles _imgIcon_3.Click

    End Sub

    Private Sub fraVer_Enter(sender As System.Object, e As System.EventArgs) Handles fraVer.Enter

    End Sub

    Private Sub _lblVer_0_Click(sender As System.Object, e As System.EventArgs) Handles _lblVer_0.Click

    End Sub
End Class
End Namespace
