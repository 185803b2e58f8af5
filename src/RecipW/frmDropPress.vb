' A dialog for entering the discharge and suction pressure losses, shown in the current pressure
' units. On load it fills two unit combo boxes and shows the stored globals gsngDrPd and gsngDrPs,
' converted into the units gstrPdUnit and gstrPsUnit. The Set button (also fired by Enter in
' either box) rejects negative entries. Otherwise it converts both texts back into the globals and
' closes. Captions and messages come from gstrSubWordFile by numeric id, and message boxes appear
' only while gblnFlgRetrieve is True.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports CalroLio.Common.basCommon
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basGlobal
Namespace RecipW
Friend Class frmDropPress
    Inherits System.Windows.Forms.Form

    '****************************************************************************
    'FILE NAME:frmDropPress.frm
    '   OUTLINE:吐出/吸入圧力損失入力画面
    '<履歴>-------------------------------------------------------------------------
    '   VER     DATE        REMARKS(機能追加/削除・不具合処置/仕様変更)
    '---------------------------------------------------------------------------
    '   0.01    11/03/30    新規作成
    '****************************************************************************

    '****************************************************************************
    '   Control   name          Action
    '
    '   _cmdAction_0            設定ボタンクリック
    '   _cmdAction_1            終了ボタンクリック
    '   _cmdAction_2            ヘルプ
    '****************************************************************************

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdAction_2.Click, _cmdAction_1.Click, _cmdAction_0.Click
        ' The Handles clause covers only the three buttons, so Index always ends as 0, 1 or 2.
        Dim Index As Short = 0
        If eventSender Is _cmdAction_0 Then
            Index = 0
        ElseIf eventSender Is _cmdAction_1 Then
            Index = 1
        ElseIf eventSender Is _cmdAction_2 Then
            Index = 2
        End If
        Dim wstrGText As String
        Dim wstrMSGTITLE As String
        ' Line feed used to join the help lines in case 2.
        Dim wstrJYOGAITEXT As String = vbLf

        ' Ids 150 and 151 are read for every button, though only the negative-value error in case
        ' 0 shows them.
        wstrMSGTITLE = modWordReading(gstrSubWordFile, 150)
        wstrGText = modWordReading(gstrSubWordFile, 151)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Blank boxes become "0" before any branch, even for Exit or Help. A blank text cannot be
        ' converted to a number in the comparisons below.
        If txtDrPd.Text = "" Then txtDrPd.Text = "0"
        If txtDrPs.Text = "" Then txtDrPs.Text = "0"

        Select Case Index
            Case 0
                ' Option Strict Off lets the text be compared with 0 as a number. For "-5", the
                ' message may show, the box becomes "0" and the dialog stays open, leaving
                ' gsngDrPd unchanged.
                If txtDrPd.Text < 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(wstrGText, , wstrMSGTITLE)
                    End If
                    txtDrPd.Text = "0"
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                ' Suction is checked only after discharge passes, so at most one error shows per
                ' click.
                If txtDrPs.Text < 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(wstrGText, , wstrMSGTITLE)
                    End If
                    txtDrPs.Text = "0"
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                ' Both globals are written only after both values pass. Each is converted with the
                ' same unit string that Load uses to display it.
                gsngDrPd = CalcUnitCh_Pres(gstrPdUnit, txtDrPd.Text)
                gsngDrPs = CalcUnitCh_Pres(gstrPsUnit, txtDrPs.Text)
                Me.Close()

            ' Exit closes without touching the globals, discarding any edits.
            Case 1
                Me.Close()

            Case 2
                'ヘルプメッセージ
                wstrGText = modWordReading(gstrSubWordFile, 131) & wstrJYOGAITEXT
                ' The help text is ids 131 to 136 joined by line feeds, with no feed after the
                ' last line. Id 130 is the title.
                wstrGText = wstrGText & modWordReading(gstrSubWordFile, 132) & wstrJYOGAITEXT
                wstrGText = wstrGText & modWordReading(gstrSubWordFile, 133) & wstrJYOGAITEXT
                wstrGText = wstrGText & modWordReading(gstrSubWordFile, 134) & wstrJYOGAITEXT
                wstrGText = wstrGText & modWordReading(gstrSubWordFile, 135) & wstrJYOGAITEXT
                wstrGText = wstrGText & modWordReading(gstrSubWordFile, 136)

                If gblnFlgRetrieve = True Then
                    MsgBox(wstrGText, , modWordReading(gstrSubWordFile, 130))
                End If
        End Select

        ' Still runs after Me.Close() in cases 0 and 1, so the cursor is restored either way.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub frmDropPress_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDrPd.KeyPress, txtDrPs.KeyPress
        ' modChkKeyPres gets the key code, and the code is written back as the typed character. If
        ' it comes back as 0, the key is marked handled and dropped.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        modChkKeyPres(KeyAscii)  '数字チェック
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Captions and fonts are set before the combos and values are filled.
    ''' </summary>
    Private Sub frmDropPress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        modPictCenter(Me)      'フォームの座標を設定
        modCaptionSetting()    'キャプション設定
        frmFontSetting()       'フォントの設定

        ChangeFontStyle(Me)    'フォントスタイルをＭＳ ゴシック・太字に変更

        'コンボボックスに単位設定
        frmCboSetting()

        ' Shows the stored value converted into gstrPdUnit, rounded and formatted by gobjRar3.
        txtDrPd.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPdUnit, gsngDrPd), "Off", gstrPdUnit)    '吐出圧力損失の初期値シート参照
        txtDrPs.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPsUnit, gsngDrPs), "Off", gstrPsUnit)    '吸入圧力損失の初期値シート参照

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' UnitEntry_Pres(0, …) puts the entry count in wstrBuff, and each index from 1 up fetches one
    ''' unit name. For a count of "3", both combos get the same three items. The combos then show
    ''' the current units, and nothing shown here writes a combo choice back to gstrPdUnit or
    ''' gstrPsUnit.
    ''' </summary>
    Private Sub frmCboSetting()

        Dim wstrBuff As String = String.Empty

        Dim intLoopCnt As Short

        cboPd.Items.Clear()   '圧力単位エントリ１
        cboPs.Items.Clear()   '圧力単位エントリ１

        Call UnitEntry_Pres(0, wstrBuff)
        ' A count of 0 adds no items. wstrBuff is reused, so the loop bound is read once before it
        ' is overwritten.
        For intLoopCnt = 1 To CDbl(wstrBuff)
            Call UnitEntry_Pres(intLoopCnt, wstrBuff)
            cboPd.Items.Add(wstrBuff)
            cboPs.Items.Add(wstrBuff)
        Next intLoopCnt
        cboPd.Text = gstrPdUnit
        cboPs.Text = gstrPsUnit

    End Sub


    ''' <summary>
    ''' Each control is passed through a Control variable to the font routine and assigned back to
    ''' its field.
    ''' </summary>
    Private Sub frmFontSetting()
        Dim ctlControl As System.Windows.Forms.Control
        Call modFrmFontNameSizeChange(Me)
        ctlControl = _cmdAction_0
        Call modCtrlFontNameSizeChange(ctlControl)
        _cmdAction_0 = ctlControl
        ctlControl = _cmdAction_1
        Call modCtrlFontNameSizeChange(ctlControl)
        _cmdAction_1 = ctlControl
        ctlControl = _cmdAction_2
        Call modCtrlFontNameSizeChange(ctlControl)
        _cmdAction_2 = ctlControl

        ctlControl = lblDrPd
        Call modCtrlFontNameSizeChange(ctlControl)
        lblDrPd = ctlControl
        ctlControl = lblDrPs
        Call modCtrlFontNameSizeChange(ctlControl)
        lblDrPs = ctlControl


        ctlControl = cboPd
        Call modCtrlFontNameSizeChange(ctlControl)
        cboPd = ctlControl
        ctlControl = cboPs
        Call modCtrlFontNameSizeChange(ctlControl)
        cboPs = ctlControl
    End Sub

    Private Sub lblDrPd_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDrPd.DoubleClick
        ' The calculator is placed at the box's right edge plus the form's Left. With form Left
        ' 100, box Left 50 and width 80, gintInpCalRight is 230.
        gintInpCalRight = Me.Left + txtDrPd.Left + txtDrPd.Width    '電卓本体の表示位置（右側）
        gintInpCalTop = Me.Top + txtDrPd.Top          '電卓本体の表示位置（上側）
        modInpCalclator(txtDrPd)
    End Sub

    Private Sub lblDrPs_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDrPs.DoubleClick
        gintInpCalRight = Me.Left + txtDrPs.Left + txtDrPs.Width    '電卓本体の表示位置（右側）
        gintInpCalTop = Me.Top + txtDrPs.Top          '電卓本体の表示位置（上側）
        modInpCalclator(txtDrPs)
    End Sub


    '*******************************************************************************
    '    機能      :画面のキャプション設定を行う
    '
    '    機能説明  :
    '
    '    備考      :
    '*******************************************************************************
    Private Sub modCaptionSetting()

        '---< language set >--------------------------------
        Me.Text = modWordReading(gstrSubWordFile, 110)
        ' The suction label takes id 111 and the discharge label id 112.
        lblDrPs.Text = modWordReading(gstrSubWordFile, 111)
        lblDrPd.Text = modWordReading(gstrSubWordFile, 112)
        _cmdAction_0.Text = modWordReading(gstrSubWordFile, 113)
        _cmdAction_1.Text = modWordReading(gstrSubWordFile, 114)
        _cmdAction_2.Text = modWordReading(gstrSubWordFile, 115)

    End Sub

    Private Sub txtDrPd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrPd.Enter
        ' The selection always starts at 0, so the whole entry is selected on focus, even when
        ' the box is empty.
        txtDrPd.SelectionStart = 0
        txtDrPd.SelectionLength = Len(txtDrPd.Text)
    End Sub

    ''' <summary>
    ''' Selects the whole entry on focus, as for txtDrPd.
    ''' </summary>
    Private Sub txtDrPs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrPs.Enter
        txtDrPs.SelectionStart = 0
        txtDrPs.SelectionLength = Len(txtDrPs.Text)
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDrPd.KeyDown, txtDrPs.KeyDown

        ' Enter runs the full Set logic, so it may close the dialog or show the negative-value
        ' message.
        If e.KeyCode = Keys.Enter Then
            Me._cmdAction_0.PerformClick()
        End If

    End Sub
End Class
End Namespace
