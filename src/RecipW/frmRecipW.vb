' Serves as the menu form that lets the user choose one of three calculation forms and adjusts its
' menus and captions to the edition string held in gstrEdition. Each time the form becomes
' visible, Init runs again: it reloads the application path and the word file, picks the version
' label, sets menu visibility from fixed slices of gstrEdition, applies fonts and then fills the
' captions. A button or menu choice hides this form and opens the next one. Closing it also closes
' the start form. F5 can open the settings dialog behind a password, but only for some editions.
Imports Newtone.ProtectKit
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basCommon

Namespace RecipW
Friend Class frmRecipW
	Inherits System.Windows.Forms.Form
    '---<< 2015.03.28 >>
    'VS2013対応
    Const mstrVersion As String = "2015.ver1" '<<1
    ''' <summary>
    ''' Copied into gstrRecipwDate on every Init, whatever the edition.
    ''' </summary>
    Const mstrVersionDate As String = "2015-3-31" '<<1

    ''' <summary>
    ''' All three buttons share this handler. Index starts at 0, so a sender that matches none of
    ''' the buttons opens frmResin. Each click creates a new form instance and stores it in the
    ''' shared variable for that form.
    ''' </summary>
    Private Sub cmdRecip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdRecip_2.Click, _cmdRecip_1.Click, _cmdRecip_0.Click
        Dim Index As Short = 0
        If eventSender Is _cmdRecip_0 Then
            Index = 0
        ElseIf eventSender Is _cmdRecip_1 Then
            Index = 1
        ElseIf eventSender Is _cmdRecip_2 Then
            Index = 2
        End If

        ' Hiding this form makes it invisible. When it is shown again, VisibleChanged runs Init
        ' and the captions and menus are rebuilt.
        Me.Hide()

        Select Case Index
            Case 0
                'レジン計算
                Me.Hide()

                frmResin_1 = New frmResin
                frmResin_1.Show()
            Case 1
                'コンポジットレジン
                Me.Hide()

                frmReCom_1 = New frmReCom
                frmReCom_1.Show()
            Case 2
                'セラミックス
                Me.Hide()

                frmReSepa_1 = New frmReSepa
                frmReSepa_1.Show()
        End Select

    End Sub

   

    Private Sub frmRecipW_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries the modifier flags above the low 16 bits, so integer division by &H10000
        ' leaves only the modifiers. For example, Shift+F5 gives 1 and Ctrl+F5 gives 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        '---<</mod 2003.11.14 ｺﾝﾊﾟｲﾙｴﾗｰを回避する>>  
        If Mid(gstrEdition, 16, 4) <> "Umyk" Then
            Exit Sub
        End If

        ' 116 is the F5 key code. gflgPword is set to 12 before the password dialog opens. Only a
        ' result of -1 from that dialog opens the initialisation-file dialog, with gintInitFile
        ' set to 10.
        If KeyCode = 116 Then
            gflgPword = 12

            My.Forms.frmPWord.ShowDialog()

            If gflgPword = -1 Then
                gintInitFile = 10

                Dim Dlg As New frmIniFile
                Dlg.ShowDialog()
            End If

            ' The path, the word environment and the edition label are reloaded whether or not the
            ' password dialog succeeded. A change made in the settings dialog therefore shows on
            ' this form at once.
            GetAppPath()

            modEnvironmentWordPerformance()

            '---<<</mod 2005.04.22　第1パラにlblEditionを参照渡しにする>>
            modEditionCapSettting(lblEdition, gstrEdition)

        End If
        ' Runs for every key once the edition check passes, not only F5, so the password flag
        ' never stays set between key presses.
        gflgPword = 0
    End Sub

    ''' <summary>
    ''' Left empty because setup happens in Init, which VisibleChanged calls whenever the form is
    ''' shown.
    ''' </summary>
    Private Sub frmRecipW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '---<<</mod 厚生労働省不具合対応 2009.12.01>>

    End Sub

    Private Sub frmCaptionSetting()
        ' Entry 0 of the sub word file gives the title. The version suffix comes from
        ' gstrRecipwVersion, so Init must set that value before calling this method.
        Me.Text = CStr(modWordReading(gstrSubWordFile, 0)) & gstrRecipwVersion

        mnuFile.Text = modWordReading(gstrSubWordFile, 1) 'ファイル(F)
        mnuScrew.Text = modWordReading(gstrSubWordFile, 2) 'ｽｸﾘｭｰへ(I)

        mnuScroll.Text = modWordReading(gstrSubWordFile, 6) 'スクロール

        mnuExit.Text = modWordReading(gstrSubWordFile, 3) '終了(X)
        mnuOption.Text = modWordReading(gstrSubWordFile, 4) 'オプション(A)

        _lblRecip_0.Text = modWordReading(gstrSubWordFile, 10) 'Recip(0)
        _lblRecip_1.Text = modWordReading(gstrSubWordFile, 11) 'Recip(1)
        _lblRecip_2.Text = modWordReading(gstrSubWordFile, 12) 'Recip(2)

        lblSpecial.Text = modWordReading(gstrSubWordFile, 13) 'Spec
        '---<<</mod 2005.04.22　第1パラにlblEditionを参照渡しにする>>
        modEditionCapSettting(lblEdition, gstrEdition)

    End Sub
    '<<ADD 2005.5.20>>
    Private Sub frmFontSetting()
        '//フォームフォント設定
        modFrmFontNameSizeChange(Me)
        '==== コントロールの数分(下記)くり返す

        'ラベル
        modCtrlFontNameSizeChange(_lblRecip_0)
        modCtrlFontNameSizeChange(_lblRecip_1)
        modCtrlFontNameSizeChange(_lblRecip_2)
        modCtrlFontNameSizeChange(lblEdition)
        modCtrlFontNameSizeChange(lblSpecial)
    End Sub


    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The check state of the menu item is copied into gblnEdition before the form hides, so
    ''' CallScrew sees the current choice.
    ''' </summary>
    Public Sub mnuScrew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScrew.Click
        If mnuUSindi.Checked = True Then
            gblnEdition = True
        Else
            gblnEdition = False
        End If

        Me.Hide()

        CallScrew()

    End Sub


    Public Sub mnuScroll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScroll.Click
        CallScroll()
    End Sub

    ''' <summary>
    ''' Shows a wait cursor, passes the menu item and the edition to modEditionWordChng, then
    ''' refreshes the file names and all captions so the text matches the new setting.
    ''' </summary>
    Public Sub mnuUSindi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUSindi.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '---<<</mod 2005.04.22　第3パラにgstrEditionを追加>>
        modEditionWordChng(mnuUSindi, gstrEdition)

        modFileNameSetting(mnuUSindi)

        '---<</mod 2004.01.13>>
        frmCaptionSetting()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '////////////////////////////////////////////////////////////
    ''*機能：英語単位表示メニュー表示処理
    ''*機能説明：
    '////////////////////////////////////////////////////////////
    Private Sub frmUsIndiSetting()
        Dim lstrTemp As String

        ' Reads characters 1 to 4. "Ejpn" shows the item, "Eusa" hides the whole option menu and
        ' "Erus" shows the option menu. Any other value leaves visibility as it was.
        lstrTemp = Mid(gstrEdition, 1, 4)
        If lstrTemp = "Ejpn" Then
            mnuUSindi.Visible = True

        ElseIf lstrTemp = "Eusa" Then
            'アメリカ版では、メニュー項目そのものが無いので、項目自体を非表示
            mnuOption.Visible = False


        ElseIf lstrTemp = "Erus" Then       '//2014.11.12 ﾛｼｱ版追加
            mnuOption.Visible = True


        End If


    End Sub

    '////////////////////////////////////////////////////////////
    ''*機能：スクロールメニュー表示処理
    ''*機能説明：
    '////////////////////////////////////////////////////////////
    Private Sub frmMnuScrollSetting()
        Dim lstrTemp As String

        lstrTemp = Mid(gstrEdition, 1, 4)
        If lstrTemp = "Ejpn" Then
            mnuScroll.Visible = True

        ElseIf lstrTemp = "Eusa" Then       '//2014.04.03　追加　'アメリカ版非表示
            mnuScroll.Visible = False

        Else
            '固定
        End If

    End Sub

    '////////////////////////////////////////////////////////////
    ''*機能：スクリューメニュー表示処理
    ''*機能説明：
    '////////////////////////////////////////////////////////////
    Private Sub frmScrewIndiSetting()
        Dim lstrTemp As String

        ' Reads characters 21 to 24. Values other than "Lfac" and "Ltai" leave the screw menu as
        ' it was.
        lstrTemp = Mid(gstrEdition, 21, 4)
        If lstrTemp = "Lfac" Then
            mnuScrew.Visible = True

        ElseIf lstrTemp = "Ltai" Then
            mnuScrew.Visible = False

        End If


    End Sub

    '---<<</mod 2005.04.12 ｲﾆｼｬﾗｲｽﾞ処理を１ツのﾓｼﾞｭｰﾙにする>>
    Private Sub Init()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The order matters here. The path and word environment load first, then the version is
        ' chosen, and only after that are captions built from them. A value in characters 21 to 24
        ' other than "Lfac" or "Leur" keeps whatever gstrRecipwVersion already held.
        modPictCenter(Me)

        GetAppPath()

        modEnvironmentWordPerformance()       '//環境ファイルの言語ワードを呼び出し

        '----------------------------------------------------------------------------
        '*言語エディションによりバージョンを変更する
        Select Case MID(gstrEdition,21,4)  '  // 'Edition 21〜24
            Case "Lfac"  '  //日本語版
                gstrRecipwVersion = mstrVersion
            Case "Leur"  '  //欧州版
                gstrRecipwVersion = "2015.ver1 ME"
        End Select

        gstrRecipwDate = mstrVersionDate


        modFileNameSetting(mnuUSindi)
        frmUsIndiSetting()  '//2003.11.04 チェンジ
        frmMnuScrollSetting()       '//スクロール表示モード

        '//2003.11.05 追加
        frmScrewIndiSetting()

        modFontFileRead _
                    (gstrFontDataName, _
                     gsngFontDataSize, _
                     gblnFontDataBold, _
                     gblnFontDataItalic, _
                     gblnFontDataStrikethru, _
                     gblnFontDataUnderline, _
                     glngFontDataForeColor)

        frmFontSetting()        '//フォーム表示設定
        Call ChangeFontStyle(Me)
        '----------------------------------------------------------------------------
        '//日本語版以外の時斜め線を非表示とする
        '//欧州・亜米版で斜め線が表示されなくなっている。

        If Mid(gstrEdition, 1, 4) <> "Eusa" Then
            ' The second Font call replaces the style from the first. lblEdition therefore ends up
            ' underlined only, for every edition except "Eusa".
            lblEdition.Font = New System.Drawing.Font(lblEdition.Font, _
             Drawing.FontStyle.Regular)
            lblEdition.Font = New System.Drawing.Font(lblEdition.Font, _
             Drawing.FontStyle.Underline)

        End If

        '---<<</mod 2005.04.11 弱点のため、ごっそり修正する>>
        '----------------------------------------------------------------------------
        '//言語ファイルよりタイトル、メニュー項目を読み込む
        frmCaptionSetting()

        ' Runs after frmMnuScrollSetting, so the scroll item ends up hidden after every Init,
        ' whatever that method chose.
        lblEdition.Visible = gflgEditionIndi
        '----------------------------------------------------------------------------

        mnuScroll.Visible = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Characters 6 to 9 decide the check. "Wusa" checks the item and anything else clears it,
        ' so a check set by the user is reset each time the form is shown.
        If Mid(gstrEdition, 6, 4) = "Wusa" Then
            '//英語版の時は"USINDI"のチェックを入れる。
            mnuUSindi.Checked = True

        Else
            mnuUSindi.Checked = False

        End If


    End Sub


    Private Sub frmRecipW_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then Init()

    End Sub
    ''' <summary>
    ''' Closing this menu form also closes the start form.
    ''' </summary>
    Private Sub frmRecipW_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'スタートフォームを閉じる
        My.Forms.CalroLio_DraviDor_frmStart.Close()

    End Sub

    '---<< 2003.10.15 新規追加 >>
    Private Sub fraLine_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpecial.Click

    End Sub
End Class
End Namespace
