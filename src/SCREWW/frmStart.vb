' Runs the application's start menu. Each time the form becomes visible, init calls Main, centres
' the form, fills captions and fonts from WordCaption, sets gstrLVer from the edition string and
' advances the gauge through GaugePercent. Three process buttons hide the menu, store a cycle
' number in gintCycle and open the next form: frmSing for button 0, OpenFrmComp for buttons 1 and
' 2. A second button pair either ends the program or shows the version dialog, and Esc takes the
' version path.
Option Strict Off
Option Explicit On
Namespace SCREWW
Friend Class frmStart
    '---------------------------------------------------------------------------------
    'フォーム位置セット
    '機能　：起動時のフォーム位置を決める
    '復帰　：True  = センター、False = センター以外
    '---------------------------------------------------------------------------------
    Private WriteOnly Property FormCenter() As Boolean
        Set(ByVal Value As Boolean)
            ' Only True moves the form; setting False leaves its position unchanged. Integer
            ' division keeps whole pixels: on a 1920-wide screen, a 600-wide form gets Left (1920
            ' - 600) \ 2 = 660.
            If Value = True Then
                Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) \ 2
                Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) \ 2
            End If
        End Set
    End Property

    Private Sub cmd3DAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmd3DAction_2.Click, _cmd3DAction_1.Click, _cmd3DAction_0.Click
        ' Which control raised the click is found by reference comparison, because one handler
        ' serves all three buttons.
        Dim Index As Short = 0
        If eventSender Is _cmd3DAction_0 Then
            Index = 0
        ElseIf eventSender Is _cmd3DAction_1 Then
            Index = 1
        ElseIf eventSender Is _cmd3DAction_2 Then
            Index = 2
        End If
        Select Case Index
            Case 0
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Me.Hide()
                ' gintCycle is set before the next form opens, so that form sees the value for
                ' this button: 3, 1 or 2.
                gintCycle = 3
                frmSing_1 = My.Forms.frmSing
                frmSing_1.Show()
            Case 1
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Me.Hide()
                gintCycle = 1
                OpenFrmComp()
            Case 2
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Me.Hide()
                gintCycle = 2
                OpenFrmComp()
            Case 3
                Call OpenTextFile(0)
                Exit Sub
        End Select
    End Sub

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdAction_0.Click, _cmdAction_1.Click
        Dim Index As Short = 0
        If eventSender Is _cmdAction_0 Then
            Index = 0
        ElseIf eventSender Is _cmdAction_1 Then
            Index = 1
        End If
        Select Case Index
            Case 0
                End
            Case 1
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                My.Forms.CalroLio_Common_frmVersion.ShowDialog()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Select
    End Sub

    ' VB6 の Cancel ボタンは非表示でも Esc で押された (.NET の CancelButton は表示中だけ)
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData <> Keys.Escape Then Return MyBase.ProcessDialogKey(keyData)
        ' Esc runs the same code as clicking _cmdAction_1, and returning True marks the key as
        ' handled.
        cmdAction_Click(_cmdAction_1, EventArgs.Empty)
        Return True
    End Function

    Private Sub frmStart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub init()
        ' Main runs before anything else in init, because the caption, font and gauge calls that
        ' follow come after it.
        Call Main()                                     'Local Sub (basStart.bas)
        Call GaugePercent(0)
        ' The form is centred before the captions and fonts are set.
        FormCenter = True
        Call GaugePercent(1)                            'ゲージ局所強調
        Me.Text = WordCaption(175)                      '自動規定値

        Call frmStartcmdCaption()                       'Titleレベル変更
        Call frmStartlblCaption()                       'Titleレベル変更

        Call GaugePercent(1)                            'ゲージ局所強調
        Call SetFontsStyle(Me)                          '自動フォント変更
        Call CalroLio.Common.basCommon.ChangeFontStyle(Me)
        Call GaugePercent(1)                            'ゲージ局所強調

        gstrLVer = ""
        ' Mid is 1-based, so this compares characters 21 to 24 of the edition string. If neither
        ' test matches, gstrLVer stays the empty string set just above.
        If Mid(CalroLio.Common.basGlobal.gstrEdition, 21, 4) = "Leur" Then gstrLVer = "ME"
        If Mid(CalroLio.Common.basGlobal.gstrEdition, 21, 4) = "Lusa" Then gstrLVer = "USA"
        Call GaugePercent(2)                            'ゲージ局所強調
        ' This resets the wait cursor that was set before the form was shown.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub frmStartcmdCaption()
        _cmdAction_0.Text = WordCaption(99)             '終了
        _cmdAction_1.Text = WordCaption(147)
    End Sub

    Private Sub frmStartlblCaption()
        _lblTitle_0.Text = WordCaption(87)            'Sinning
        _lblTitle_1.Text = WordCaption(88)            'Composit
        _lblTitle_2.Text = WordCaption(89)            'Sepa
        lblSpecial.Text = WordCaption(50)
    End Sub

    Private Sub frmStart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'フォーム破棄
        Call My.Forms.CalroLio_DraviDor_frmStart.Close()
    End Sub

    Private Sub frmStart_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then
            ' init runs every time the form is shown, not only on first load. So returning to this
            ' menu after Hide repeats Main and resets all captions.
            Call init()
        End If
    End Sub
End Class
End Namespace
