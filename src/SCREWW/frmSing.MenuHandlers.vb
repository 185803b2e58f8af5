' Menu handlers for the single-screw calculation form. Most of them set the wait cursor and then
' change a global flag, a menu check mark or the refrigerant list, or show a modal dialog. They
' then call Refresh and frmSingMainComputing so the results are recomputed from the new settings,
' and restore the default cursor. The shared state is the module-level globals (g-prefixed) and
' the gobjRefrigerant and gobjRas_ objects, so every flag must be set before the recompute call.
' Two handlers leave this form: they close every window held in frmDResultInstance, hide this form
' and start another calculation mode.
Imports CalroLio.Common.basGlobal
Imports CalroLio.BaseScrew.basWord
Imports CalroLio.BaseScrew.basScrs
Imports CalroLio.BaseScrew.modCtrPicSys
Imports CalroLio.BaseScrew.modReturnValueSys
Imports CalroLio.BaseScrew.BasSpecification
Imports CalroLio.BaseScrew.basWindMeritFunction
Imports CalroLio.BaseScrew.BasPhysicsaProperty


Imports CalroLio.BasScrewResult
Imports CalroLio.BasScrewSawa
Imports CalroLio.BasPicture
Imports CalroLio.BaseScrew.basDelegation

Namespace SCREWW
Partial Friend Class frmSing
    Inherits System.Windows.Forms.Form

#Region "共通変数"
	'Common Variable
	'
#End Region

#Region "フォームモジュール用変数"
	'Form Module Variable
	'
#End Region

#Region "プロパティ"
#End Region


#Region  "システム"
	
	''' <summary>
	''' The dialog is modal, so the recompute runs only after it closes and sees whatever it
	''' changed.
	''' </summary>
	Public Sub mnuDropPress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDropPress.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		frmDropPress.ShowDialog()
		Refresh()
        Call frmSingMainComputing()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub


	''' <summary>
	''' This handler is wired only to _mnuENA_1, and intIndex is fixed at 1, so the Select always
	''' writes "Pena" into characters 11 to 14 of gstrEdition. The Mid statement overwrites
	''' characters in place and never changes the string's length.
	''' </summary>
	Public Sub mnuENA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuENA_1.Click
        Dim intIndex As Short = 1
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		_mnuENA_1.Checked = True

        Select Case intIndex
            Case 0
                Mid(gstrEdition, 11, 4) = "Pjpn"
            Case 1
                Mid(gstrEdition, 11, 4) = "Pena"
            Case 2
                Mid(gstrEdition, 11, 4) = "Plab"
        End Select

        'Supercool
        If _mnuSpecialB_Oilsup_0.Checked = True Then
            ' The oil-supply check sets the flag to 1 or 2. The series, diameter and edition tests
            ' below can then only lower it to 0, so their order does not matter.
            gintFlgPN46 = 1
        Else
            gintFlgPN46 = 2
        End If

        'Screw Type
        If Not (gstrSeri = "SCV" Or gstrSeri = "UD/G") Then gintFlgPN46 = 0   '2014.05.23

        'Screw Diameter
        If gstrDiam = "400" Then gintFlgPN46 = 0

        'Edition
        If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0

        ' Because "Pena" was just written into the edition field, the edition test above always
        ' leaves gintFlgPN46 at 0 in this handler. The two oil values are reset to -1 before
        ' InitializePropOil is called with the refrigerant, the oil flag and that PN46 flag.
        gdblSHoil = -1 : gdblDoil = -1
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)


		' The edition label is redrawn before the recompute so the caption matches the edition
		' just set.
		Call lblEditionCaption(lblEdition)
        Call Refresh()
        Call frmSingMainComputing()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' The check mark and gstrFlgEv are kept in step: checked means "Y", unchecked means "N".
	''' </summary>
	Public Sub mnuEv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEv.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		If mnuEv.Checked = False Then
			mnuEv.Checked = True
			gstrFlgEv = "Y"
		ElseIf mnuEv.Checked = True Then 
			mnuEv.Checked = False
			gstrFlgEv = "N"
		End If

        Call Refresh()
        Call frmSingMainComputing()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' End stops the whole program at once, not just this form.
	''' </summary>
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		End
	End Sub

	''' <summary>
	''' Message 8 is shown only when turning the option on. This handler never changes
	''' mnuInjStop.Checked itself; both branches pass the menu item to StopOilInjection and store
	''' its result in gblnFlgInjStop.
	''' </summary>
	Public Sub mnuInjStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInjStop.Click
		Dim intMsgNo As Short
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		If mnuInjStop.Checked = False Then
			intMsgNo = 8
			Call MsgNote(intMsgNo)
			gblnFlgInjStop = StopOilInjection(mnuInjStop)
		ElseIf mnuInjStop.Checked = True Then 
			gblnFlgInjStop = StopOilInjection(mnuInjStop)
		End If

        Call Refresh()
        Call frmSingMainComputing()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' gblnFlgJKport is set before the model tree is cleared and rebuilt. When the option is turned
	''' on, "160L**-M" is selected; when it is turned off, "160VL**-M" is selected. The "SCV(VR)"
	''' node is collapsed unless characters 21 to 24 of gstrEdition are "Leur".
	''' </summary>
	Public Sub mnuJKport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJKport.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		If mnuJKport.Checked = False Then
			mnuJKport.Checked = True
			gblnFlgJKport = True

			tvwModel.Nodes.Clear()
			Call GetModelTreeView(tvwModel, mnodModel)
			mnodModel.EnsureVisible()
            tvwModel.SelectedNode = GetSelectNode(tvwModel.Nodes, "160L**-M")

            If Mid(gstrEdition, 21, 4) <> "Leur" Then GetSelectNode(tvwModel.Nodes, "SCV(VR)").Collapse()

            GetSelectNode(tvwModel.Nodes, "160L**-M").EnsureVisible()

        ElseIf mnuJKport.Checked = True Then 
            mnuJKport.Checked = False
            gblnFlgJKport = False

            tvwModel.Nodes.Clear()
            Call GetModelTreeView(tvwModel, mnodModel)
            mnodModel.EnsureVisible()
            tvwModel.SelectedNode = GetSelectNode(tvwModel.Nodes, "160VL**-M")

            If Mid(gstrEdition, 21, 4) <> "Leur" Then GetSelectNode(tvwModel.Nodes, "SCV(VR)").Collapse()

            GetSelectNode(tvwModel.Nodes, "160VL**-M").EnsureVisible()
        End If
        ' Both branches then fake a left click on the node "160VL*-M" through
        ' tvwModel_NodeMouseClick. This handler does not call frmSingMainComputing directly.
        tvwModel_NodeMouseClick(tvwModel, New System.Windows.Forms.TreeNodeMouseClickEventArgs(GetSelectNode(tvwModel.Nodes, "160VL*-M"), System.Windows.Forms.MouseButtons.Left, 1, 0, 0))

		' The integer copy of the flag is set only after the simulated click, so that click runs
		' while gintFlgJKport still holds its old value.
		If mnuJKport.Checked = True Then
			gintFlgJKport = 1
		ElseIf mnuJKport.Checked = False Then 
			gintFlgJKport = 0
		End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' A new frmOptionFactor is created on each click; afterwards the edition caption is redrawn
    ''' before the recompute.
    ''' </summary>
    Public Sub mnuKeisuu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuKeisuu.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		Dim frm As System.Windows.Forms.Form = New frmOptionFactor
        Call frm.ShowDialog()

        Call lblEditionCaption(lblEdition)
        Call Refresh()
        Call frmSingMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

	''' <summary>
	''' OpenTextFile is called with 0 here and with 1 in mnuManualB_Click.
	''' </summary>
	Public Sub mnuManual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManual.Click
		Call OpenTextFile(0)
	End Sub

	Public Sub mnuManualB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManualB.Click
		Call OpenTextFile(1)
	End Sub

	''' <summary>
	''' Unlike mnuENA_Click, the PN46 flag is recomputed only if it is already non-zero, so a 0
	''' stays 0. The series list here also accepts "J". For example, with the flag at 2, oil supply
	''' checked, series "J", diameter "300" and edition characters "Pjpn", the flag becomes 1. This
	''' handler does not call InitializePropOil.
	''' </summary>
	Public Sub mnuOil_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOil.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As System.Windows.Forms.Form = New frmOil
        Call frm.ShowDialog()

        Call Refresh()

        If gintFlgPN46 <> 0 Then

            'Supercool
            If _mnuSpecialB_Oilsup_0.Checked = True Then
                gintFlgPN46 = 1
            Else
                gintFlgPN46 = 2
            End If

            'Screw Type
            If Not (gstrSeri = "SCV" Or gstrSeri = "UD/G" Or gstrSeri = "J") Then gintFlgPN46 = 0   '2014.05.23

            'Screw Diameter
            If gstrDiam = "400" Then gintFlgPN46 = 0

            'Edition
            If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0
        End If

        Call frmSingMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

	''' <summary>
	''' A new frmOilCooler is shown modally, and the results are recomputed after it closes.
	''' </summary>
	Public Sub mnuOilCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOilCooler.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As System.Windows.Forms.Form = New frmOilCooler
        Call frm.ShowDialog()
        Call Refresh()
        Call frmSingMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' PrintOut receives mode 0 and this form as the source to print.
	''' </summary>
	Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		Call PrintOut(0, Me)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' gblnFlgProtIn is the inverse of the check mark: checking the item shows message 6 and sets
	''' the flag False. In both branches the speed combo is cleared, which also drops its selection,
	''' and refilled with 2950 and 3550.
	''' </summary>
	Public Sub mnuPro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPro.Click
		Dim intMsgNo As Short
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		If mnuPro.Checked = False Then

			intMsgNo = 6
			Call MsgNote(intMsgNo)
			gblnFlgProtIn = False
            mnuPro.Checked = True

        ElseIf mnuPro.Checked = True Then
            gblnFlgProtIn = True
            mnuPro.Checked = False
        End If

        Call Refresh()
        cboRpm.Items.Clear()
        With cboRpm
            .Items.Add("2950")
            .Items.Add("3550")
        End With

        Call frmSingMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' The same inverse pattern applies here: checking shows message 10 and sets gblnFlgProtOut
    ''' False, and unchecking sets it True.
    ''' </summary>
    Public Sub mnuProO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProO.Click
        Dim intMsgNo As Short
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        If mnuProO.Checked = False Then
            intMsgNo = 10
            Call MsgNote(intMsgNo)
            mnuProO.Checked = True
            gblnFlgProtOut = False
        ElseIf mnuProO.Checked = True Then
            mnuProO.Checked = False
            gblnFlgProtOut = True
        End If
        Call Refresh()
        Call frmSingMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

	''' <summary>
	''' gintRefpropFlg is reset to 0, and every open result window is closed. The loop skips empty
	''' slots and is skipped entirely when the array is Nothing.
	''' </summary>
	Public Sub mnuRecip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRecip.Click
		gintRefpropFlg = 0
		MFrmDResultCount = 0
		If Not frmDResultInstance Is Nothing Then 
			For intCountDResult As Integer = 0 To UBound(frmDResultInstance) '(2007.08.13)Changed of End Statement

                If Not frmDResultInstance(intCountDResult) Is Nothing Then
                    frmDResultInstance(intCountDResult).Close()
                End If

            Next
		End If
        ' ReDim with a count of 0 leaves a one-element array whose single slot is Nothing, not an
        ' empty array.
        ReDim frmDResultInstance(MFrmDResultCount)

		' This form is only hidden, not closed, before Recipro runs.
		Me.Hide()
		Call Recipro()
	End Sub

	''' <summary>
	''' While mnuRef is checked, mnuRefprop is disabled, so only one of the two refrigerant modes
	''' can be on at a time. gintRefpropFlg becomes 1 or 0, and it is set only after the recompute.
	''' </summary>
	Public Sub mnuRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRef.Click
        Dim strDummy() As String
        Dim strRefcat As String
        Dim intCountStr As Integer
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		' mblnFlgSLoad stays True while cboRef is cleared and refilled, and it is cleared before
		' the recompute.
		mblnFlgSLoad = True

		If mnuRef.Checked = False Then
			mnuRefprop.Enabled = False

			mnuRef.Checked = True

			'Remove Refrigerant
			cboRef.Items.Clear()

			'Initialize cboRef
			With gobjRefrigerant
                strRefcat = gobjRefrigerant.ZList
				' ZList is split on tabs and empty pieces are skipped. For example,
				' "A<tab><tab>B<tab>" yields four pieces, of which only A and B are added.
				strDummy = strRefcat.Split(ControlChars.Tab)
                For intCountStr = 0 To UBound(strDummy)
                    If strDummy(intCountStr) = String.Empty Then
                        '空なら追加しない。
                    Else
                        cboRef.Items.Add(strDummy(intCountStr))
                    End If
                Next
				cboRef.SelectedIndex = .GetComboBox_ListIndex(gstrRef)
			End With
			Call MsgNote(26)

        ElseIf mnuRef.Checked = True Then
            mnuRefprop.Enabled = True
            Call MsgNote(27)
            Call NullRefClear(mnuRef, cboRef)
        End If

		mblnFlgSLoad = False

        Call Refresh()
		Call frmSingMainComputing()
        If mnuRef.Checked = True Then
            gintRefpropFlg = 1
        ElseIf mnuRef.Checked = False Then
            gintRefpropFlg = 0
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Turning this mode on shows the version dialog, sets gstrRef from InitializeRef, rebuilds the
	''' refrigerant list the same way as mnuRef_Click, marks the combo in cyan and reloads the oil
	''' properties. gintRefpropFlg becomes 2 or 0, and it is set after the recompute.
	''' </summary>
	Public Sub mnuRefprop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefprop.Click
        Dim strDummy() As String
        Dim strRefcat As String
        Dim intCountStr As Integer
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		mblnFlgSLoad = True

		If mnuRefprop.Checked = False Then
			frmRefpropVer.ShowDialog()

			' FlgRefprop and the version are set on gobjRefrigerant and copied to the three
			' gobjRas_ objects, so all four agree before any property call.
			With gobjRefrigerant
				.FlgRefprop = True
				gobjRas_Per.FlgRefprop = .FlgRefprop
				gobjRas_Limit.FlgRefprop = .FlgRefprop
				gobjRas_Prop.FlgRefprop = .FlgRefprop
			End With

			With gobjRefrigerant
				.intRefpropVer = gintRefpropVer
				gobjRas_Per.intRefpropVer = .intRefpropVer
				gobjRas_Limit.intRefpropVer = .intRefpropVer
				gobjRas_Prop.intRefpropVer = .intRefpropVer
			End With


			mnuRef.Enabled = False
			mnuRefpropB.Enabled = True
			mnuRefprop.Checked = True

			' Whatever its value before, gblnFlgRefRef ends False.
			If gblnFlgRefRef = True Then
				gblnFlgRefRef = False
			End If
            gstrRef = InitializeRef()

			'Remove Refrigerant
			cboRef.Items.Clear()

			'Initialize cboRef
			With gobjRefrigerant
                strRefcat = gobjRefrigerant.ZList

                strDummy = strRefcat.Split(ControlChars.Tab)
                For intCountStr = 0 To UBound(strDummy)
                    If strDummy(intCountStr) = String.Empty Then
                        '空なら追加しない。
                    Else
                        cboRef.Items.Add(strDummy(intCountStr))
                    End If
                Next
				' The selected index comes from a second InitializeRef call, looked up in enmRef,
				' not from gstrRef.
				cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
			End With

			cboRef.BackColor = System.Drawing.Color.Cyan

            '現在の材料を冷媒として、冷凍機油を選択。
            gdblSHoil = -1
            gdblDoil = -1
            InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
			Call MsgNote(MsgStock.RefpropReady)

        ElseIf mnuRefprop.Checked = True Then
            ' Turning the mode off clears FlgRefprop on all four objects and disables and unchecks
            ' mnuRefpropB. It re-enables chkElectromizer and mnuSL, and restores the white combo
            ' background.
            With gobjRefrigerant
                .FlgRefprop = False
                gobjRas_Per.FlgRefprop = .FlgRefprop
                gobjRas_Limit.FlgRefprop = .FlgRefprop
                gobjRas_Prop.FlgRefprop = .FlgRefprop
            End With

            mnuRef.Enabled = True
            mnuRefpropB.Enabled = False
            mnuRefpropB.Checked = False

            chkElectromizer.Enabled = True

            mnuSL.Enabled = True
            Call MsgNote(MsgStock.DefpropReady)

            Call NullRefClear(mnuRefprop, cboRef)
            cboRef.BackColor = System.Drawing.Color.White
        End If

        mblnFlgSLoad = False

        Call Refresh()
        Call frmSingMainComputing()
        If mnuRefprop.Checked = True Then
            gintRefpropFlg = 2
        ElseIf mnuRefprop.Checked = False Then
            gintRefpropFlg = 0
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Public Sub mnuRotor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRotor.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		frmRotor.ShowDialog()
        Call Refresh()
        Call frmSingMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub

	''' <summary>
	''' This works like mnuRecip_Click, but this form is also closed. gintCycle is set to 1 before
	''' OpenFrmComp is called.
	''' </summary>
	Public Sub mnuSComp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSComp.Click
		gintRefpropFlg = 0
		MFrmDResultCount = 0
		If Not frmDResultInstance Is Nothing Then
			For intCountDResult As Integer = 0 To UBound(frmDResultInstance) '(2007.08.13)Changed of End Statement
                If Not frmDResultInstance(intCountDResult) Is Nothing Then
                    frmDResultInstance(intCountDResult).Close()
                End If

            Next
		End If
        ReDim frmDResultInstance(MFrmDResultCount)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		Me.Hide()
		Me.Close()
		gintCycle = 1
        Call OpenFrmComp()
	End Sub

	''' <summary>
	''' The handler only calls ScrollA; it does not recompute or change the cursor.
	''' </summary>
	Public Sub mnuScroll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuscroll.Click
		Call ScrollA()
	End Sub

	''' <summary>
	''' The check mark and gstrFlgEad are kept in step: checked means "Y", unchecked means "N",
	''' followed by a recompute.
	''' </summary>
	Public Sub mnuSEad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSEad.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		If mnuSEad.Checked = False Then
			mnuSEad.Checked = True
			gstrFlgEad = "Y"
		ElseIf mnuSEad.Checked = True Then 
			mnuSEad.Checked = False
			gstrFlgEad = "N"
		End If

        Call Refresh()
        Call frmSingMainComputing()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

#End Region

End Class
End Namespace
