' A dialog edits one of two values, a side load or an intermediate temperature, picked by two
' radio buttons that share one text box and one unit combo box. The caller sets SL, Tm, UnitSL and
' UnitTm before showing the form and reads SL and Tm after it closes. Stored values are turned
' into the chosen unit for display through IndiUnitCh_Heat or IndiUnitCh_Temp and RoundFormat, and
' typed text is turned back into stored values through CalcUnitCh_Heat or CalcUnitCh_Temp. The
' mblnFlgSLChange flag keeps the text handler from storing text that the code itself writes.
Option Strict Off
Option Explicit On
Namespace Common
Friend Class frmSideLoad
    Inherits System.Windows.Forms.Form

    Private mblnFlgSLLoad As Boolean  'フラグ 初期ロード
    ''' <summary>
    ''' When False, txtSL_TextChanged returns at once, so programmatic writes to txtSL are not
    ''' converted back into mdblSL or mdblTm.
    ''' </summary>
    Private mblnFlgSLChange As Boolean  'フラグ 単位変更時
    Private mdblSL As Double  '側面荷重[W]
    Private mdblTm As Double  '中間温度[deg.C]

    Private mstrUnitSL As String  '単位[側面荷重]
    Private mstrUnitTm As String  '単位[中間温度]

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    '側面荷重
    Public Property SL() As Double
        Get
            SL = mdblSL
        End Get
        Set(ByVal value As Double)
            mdblSL = value
        End Set
    End Property

    '中間温度
    Public Property Tm() As Double
        Get
            Tm = mdblTm
        End Get
        Set(ByVal value As Double)
            mdblTm = value
        End Set
    End Property

    '単位[側面荷重]
    Public WriteOnly Property UnitSL() As String
        Set(ByVal Value As String)
            mstrUnitSL = Value
        End Set
    End Property

    '単位[中間温度]
    Public WriteOnly Property UnitTm() As String
        Set(ByVal Value As String)
            mstrUnitTm = Value
        End Set
    End Property

    '単位変更
    Private Sub cboSL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSL.SelectedIndexChanged
        Dim strUnit As String  '単位
        Dim dblRev As Double  '単位変換

        ' Cleared so that writing txtSL below does not fire txtSL_TextChanged and store the
        ' rounded display value in place of the stored one.
        mblnFlgSLChange = False
        strUnit = cboSL.Text
        If rdoSL.Checked = True Then
            ' Only the side-load unit is kept from the combo; in temperature mode mstrUnitTm keeps
            ' the value the caller set.
            mstrUnitSL = cboSL.Text
            dblRev = IndiUnitCh_Heat(strUnit, mdblSL)
            txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, strUnit)
        Else
            dblRev = IndiUnitCh_Temp(strUnit, mdblTm)
            txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, strUnit)
        End If
        mblnFlgSLChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '単位変更時のF1キー
    Private Sub cboSL_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSL.KeyDown
        ' F1 shows the message only while side load is selected.
        If rdoSL.Checked = True Then
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F1 Then
                Call MsgDRAVIDOR(9)
            End If
        End If
    End Sub

    'OK、Cancelボタンクリック「main」
    Private Sub cmdSL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSL_0.Click, _cmdSL_1.Click
        Dim Index As Short = 0
        Dim strFile As String

        ' Both buttons share this handler; the sender decides Index, 0 for OK and 1 for Cancel,
        ' and any other sender leaves 0.
        If eventSender Is _cmdSL_0 Then
            Index = 0
        ElseIf eventSender Is _cmdSL_1 Then
            Index = 1
        End If

        strFile = String.Empty
        Select Case Index
            Case 0  'OK

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                '未入力
                If mdblSL < 0 Then
                    _cmdSL_0.Focus()
                    Call MsgDRAVIDOR(8)
                    txtSL.Focus()
                    Exit Select
                End If

                ' Only the selected quantity is returned; the other is zeroed, so with side load
                ' selected the caller reads for example SL = 5 and Tm = 0.
                If rdoSL.Checked = True Then
                    mdblTm = 0
                End If
                If rdoTm.Checked = True Then
                    mdblSL = 0
                End If

                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Case 1  'キャンセル
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' mdblSL and mdblTm are updated as the user types, so Cancel keeps the edited
                ' values and only clamps a negative side load to 0.
                If mdblSL < 0 Then
                    mdblSL = 0
                End If

                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
        End Select
    End Sub

    '画面抜き
    Private Sub frmSideLoad_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim dblRev As Double  '単位変換
        Dim i As Short
        Dim Count As Short
        Dim strFile As String

        strFile = String.Empty
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        mblnFlgSLLoad = True
        mblnFlgSLChange = False

        ' The help button is hidden only when the edition starts with "Eusa" and the area is one
        ' of the three screw areas; otherwise it is shown.
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
            If gstrFrmArea = "スクリュー単段" Or gstrFrmArea = "スクリュー単機２段機" Or gstrFrmArea = "スクリュー組合せ２段機" Then
                btnHelp.Visible = False
            Else
                btnHelp.Visible = True
            End If
        Else
            btnHelp.Visible = True
        End If

        'フォント設定
        SCREWW.basPicture.FormFontStyle(Me)
        SCREWW.basPicture.ControlFontStyle(_cmdSL_0)
        SCREWW.basPicture.ControlFontStyle(_cmdSL_1)
        SCREWW.basPicture.ControlFontStyle(btnHelp)
        SCREWW.basPicture.ControlFontStyle(lblSideLoad)
        ChangeFontStyle(Me)

        Call frmSideLoadCaption()

        '初期ロード
        cboSL.Items.Clear()
        ' Entry 0 returns the number of units as text, and entries 1 to Count return the unit
        ' names; CShort raises an error if entry 0 is not numeric.
        Call UnitEntry_Heat(0, strFile)
        Count = CShort(strFile)

        For i = 1 To Count
            Call UnitEntry_Heat(i, strFile)
            cboSL.Items.Add(strFile)
        Next

        cboSL.Text = mstrUnitSL
        ' Setting Checked can fire rdoSL_CheckedChanged, which fills the same list again; the flag
        ' is still False here, so its writes to txtSL are not stored.
        rdoSL.Checked = True
        rdoTm.Checked = False
        dblRev = IndiUnitCh_Heat(mstrUnitSL, mdblSL)
        txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, mstrUnitSL)
        mblnFlgSLLoad = False
        mblnFlgSLChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    'テキスト入力時の単位変換
    Private Sub txtSL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSL.TextChanged
        Dim strUnit As String  '単位

        If mblnFlgSLChange = False Then Exit Sub
        ' A conversion failure, for example on empty or non-numeric text, jumps to ErrorHandler.
        On Error GoTo ErrorHandler
        '初期化
        txtSL.BackColor = System.Drawing.Color.White
        _cmdSL_0.Enabled = True
        cboSL.Enabled = True

        strUnit = cboSL.Text  '単位
        If rdoSL.Checked = True Then
            ' The typed value is read in the combo's unit and stored as the value passed to
            ' CalcUnitCh_Heat returns.
            mdblSL = CalcUnitCh_Heat(strUnit, CDbl(txtSL.Text))
        Else
            mdblTm = CalcUnitCh_Temp(strUnit, CDbl(txtSL.Text))
        End If

        Exit Sub

' The stored value keeps its last valid value; the red box, the disabled OK button and the locked
' combo stay until a later valid entry resets them.
ErrorHandler:
        '書式エラー時、OKボタン使用不可
        txtSL.BackColor = System.Drawing.Color.Red
        _cmdSL_0.Enabled = False
        cboSL.Enabled = False
        ' Resumes after the failing conversion, which falls through to Exit Sub.
        Resume Next
    End Sub

    'GotFocus時の初期選択
    Private Sub txtSL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSL.Enter
        txtSL.SelectAll()
    End Sub

    '補正単位変更
    Private Sub rdoSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSL.CheckedChanged
        Dim dblRev As Double  '単位変換
        Dim Count As Short
        Dim i As Integer
        Dim strUnit As String  '単位

        If rdoSL.Checked = True Then
            ' The list is rebuilt with the heat units using the same scheme: a count at entry 0,
            ' then one name per entry.
            cboSL.Items.Clear()
            strUnit = String.Empty
            Call UnitEntry_Heat(0, strUnit)
            Count = CShort(strUnit)
            For i = 1 To Count
                Call UnitEntry_Heat(i, strUnit)
                cboSL.Items.Add(strUnit)
            Next
            cboSL.Text = mstrUnitSL
            ' mblnFlgSLChange is not cleared here, so the text written below also passes through
            ' txtSL_TextChanged and stores the rounded value.
            dblRev = IndiUnitCh_Heat(mstrUnitSL, mdblSL)
            txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, mstrUnitSL)
        End If
    End Sub

    Private Sub rdoTm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTm.CheckedChanged
        Dim dblRev As Double  '単位変換
        Dim Count As Short
        Dim i As Integer
        Dim strUnit As String  '単位

        ' The list is rebuilt with the temperature units from UnitEntry_Temp, again a count at
        ' entry 0, then one name per entry.
        If rdoTm.Checked = True Then
            cboSL.Items.Clear()
            strUnit = String.Empty
            Call UnitEntry_Temp(0, strUnit)
            Count = CShort(strUnit)
            For i = 1 To Count
                Call UnitEntry_Temp(i, strUnit)
                cboSL.Items.Add(strUnit)
            Next
            cboSL.Text = mstrUnitTm
            dblRev = IndiUnitCh_Temp(mstrUnitTm, mdblTm)
            txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, mstrUnitTm)
        End If
    End Sub

    'フォーカス喪失時の再表示
    Private Sub txtSL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSL.Leave
        Dim dblRev As Double  '単位変換

        ' On leaving, the text is rewritten in its rounded form from the stored value; with the
        ' flag set, that rounded text is stored again through txtSL_TextChanged.
        If rdoSL.Checked = True Then
            dblRev = IndiUnitCh_Heat(mstrUnitSL, mdblSL)
            txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, mstrUnitSL)
        End If

        If rdoTm.Checked = True Then
            dblRev = IndiUnitCh_Temp(mstrUnitTm, mdblTm)
            txtSL.Text = SCREWW.basRound.RoundFormat(dblRev, mstrUnitTm)
        End If
    End Sub

    '画面のキャプション
    Public Sub frmSideLoadCaption()
        ' Each caption is read by index through CaptionDRAVIDOR.
        Me.Text = CaptionDRAVIDOR(40)
        _cmdSL_0.Text = CaptionDRAVIDOR(10)
        _cmdSL_1.Text = CaptionDRAVIDOR(1)
        lblSideLoad.Text = CaptionDRAVIDOR(41)
        rdoSL.Text = CaptionDRAVIDOR(43)
        rdoTm.Text = CaptionDRAVIDOR(42)
        btnHelp.Text = CaptionDRAVIDOR(17)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim ELF As String  '改行
        Dim strMsg As String

        ELF = Chr(10)
        ' Screw areas show help item 29; reciprocating areas join word entries 431 to 433 with
        ' line feeds under title 430, shown only when gblnFlgRetrieve is True; other areas show
        ' nothing.
        If gstrFrmArea = "スクリュー単段" Or gstrFrmArea = "スクリュー単機２段機" Or gstrFrmArea = "スクリュー組合せ２段機" Then
            SCREWW.basWord.MsgHelp(29)
        ElseIf gstrFrmArea = "レシプロ単段" Or gstrFrmArea = "レシプロ単機二段" Or gstrFrmArea = "レシプロ組合せ二段" Then
            strMsg = RecipW.basRECIPW.modWordReading(RecipW.basGlobal.gstrSubWordFile, 431) & ELF
            strMsg = strMsg & RecipW.basRECIPW.modWordReading(RecipW.basGlobal.gstrSubWordFile, 432) & ELF
            strMsg = strMsg & RecipW.basRECIPW.modWordReading(RecipW.basGlobal.gstrSubWordFile, 433)
            If gblnFlgRetrieve = True Then
                MsgBox(strMsg, vbOKOnly, RecipW.basRECIPW.modWordReading(RecipW.basGlobal.gstrSubWordFile, 430))
            End If
        End If
    End Sub
End Class
End Namespace
