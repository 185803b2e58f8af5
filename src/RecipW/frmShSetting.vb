' A dialog that splits a stored total superheat, gsngSh, into an evaporator share, gsngShIn, and a
' piping remainder, shown both in the chosen temperature unit and as percentages tied to the
' slider SclShPct. Load converts the globals into display text with IndiUnitCh_dTemp and
' RoundFormat, and after that all edits work on the text boxes only. Pressing Enter in a box, or
' moving the slider, recomputes the other boxes: piping is the total less the evaporator part, and
' each percent is that part over the total. The globals change only when BtnOK converts the texts
' back with CalcUnitCh_dTemp, except gstrShUnit, which the unit combo rewrites at once and every
' conversion reads.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace RecipW
Friend Class frmShSetting
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Closes without writing gsngSh, gsngShIn or the temporary globals, so value edits are
	''' dropped. A unit picked in cboSh stays, because that handler has already written gstrShUnit.
	''' </summary>
	Private Sub BtnCncl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnCncl.Click
		
		'****************************************************************************************************
		'　関　数　名：BtnCncl_Click
		'　機能概要　：キャンセル
		'****************************************************************************************************
		
		Me.Close() 
	End Sub
	
	''' <summary>
	''' Joins four word-file entries with line feeds and uses entry 230 as the title. The box is
	''' shown only when gblnFlgRetrieve is set; otherwise the button does nothing.
	''' </summary>
	Private Sub BtnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnHelp.Click
        Dim strMsg As String
        strMsg = modWordReading(gstrSubWordFile, 231) & vbLf		'全過熱度の設定は０です。
        strMsg = strMsg & modWordReading(gstrSubWordFile, 232) & vbLf		'設定はＯＫ、キャンセルボタンにて実行してください。
        strMsg = strMsg & modWordReading(gstrSubWordFile, 233) & vbLf		'違う単位にて設定したい時は、単位選択にて変更して下さい。
        strMsg = strMsg & modWordReading(gstrSubWordFile, 234)		'設定単位が変更されます。

        If gblnFlgRetrieve Then MsgBox((strMsg), 0, modWordReading(gstrSubWordFile, 230))
		
	End Sub
	
	''' <summary>
	''' Converts the total and evaporator texts from gstrShUnit back into gsngSh and gsngShIn.
	''' Percents and the piping value are not stored, because Load and the revert paths rebuild
	''' piping as gsngSh - gsngShIn. The saved total and the Integer slider position feed the
	''' restore branch in frmShSetting_Load.
	''' </summary>
	Private Sub BtnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnOK.Click
		
		'****************************************************************************************************
		'　関　数　名：BtnOK_Click
		'　機能概要　：ＯＫボタン
		'****************************************************************************************************
		
		gsngSh = CalcUnitCh_dTemp(gstrShUnit, TxtTtlDeg.Text)
		gsngShIn = CalcUnitCh_dTemp(gstrShUnit, TxtEvaDeg.Text)
		
		gsngFlgTxtTtlDegTemp = gsngSh
		gintFlgSclShPcTemp = SclShPct.Value
		
		gblnfrmShSettingTemp = True
		Me.Close() 
	End Sub
	
	''' <summary>
	''' Rebuilds the degree boxes from the stored gsngSh and gsngShIn rather than from the typed
	''' text, so edits not yet confirmed with OK are replaced. The percent boxes and the slider are
	''' left unchanged.
	''' </summary>
	Private Sub cboSh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSh.SelectedIndexChanged
		Dim Unit As String
		
		Unit = Trim(cboSh.Text)
		
		' Also makes the call harmless when frmCboSetting sets cboSh.Text to the current unit.
		If gstrShUnit = Unit Then Exit Sub
		
		'単位が決まっている項目だけその単位に変換
		TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(Unit, gsngSh), "Off", Unit)
		TxtEvaDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(Unit, gsngShIn), "Off", Unit)
		
		'過熱度配管内の計算　（'00/03/07）
		TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text - CSng(TxtEvaDeg.Text)), "Off", Unit)
		
		' Updated last so the conversions above still know the new unit, and so every later OK or
		' revert converts with it.
		gstrShUnit = Unit
		
	End Sub
	
	''' <summary>
	''' The key code passes through modClickErr. A result of 0 swallows the key; otherwise the
	''' possibly changed character goes on.
	''' </summary>
	Private Sub cboSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSh.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Check1_Click()
		
	End Sub
	
	''' <summary>
	''' Despite its name this handles TxtTtlDeg.KeyPress, alongside TxtTtlDeg_KeyPress, so every key
	''' typed in the total box goes through modChkKeyPres as well.
	''' </summary>
	Private Sub frmShSetting_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtTtlDeg.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modChkKeyPres(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub frmShSetting_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'----------------------------------------------------------------
		'地　区　名：frmShSetting_Load
		'機能　概要：フォームロード処理
		
		'マウスポインタをビジー状態にする
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'フォームのセンタ表示
		Call modPictCenter(Me)
		
		'フォントを切り替える
		Call frmFontSetting()
		
		'アイテムのフォントの変更
		Call ChangeFontStyle(Me)
		
		'キャプション設定
		Call frmCaptionSetting()
		
		'ドロップダウンリストの設定
		Call frmCboSetting()
		
		'単位変換
		TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh), "Off", gstrShUnit)
		' Stored values are shown in gstrShUnit, for example a total of 15 and an evaporator share
		' of 5 give a piping value of 10 below.
		TxtEvaDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngShIn), "Off", gstrShUnit)
		
		' This divides by gsngSh, so a stored total of zero shows 0 percent. For example, 5 of 15 gives
		' 33.3 before rounding.
		If gsngSh <> 0 Then
			TxtEvaPct.Text = gobjRar3.RoundFormat((gsngShIn / gsngSh) * 100, "Off", "%")
		Else
			TxtEvaPct.Text = "0"
		End If
		' The piping percent is always the complement of the evaporator percent, using the rounded
		' text. For example, 33.3 gives 66.7.
		TxtPipPct.Text = gobjRar3.RoundFormat(100.0 - CSng(TxtEvaPct.Text), "Off", "%")
		
		'過熱度配管内の計算　（'00/03/07）
		TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text - CSng(TxtEvaDeg.Text)), "Off", gstrShUnit)
		
		' The slider holds an Integer, so the percent text is rounded when assigned. For example,
		' 33.3 becomes 33.
		SclShPct.Value = CSng(TxtEvaPct.Text)
		
		'背景色の設定を変更、前頁のデータをリストへ表示、（'00/02/29追加）
        TxtPipDeg.BackColor = Me.BackColor
        TxtPipPct.BackColor = Me.BackColor
        TxtEvaDeg.BackColor = Me.BackColor
        TxtEvaPct.BackColor = Me.BackColor

        ' Restores the total and slider saved by BtnOK only when a project id is set and
        ' gblnfrmShSetting is on. The evaporator and piping boxes keep the values computed from
        ' the stored globals above.
        If (Not IsNothing(gstrProjectId)) And (gstrProjectId <> "") And (gblnfrmShSetting) Then

            TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngFlgTxtTtlDegTemp), "Off", gstrShUnit)
            SclShPct.Value = gintFlgSclShPcTemp
        End If
		
		'マウスポインタを元の形に戻す
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Me.SclShPct.Focus()
		
	End Sub
	
	Private Sub frmCaptionSetting()
		
		'****************************************************************************************************
		'　関　数　名：frmCaptionSetting
		'　機能概要　：界キャプション設定
		'****************************************************************************************************
		
		
        Me.Text = modWordReading(gstrSubWordFile, 200)  '過熱度設定

        ' Labels 1 to 3 name the total, evaporator and piping rows; 4 and 5 head the degree and
        ' percent columns.
        Me.lbl1.Text = modWordReading(gstrSubWordFile, 201)	  '全過熱度		
        Me.Lbl2.Text = modWordReading(gstrSubWordFile, 202)   '蒸発器内
        Me.Lbl3.Text = modWordReading(gstrSubWordFile, 203)	  '配管内過熱度
        Me.lbl4.Text = modWordReading(gstrSubWordFile, 204)   '←温度→
        Me.lbl5.Text = modWordReading(gstrSubWordFile, 205)   '←％→

        Me.BtnOK.Text = modWordReading(gstrSubWordFile, 206)	  '設定
        Me.BtnCncl.Text = modWordReading(gstrSubWordFile, 207)	  'キャンセル
        Me.BtnHelp.Text = modWordReading(gstrSubWordFile, 208)	  'ヘルプ

    End Sub
	
	''' <summary>
	''' Fills the unit list from UnitEntry_Temp and then selects the current unit.
	''' </summary>
	Private Sub frmCboSetting()
		Dim i As Short
		Dim strBuf As String = ""
		Dim intMax As Short
		'****************************************************************************************************
		'　関　数　名：frmCboSetting
		'　機能概要　：コンボボックス設定
		'****************************************************************************************************
		
		cboSh.Items.Clear()
		
		Call UnitEntry_Temp(0, strBuf)
		
		' Entry 0 holds the number of units as text; entries 1 to that number are the unit names.
		' A count of 0 leaves the list empty.
		intMax = CShort(CDbl(strBuf))
		
		For i = 1 To intMax
			
			Call UnitEntry_Temp(i, strBuf)
			cboSh.Items.Add((strBuf))
			
		Next 
		
		' If this selection raises SelectedIndexChanged, the handler returns at once because the
		' unit has not changed.
		cboSh.Text = gstrShUnit
		
	End Sub
	
	Private Sub frmFontSetting()
		'****************************************************************************************************
		'　関　数　名：frmFontSetting
		'　機能概要　：フォント設定
		'****************************************************************************************************
		
		Call modFrmFontNameSizeChange(Me)
		Call modCtrlFontNameSizeChange(lbl1)
		Call modCtrlFontNameSizeChange(Lbl2)
		Call modCtrlFontNameSizeChange(Lbl3)
		Call modCtrlFontNameSizeChange(lbl4)
		Call modCtrlFontNameSizeChange(lbl5)
		Call modCtrlFontNameSizeChange(BtnOK)
		Call modCtrlFontNameSizeChange(BtnCncl)
		Call modCtrlFontNameSizeChange(BtnHelp)
		
        ' When the first four characters of gstrEdition are "Eusa", the labels and buttons keep
        ' the fonts set by modCtrlFontNameSizeChange.
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
            Exit Sub
        End If

        ' Otherwise the three row labels and the help button switch to the data font. lbl4, lbl5,
        ' OK and Cancel are not touched here.
        lbl1.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, System.Drawing.FontStyle.Regular)
        Lbl2.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, System.Drawing.FontStyle.Regular)
        Lbl3.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, System.Drawing.FontStyle.Regular)
        BtnHelp.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, System.Drawing.FontStyle.Regular)

    End Sub
	
	''' <summary>
	''' Forwards a slider value to the shared recalculation, the same path the Scroll handler uses.
	''' </summary>
	Private Sub SclShPct_Change(ByVal newScrollValue As Integer)
        Call SclShPct_Scroll_Renamed(newScrollValue)
    End Sub
	
	''' <summary>
	''' Takes the slider value as the evaporator percent and scales the current total by it. For
	''' example, a total of 15 at 40 gives 6 in the evaporator and 60 percent, or 9, in piping.
	''' </summary>
	Private Sub SclShPct_Scroll_Renamed(ByVal newScrollValue As Integer)
		
		'****************************************************************************************************
		'　関　数　名：SclShPct_Scroll
		'　作成年月日：99/04/19
		'****************************************************************************************************
		
		TxtEvaPct.Text = gobjRar3.RoundFormat(CSng(newScrollValue), "Off", "%")
		' Reads the percent back from its rounded text, so the degree value follows what is
		' displayed.
		TxtEvaDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtEvaPct.Text) / 100.0, "Off", gstrShUnit)
		
		TxtPipPct.Text = gobjRar3.RoundFormat(100.0 - newScrollValue, "Off", "%")
		TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtPipPct.Text) / 100.0, "Off", gstrShUnit)
		
	End Sub
	
	Private Sub TxtEvaDeg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtEvaDeg.Enter
		' Starting at 0, the whole text is selected and typing replaces
		' it.
		TxtEvaDeg.SelectionStart = 0
		TxtEvaDeg.SelectionLength = Len(TxtEvaDeg.Text)
	End Sub
	
	''' <summary>
	''' Acts only on Enter, which is swallowed; other keys pass through unchanged.
	''' </summary>
	Private Sub TxtEvaDeg_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtEvaDeg.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		On Error GoTo ER
		'****************************************************************************************************
		'*　　名称　　：TxtEvaDeg_KeyPress
		'****************************************************************************************************
		If KeyAscii = 13 Then
			KeyAscii = 0
			
			' The evaporator part must lie between 0 and the total. Out-of-range input reverts to
			' the stored gsngShIn in the current unit.
			If CSng(TxtEvaDeg.Text) < 0 Or CSng(TxtTtlDeg.Text) < CSng(TxtEvaDeg.Text) Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 253), 0, modWordReading(gstrSubWordFile, 250))
				TxtEvaDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngShIn), "Off", gstrShUnit)
			End If
			
			TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) - CSng(TxtEvaDeg.Text), "Off", gstrShUnit)
			' A total of zero has no split, so the percents and the slider stay as they are.
			If CSng(TxtTtlDeg.Text) = 0 Then GoTo EE
			' For example, a total of 20 with an evaporator part of 5 gives 25 percent, and the
			' piping part of 15 gives 75 percent.
			TxtEvaPct.Text = gobjRar3.RoundFormat(CSng(TxtEvaDeg.Text) / CSng(TxtTtlDeg.Text) * 100, "Off", "%")
			TxtPipPct.Text = gobjRar3.RoundFormat(CSng(TxtPipDeg.Text) / CSng(TxtTtlDeg.Text) * 100, "Off", "%")
			SclShPct.Value = CSng(TxtEvaPct.Text)
			SclShPct.Focus()
			
		End If
		GoTo EE
' Reached when CSng fails on non-numeric text. The box, and the total if it is also non-numeric,
' are reset from the stored globals. Resume then runs the failing statement again with the
' restored numbers.
ER: 
        If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 252), , "RECIPW")
        TxtEvaDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngShIn), "Off", gstrShUnit)
        If Not IsNumeric(TxtTtlDeg.Text) Then TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh), "Off", gstrShUnit)
        Resume
EE: 
        ' KeyAscii is already 0 for Enter even after an error, so the key is still swallowed.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtEvaPct_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtEvaPct.Enter
		TxtEvaPct.SelectionStart = 0
		TxtEvaPct.SelectionLength = Len(TxtEvaPct.Text)
	End Sub
	
	''' <summary>
	''' Has no error trap. The OrElse stops CSng from being applied to non-numeric percent text.
	''' </summary>
	Private Sub TxtEvaPct_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtEvaPct.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			
			If Not IsNumeric(TxtEvaPct.Text) OrElse (CSng(TxtEvaPct.Text) < 0 Or 100 < CSng(TxtEvaPct.Text)) Then
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 900), , "RECIPW")
				' An invalid percent becomes 0, which puts the whole total in piping.
				TxtEvaPct.Text = "0"
			End If
			
			TxtPipPct.Text = gobjRar3.RoundFormat(100.0 - CSng(TxtEvaPct.Text), "Off", "%")
			' For example, a total of 20 at 25 percent gives 5 in the evaporator and 15 in piping.
			TxtEvaDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtEvaPct.Text) / 100.0, "Off", gstrShUnit)
			
			'過熱度配管内の計算　（'00/03/07）
			TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtPipPct.Text) / 100.0, "Off", gstrShUnit)
			
			SclShPct.Value = CSng(TxtEvaPct.Text)
			SclShPct.Focus()
			
		End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
	
	Private Sub TxtPipDeg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPipDeg.Enter
		TxtPipDeg.SelectionStart = 0
		TxtPipDeg.SelectionLength = Len(TxtPipDeg.Text)
	End Sub
	
	''' <summary>
	''' Mirrors TxtEvaDeg_KeyPress, with piping as the edited part and the evaporator value derived
	''' from it as the total less piping.
	''' </summary>
	Private Sub TxtPipDeg_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtPipDeg.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		On Error GoTo ER
		'****************************************************************************************************
		'*　　名称　　：TxtPipDeg_KeyPress
		'****************************************************************************************************
		If KeyAscii = 13 Then
			KeyAscii = 0
			
			If CSng(TxtPipDeg.Text) < 0 Or CSng(TxtTtlDeg.Text) < CSng(TxtPipDeg.Text) Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 253), 0, modWordReading(gstrSubWordFile, 250))
				' Reverts to the stored piping value, gsngSh - gsngShIn, converted to the current
				' unit.
				TxtPipDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh - gsngShIn), "Off", gstrShUnit)
			End If
			
			'過熱度配管内の計算　（'00/03/07）
			
			TxtEvaDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) - CSng(TxtPipDeg.Text), "Off", gstrShUnit)
			If CSng(TxtTtlDeg.Text) = 0 Then GoTo EE
			TxtEvaPct.Text = gobjRar3.RoundFormat(CSng(TxtEvaDeg.Text) / CSng(TxtTtlDeg.Text) * 100, "Off", "%")
			TxtPipPct.Text = gobjRar3.RoundFormat(CSng(TxtPipDeg.Text) / CSng(TxtTtlDeg.Text) * 100, "Off", "%")
			SclShPct.Value = CSng(TxtEvaPct.Text)
			SclShPct.Focus()
			
		End If
		GoTo EE
' Resets piping, and the total if it is not numeric, then Resume retries the statement that
' failed.
ER: 
        If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 252), , "RECIPW")
        TxtPipDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh - gsngShIn), "Off", gstrShUnit)
        If Not IsNumeric(TxtTtlDeg.Text) Then TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh), "Off", gstrShUnit)
        Resume
EE: 
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub TxtPipPct_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPipPct.Enter
		TxtPipPct.SelectionStart = 0
		TxtPipPct.SelectionLength = Len(TxtPipPct.Text)
	End Sub
	
	''' <summary>
	''' Mirrors TxtEvaPct_KeyPress, but with the piping percent as the input.
	''' </summary>
	Private Sub TxtPipPct_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtPipPct.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			
			If Not IsNumeric(TxtPipPct.Text) OrElse (CSng(TxtPipPct.Text) < 0 Or 100 < CSng(TxtPipPct.Text)) Then
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 900), , "RECIPW")
				' An invalid piping percent becomes 100, giving the same split as the evaporator
				' box's reset to 0.
				TxtPipPct.Text = "100"
			End If
			
			TxtEvaPct.Text = gobjRar3.RoundFormat(100.0 - CSng(TxtPipPct.Text), "Off", "%")
			TxtEvaDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtEvaPct.Text) / 100.0, "Off", gstrShUnit)
			
			'過熱度配管内の計算　（'00/03/07）
			TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtPipPct.Text) / 100.0, "Off", gstrShUnit)
			
			SclShPct.Value = CSng(TxtEvaPct.Text)
			SclShPct.Focus()
			
		End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
	
	Private Sub TxtTtlDeg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTtlDeg.Enter
		TxtTtlDeg.SelectionStart = 0
		TxtTtlDeg.SelectionLength = Len(TxtTtlDeg.Text)
	End Sub
	
	''' <summary>
	''' A new total rescales both parts by the existing percents, so the percents and the slider
	''' stay put. For example, changing 15 to 30 at 40 percent gives 12 and 18.
	''' </summary>
	Private Sub TxtTtlDeg_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtTtlDeg.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		On Error GoTo ER
		'****************************************************************************************************
		'*　　名称　　：TxtTtlDeg_KeyPress
		'****************************************************************************************************
		If KeyAscii = 13 Then
			KeyAscii = 0
			
			' A negative total reverts to the stored gsngSh. Zero is accepted and makes both parts
			' 0.
			If CSng(TxtTtlDeg.Text) < 0 Then
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 251), , "RECIPW")
				TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh), "Off", gstrShUnit)
			End If
			
			TxtEvaDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtEvaPct.Text) / 100, "Off", gstrShUnit)
			TxtPipDeg.Text = gobjRar3.RoundFormat(CSng(TxtTtlDeg.Text) * CSng(TxtPipPct.Text) / 100, "Off", gstrShUnit)
			SclShPct.Focus()
			
		End If
		GoTo EE
' Only the total is reset here before Resume retries the failing statement.
ER: 
        If gblnFlgRetrieve Then MsgBox(modWordReading(gstrSubWordFile, 252), , "RECIPW")
        TxtTtlDeg.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, gsngSh), "Off", gstrShUnit)
        Resume
EE: 
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses NewValue, the position the slider is moving to, which is passed to the shared
    ''' recalculation.
    ''' </summary>
    Private Sub SclShPct_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SclShPct.Scroll
        Call SclShPct_Scroll_Renamed(eventArgs.NewValue)
    End Sub
End Class
End Namespace
