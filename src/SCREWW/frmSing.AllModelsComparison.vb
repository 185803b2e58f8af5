' Fills a four-column comparison grid on a frmAModels window with results for a fixed list of
' compressor models, then shows that window. The click handler saves the current series, diameter,
' length, model name and port globals and writes the header and unit rows. For each model it then
' sets gstrSeri, gstrDiam, gstrLeng and gstrModel_name, calls frmSingMainComputing, and passes a
' grid row number to frmSingIndiAllModel. Which models appear depends on gstrPort (booster or
' not), gstrRef and gintFlgPN46. Afterwards the saved globals are written back and one more
' computation runs for the user's own selection.
Option Strict Off
Option Explicit On
Namespace SCREWW
Partial Friend Class frmSing
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each model in the sweep follows the same three steps in this order: set the shared globals,
	''' call frmSingMainComputing, then call frmSingIndiAllModel with that model's grid row. A
	''' series label is written straight into column 0 of the row just before its first model.
	''' </summary>
	Private Sub cmdAModels_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAModels.Click
		
		Dim A As Short
		Dim strSeri, strF As String
		Dim strDiam, strLeng As String
		Dim strModel_name As String
		Dim strPort As String
		
		Cursor.Current = Cursors.WaitCursor
		
		' Stays True for the whole sweep and is cleared before the final frmSingMainComputing call
		' below, so that last call runs with the flag False.
		gblnFlgAllModels = True
		
		' The sweep overwrites these globals for every model (frmSingMainComputing forces gstrPort
		' to "V  " or "M  "), so the user's selection is saved here and written back after the sweep.
		strSeri = gstrSeri
		strDiam = gstrDiam
		strLeng = gstrLeng
		strModel_name = gstrModel_name
		strPort = gstrPort
		
		If strPort = "L  " Then
			strF = "L"
		ElseIf strPort = "M  " Then 
			strF = "M"
		ElseIf strPort = "H  " Then 
			strF = "H"
		ElseIf strPort = "LB " Then 
			strF = "L Booster"
		ElseIf strPort = "MB " Then 
			strF = "M Booster"
		Else 
			strF = ""
		End If
		
		' The grid belongs to the not-yet-shown instance held in mfrmAModelsInstance; that field
		' is replaced with a fresh form after this window is shown.
		With mfrmAModelsInstance.grdAModels
			.Cols = 4
			' 41 rows cover indices 0 to 40, and 40 is the highest row any path fills (i160L).
			' Adding models past row 40 requires raising this count.
			.Rows = 41
			' Column 0 holds labels and is made wider (2200) than the three value columns (1600
			' each).
			.set_ColWidth(0, 2200)
			For A = 1 To 3
				.set_ColWidth(A, 1600)
			Next A
			.Row = 0
			.Col = 0
			' Row 0 is the header row: the refrigerant combo's text in column 0 and the three
			' quantity titles to its right.
			.Text = cboRef.Text
			.Col = 1
			.Text = "Capacity"
			.Col = 2
			.Text = "Absorbed Power"
			.Col = 3
			.Text = "Swept Volume"
			
			.Row = 1
			.Col = 0
			' Joins the four controls as "a b /c d". For example, inputs 40, C, -10, C give "40 C
			' /-10 C".
			.Text = txtTc.Text & " " & cboTc.Text & " /" & txtTe.Text & " " & cboTe.Text
			.Row = 2
			.Col = 0
			' Row 2 carries the speed and txtIndiLo text in column 0 and the unit labels for the
			' three value columns.
			.Text = cboRpm.Text & " [rpm]  " & txtIndiLo.Text & " (%)"
			.Col = 1
			.Text = cboRT.Text
			.Col = 2
			.Text = cboKW.Text
			.Col = 3
			.Text = UnitItem_VolFlow_V()
			
			' gstrPort still equals the saved strPort here, so this tests the user's own port
			' choice. Only "LB " and "MB " take the booster list.
			If gstrPort = "LB " OrElse gstrPort = "MB " Then
				
				' The SCV label goes into row 2, column 0, replacing the speed text written there
				' above. Its models then fill rows 3 to 15.
				gstrSeri = "SCV"
				.Row = 2
				.Col = 0
				.Text = gstrSeri
				strF = "M"
				gstrDiam = "160"
				gstrLeng = "S     "
				' The name is built from a fixed prefix plus strF. With strF = "M" this gives
				' "160VS*-M".
				gstrModel_name = "160VS*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(3)
				gstrDiam = "160"
				gstrLeng = "M     "
				gstrModel_name = "160VM*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(4)
				gstrDiam = "160"
				gstrLeng = "L     "
				gstrModel_name = "160VL*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(5)
				gstrDiam = "200"
				gstrLeng = "S     "
				gstrModel_name = "200VS*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(6)
				gstrDiam = "200"
				gstrLeng = "M     "
				gstrModel_name = "200VM*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(7)
				gstrDiam = "200"
				gstrLeng = "L     "
				gstrModel_name = "200VL*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(8)
				gstrDiam = "250"
				gstrLeng = "S     "
				gstrModel_name = "250VS*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(9)
				gstrDiam = "250"
				gstrLeng = "M     "
				gstrModel_name = "250VM*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(10)
				gstrDiam = "250"
				gstrLeng = "L     "
				gstrModel_name = "250VL*-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(11)
				gstrDiam = "250"
				gstrLeng = "LL    "
				' The LL length of the 250 frame uses the "VLLD" name form, unlike the starred S,
				' M and L names.
				gstrModel_name = "250VLLD-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(12)
				gstrDiam = "320"
				gstrLeng = "S     "
				gstrModel_name = "320VSD-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(13)
				
				gstrDiam = "320"
				gstrLeng = "M     "
				gstrModel_name = "320VMD-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(14)
				
				gstrDiam = "320"
				gstrLeng = "L     "
				gstrModel_name = "320VLD-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(15)
				
				' The UD/G label sits in row 16, and its single 320LL model goes in row 17.
				gstrSeri = "UD/G"
				.Row = 16
				.Col = 0
				.Text = gstrSeri
				strF = "M"
				gstrDiam = "320"
				gstrLeng = "LL    "
				gstrModel_name = "320LLUD-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(17)
				
				' The empty Then branch leaves rows 18 to 22 blank when the refrigerant is AMMONIA
				' and gintFlgPN46 is positive. Any other combination adds the five 400-frame
				' models. And evaluates both operands.
				If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
				Else
					
					strF = "M"
					gstrDiam = "400"
					gstrLeng = "S     "
					gstrModel_name = "400S**-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(18)
					
					gstrDiam = "400"
					gstrLeng = "M     "
					gstrModel_name = "400M**-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(19)
					
					gstrDiam = "400"
					gstrLeng = "L     "
					gstrModel_name = "400L**-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(20)
					
					gstrDiam = "400"
					gstrLeng = "LL     "
					gstrModel_name = "400LL**-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(21)
					
					gstrDiam = "400"
					' The XL length appears only on the booster path. The non-booster 400 lists
					' stop at LL.
					gstrLeng = "XL     "
					gstrModel_name = "400XL**-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(22)
					
				End If
				
			Else
				
				' Non-booster path. UD/G 125 S and L fill rows 3 and 4, leaving row 5 for the SCV
				' label.
				gstrSeri = "UD/G"
				.Row = 2
				.Col = 0
				.Text = gstrSeri
				strF = "M"
				gstrDiam = "125"
				gstrLeng = "S     "
				gstrModel_name = "125S**-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(3)
				gstrDiam = "125"
				gstrLeng = "L     "
				gstrModel_name = "125L**-" & strF
				Call frmSingMainComputing()
				Call frmSingIndiAllModel(4)
				
				' Both branches lay out the same SCV block (rows 5 to 18) and UD/G 320LL (rows 19
				' to 20). They differ only in which series follow row 20.
				If gstrRef = "AMMONIA" Then
					gstrSeri = "SCV"
					.Row = 5
					.Col = 0
					.Text = gstrSeri
					strF = "M"
					gstrDiam = "160"
					gstrLeng = "S     "
					gstrModel_name = "160VS*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(6)
					gstrDiam = "160"
					gstrLeng = "M     "
					gstrModel_name = "160VM*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(7)
					gstrDiam = "160"
					gstrLeng = "L     "
					gstrModel_name = "160VL*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(8)
					
					strF = "M"
					gstrDiam = "200"
					gstrLeng = "S     "
					gstrModel_name = "200VS*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(9)
					gstrDiam = "200"
					gstrLeng = "M     "
					gstrModel_name = "200VM*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(10)
					gstrDiam = "200"
					gstrLeng = "L     "
					gstrModel_name = "200VL*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(11)
					
					gstrDiam = "250"
					gstrLeng = "S     "
					gstrModel_name = "250VS*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(12)
					gstrDiam = "250"
					gstrLeng = "M     "
					gstrModel_name = "250VM*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(13)
					gstrDiam = "250"
					gstrLeng = "L     "
					gstrModel_name = "250VL*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(14)
					gstrDiam = "250"
					gstrLeng = "LL    "
					gstrModel_name = "250VLLD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(15)
					
					gstrDiam = "320"
					gstrLeng = "S     "
					gstrModel_name = "320VSD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(16)
					
					gstrDiam = "320"
					gstrLeng = "M     "
					gstrModel_name = "320VMD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(17)
					
					gstrDiam = "320"
					gstrLeng = "L     "
					gstrModel_name = "320VLD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(18)
					
					gstrSeri = "UD/G"
					.Row = 19
					.Col = 0
					.Text = gstrSeri
					strF = "M"
					gstrDiam = "320"
					gstrLeng = "LL    "
					gstrModel_name = "320LLUD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(20)
					
					' gstrRef is already AMMONIA inside this branch, so only gintFlgPN46 decides.
					' When it is positive, J takes rows 21 to 30, and rows 31 to 40 stay empty.
					If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
						gstrSeri = "J"
						.Row = 21
						.Col = 0
						.Text = gstrSeri
						' J models use strF = "V", so names take the form "170JS-V".
						strF = "V"
						gstrDiam = "170"
						gstrLeng = "S     "
						gstrModel_name = "170JS-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(22)
						gstrDiam = "170"
						gstrLeng = "M     "
						gstrModel_name = "170JM-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(23)
						gstrDiam = "170"
						gstrLeng = "L     "
						gstrModel_name = "170JL-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(24)
						gstrDiam = "220"
						gstrLeng = "S     "
						gstrModel_name = "220JS-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(25)
						gstrDiam = "220"
						gstrLeng = "M     "
						gstrModel_name = "220JM-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(26)
						gstrDiam = "220"
						gstrLeng = "L     "
						gstrModel_name = "220JL-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(27)
						gstrDiam = "280"
						gstrLeng = "S     "
						gstrModel_name = "280JS-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(28)
						gstrDiam = "280"
						gstrLeng = "M     "
						gstrModel_name = "280JM-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(29)
						gstrDiam = "280"
						gstrLeng = "L     "
						gstrModel_name = "280JL-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(30)
					Else
						
						' With gintFlgPN46 not positive, this branch fills all 41 rows: 400 frame
						' in rows 21 to 24, J label and models in rows 25 to 34, and i label and
						' models in rows 35 to 40.
						strF = "M"
						gstrDiam = "400"
						gstrLeng = "S     "
						gstrModel_name = "400S**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(21)
						
						gstrDiam = "400"
						gstrLeng = "M     "
						gstrModel_name = "400M**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(22)
						
						gstrDiam = "400"
						gstrLeng = "L     "
						gstrModel_name = "400L**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(23)
						
						gstrDiam = "400"
						gstrLeng = "LL     "
						gstrModel_name = "400LL**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(24)
						
						gstrSeri = "J"
						.Row = 25
						.Col = 0
						.Text = gstrSeri
						
						strF = "V"
						gstrDiam = "170"
						gstrLeng = "S     "
						gstrModel_name = "170JS-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(26)
						gstrDiam = "170"
						gstrLeng = "M     "
						gstrModel_name = "170JM-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(27)
						gstrDiam = "170"
						gstrLeng = "L     "
						gstrModel_name = "170JL-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(28)
						gstrDiam = "220"
						gstrLeng = "S     "
						gstrModel_name = "220JS-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(29)
						gstrDiam = "220"
						gstrLeng = "M     "
						gstrModel_name = "220JM-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(30)
						gstrDiam = "220"
						gstrLeng = "L     "
						gstrModel_name = "220JL-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(31)
						gstrDiam = "280"
						gstrLeng = "S     "
						gstrModel_name = "280JS-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(32)
						gstrDiam = "280"
						gstrLeng = "M     "
						gstrModel_name = "280JM-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(33)
						gstrDiam = "280"
						gstrLeng = "L     "
						gstrModel_name = "280JL-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(34)
						
						' i-series names put the prefix before the size, for example "i125S-M".
						gstrSeri = "i"
						.Row = 35
						.Col = 0
						.Text = gstrSeri
						strF = "M"
						gstrDiam = "125"
						gstrLeng = "S     "
						gstrModel_name = "i125S-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(36)
						gstrDiam = "125"
						gstrLeng = "L     "
						gstrModel_name = "i125L-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(37)
						gstrDiam = "160"
						gstrLeng = "S     "
						gstrModel_name = "i160S-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(38)
						gstrDiam = "160"
						gstrLeng = "M     "
						gstrModel_name = "i160M-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(39)
						gstrDiam = "160"
						gstrLeng = "L     "
						gstrModel_name = "i160L-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(40)
						
					End If
					
				Else
					
					' Non-ammonia refrigerants use the same row layout as the ammonia path up to
					' row 20.
					gstrSeri = "SCV"
					.Row = 5
					.Col = 0
					.Text = gstrSeri
					strF = "M"
					gstrDiam = "160"
					gstrLeng = "S     "
					gstrModel_name = "160VS*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(6)
					gstrDiam = "160"
					gstrLeng = "M     "
					gstrModel_name = "160VM*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(7)
					gstrDiam = "160"
					gstrLeng = "L     "
					gstrModel_name = "160VL*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(8)
					
					gstrDiam = "200"
					gstrLeng = "S     "
					gstrModel_name = "200VS*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(9)
					gstrDiam = "200"
					gstrLeng = "M     "
					gstrModel_name = "200VM*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(10)
					gstrDiam = "200"
					gstrLeng = "L     "
					gstrModel_name = "200VL*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(11)
					
					gstrDiam = "250"
					gstrLeng = "S     "
					gstrModel_name = "250VS*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(12)
					gstrDiam = "250"
					gstrLeng = "M     "
					gstrModel_name = "250VM*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(13)
					gstrDiam = "250"
					gstrLeng = "L     "
					gstrModel_name = "250VL*-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(14)
					gstrDiam = "250"
					gstrLeng = "LL    "
					gstrModel_name = "250VLLD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(15)
					
					gstrDiam = "320"
					gstrLeng = "S     "
					gstrModel_name = "320VSD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(16)
					
					gstrDiam = "320"
					gstrLeng = "M     "
					gstrModel_name = "320VMD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(17)
					
					gstrDiam = "320"
					gstrLeng = "L     "
					gstrModel_name = "320VLD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(18)
					
					gstrSeri = "UD/G"
					.Row = 19
					.Col = 0
					.Text = gstrSeri
					strF = "M"
					gstrDiam = "320"
					gstrLeng = "LL    "
					gstrModel_name = "320LLUD-" & strF
					Call frmSingMainComputing()
					Call frmSingIndiAllModel(20)
					
					' gstrRef is not AMMONIA on this path, so this test is false and the 400-frame
					' rows 21 to 24 are filled.
					If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
					Else
						
						strF = "M"
						gstrDiam = "400"
						gstrLeng = "S     "
						gstrModel_name = "400S**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(21)
						
						gstrDiam = "400"
						gstrLeng = "M     "
						gstrModel_name = "400M**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(22)
						
						gstrDiam = "400"
						gstrLeng = "L     "
						gstrModel_name = "400L**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(23)
						
						gstrDiam = "400"
						gstrLeng = "LL     "
						gstrModel_name = "400LL**-" & strF
						Call frmSingMainComputing()
						Call frmSingIndiAllModel(24)
						
						' J rows 25 to 34 are filled only for R404A, R507A and R134a. Any other
						' refrigerant leaves them blank.
						Select Case gstrRef
							Case "R404A", "R507A", "R134a"
								gstrSeri = "J"
								.Row = 25
								.Col = 0
								.Text = gstrSeri
								
								strF = "V"
								gstrDiam = "170"
								gstrLeng = "S     "
								gstrModel_name = "170JS-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(26)
								gstrDiam = "170"
								gstrLeng = "M     "
								gstrModel_name = "170JM-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(27)
								gstrDiam = "170"
								gstrLeng = "L     "
								gstrModel_name = "170JL-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(28)
								gstrDiam = "220"
								gstrLeng = "S     "
								gstrModel_name = "220JS-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(29)
								gstrDiam = "220"
								gstrLeng = "M     "
								gstrModel_name = "220JM-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(30)
								gstrDiam = "220"
								gstrLeng = "L     "
								gstrModel_name = "220JL-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(31)
								gstrDiam = "280"
								gstrLeng = "S     "
								gstrModel_name = "280JS-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(32)
								gstrDiam = "280"
								gstrLeng = "M     "
								gstrModel_name = "280JM-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(33)
								gstrDiam = "280"
								gstrLeng = "L     "
								gstrModel_name = "280JL-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(34)
							Case Else
								
						End Select
						
						' The i series accepts a wider refrigerant list than J. For example, R22
						' gets i rows 35 to 40 but no J rows.
						Select Case gstrRef
							Case "R404A", "R507A", "R134a", "R22", "PROPANE", "PROPYLENE"
								gstrSeri = "i"
								.Row = 35
								.Col = 0
								.Text = gstrSeri
								strF = "M"
								gstrDiam = "125"
								gstrLeng = "S     "
								gstrModel_name = "i125S-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(36)
								gstrDiam = "125"
								gstrLeng = "L     "
								gstrModel_name = "i125L-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(37)
								gstrDiam = "160"
								gstrLeng = "S     "
								gstrModel_name = "i160S-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(38)
								gstrDiam = "160"
								gstrLeng = "M     "
								gstrModel_name = "i160M-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(39)
								gstrDiam = "160"
								gstrLeng = "L     "
								gstrModel_name = "i160L-" & strF
								Call frmSingMainComputing()
								Call frmSingIndiAllModel(40)
							Case Else
								
						End Select
						
					End If
					
				End If
				
			End If
			
			' Puts the current cell back at the top-left after all the cell writes.
			.Row = 0
			.Col = 0
		End With 
		
		' The counter numbers each comparison window that is opened.
		mintNextFormNo = mintNextFormNo + 1
		' With mintNextFormNo going from 4 to 5, strF becomes "   # 5" (three spaces first), which
		' is appended to the caption text from WordCaption(96).
		strF = Space(3) & "# " & CStr(mintNextFormNo)
		mfrmAModelsInstance.Text = WordCaption(96) & strF
		mfrmAModelsInstance.Show()
		
		mfrmAModelsInstance.Refresh()
		' Replacing the instance means the next click builds a new grid, while the window just
		' shown keeps its rows.
		mfrmAModelsInstance = New frmAModels
		
		' This reset and the restores below run only when the sweep completes. An exception above
		' would leave the flag True and the globals holding the last model's values.
		gblnFlgAllModels = False
		
		' Writes back the selection saved at entry, undoing the per-model values set during the
		' sweep.
		gstrSeri = strSeri
		gstrDiam = strDiam
		gstrLeng = strLeng
		gstrModel_name = strModel_name
		gstrPort = strPort
		
		' Recomputes with the restored selection and the flag cleared, so the main form's results
		' match the user's chosen model again.
		Call frmSingMainComputing()
		
		' Restores the normal cursor only after the final computation has finished.
		Cursor.Current = Cursors.Default
	End Sub
End Class
End Namespace
