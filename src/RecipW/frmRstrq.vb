' Shows torque results held in shared globals (gsngTo, gsngTb, gsngToL, gsngTbL, gsngTu, gsngTf)
' with captions read by number from gstrSubWordFile, and prints an image of its own client area.
' Load sets fonts first, then captions, unit labels, the detail-menu check and GD2 visibility, and
' last the torque values; changing cboTrq re-runs only the torque values. Closing by menu or
' window saves the detail-menu check into gblnFlgMnuDetailTemp and sets gblnfrmRstrqTemp, and Load
' puts that check back when a project id is set and gblnfrmRstrq is true. Printing goes
' mnuPrint_Click → PrintForm → CaptureControl, with memoryImage passed to the PrintPage handler.
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace RecipW
Friend Class frmRstrq
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Redraws the six torque values from the shared globals; nothing is read from cboTrq itself.
    ''' </summary>
    Private Sub cboTrq_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTrq.SelectedIndexChanged
        Call frmTrqIndi()
    End Sub

    Private Sub frmRstrq_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmRstrq_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
    End Sub

    Private Sub frmRstrq_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        ' The wait cursor is reset at the end of Load; an exception before then leaves it showing.
        Cursor.Current = Cursors.WaitCursor

        modPictCenter(Me)
        Call frmFontSetting()

        '書体サイズ変更
        ChangeFontStyle(Me)
        ' Only an edition string starting with "Eusa" keeps the designer font on lblEdition; any
        ' other gets 14-point underlined gstrFontDataName.
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
        Else
            lblEdition.Font = New System.Drawing.Font(gstrFontDataName, 14, FontStyle.Underline)
        End If

        'キャプション
        Call frmCaptionSetting()

        '回転数単位(min-1) ------------------------------------
        Select Case gstrUnitSystem
            ' SI and GI both show "min-1" and FI shows "rpm"; any other unit system leaves the
            ' label text as designed.
            Case "SI"
                lblRpmUnit.Text = "min-1"
            Case "GI"
                lblRpmUnit.Text = "min-1"
            Case "FI"
                lblRpmUnit.Text = "rpm"
        End Select

        'ラベルセットトルク
        Call frmTrqLblSetting()

        '詳細表示有無
        If gstrdetail = "off" Then
            mnuDetail.Checked = False
        Else
            mnuDetail.Checked = True
        End If

        'GD2
        If gblnFlgGD2 Then
            lblGD2.Visible = True
            lblGD2indi.Visible = True
            lblGD2unit.Visible = True
        Else
            lblGD2.Visible = False
            lblGD2indi.Visible = False
            lblGD2unit.Visible = False
        End If

        'トルク関連表示
        Call frmTrqIndi()

        'edition
        If gflgEditionIndi Then
            lblEdition.Visible = True
        Else
            lblEdition.Visible = False
        End If

        ' All six unit labels and lblEdition are forced visible here, whatever gflgEditionIndi set
        ' just above.
        _lblTrqUnit_0.Visible = True
        _lblTrqUnit_1.Visible = True
        _lblTrqUnit_2.Visible = True
        _lblTrqUnit_3.Visible = True
        _lblTrqUnit_4.Visible = True
        _lblTrqUnit_5.Visible = True
        lblEdition.Visible = True

        'Umyk35y25L
        If Not Mid(gstrEdition, 16, 4) = "Umyk" Then
            lblEdition.Visible = False
        End If

        '画面復帰処理（詳細表示確認）
        If Not gstrProjectId Is Nothing And Not "".Equals(gstrProjectId) And gblnfrmRstrq Then
            mnuDetail.Checked = gblnFlgMnuDetailTemp
        End If

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Every caption is a numbered entry from gstrSubWordFile; the condensing and evaporating
    ''' temperatures are both converted to gstrTcUnit before RoundFormat, so both unit labels show
    ''' that one unit.
    ''' </summary>
    Private Sub frmCaptionSetting()
        '見出し行
        Me.Text = modWordReading(gstrSubWordFile, 850) '運転計算書（例）呼称[R]
        mnuFile.Text = modWordReading(gstrSubWordFile, 851)
        mnuPrint.Text = modWordReading(gstrSubWordFile, 852)
        mnuExit.Text = modWordReading(gstrSubWordFile, 853)
        mnuDetail.Text = modWordReading(gstrSubWordFile, 855)
        mnuDisplay.Text = modWordReading(gstrSubWordFile, 857)

        lblRef.Text = modWordReading(gstrSubWordFile, 860) '冷媒
        lblRefIndi.Text = gstrRef
        lblModel.Text = modWordReading(gstrSubWordFile, 861) '機種名
        lblModelIndi.Text = gstrModelName
        lblRpm.Text = modWordReading(gstrSubWordFile, 862) '回転数
        ' Str gives non-negative numbers a leading space, e.g. 1450 becomes " 1450".
        lblRpmIndi.Text = Str(gsngRpm)
        lblTc.Text = modWordReading(gstrSubWordFile, 863) '凝縮温度
        lblTcIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(gstrTcUnit, gsngTc), "Off", gstrTcUnit)
        lblTe.Text = modWordReading(gstrSubWordFile, 864) '蒸発温度
        lblTeIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(gstrTcUnit, gsngTe), "Off", gstrTcUnit)
        _lblTempUnit_0.Text = gstrTcUnit
        _lblTempUnit_1.Text = gstrTcUnit
        lblComment.Text = modWordReading(gstrSubWordFile, 865) 'コメント
        lblGD2.Text = modWordReading(gstrSubWordFile, 896) 'ＧＤ２
        ' GD2 is converted into gstrGD2Unit before rounding, and the unit label beside it shows
        ' the same string.
        lblGD2indi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngGD2_Indi(gstrGD2Unit, gsngGD2), "Off", gstrGD2Unit)
        lblGD2unit.Text = gstrGD2Unit

        _lblTrq_0.Text = modWordReading(gstrSubWordFile, 868) 'トルク
        _lblSpeed_0.Text = modWordReading(gstrSubWordFile, 869) '回転数比
        _lblSpeed_1.Text = modWordReading(gstrSubWordFile, 870) '(定速)

        lblCondition.Text = modWordReading(gstrSubWordFile, 871) '条件
        lblUnloadStat.Text = modWordReading(gstrSubWordFile, 872) '最低負荷起動
        lblEqStat.Text = modWordReading(gstrSubWordFile, 873) '均圧起動

        Call modEditionCapSettting(lblEdition, gstrEdition)  'edition

        _lblRemark_0.Text = modWordReading(gstrSubWordFile, 881) 'Remark
        _lblRemark_1.Text = modWordReading(gstrSubWordFile, 882)
        _lblRemark_2.Text = modWordReading(gstrSubWordFile, 883)
        _lblRemark_3.Text = modWordReading(gstrSubWordFile, 884)
        _lblRemark_4.Text = modWordReading(gstrSubWordFile, 885)
        ' Remarks 5 to 10 put a torque symbol in front of the same entries (890 to 895) that
        ' lblTrq_Click shows as messages.
        _lblRemark_5.Text = "To  = " & modWordReading(gstrSubWordFile, 890)
        _lblRemark_6.Text = "Tb  = " & modWordReading(gstrSubWordFile, 891)
        _lblRemark_7.Text = "ToL = " & modWordReading(gstrSubWordFile, 894)
        _lblRemark_8.Text = "TbL = " & modWordReading(gstrSubWordFile, 895)
        _lblRemark_9.Text = "Tu  = " & modWordReading(gstrSubWordFile, 892)
        _lblRemark_10.Text = "Tf  = " & modWordReading(gstrSubWordFile, 893)
    End Sub
    ''' <summary>
    ''' The form font is applied first, then each listed control is adjusted one by one; controls
    ''' not listed keep what the form-level call gave them.
    ''' </summary>
    Private Sub frmFontSetting()

        Call modFrmFontNameSizeChange(Me)

        Call modCtrlFontNameSizeChange(lblRef)
        Call modCtrlFontNameSizeChange(lblModel)
        Call modCtrlFontNameSizeChange(lblRpm)
        Call modCtrlFontNameSizeChange(lblTc)
        Call modCtrlFontNameSizeChange(lblTe)
        Call modCtrlFontNameSizeChange(lblComment)
        Call modCtrlFontNameSizeChange(txtComment)
        Call modCtrlFontNameSizeChange(_lblTrq_0)
        Call modCtrlFontNameSizeChange(_lblSpeed_0)
        Call modCtrlFontNameSizeChange(_lblSpeed_1)
        Call modCtrlFontNameSizeChange(lblCondition)
        Call modCtrlFontNameSizeChange(lblUnloadStat)
        Call modCtrlFontNameSizeChange(lblEqStat)

        Call modCtrlFontNameSizeChange(lblGD2)
        Call modCtrlFontNameSizeChange(lblGD2indi)
        Call modCtrlFontNameSizeChange(lblGD2unit)

        Call modCtrlFontNameSizeChange(_lblRemark_0)
        Call modCtrlFontNameSizeChange(_lblRemark_1)
        Call modCtrlFontNameSizeChange(_lblRemark_2)
        Call modCtrlFontNameSizeChange(_lblRemark_3)
        Call modCtrlFontNameSizeChange(_lblRemark_4)
        Call modCtrlFontNameSizeChange(_lblRemark_5)
        Call modCtrlFontNameSizeChange(_lblRemark_6)
        Call modCtrlFontNameSizeChange(_lblRemark_7)
        Call modCtrlFontNameSizeChange(_lblRemark_8)
        Call modCtrlFontNameSizeChange(_lblRemark_9)
        Call modCtrlFontNameSizeChange(_lblRemark_10)
    End Sub
    Private Sub frmTrqLblSetting()
        ' All six torque unit labels show the single unit in gstrTrqUnit.
        _lblTrqUnit_0.Text = gstrTrqUnit
        _lblTrqUnit_1.Text = gstrTrqUnit
        _lblTrqUnit_2.Text = gstrTrqUnit
        _lblTrqUnit_3.Text = gstrTrqUnit
        _lblTrqUnit_4.Text = gstrTrqUnit
        _lblTrqUnit_5.Text = gstrTrqUnit
    End Sub
    Private Sub frmTrqIndi()
        ' Each torque is converted into gstrTrqUnit, rounded by RoundRadixPoint with a first
        ' argument of 1 and "Off", then turned to text with Str, which adds a leading space for
        ' values of zero and above.
        lblTo.Text = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTo), "Off"))
        lblTb.Text = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTb), "Off"))
        lblToL.Text = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngToL), "Off"))
        lblTbL.Text = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTbL), "Off"))
        lblTu.Text = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTu), "Off"))
        lblTf.Text = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTf), "Off"))
    End Sub
    ''' <summary>
    ''' One handler serves thirteen labels; the sender is matched by reference, and a sender that
    ''' matches none keeps index 0.
    ''' </summary>
    Private Sub lblTrq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lblTrq_9.Click, _lblTrq_12.Click, _lblTrq_11.Click, _lblTrq_10.Click, _lblTrq_0.Click, _lblTrq_8.Click, _lblTrq_7.Click, _lblTrq_6.Click, _lblTrq_5.Click, _lblTrq_4.Click, _lblTrq_3.Click, _lblTrq_2.Click, _lblTrq_1.Click
        Dim cintIndex As Short
        cintIndex = 0
        If eventSender Is _lblTrq_0 Then
            cintIndex = 0
        ElseIf eventSender Is _lblTrq_1 Then
            cintIndex = 1
        ElseIf eventSender Is _lblTrq_2 Then
            cintIndex = 2
        ElseIf eventSender Is _lblTrq_3 Then
            cintIndex = 3
        ElseIf eventSender Is _lblTrq_4 Then
            cintIndex = 4
        ElseIf eventSender Is _lblTrq_5 Then
            cintIndex = 5
        ElseIf eventSender Is _lblTrq_6 Then
            cintIndex = 6
        ElseIf eventSender Is _lblTrq_7 Then
            cintIndex = 7
        ElseIf eventSender Is _lblTrq_8 Then
            cintIndex = 8
        ElseIf eventSender Is _lblTrq_9 Then
            cintIndex = 9
        ElseIf eventSender Is _lblTrq_10 Then
            cintIndex = 10
        ElseIf eventSender Is _lblTrq_11 Then
            cintIndex = 11
        ElseIf eventSender Is _lblTrq_12 Then
            cintIndex = 12
        End If

        Dim cstrTitle As String = modWordReading(gstrSubWordFile, 880)
        Dim cstrMsg As String
        ' Indexes pair with messages: 1 and 7 show entry 890, 3 and 8 show 891, 6 and 11 show 892,
        ' 5 and 12 show 893; any other index shows nothing. Every message also needs
        ' gblnFlgRetrieve to be true.
        Select Case cintIndex
            Case 1
                cstrMsg = modWordReading(gstrSubWordFile, 890)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 3
                cstrMsg = modWordReading(gstrSubWordFile, 891)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 6
                cstrMsg = modWordReading(gstrSubWordFile, 892)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 5
                cstrMsg = modWordReading(gstrSubWordFile, 893)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 7
                cstrMsg = modWordReading(gstrSubWordFile, 890)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 8
                cstrMsg = modWordReading(gstrSubWordFile, 891)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 11
                cstrMsg = modWordReading(gstrSubWordFile, 892)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
            Case 12
                cstrMsg = modWordReading(gstrSubWordFile, 893)
                If gblnFlgRetrieve Then MsgBox(cstrMsg, MsgBoxStyle.OkOnly, cstrTitle)
        End Select

    End Sub
    ''' <summary>
    ''' Toggles the check and mirrors it into gstrdetail as "on" or "off"; the explanatory message
    ''' appears only when detail is switched on and gblnFlgRetrieve is true.
    ''' </summary>
    Public Sub mnuDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetail.Click
        If mnuDetail.Checked Then
            mnuDetail.Checked = False
            gstrdetail = "off"
        Else
            mnuDetail.Checked = True
            gstrdetail = "on"
            If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 856), 0, modWordReading(gstrSubWordFile, 855))
        End If
    End Sub
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        ' Saved before Close; FormClosed saves the same two values again, so closing from the
        ' title bar records them too.
        gblnFlgMnuDetailTemp = mnuDetail.Checked
        gblnfrmRstrqTemp = True
        Me.Close()
    End Sub
    Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click

        '処理結果印刷
        Dim cblnEditionVisible As Boolean = lblEdition.Visible
        lblEdition.Visible = False
        Me.ResizeRedraw = True
        _fraLine_0.Visible = False '余白にあるボックス群を消去
        ' White (&HFFFFFF) is set for the printout and Refresh repaints before capture; the
        ' Finally block sets &H8000000F, an OLE system colour value, and undoes every other change
        ' even if printing throws.
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        Me.Refresh()
        Try
            PrintForm()
            Call GetAppPath()
        Finally
            Me.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000F)
            lblEdition.Visible = cblnEditionVisible
            Me.ResizeRedraw = False
            _fraLine_0.Visible = True
        End Try
    End Sub

    'プリントボタン
    Public Sub PrintForm()
        ' memoryImage must be set before Print, because the PrintPage handler reads it from the
        ' field.
        memoryImage = CaptureControl()
        Try
            Dim cPrintDocument As New System.Drawing.Printing.PrintDocument
            AddHandler cPrintDocument.PrintPage, AddressOf PrintDocument1_PrintPage
            cPrintDocument.DocumentName = "RecipW"
            ' PrintDocument.Print runs its page loop before it returns, so disposing memoryImage
            ' in Finally happens after the page is drawn.
            cPrintDocument.Print()
        Finally
            memoryImage.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Draws the whole window, then copies only the client area below the menu. Example: Width 817
    ''' and ClientSize.Width 800 give a side border of 8.5, which CInt rounds to 8; with Height 639,
    ''' ClientSize.Height 600 and a menu height of 20, cintH = 639 − 600 − 8.5 + 20 = 50.5, which
    ''' rounds to 50. The source rectangle is then (8, 50, 800, 580). The caller owns the returned
    ''' bitmap.
    ''' </summary>
    Public Function CaptureControl() As System.Drawing.Bitmap
        Dim myBitMap As System.Drawing.Bitmap
        Dim myBitMap2 As System.Drawing.Bitmap
        Dim myGraphics As System.Drawing.Graphics
        Dim cintWidth As Integer
        Dim cintHeight As Integer
        Dim cintW As Integer
        Dim cintH As Integer
        cintW = CInt((Me.Width - Me.ClientSize.Width) / 2)
        cintH = CInt(Me.Height - Me.ClientSize.Height - ((Me.Width - Me.ClientSize.Width) / 2) + MainMenu1.Height)
        cintWidth = Me.ClientSize.Width
        cintHeight = Me.ClientSize.Height - MainMenu1.Height
        myBitMap = New System.Drawing.Bitmap(Me.Width, Me.Height)
        Me.DrawToBitmap(myBitMap, New System.Drawing.Rectangle(0, 0, Me.Width, Me.Height))
        myBitMap2 = New System.Drawing.Bitmap(cintWidth, cintHeight)
        myGraphics = System.Drawing.Graphics.FromImage(myBitMap2)
        myGraphics.DrawImage(myBitMap, 0, 0, New System.Drawing.Rectangle(cintW, cintH, cintWidth, cintHeight), System.Drawing.GraphicsUnit.Pixel)
        ' The full-window bitmap and the Graphics object are disposed here; only the cropped copy
        ' is kept.
        myGraphics.Dispose() : myBitMap.Dispose()
        Return myBitMap2
    End Function
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws the image at the page origin with no scaling; HasMorePages stays false, so one
        ' page prints.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    ''' <summary>
    ''' Set in PrintForm, read by PrintPage, and disposed after each print run.
    ''' </summary>
    Private memoryImage As Bitmap

    Private Sub frmRstrq_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Same save as mnuExit_Click, so Load can restore the detail check on the next visit.
        gblnFlgMnuDetailTemp = mnuDetail.Checked
        gblnfrmRstrqTemp = True
    End Sub
End Class
End Namespace
