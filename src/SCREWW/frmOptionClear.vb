' Confirms and clears the optional calculation settings on whichever main form matches the current
' cycle. Both buttons share one click handler: button 0 picks a clearing routine by gintCycle, and
' button 1 only closes the form. Each clearing routine unchecks that form's option menu items and
' resets the globals tied to them. It then recomputes gintFlgPN46 and reloads the oil properties
' through InitializePropOil. Captions come from WordCaption when the form loads.
Imports CalroLio.Common.basCommon
Imports CalroLio.Common
Namespace SCREWW
Friend Class frmOptionClear
	Inherits System.Windows.Forms.Form

	Private Sub cmdOpEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdOpEnd_0.Click, _cmdOpEnd_1.Click

		Dim Gindex As Short = 0

		If eventSender Is _cmdOpEnd_0 Then
			Gindex = 0
		ElseIf eventSender Is _cmdOpEnd_1 Then
			Gindex = 1
		End If

		Cursor.Current = Cursors.WaitCursor

		Select Case Gindex

			Case 0

				' Cycles 1 and 2 clear frmComp_1 and cycle 3 clears frmSing_1. Any other value
				' clears nothing but still closes the form.
				Select Case gintCycle

					Case 1, 2
						frmOptionClearfrmCompClear()
					Case 3
						frmOptionClearfrmSingClear()
				End Select

			Case 1

		End Select

		Me.Close()

	End Sub

	Private Sub frmOptionClear_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Cursor.Current = Cursors.WaitCursor

		FormCenter(Me)
		Me.Text = WordCaption(58)
		frmOptionClearcmdCaption()
		frmOptionClearlblCaption()

		SetFontsStyle(Me)
		ChangeFontStyle(Me)

		Cursor.Current = Cursors.Default

	End Sub

	Private Sub frmOptionClearcmdCaption()

		_cmdOpEnd_0.Text = WordCaption(163)
		_cmdOpEnd_1.Text = WordCaption(97)

	End Sub

	Private Sub frmOptionClearfrmCompClear()

		With frmComp_1

			' Unchecking protection sets gblnFlgProtIn to True. The flag changes only when the
			' item was checked.
			If .mnuPro.Checked = True Then
				.mnuPro.Checked = False
				gblnFlgProtIn = True
			End If

		End With

		With frmComp_1
			If ._mnuSpecialB_Oilsup_0.Checked = True Then ._mnuSpecialB_Oilsup_0.Checked = False
			If ._mnuSpecialB_Oilsup_1.Checked = True Then ._mnuSpecialB_Oilsup_1.Checked = False : gblnFlgPN46or = False
			' The four injection and journal factors go back to 1.0 and gblnFlgFacIndi is raised,
			' but only if item 2 was checked.
			If ._mnuSpecialB_Oilsup_2.Checked = True Then ._mnuSpecialB_Oilsup_2.Checked = False : gdblInjFH = 1.0# : gdblJorFH = 1.0# : gdblInjFL = 1.0# : gdblJorFL = 1.0# : gblnFlgFacIndi = True

		End With

		With frmComp_1

			If .mnuEv.Checked = True Then .mnuEv.Checked = False : gstrFlgEv = "N"
			If .mnuSEad.Checked = True Then .mnuSEad.Checked = False : gstrFlgEad = "N"
			If .mnuSEis.Checked = True Then .mnuSEis.Checked = False : gstrFlgEis = "N"
			If .mnuProO.Checked = True Then .mnuProO.Checked = False : gblnFlgProtOut = True

		End With

		Select Case gintCycle

			Case 1

				' Both statements after Then are conditional, so gstrFlgOldUDGL copies the new "N"
				' only when gstrFlgOldUDG was "Y". In cycle 2 each flag is cleared on its own.
				If gstrFlgOldUDG = "Y" Then gstrFlgOldUDG = "N" : gstrFlgOldUDGL = gstrFlgOldUDG

			Case 2

				If gstrFlgOldUDG = "Y" Then gstrFlgOldUDG = "N"
				If gstrFlgOldUDGL = "Y" Then gstrFlgOldUDGL = "N"

		End Select

		With frmComp_1

			If .mnuVi.Checked = True Then .mnuVi.Checked = False : gstrFlgAnyVi = "N"
			If .mnuKeisuu.Checked = True Then .mnuKeisuu.Checked = False : gdblEvFH = 1.0# : gdblBkwFH = 1.0# : gdblEvFL = 1.0# : gdblBkwFL = 1.0# : gblnFlgFacIndi = True

		End With

		' This tests characters 11 to 14 of gstrEdition. For editions other than "Pjpn" or "Plab",
		' gintFlgPN46 becomes 2 here and then 0 at the later edition check, so it always ends at
		' 0.
		If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 2

		With frmComp_1
			NullPerformance(.lblEdition)
		End With

		' Any positive value becomes 2, then the cycle rules may zero it. For example, in cycle 1
		' a gstrDiam of "400" starts with "40", so the result is 0.
		If gintFlgPN46 > 0 Then

			gintFlgPN46 = 2

			Select Case gintCycle

				Case 1

					If Microsoft.VisualBasic.Left(gstrDiam, 2) = "40" Then gintFlgPN46 = 0

				Case 2

					If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
					If gstrDiam = "400" Or gstrDiamL = "400" Then gintFlgPN46 = 0

				Case Else

					If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
					If gstrDiam = "400" Then gintFlgPN46 = 0

			End Select

			If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0

		Else

			gintFlgPN46 = 0

		End If

		' Both values are preset to -1 before they are passed to InitializePropOil.
		gdblSHoil = -1.0#
		gdblDoil = -1.0#

		Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

		' The result is kept globally and mirrored on the menu check. Only the compound path does
		' this.
		gblnFlgInjStopL = Initialize1stOilInj_Stop()
		frmComp_1.mnuInjStopL.Checked = gblnFlgInjStopL

		If frmComp_1.mnuOptiC.Visible = True Then frmComp_1.mnuOptiC.Visible = False
		If frmComp_1.mnuOptiB.Visible = True Then frmComp_1.mnuOptiB.Visible = False

	End Sub

	''' <summary>
	''' Follows the compound routine with these differences: only the H factors are reset, Vi goes
	''' through NullVi, and gstrFlgOldUDGL and injection stop are not touched.
	''' </summary>
	Private Sub frmOptionClearfrmSingClear()

		With frmSing_1

			If .mnuPro.Checked = True Then .mnuPro.Checked = False : gblnFlgProtIn = True
			' NullVi is called here instead of unchecking the item directly.
			If .mnuVi.Checked = True Then NullVi()

		End With

		With frmSing_1
			If ._mnuSpecialB_Oilsup_0.Checked = True Then ._mnuSpecialB_Oilsup_0.Checked = False
			If ._mnuSpecialB_Oilsup_1.Checked = True Then ._mnuSpecialB_Oilsup_1.Checked = False : gblnFlgPN46or = False
			If ._mnuSpecialB_Oilsup_2.Checked = True Then ._mnuSpecialB_Oilsup_2.Checked = False : gdblInjFH = 1.0# : gdblJorFH = 1.0# : gblnFlgFacIndi = True

		End With

		With frmSing_1

			If .mnuEv.Checked = True Then .mnuEv.Checked = False : gstrFlgEv = "N"
			If .mnuSEad.Checked = True Then .mnuSEad.Checked = False : gstrFlgEad = "N"
			If .mnuSEis.Checked = True Then .mnuSEis.Checked = False : gstrFlgEis = "N"
			If .mnuProO.Checked = True Then .mnuProO.Checked = False : gblnFlgProtOut = True

		End With

		If gstrFlgOldUDG = "Y" Then gstrFlgOldUDG = "N"

		With frmSing_1

			If .mnuKeisuu.Checked = True Then .mnuKeisuu.Checked = False : gdblEvFH = 1.0# : gdblBkwFH = 1.0# : gblnFlgFacIndi = True

		End With

		If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 2

		With frmSing_1
			NullPerformance(.lblEdition)
		End With

		' The click handler calls this routine only when gintCycle is 3, so from there only the
		' Case Else rules apply.
		If gintFlgPN46 > 0 Then

			gintFlgPN46 = 2

			Select Case gintCycle

				Case 1

					If Microsoft.VisualBasic.Left(gstrDiam, 2) = "40" Then gintFlgPN46 = 0

				Case 2

					If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
					If gstrDiam = "400" Or gstrDiamL = "400" Then gintFlgPN46 = 0

				Case Else

					If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
					If gstrDiam = "400" Then gintFlgPN46 = 0

			End Select

			If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0

		Else

			gintFlgPN46 = 0

		End If

		gdblSHoil = -1.0#
		gdblDoil = -1.0#

		Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

		If frmSing_1.mnuOptiC.Visible = True Then frmSing_1.mnuOptiC.Visible = False
		If frmSing_1.mnuOptiB.Visible = True Then frmSing_1.mnuOptiB.Visible = False

	End Sub

	Private Sub frmOptionClearlblCaption()

		lblOp.Text = WordCaption(35)

	End Sub

End Class
End Namespace
