' Screen helpers that apply the shared font name and size to controls, set the edition caption,
' toggle line visibility on the cycle diagrams of frmComp_1 and frmSing_1, place forms relative to
' the primary screen or another form, and pick a text colour. The font helpers read
' gstrFontDataName and gsngFontDataSize. The diagram procedures read the globals gstrFlgOCD,
' gstrFlgOCA, gstrFlgLsc and gdblSL. Each diagram procedure first builds a local key string from
' the OCD/AQU flags and the SL condition, then branches on gstrFlgLsc and that key to set line
' visibility. The key is used only for this branching inside the procedure.
Option Strict Off
Option Explicit On

Imports CalroLio.Common.basGlobal
Imports CalroLio.SCREWW.basWord

Namespace SCREWW
Module basPicture
    '---------------------------------------------
    '  画面関連
    '       Module  : bas画面関連
    '       Function: FormFontStyle, SetFontsStyle, lblEditionCaption
    '
    '       PictureCycleCompound, PictureCycleSingle
    '---------------------------------------------

    '------------------------------------------------------------
    '   サイズ指定、単一のコントロールに対して日幅が設定された文字列を
    '   表示するフォントの設定を行う処理
    '------------------------------------------------------------
    Public Sub ControlFontStyle(ByRef aobjControl As Control)
        ' If anything fails, the control keeps its old font; the handler only resets the cursor
        ' and shows no message.
        On Error GoTo ExitProc

        '新しいフォントを適用
        aobjControl.Font = New Font(gstrFontDataName, gsngFontDataSize, aobjControl.Font.Style)

        Exit Sub
ExitProc:
        Cursor.Current = Cursors.Default
    End Sub

    '------------------------------------------------------------
    '   サイズ指定、フォーム上の全てのTextBoxに対して日幅が設定された文字列を
    '   表示するフォントの設定を行う処理
    '------------------------------------------------------------
    Public Sub FormFontStyle(ByRef aobjForm As Form)
        On Error GoTo ExitProc
Restart:
        Exit Sub
' If an error reaches here, the cursor is reset, warning 63 is shown and the font settings are
' reinitialised. Resume Restart then leaves through Exit Sub, so the handler runs at most once per
' call.
ExitProc:
        Cursor.Current = Cursors.Default
        Call MsgWarning(63)
        Call InitializeFont()
        Resume Restart
    End Sub

    ''' <summary>
    ''' Covers only the form's direct Controls collection; controls inside containers such as panels
    ''' are not visited.
    ''' </summary>
    Public Sub SetFontsStyle(ByRef aobjForm As Form)
        Dim objControl As Object
        Dim objControlFont As Object
        ' Members are late-bound on Object under Option Strict Off, so a control that raises an
        ' error on Font is skipped and the loop goes on with the next control.
        On Error Resume Next
        For Each objControl In aobjForm.Controls
            objControlFont = objControl.Font
            objControl.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, CType(objControlFont.Style, FontStyle))
            objControlFont = Nothing
        Next

        objControl = Nothing
    End Sub

    '------------------------------------------------------------
    '   説明：画面上の型式記号欄の内容を設定する
    '   引数：aobjLbl ：HEAD部分の〔型式記号〕に当たります
    '------------------------------------------------------------
    Public Sub lblEditionCaption(ByRef aobjLbl As Label)

        Dim strCaption As String = String.Empty
        ' Mid is 1-based, so this takes characters 11 to 14 of gstrEdition. For example, "Pena" in
        ' those positions gives WordCaption(49). A shorter string or an unmatched code leaves
        ' strCaption empty.
        Select Case Mid(gstrEdition, 11, 4)
            Case "Pjpn"                            'Pjpn
                strCaption = WordCaption(48)
            Case "Pena"                            'Pena
                strCaption = WordCaption(49)
            Case "Plab"                            'Plab
                strCaption = WordCaption(212)
        End Select
        ' The asterisk is added whenever the flag is False, even when no code matched, so the
        ' label can read just "*".
        If gblnFlgFacIndi = False Then
            strCaption = strCaption & "*"
        End If

        aobjLbl.Text = strCaption

    End Sub

    '------------------------------------------------------------
    '設定ファイル名      ：PictureCycleCompound
    '設定ファイル名称    ：絵図のサイクル絵図
    '------------------------------------------------------------
    Public Sub PictureCycleCompound()
        Dim strPicPath As String            'Picture格納ファイル名称

        ' Only an exact "Y" selects the Dxoc key; any other value, including an empty string,
        ' falls back to Water.
        Select Case gstrFlgOCD
            Case "Y"                        'OCDのサイクル
                strPicPath = "Dxoc"         'OCD循環水型ボイラ（Drum on Coil）

            Case Else
                strPicPath = "Water"        '自然循環水管式ボイラ、貫流ボイラ
        End Select

        'メイン蒸発量≠0、「軸封の内蔵セパレータのドレン持込み-バイパス有無」
        If gdblSL > 0 And gstrFlgLsc = "N" Then
            Select Case strPicPath
                Case "Water"
                    strPicPath = "WaterWithSL"
                Case "Dxoc"
                    strPicPath = "DxocWithSL"
            End Select
        End If

        ' With "Y" the layout ignores the key entirely. For any other value, only the exact key
        ' "Water" shows the single plate line. For example, OCD "N", gdblSL = 5 and Lsc "N" give
        ' WaterWithSL, which takes the Case Else branch: linPrsH, linPrsL and linInt are shown and
        ' linPrs is hidden.
        Select Case gstrFlgLsc
            ' If文からSelect Case文に変更
            Case "Y"                        'あり
                frmComp_1.linPrs.Visible = False      'プレート
                frmComp_1.linPrsH.Visible = True      'プレートH
                frmComp_1.linPrsL.Visible = True      'プレートL

                frmComp_1.linConB.Visible = True      '常用-主蒸気弁
                frmComp_1.linExpB.Visible = True      '膨張弁
                frmComp_1.linExpC.Visible = False     'チェック弁

                frmComp_1.linEvaB.Visible = True      '安全弁ボード

                frmComp_1.linInt.Visible = True       '圧力発信器

            Case Else
                Select Case strPicPath
                    Case "Water"
                        frmComp_1.linPrs.Visible = True       'プレート
                        frmComp_1.linPrsH.Visible = False     'プレートH
                        frmComp_1.linPrsL.Visible = False     'プレートL

                        frmComp_1.linConB.Visible = False     '常用-主蒸気弁
                        frmComp_1.linExpB.Visible = False     '膨張弁
                        frmComp_1.linExpC.Visible = True      'チェック弁

                        frmComp_1.linEvaB.Visible = False     '安全弁ボード

                        frmComp_1.linInt.Visible = False      '圧力発信器

                    ' Covers Dxoc, WaterWithSL and DxocWithSL alike.
                    Case Else
                        frmComp_1.linPrs.Visible = False      'プレート
                        frmComp_1.linPrsH.Visible = True      'プレートH
                        frmComp_1.linPrsL.Visible = True      'プレートL

                        frmComp_1.linConB.Visible = False     '常用-主蒸気弁
                        frmComp_1.linExpB.Visible = False     '膨張弁
                        frmComp_1.linExpC.Visible = True      'チェック弁

                        frmComp_1.linEvaB.Visible = False     '安全弁ボード

                        frmComp_1.linInt.Visible = True       '圧力発信器

                End Select
        End Select

    End Sub

    '------------------------------------------------------------
    '設定ファイル名      ：PictureCycleSingle
    '設定ファイル名称    ：絵図のサイクル絵図
    '------------------------------------------------------------
    Public Sub PictureCycleSingle()
        Dim strPicPath As String            'Picture格納ファイル名称

        ' "Y" selects Dxoc. Every other value, "N" or not, checks gstrFlgOCA, where only "Y" gives
        ' Aqu and anything else gives Water, so the "N" and Case Else branches produce the same
        ' key.
        Select Case gstrFlgOCD
            Case "N"                        'OCDのサイクル
                strPicPath = "Water"        '自然循環水管式ボイラ

                Select Case gstrFlgOCA
                    Case "N"                        'AQUのサイクル
                        strPicPath = "Water"        '自然循環水管式ボイラ、AQU（調整槽）
                    Case "Y"                        'AQUのサイクル
                        strPicPath = "Aqu"          '自然循環水管式ボイラ、AQU（調整槽）
                    Case Else
                        strPicPath = "Water"        '自然循環水管式ボイラ
                End Select

            Case "Y"                        'OCDのサイクル
                strPicPath = "Dxoc"         'OCD循環水型ボイラ（Drum on Coil）

            Case Else
                strPicPath = "Water"        '自然循環水管式ボイラ
                Select Case gstrFlgOCA
                    Case "N"                        'AQUのサイクル
                        strPicPath = "Water"        '自然循環水管式ボイラ、AQU（調整槽）
                    Case "Y"                        'AQUのサイクル
                        strPicPath = "Aqu"          '自然循環水管式ボイラ、AQU（調整槽）
                    Case Else
                        strPicPath = "Water"        '自然循環水管式ボイラ
                End Select

        End Select

        'メイン蒸発量≠0、「軸封の内蔵セパレータのドレン持込み-バイパス有無」
        If gdblSL > 0 And gstrFlgLsc = "N" Then
            Select Case strPicPath
                Case "Water"
                    strPicPath = "WaterWithSL"
                Case "Dxoc"
                    strPicPath = "DxocWithSL"
                Case "Aqu"
                    strPicPath = "AquWithSL"
            End Select
        End If

        ' When gstrFlgLsc is neither "N" nor "Y", no visibility is set, so the lines keep whatever
        ' state they already had. Under "Y" the key can never carry the WithSL suffix, because the
        ' suffix requires "N". That leaves Water, Dxoc and Aqu, and all three are handled below.
        Select Case gstrFlgLsc
            Case "N"                        '無し
                Select Case strPicPath
                    Case "Water"
                        With frmSing_1
                            .linConB.Visible = False
                            .linExpB.Visible = False
                            .linExpC.Visible = True
                            .linExpD.Visible = True

                            .linEvaB.Visible = False
                            .linInt.Visible = False
                            .linPm.Visible = False
                            .linAqaA.Visible = False
                        End With
                    ' Differs from plain Water only in showing linInt and linPm.
                    Case "Dxoc", "WaterWithSL", "DxocWithSL"
                        frmSing_1.linConB.Visible = False
                        frmSing_1.linExpB.Visible = False
                        frmSing_1.linExpC.Visible = True
                        frmSing_1.linExpD.Visible = True

                        frmSing_1.linEvaB.Visible = False
                        frmSing_1.linInt.Visible = True
                        frmSing_1.linPm.Visible = True
                        frmSing_1.linAqaA.Visible = False
                    Case "Aqu"
                        frmSing_1.linConB.Visible = False
                        frmSing_1.linExpB.Visible = False
                        frmSing_1.linExpC.Visible = True
                        frmSing_1.linExpD.Visible = True

                        frmSing_1.linEvaB.Visible = False
                        frmSing_1.linInt.Visible = False
                        frmSing_1.linPm.Visible = False
                        frmSing_1.linAqaA.Visible = True

                    ' Same as Aqu but also shows linInt and linPm, as the SL variants do.
                    Case "AquWithSL"
                        frmSing_1.linConB.Visible = False
                        frmSing_1.linExpB.Visible = False
                        frmSing_1.linExpC.Visible = True
                        frmSing_1.linExpD.Visible = True

                        frmSing_1.linEvaB.Visible = False
                        frmSing_1.linInt.Visible = True
                        frmSing_1.linPm.Visible = True
                        frmSing_1.linAqaA.Visible = True
                End Select
            Case "Y"                        'あり
                Select Case strPicPath
                    Case "Water", "Dxoc"
                        frmSing_1.linConB.Visible = True         ' 「常用配管」
                        frmSing_1.linExpB.Visible = True         ' 「膨張配管」
                        frmSing_1.linExpC.Visible = False
                        frmSing_1.linExpD.Visible = False

                        frmSing_1.linEvaB.Visible = True          ' 「安全弁ブロック弁」
                        frmSing_1.linInt.Visible = True
                        frmSing_1.linPm.Visible = True
                        frmSing_1.linAqaA.Visible = False
                    ' Unlike Water and Dxoc under "Y", the Aqu layout keeps linExpC visible and
                    ' also shows linAqaA.
                    Case "Aqu"
                        frmSing_1.linConB.Visible = True
                        frmSing_1.linExpB.Visible = True
                        frmSing_1.linExpC.Visible = True          ' チェック弁
                        frmSing_1.linExpD.Visible = False

                        frmSing_1.linEvaB.Visible = True
                        frmSing_1.linInt.Visible = True
                        frmSing_1.linPm.Visible = True
                        frmSing_1.linAqaA.Visible = True
                End Select
        End Select

    End Sub

    '------------------------------------------------------------
    '   HEADフォームを中央に配置（下部）
    '------------------------------------------------------------
    Public Sub FormCenterKou(ByRef argForm As Form)

        ' Centred horizontally; vertically it uses three fifths of the free space, placing the
        ' form below centre. For example, a 1080 screen and a 480 form give (600)/5*3 = 360. "/"
        ' yields a Double that is rounded to the Integer property under Option Strict Off. The
        ' result goes negative when the form is larger than the screen.
        argForm.Left = ((Screen.PrimaryScreen.Bounds.Width - argForm.Width) / 2)
        argForm.Top = ((Screen.PrimaryScreen.Bounds.Height - argForm.Height) / 5 * 3)
    End Sub

    '------------------------------------------------------------
    '   表示フォームを中央に配置（上部）
    '------------------------------------------------------------
    Public Sub FormCenterOtu(ByRef aobjForm As Form)
        With aobjForm
            ' Uses two fifths of the free vertical space, so the form sits above centre; the same
            ' rounding applies.
            .Left = ((Screen.PrimaryScreen.Bounds.Width - .Width) / 2)
            .Top = ((Screen.PrimaryScreen.Bounds.Height - .Height) / 5 * 2)
        End With
    End Sub

    '------------------------------------------------------------
    '   表示フォームを左に配置（下部）
    '------------------------------------------------------------
    Public Sub FormLeftKou(ByRef argForm As Form)

        ' One fifth of the free space on both axes puts the form toward the upper left.
        argForm.Left = ((Screen.PrimaryScreen.Bounds.Width - argForm.Width) / 5)
        argForm.Top = ((Screen.PrimaryScreen.Bounds.Height - argForm.Height) / 5)
    End Sub

    '    -----------------------------------------------------------
    '   表示フォームをマウス移動（下部）
    '    -----------------------------------------------------------
    Public Sub FormLeftMoveKou(ByRef argForm As Form)

        ' Reaches the same position as FormLeftKou. BoundsSpecified.Location makes SetBounds
        ' ignore the zero width and height, and the Double results are converted to Integer
        ' arguments.
        argForm.SetBounds((Screen.PrimaryScreen.Bounds.Width - argForm.Width) / 5, _
                          (Screen.PrimaryScreen.Bounds.Height - argForm.Height) / 5, 0, 0, BoundsSpecified.Location)

    End Sub

    '    -----------------------------------------------------------
    '   表示フォームをマウス移動（上部） 
    '    -----------------------------------------------------------
    Public Sub FormLeftMoveOtu(ByRef argForm As Form)

        ' Moves the form relative to its current position by a tenth of its own size, using
        ' integer division. For example, a 500 x 300 form shifts 50 right and 30 down, and
        ' repeated calls keep accumulating.
        argForm.SetBounds(argForm.Left + (argForm.Width \ 10), argForm.Top + (argForm.Height \ 10), 0, 0, BoundsSpecified.Location)

    End Sub

    '------------------------------------------------------------
    '   表示フォームを左に配置(上部)
    '------------------------------------------------------------
    Public Sub FormLeftOtu(ByRef argBaseForm As Form, ByRef argForm As Form)

        ' Cascades argForm from argBaseForm's top-left corner by a tenth of the base form's width
        ' and height; argForm's own size is not used.
        argForm.Left = argBaseForm.Left + (argBaseForm.Width \ 10)
        argForm.Top = argBaseForm.Top + (argBaseForm.Height \ 10)
    End Sub

    '------------------------------------------------------------
    '   テキストボックスの文字色設定
    '------------------------------------------------------------
    Public Function SetTextColor(ByRef adblAtai As Double, _
                                 ByRef adblHanteiTi As Double) As Integer

        ' The result is an OLE colour integer, black by default. It turns lime only on exact
        ' Double equality, so values that differ by any rounding stay black.
        SetTextColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        If adblAtai = adblHanteiTi Then
            SetTextColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        End If
    End Function

    '------------------------------------------------------------
    '   INPUTフォームを中央に配置（下部）
    '------------------------------------------------------------
    Public Sub FormCenter(ByRef aobjForm As Form)
        With aobjForm
            ' Integer division truncates, unlike the "/" rounding used above. For example, (1920 -
            ' 801) \ 2 gives 559 where "/" would round to 560.
            .Left = (Screen.PrimaryScreen.Bounds.Width - .Width) \ 2
            .Top = (Screen.PrimaryScreen.Bounds.Height - .Height) \ 2
        End With
    End Sub
End Module
End Namespace
