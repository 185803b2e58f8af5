Option Strict Off
Option Explicit On

Namespace SCREWW
''' <summary>
''' This module turns the results held in gvarResNumeric(row, column) into a tab-separated report.
''' Each row is the item, a tab, the unit label, a tab, then one value per calculation column 1 to
''' gintRepeat, separated by tabs. A value reads "-" when blanked and ends with "*" when a limit
''' check puts it outside the guaranteed range.
''' </summary>
Module basOutput

    Const mcstrNULL = "" '動作不要！

    '****************************************
    '　表題：クラス型変数内容の文字列を作成
    '　日付：2006/10/10
    '****************************************
    Public Sub PhysicalFormatString(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 

        Dim intI As Short
        ' The caption is a fixed literal, not a WordItem lookup, and the unit column stays empty.
        Const strItem As String = "変数内容"
        Dim strNum As String
        Dim strUnit As String = ""

        ' Each column is copied with CStr straight from row aintRows, so this report line skips
        ' AddFormatTab: there is no unit conversion and no rounding, and a "-" or "*" already in
        ' the data is printed as stored. Each pass puts a tab before its value. CutFormatTab then
        ' drops the first character, so with gintRepeat 2 and values 1 and 2 the text goes from
        ' "tab 1 tab 2" to "1 tab 2".
        strNum = ""
        For intI = 1 To gintRepeat
            strNum = strNum & vbTab & CStr(gvarResNumeric(aintRows, intI))
        Next
        strNum = CutFormatTab(strNum)
        ' The unit is empty, so ResultTabCRLF produces the fixed caption, a tab, nothing, a tab,
        ' and then the tab-separated values. The report keeps the same three-field shape as the
        ' numeric lines.
        astrTmp = ResultTabCRLF(astrTmp, strItem, strUnit, strNum)

    End Sub

    '****************************************
    '　表題：数値の先頭にタブを追加
    '　日付：2006/10/10
    '****************************************
    Public Function AddFormatTab(ByRef avarNum As Object, ByRef astrUnit As String) As String

        '引数　avarNum  : 追加する数値
        Dim strAdd As String
        ' Preconditions: avarNum must not be Nothing, because ToString is called on it. Apart from
        ' the exact text "-", its text before the first "*" must convert with CDbl. Whatever
        ' RoundFormat returns, the result starts with exactly one tab, so a report line built from
        ' n columns carries n leading separators before CutFormatTab trims the first.
        Dim blnFlg As Boolean
        Dim dblNum As Double
        Dim intLen As Short
        Dim strNum As String

        ' blnFlg is a local reset on every call, so a marker read from one column cannot carry
        ' over into the next column's text.
        blnFlg = False
        ' The "-" from PutNull passes through as is; it is neither parsed nor rounded.
        If avarNum.ToString = "-" Then
            strNum = CStr(avarNum)
        Else
            ' Only a trailing "*" sets the flag, so the marker is put back after rounding and the
            ' output never carries two.
            If Right(CStr(avarNum), 1) = "*" Then
                blnFlg = True
            End If
            intLen = InStr(1, CStr(avarNum), "*")
            ' With no "*", intLen points one past the end so Left keeps the whole text. Example:
            ' "12.345*" gives InStr 7 and Left takes 6 characters, "12.345"; "12.345" gives intLen
            ' 7 and the same 6 characters.
            If intLen < 1 Then intLen = Len(CStr(avarNum)) + 1
            ' Anything other than "-" must parse as a number up to the first "*"; otherwise CDbl
            ' throws.
            dblNum = CDbl(Left(CStr(avarNum), intLen - 1))
            ' Rounding depends on the bare unit label, which is why callers pass the unbracketed
            ' unit here.
            strNum = RoundFormat(dblNum, astrUnit)
        End If
        ' The flag was taken from the original text, so the marker comes back after RoundFormat
        ' has seen only the bare number. "12.345*" reaches RoundFormat as 12.345, and "*" is
        ' appended to whatever digits rounding leaves, so "*" is always the last character.
        If blnFlg = True Then
            strNum = strNum & "*"
        End If
        strAdd = ""
        ' The leading tab lets callers concatenate columns; CutFormatTab removes the first one
        ' afterwards.
        strAdd = vbTab & strNum
        AddFormatTab = strAdd
    End Function

    '****************************************
    '　表題：タブ・改行の削除
    '　日付：2006/10/10
    '****************************************
    Public Function CutFormatTab(ByRef astrNum As String) As String

        '引数　astrNum  : 対象文字列

        CutFormatTab = Mid(astrNum, 2, Len(astrNum))

    End Function

    '****************************************
    '　表題：physical出力用unit
    '　日付：2006/09/23
    '****************************************
    Public Sub GetResultFormatUnit(ByRef astrPhysicalQua As String, ByRef astrUnitIndi As String, ByRef astrUnitIndiFormat As String)

        '引数 astrPhysicalQua    : physical_quantity名称
        '　　 astrUnitIndi       : physical_quantity単位
        '        astrUnitIndiFormat　  : physical_quantity単位out用           

        Select Case astrPhysicalQua          'physical_quantity名称
            ' Chooses the bare unit text for a quantity name, either from a UnitItem_ setting or
            ' from a WordCaption entry, and then brackets it for the unit column. A name that
            ' matches no case, or "Speed" under a unit system other than SI, GI or FI, leaves
            ' astrUnitIndi holding whatever the caller passed in. Every caller here passes
            ' String.Empty, so the bracketed form then reads "[]".
            Case "Heat"
                astrUnitIndi = UnitItem_Heat '熱量・動力     
            Case "Power"
                astrUnitIndi = UnitItem_Power
            Case "Speed"
                ' SI and GI share caption 167; FI uses caption 217.
                If gstrUnitSystem = "SI" Then
                    astrUnitIndi = WordCaption(167)
                ElseIf gstrUnitSystem = "GI" Then
                    astrUnitIndi = WordCaption(167)
                ElseIf gstrUnitSystem = "FI" Then
                    astrUnitIndi = WordCaption(217)
                End If
            ' Caption 156 is the label behind both PhysicalFormatLo and PhysicalFormatCut. Cut
            ' later overrides only the rounding copy, so both still show the same bracketed unit.
            Case "Indi"
                astrUnitIndi = WordCaption(156)   '指示値　
            Case "Temp"
                astrUnitIndi = UnitItem_Temp '温度　
            Case "Pres"
                astrUnitIndi = UnitItem_Pres  '圧力　
            Case "Volu"
                astrUnitIndi = UnitItem_VolFlow_V    '体積流量　　　　　
            Case "Percent"
                astrUnitIndi = WordCaption(155)  '%　     
            Case "Weight"
                astrUnitIndi = UnitItem_MasFlow '重量流量　　　　　　　　　　　　　　　　　
            ' "OilMass" takes UnitItem_VolFlow_L, while "Volu" takes UnitItem_VolFlow_V.
            ' PhysicalFormatQoil converts against this label with IndiUnitCh_VolumeFlow_Liq, so
            ' both the label and the converter used with it must stay in the liquid family.
            Case "OilMass"
                astrUnitIndi = UnitItem_VolFlow_L  '体積流量    
            Case "DimLess"
                astrUnitIndi = WordCaption(169) '無次元数　
            Case "JRt"
                ' JRt and TR are literal labels; PhysicalFormatRtTon passes them to
                ' IndiUnitCh_Heat as the target unit.
                astrUnitIndi = "JRt"
            Case "TR"
                astrUnitIndi = "TR"
            Case "SpecHT"
                astrUnitIndi = UnitItem_SpecificHeat '比熱
            Case "Density"
                astrUnitIndi = UnitItem_Density  '密度
            Case "Torque"
                astrUnitIndi = UnitItem_Torque '軸トルク
            Case "GD2"
                astrUnitIndi = UnitItem_GD2  'GD2

        End Select

        ' A bare label "kW" would become "[kW]".
        astrUnitIndiFormat = "[" & astrUnitIndi & "]"

    End Sub

    Private Sub PutNullLoad(ByRef adblLo As Double, ByRef avarNumeric As Object)

        Dim avarNum As Object

        avarNum = New Object
    End Sub

    '****************************************
    '　フォーマット：物理量(BKW出力)    kW
    '****************************************
    Public Sub PhysicalFormatBKW(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef aintPs As Short, ByRef aintPd As Short, _
                                 ByRef aintQvs As Short, ByRef aintRpm As Short, ByRef aintGl As Short, ByRef aintGm As Short, ByRef aintLo As Short, ByRef astrFlgHl As String, _
                                 ByRef astrPort As String, ByRef astrDiam As String, ByRef ablnFlg As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　aintPs     : gvarResNumeric(aintPs,i): Ps
        '引数　aintPd     : gvarResNumeric(aintPd,i): Pd
        '引数　aintQvs    : gvarResNumeric(aintQvs,i): Qvs
        '引数　aintRpm    : gvarResNumeric(aintRpm,i): Rpm
        '引数  aintGl     : gvarResNumeric(aintGl,i): Gl
        '引数  aintGm     : gvarResNumeric(aintGm,i): Gm
        '引数  aintLo     : gvarResNumeric(aintLo,i): Lo  or　Hz/60Hz
        '引数　astrFlgHl  : aintLoがLo(%)やHz/60Hz(%)の場合
        '引数  astrPort   : Port
        '引数  astrDiam   : Diam
        '引数　ablnFlg   : true:断熱出力を出す　　　　　　　　　　　　　　　　　　　　　
        '                : false:断熱出力を出さない
        '引数  astrTmp   : 出力値        　　　　　    　　　　　　　　　　　　　　　　　              

        Dim blnFlgZero As Boolean
        Dim strProt As String
        Dim i As Short
        Dim strItem As String
        Dim strPowerIndi As String
        Dim strPowerIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object
        Dim adblPs As Double, adblPd As Double, adblQvs As Double, adblLo As Double, adblGl As Double, adblGmt As Double

        ' Builds one power report line. The unit label comes from "Power", and each column is
        ' converted with IndiUnitCh_Power. When ablnFlg is set, a chain of limit checks then runs
        ' on the raw rows. The chain stops at the first check that returns "Y": the isothermal
        ' check comes first, then ProtectKaAsshuku, then the two absorbed-power checks. A column
        ' therefore gets at most one "*". A "Y" always sets gblnFlgErrGBL, but the marker is added
        ' only when gblnFlgProtOut is True.
        strPowerIndi = String.Empty
        strPowerIndiFormat = String.Empty
        strItem = WordItem(aintNumber)
        ' The bare label strPowerIndi drives IndiUnitCh_Power and the rounding in AddFormatTab.
        ' The bracketed strPowerIndiFormat is only written into the unit column at the end, so
        ' changing one does not change the other.
        GetResultFormatUnit("Power", strPowerIndi, strPowerIndiFormat)
        strNum = ""
        ' There is one pass per calculation column. With gintRepeat at zero the loop body never
        ' runs, strNum stays empty, and the report line ends right after the unit column.
        For i = 1 To gintRepeat
            ' avarNum holds the converted value. All checks below read the unconverted rows, so
            ' limits are compared in the calculation's own units.
            avarNum = IndiUnitCh_Power(strPowerIndi, gvarResNumeric(aintRows, i))
            ' ablnFlg is a Short. Callers pass True, -1 or 0, and True compares equal to -1, so 0
            ' (False) skips every check.
            If ablnFlg = True Then
                adblPs = CDbl(gvarResNumeric(aintPs, i))
                adblQvs = CDbl(gvarResNumeric(aintQvs, i))
                adblPd = CDbl(gvarResNumeric(aintPd, i))
                ' adblLo holds the power value of this row itself, not the aintLo row.
                adblLo = CDbl(gvarResNumeric(aintRows, i))
                ' The isothermal check receives the Ps, Qvs and Pd rows, this column's own power,
                ' and the "H" or "L" flag that the report builders pass as astrFlgHl. Its "Y"
                ' result alone decides whether the later checks run for this column.
                strProt = ProtectIsothermal(adblPs, adblQvs, adblPd, adblLo, astrFlgHl)
                ' A "Y" marks the column and ends the chain. Any other text returned, including an
                ' empty one, falls through to ProtectKaAsshuku with the remapped locals below.
                If strProt = "Y" Then
                    ' gblnFlgErrGBL is raised whether or not gblnFlgProtOut is True, and nothing
                    ' in this module resets it. Once raised, it stays True for the rest of the
                    ' report and is what allows message 61 at the end of ResultFormatSupplement.
                    gblnFlgErrGBL = True
                    If gblnFlgProtOut = True Then
                        '保証OUTの場合のみ影響
                        avarNum = AddAsterisk(avarNum)
                    End If
                Else
                    ' The locals are reused with other meanings: adblLo takes the aintPs row,
                    ' adblGmt the aintGl row, adblGl the aintGm row and adblQvs the aintLo row.
                    ' ProtectKaAsshuku reads them by position, so keep this order when renaming.
                    adblLo = CDbl(gvarResNumeric(aintPs, i))
                    adblPd = CDbl(gvarResNumeric(aintPd, i))
                    adblGmt = CDbl(gvarResNumeric(aintGl, i))
                    adblGl = CDbl(gvarResNumeric(aintGm, i))
                    adblQvs = CDbl(gvarResNumeric(aintLo, i))
                    ' The refrigerant comes from gstrRef, not from an argument.
                    strProt = ProtectKaAsshuku(gstrRef, astrPort, adblLo, adblPd, adblGmt, adblGl, adblQvs, astrFlgHl)
                    If strProt = "Y" Then
                        gblnFlgErrGBL = True
                        If gblnFlgProtOut = True Then
                            '保証OUTの場合のみ影響
                            avarNum = AddAsterisk(avarNum)
                        End If
                    Else
                        ' adblQvs now holds speed from the aintRpm row and adblLo the power row;
                        ' these are the inputs of both absorbed-power checks.
                        adblQvs = CDbl(gvarResNumeric(aintRpm, i))
                        adblLo = CDbl(gvarResNumeric(aintRows, i))
                        ' Both calls write strProt, and the test below reads it after the second
                        ' call.
                        ProtectAbsorbedPower(astrDiam, adblQvs, adblLo, strProt)
                        adblQvs = CDbl(gvarResNumeric(aintRpm, i))
                        adblLo = CDbl(gvarResNumeric(aintRows, i))
                        ' This check uses the first four characters of gstrDiam, not astrDiam.
                        ProtectAbsorbedPower_2016(Mid(gstrDiam, 1, 4), adblQvs, adblLo, strProt)
                        If strProt = "Y" Then
                            gblnFlgErrGBL = True
                            If gblnFlgProtOut = True Then
                                '保証OUTの場合のみ影響
                                avarNum = AddAsterisk(avarNum)
                            End If
                        Else
                            ' ProtectZeroErr only sees values that no check has marked with "*";
                            ' the same holds on the unchecked path below.
                            ProtectZeroErr(avarNum, blnFlgZero)
                        End If
                    End If
                End If
            Else
                ProtectZeroErr(avarNum, blnFlgZero)
            End If
            ' Each column adds a tab plus a value, which may be "-" or end in "*".
            strNum = strNum & AddFormatTab(avarNum, strPowerIndi)
        Next i
        strNum = CutFormatTab(strNum)
        ' The bracketed label fills the unit column. The values string already has single tabs
        ' between columns and no leading tab, so the finished line reads caption, unit, value 1,
        ' value 2, and so on.
        astrTmp = ResultTabCRLF(astrTmp, strItem, strPowerIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：計算時刻
    '****************************************
    Public Sub PhysicalFormatDate(ByRef argTmpStr As String)

        Dim strItem As String
        Dim strPowerIndiFormat As String
        Dim strDate As String

        strItem = WordItem(3)
        strPowerIndiFormat = ""
        ' DateString is the Visual Basic current system date as month-day-year text. This line
        ' therefore has no per-column loop and does not read gvarResNumeric. The unit column is
        ' left empty.
        strDate = DateString
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strPowerIndiFormat, strDate)

    End Sub

    '****************************************
    '　フォーマット：温度格差(TC-TC,TC-TE...)   ℃
    '****************************************
    Public Sub PhysicalFormatDeltaTemp(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows    : 対象行 
        '引数　argObj    : 対象
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　              

        Dim i As Short
        Dim strItem As String
        Dim strTempIndi As String
        Dim strTempIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object
        Dim adblLo As Double

        strTempIndi = String.Empty
        strTempIndiFormat = String.Empty

        strItem = WordItem(argNumber)
        ' All four delta-temperature uses share the "Temp" label for rounding and the bracketed
        ' unit. Only the converter differs from the absolute-temperature report lines.
        GetResultFormatUnit("Temp", strTempIndi, strTempIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' Differences go through IndiUnitCh_dTemp rather than the IndiUnitCh_Temp used by
            ' PhysicalFormatTcTe, Td, Tm, Toil and Ts. A unit change that must treat differences
            ' and absolute values alike has to touch both converters.
            avarNum = Common.basUnit.IndiUnitCh_dTemp(strTempIndi, gvarResNumeric(aintRows, i))

            ' "Oth", and any argObj not listed, takes no branch, so the converted value is printed
            ' without blanking or a limit check.
            Select Case argObj
                Case "Ele"
                    '電温(TE)         
                    adblLo = gvarResNumeric(9, i)
                    PutNullLoad(adblLo, avarNum)
                Case "Aqu"
                    '(Pjpnp)
                    adblLo = gvarResNumeric(9, i)  'HZ/60Hz
                    PutNullLoad(adblLo, avarNum)
                    '(Pjpnp)
                    If gvarResNumeric(23, i) < gvarResNumeric(10, i) + gvarResNumeric(38, i) And _
                          gblnFlgProtOut = True Then
                        ' Comparison binds tighter than And, so the test is (Td row 23 below Tc
                        ' row 10 plus Shh row 38) combined with gblnFlgProtOut. Example: Td 60, Tc
                        ' 35 and Shh 30 give 60 < 65, so with output checks on the column reads
                        ' "-". Td 70 keeps the number.
                        avarNum = PutNull()
                    End If
                Case "Int"
                    '(Pjpnm)
                    If gstrFlgLsc = "N" Then
                        ' An "Int" value is blanked only when gstrFlgLsc is exactly "N". Any other
                        ' flag value keeps the converted number. The Shm and Scm report lines in
                        ' the compound and separate reports rely on this.
                        avarNum = PutNull()
                    End If
            End Select
            strNum = strNum & AddFormatTab(avarNum, strTempIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strTempIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：圧縮比(Pd/Ps)
    '****************************************
    Public Sub PhysicalFormatDimLess(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 　　　　　　　　　　　　　　　　　　　　　　　　　　　　　 
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strPressIndi As String
        Dim strPressIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strPressIndi = String.Empty
        strPressIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        ' The "DimLess" lookup yields caption 169, which is used only as the rounding label in
        ' AddFormatTab and as the bracketed unit column. No conversion is applied.
        GetResultFormatUnit("DimLess", strPressIndi, strPressIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' The row value goes to AddFormatTab untouched, so a ratio stored as 3 prints as 3
            ' after rounding, whatever unit system is active. Text rows would fail in CDbl there,
            ' so this formatter needs numeric rows.
            avarNum = gvarResNumeric(aintRows, i)
            strNum = strNum & AddFormatTab(avarNum, strPressIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strPressIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：圧力ドロップ(Dps...)
    '****************************************
    Public Sub PhysicalFormatDropPres(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 　　　　　　　　　　　　　　　　　　　　　　　　　　　　　 
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strPressIndi As String
        Dim strPressIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strPressIndi = String.Empty
        strPressIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Pres", strPressIndi, strPressIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' Pressure drops use the same IndiUnitCh_Pres as absolute pressures but get no limit
            ' check, no blanking and no asterisk.
            avarNum = Common.basUnit.IndiUnitCh_Pres(strPressIndi, gvarResNumeric(aintRows, i))
            strNum = strNum & AddFormatTab(avarNum, strPressIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strPressIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：熱量・動力     kcal/h
    '****************************************
    Public Sub PhysicalFormatHeat(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argObj    : 対象
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strHeatIndi As String
        Dim strHeatIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object
        Dim blnFlgZero As Boolean
        Dim adblLo As Double

        strHeatIndi = String.Empty
        strHeatIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Heat", strHeatIndi, strHeatIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' Every argObj except "Ele" falls to Case Else, including "RCap", "Oil" and "EHR" from
            ' the report builders, so the converted value passes through ProtectZeroErr before
            ' AddFormatTab.
            avarNum = Common.basUnit.IndiUnitCh_Heat(strHeatIndi, gvarResNumeric(aintRows, i))
            '追加(pjpnm)
            Select Case argObj
                Case "Ele"
                    adblLo = gvarResNumeric(9, i)  '電温(TE)        
                    PutNullLoad(adblLo, avarNum)
                Case Else
                    '20070531
                    ProtectZeroErr(avarNum, blnFlgZero)
            End Select
            strNum = strNum & AddFormatTab(avarNum, strHeatIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strHeatIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：比熱（シエプ）
    '　日付：2006/10/06
    '****************************************
    Public Sub PhysicalFormatSpecificHeat(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  astrTmp   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strHeatIndi As String
        Dim strHeatIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strHeatIndi = String.Empty
        strHeatIndiFormat = String.Empty
        strItem = WordItem(aintNumber)
        ' The out-parameters are swapped relative to the other routines. strHeatIndiFormat
        ' receives the bare label used for conversion and rounding, and strHeatIndi the bracketed
        ' label written as the unit column. Keep both uses in step when changing either.
        GetResultFormatUnit("SpecHT", strHeatIndiFormat, strHeatIndi)
        strNum = ""

        For i = 1 To gintRepeat
            avarNum = Common.basUnit.IndiUnitCh_SpecificHeat(strHeatIndiFormat, gvarResNumeric(aintRows, i))
            strNum = strNum & AddFormatTab(avarNum, strHeatIndiFormat)
        Next i
        strNum = CutFormatTab(strNum)
        astrTmp = ResultTabCRLF(astrTmp, strItem, strHeatIndi, strNum)

    End Sub

    '****************************************
    '　フォーマット：密度
    '****************************************
    Public Sub PhysicalFormatDensity(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  astrTmp   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strHeatIndi As String
        Dim strHeatIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strHeatIndi = String.Empty
        strHeatIndiFormat = String.Empty
        strItem = WordItem(aintNumber)
        ' Same swapped use of the two labels as in PhysicalFormatSpecificHeat.
        GetResultFormatUnit("Density", strHeatIndiFormat, strHeatIndi)
        strNum = ""

        For i = 1 To gintRepeat
            avarNum = Common.basUnit.IndiUnitCh_Density(strHeatIndiFormat, gvarResNumeric(aintRows, i))
            strNum = strNum & AddFormatTab(avarNum, strHeatIndiFormat)
        Next i
        strNum = CutFormatTab(strNum)
        astrTmp = ResultTabCRLF(astrTmp, strItem, strHeatIndi, strNum)

    End Sub

    '****************************************
    '　フォーマット：LP   %
    '****************************************
    Public Sub PhysicalFormatLo(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strLoIndi As String
        Dim strLoIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strLoIndi = String.Empty
        strLoIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        ' The "Indi" lookup gives caption 156 both as the rounding label and as the bracketed unit
        ' column, unlike PhysicalFormatCut, which overrides the rounding copy.
        GetResultFormatUnit("Indi", strLoIndi, strLoIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' CSng narrows the value to Single before Percent_Real_Percent, so only about seven
            ' significant digits reach the report.
            avarNum = gobjUnit.Percent_Real_Percent(CSng(gvarResNumeric(aintRows, i)))
            strNum = strNum & AddFormatTab(avarNum, strLoIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strLoIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：CutRatio(cutインジケータ)   %
    '****************************************
    Public Sub PhysicalFormatCut(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strLoIndi As String
        Dim strLoIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strLoIndi = String.Empty
        strLoIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Indi", strLoIndi, strLoIndiFormat)
        ' The rounding label is forced to "(%)", while the unit column keeps the bracketed caption
        ' 156 from the "Indi" lookup.
        strLoIndi = "(%)"
        strNum = ""

        For i = 1 To gintRepeat
            ' Rows 128 and 129 hold the cut-ratio flag divided by 100 (see ResultArray), so a flag
            ' of "25" arrives here as 0.25.
            avarNum = gobjUnit.Percent_Real_Percent(CSng(gvarResNumeric(aintRows, i)))
            strNum = strNum & AddFormatTab(avarNum, strLoIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strLoIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：モデル
    '****************************************
    Public Sub PhysicalFormatModel(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim strNum As String
        Dim strItem As String
        Dim strUnit As String
        strItem = WordItem(argNumber)
        strUnit = ""
        ' Only column 1 is read, so a model or size report line has a single value whatever
        ' gintRepeat is. Rows 63 to 66 hold text that CStr prints unchanged, with no rounding.
        strNum = CStr(gvarResNumeric(aintRows, 1))
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strUnit, strNum)
    End Sub

    '****************************************
    '　フォーマット：MSG
    '****************************************
    Public Sub PhysicalFormatMsg(ByRef argNumber As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数  argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim strNum As String
        Dim strItem As String
        Dim strUnit As String

        ' The whole message is the item text from WordItem. With an empty unit and value, the line
        ' is that text followed by two tabs, the same field count as a data line.
        strItem = WordItem(argNumber)
        strUnit = ""
        strNum = ""
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strUnit, strNum)
    End Sub

    '****************************************
    '　フォーマット：吐出圧力(Pd)、吸入圧力(Ps)+Poil
    '****************************************
    Public Sub PhysicalFormatPdPsPoil(ByRef argNumber As Short, ByRef aintRows As Short, ByRef aintPd As Short, ByRef aintPs As Short, _
                                  ByRef argObj As String, ByRef argSeri As String, ByRef argDiam As String, _
                                  ByRef argRef As String, ByRef argLeng As String, ByRef argPort As String, ByRef argTmpStr As String, ByRef FlgCutRatio As String)

        '引数　argNumber   : 単語No.
        '引数　aintRows      : 対象行 
        '引数　aintPd  : gvarResNumeric(aintPd, i)
        '引数　aintPs  : gvarResNumeric(aintPs, i)
        '引数　argObj      : 対象(吐出圧力(Pd)、吸入圧力(Ps)、Poil)    
        '引数　argSeri     : 機種名
        '引数　argDiam     : 径
        '引数　argLeng     : 長さ
        '引数　argRef      : 冷媒
        '引数　argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim strNum As String
        Dim i As Short
        Dim strItem As String
        Dim strPressIndi As String
        Dim strPressIndiFormat As String
        Dim avarNum As Object
        ' strProt starts empty once per call. An argObj that matches none of the three cases never
        ' writes it, so such report lines are converted and printed without a marker.
        Dim strProt As String = String.Empty
        Dim adblLo As Double, adblAkappa As Double

        strPressIndi = String.Empty
        strPressIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Pres", strPressIndi, strPressIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat 'gintCycle
            ' The displayed value is the converted pressure, while the limit checks below receive
            ' the unconverted row through adblLo, so limits are compared in calculation units.
            avarNum = Common.basUnit.IndiUnitCh_Pres(strPressIndi, gvarResNumeric(aintRows, i))

            ' With gblnFlgProtOut False, no limit routine is called at all. Unlike the BKW, Pm and
            ' Td formatters, nothing in this routine sets gblnFlgErrGBL, so these checks affect
            ' only the asterisk.
            If gblnFlgProtOut Then
                adblLo = CDbl(gvarResNumeric(aintRows, i))
                Select Case argObj
                    ' The suction check also receives the cut-ratio flag string. The compound and
                    ' separate reports pass gstrFlgCutRatioL here; the single report passes
                    ' gstrFlgCutRatioH.
                    Case "Suc"
                        '吸込圧力(Pjpna)
                        gobjAppLimit.A_K_KK(gblnFlgProtIn, argSeri, argDiam, argRef, argLeng, strProt, adblLo, FlgCutRatio) '20121023
                    Case "Dis"
                        '吐出圧力(Pjpna)
                        gobjAppLimit.A_T_KK(gblnFlgProtIn, argSeri, argDiam, argRef, argLeng, strProt, adblLo)       '20061016
                    Case "Oil"
                        'Poil(Pjpnb)
                        adblAkappa = gobjRefrigerant.Akappa(argRef, argSeri)
                        ' Akappa is looked up from the refrigerant and series first. The oil check
                        ' then receives the Pd and Ps rows named by aintPd and aintPs, the port
                        ' and adblLo. In the two-stage reports those rows are 17 and 49; the
                        ' single report uses 17 and 16.
                        gobjAppLimit.A_KY_KK(gblnFlgProtIn, adblAkappa, argSeri, argDiam, argLeng, _
                                              CDbl(gvarResNumeric(aintPd, i)), _
                                              CDbl(gvarResNumeric(aintPs, i)), _
                                              argRef, argPort, strProt, adblLo)
                    Case Else
                End Select
                ' Only the exact text "RCharc" adds the marker here. PhysicalFormatRpm instead
                ' tests whether strProt ends with that text.
                If strProt = "RCharc" Then
                    avarNum = AddAsterisk(avarNum)
                End If
            End If
            strNum = strNum & AddFormatTab(avarNum, strPressIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strPressIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：ckタップ上昇率   %
    '****************************************
    Public Sub PhysicalFormatPercent(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argObj : 対象
        '引数　argTmpStr   : 出力値 

        Dim i As Short
        Dim strItem As String
        Dim strLoIndi As String
        Dim strLoIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strLoIndi = String.Empty
        strLoIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Percent", strLoIndi, strLoIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' "Special" subtracts 1 after CSng, so a factor row holding 1.05 reaches
            ' Percent_Real_Percent as about 0.05, and an unchanged factor of 1 as 0. Every other
            ' argObj, such as "STD", passes the Single value unchanged.
            If argObj = "Special" Then
                avarNum = gobjUnit.Percent_Real_Percent(CSng(gvarResNumeric(aintRows, i)) - 1) '20090909
            Else
                avarNum = gobjUnit.Percent_Real_Percent(CSng(gvarResNumeric(aintRows, i)))
            End If
            ' Rounding uses the bare caption-155 label from the "Percent" lookup, and the unit
            ' column gets the bracketed form.
            strNum = strNum & AddFormatTab(avarNum, strLoIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strLoIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：計算時阿中圧 (Pm)
    '****************************************
    Public Sub PhysicalFormatPm(ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argObj : 対象
        '引数　argTmpStr   : 出力値  

        Dim strProt As String = String.Empty
        Dim adblSP As Double
        Dim i As Short
        Dim strItem As String
        Dim strPressIndi As String
        Dim strPressIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strPressIndi = String.Empty
        strPressIndiFormat = String.Empty
        ' Word 66 and row 49 (gdblPm) are fixed. argObj only chooses between the "Ele" branch and
        ' the checked path.
        strItem = WordItem(66)
        GetResultFormatUnit("Pres", strPressIndi, strPressIndiFormat)
        strNum = ""
        '20070530
        Dim flgPm As Boolean
        flgPm = False
        For i = 1 To gintRepeat
            ' The value is converted for display, while A_C2 below always reads the raw rows 17
            ' and 49, so limits are compared in calculation units.
            avarNum = Common.basUnit.IndiUnitCh_Pres(strPressIndi, gvarResNumeric(49, i))

            Select Case argObj
                Case "Ele"
                    adblSP = gvarResNumeric(9, i)
                    PutNullLoad(adblSP, avarNum)
                Case Else
                    ' For any argObj but "Ele", A_C2 runs here on rows 17 (gdblPd) and 49. For
                    ' "Ele", it runs only in the second block below.
                    gobjAppLimit.A_C2(gstrFlgJacket, gstrFlgOCD, CDbl(gvarResNumeric(17, i)), CDbl(gvarResNumeric(49, i)), gstrDiam, strProt, gintCycle)
                    If Left(strProt, 1) = "Y" Then
                        gblnFlgErrGBL = True
                        ' flgPm records a "Y" so the second check below is skipped; this keeps a
                        ' second asterisk off a column already marked.
                        flgPm = True
                    End If
                    If gblnFlgProtOut = True Then
                        If Left(strProt, 1) = "Y" Then
                            avarNum = AddAsterisk(avarNum) 'mipoなのに　影響　
                        End If
                    End If
            End Select
            If flgPm = True Then
                ' flgPm is cleared here so it does not carry into the next column.
                flgPm = False
            Else
                ' This run happens for "Ele", and also for any other argObj whose first A_C2
                ' result did not start with "Y". In that case a column calls A_C2 twice with the
                ' same inputs, and only a "Y" from this second run can mark it.
                gobjAppLimit.A_C2(gstrFlgJacket, gstrFlgOCD, CDbl(gvarResNumeric(17, i)), CDbl(gvarResNumeric(49, i)), gstrDiam, strProt, gintCycle)
                If Left(strProt, 1) = "Y" Then
                    gblnFlgErrGBL = True
                End If
                If gblnFlgProtOut = True Then
                    If Left(strProt, 1) = "Y" Then
                        avarNum = AddAsterisk(avarNum) 'mipoなのに　影響　
                    End If
                End If
            End If
            strNum = strNum & AddFormatTab(avarNum, strPressIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strPressIndiFormat, strNum)
    End Sub
    '****************************************
    '　フォーマット：ポート型オイル量(Qoil)   kg/min
    '****************************************
    Public Sub PhysicalFormatQoil(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argObj : 対象
        '引数　argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strOilIndi As String
        Dim strOilIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strOilIndi = String.Empty
        strOilIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("OilMass", strOilIndi, strOilIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' The "OilMass" label pairs with the liquid volume-flow converter. Every oil report
            ' line, whatever its argObj, shares this label for rounding and the unit column.
            avarNum = Common.basUnit.IndiUnitCh_VolumeFlow_Liq(strOilIndi, gvarResNumeric(aintRows, i))
            ' Left 3 lets "Inj", "InjH" and "InjL" all enter. Names such as "Jor", "Tot", "Fsi",
            ' "MainH" or "TPTB" skip this block and the "Aqu" test, so for them argObj does not
            ' change the output.
            If Left(argObj, 3) = "Inj" Then
                'Injのプロテクト対応
                Select Case gintCycle
                    ' In cycle 1 (compound), "InjH" is always blanked, and "InjL" is blanked only
                    ' while gblnFlgInjStopL is True.
                    Case 1
                        If argObj = "InjH" Then avarNum = PutNull()
                        If gblnFlgInjStopL = True And argObj = "InjL" Then avarNum = PutNull()

                    ' In cycle 2 (separate), each side follows its own stop flag: gblnFlgInjStop
                    ' for "InjH" and gblnFlgInjStopL for "InjL".
                    Case 2
                        If gblnFlgInjStop = True And argObj = "InjH" Then avarNum = PutNull()
                        If gblnFlgInjStopL = True And argObj = "InjL" Then avarNum = PutNull()
                    ' In cycle 3 (single), any Inj-prefixed name is blanked when gblnFlgInjStop is
                    ' True. A gintCycle outside 1 to 3 blanks nothing here.
                    Case 3
                        If gblnFlgInjStop = True Then avarNum = PutNull()
                End Select
            End If

            ' Same test of Td below Tc plus Shh as in PhysicalFormatDeltaTemp.
            If argObj = "Aqu" Then
                If (gvarResNumeric(23, i) < gvarResNumeric(10, i) + gvarResNumeric(38, i)) And gblnFlgProtOut = True Then
                    avarNum = PutNull()
                End If
            End If
            strNum = strNum & AddFormatTab(avarNum, strOilIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strOilIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：体積流量(vapor)   m3/min
    '****************************************
    Public Sub PhysicalFormatQvol(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argObj : 対象
        '引数　argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strVolFlowIndi As String
        Dim strVolFlowIndiFormat As String
        Dim avarNum As Object
        '20070531
        Dim blnFlgZero As Boolean
        Dim strNum As String
        Dim adblLo As Double

        strVolFlowIndi = String.Empty
        strVolFlowIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Volu", strVolFlowIndi, strVolFlowIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' ProtectZeroErr runs for every argObj and before the "Ele" step, so the value seen by
            ' that step has already passed through it.
            avarNum = Common.basUnit.IndiUnitCh_VolumeFlow_Vap(strVolFlowIndi, gvarResNumeric(aintRows, i))
            '20070531
            ProtectZeroErr(avarNum, blnFlgZero)
            '電温(TE)
            If argObj = "Ele" Then
                adblLo = gvarResNumeric(9, i)
                PutNullLoad(adblLo, avarNum)
            End If
            strNum = strNum & AddFormatTab(avarNum, strVolFlowIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strVolFlowIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：重量流量(Qwei)  kg/min
    '****************************************
    Public Sub PhysicalFormatQwei(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argObj : 対象
        '引数　argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strMassFlowIndi As String
        Dim strMassFlowIndiFormat As String
        Dim avarNum As Object
        '20070531
        Dim blnFlgZero As Boolean
        Dim strNum As String
        Dim adblLo As Double

        strMassFlowIndi = String.Empty
        strMassFlowIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Weight", strMassFlowIndi, strMassFlowIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            avarNum = IndiUnitCh_MassFlow(strMassFlowIndi, gvarResNumeric(aintRows, i))
            Select Case argObj
                Case "Ele"
                    '(Pjpnm)
                    adblLo = gvarResNumeric(9, i)  '電温(TE)        
                    PutNullLoad(adblLo, avarNum)
                Case "Aqu"
                    '(Tjpnp)
                    If gvarResNumeric(23, i) < gvarResNumeric(10, i) + gvarResNumeric(38, i) And gblnFlgProtOut = True Then
                        ' An "Aqu" column that is not blanked is printed without ProtectZeroErr,
                        ' because only Case Else calls it.
                        avarNum = PutNull()
                    End If                                                                                            '20071116
                Case Else
                    ProtectZeroErr(avarNum, blnFlgZero)
            End Select
            strNum = strNum & AddFormatTab(avarNum, strMassFlowIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strMassFlowIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：ref
    '****************************************
    Public Sub PhysicalFormatRef(ByRef argTmpStr As String)

        Dim strNum As String
        Dim strItem As String
        Dim strUnit As String

        strItem = WordItem(9)
        strUnit = ""
        ' The refrigerant text is the value column as is, with no per-column loop and no unit.
        strNum = gstrRef
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strUnit, strNum)
    End Sub

    '****************************************
    '　フォーマット：rpm   rpm
    '****************************************
    Public Sub PhysicalFormatRpm(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argDiam As String, _
                              ByRef argLeng As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows    : 対象行 
        '引数　argDiam    : 径
        '引数　argLeng    : 長さ
        '引数  argTmpStr   : 出力値    

        Dim strProt As String = String.Empty
        Dim adblQuit As Double
        Dim i As Short
        Dim strItem As String
        Dim strSpeedIndi As String
        Dim strSpeedIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strSpeedIndi = String.Empty
        strSpeedIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Speed", strSpeedIndi, strSpeedIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' Speed is printed unconverted. The Speed caption for the unit system serves only as
            ' the rounding label and, bracketed, as the unit column.
            avarNum = gvarResNumeric(aintRows, i)

            If gblnFlgProtOut = True Then
                ' The limit check reads the raw value as Double, while avarNum keeps the row's own
                ' value for display and marking.
                adblQuit = CDbl(gvarResNumeric(aintRows, i))
                ' Compound (cycle 1) checks by diameter only; separate and single also pass length
                ' and gstrSeri. Any other cycle runs no check.
                Select Case gintCycle
                    Case 1
                        gobjAppLimit.K_N_KK(gblnFlgProtIn, argDiam, strProt, adblQuit) '定速列存在判定
                    Case 2, 3
                        gobjAppLimit.K_T_KK(gblnFlgProtIn, argDiam, argLeng, strProt, adblQuit, gstrSeri)
                End Select
                ' The marker is added when strProt ends with "RCharc", unlike the exact match used
                ' by the other formatters.
                If Right(strProt, 6) = "RCharc" Then
                    avarNum = AddAsterisk(avarNum)
                End If
            End If
            strNum = strNum & AddFormatTab(avarNum, strSpeedIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strSpeedIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：Rttonモード（restonモード）   kcal/min or TR
    '****************************************
    Public Sub PhysicalFormatRtTon(ByRef astrRtTon As String, ByRef argTmpStr As String)

        '引数　astrRtTon : 対象
        '引数　argTmpStr   : 出力値         　　　　　    　　　　　　　　　　　　　　　　　　

        Dim blnFlgZero As Boolean
        Dim i As Short
        Dim strItem As String
        Dim strOilIndi As String
        Dim strOilIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strOilIndi = String.Empty
        strOilIndiFormat = String.Empty
        strItem = WordItem(11)
        ' astrRtTon is passed as a quantity name, and the "JRt" and "TR" cases return it unchanged
        ' as the unit. The unit column therefore reads "[JRt]" or "[TR]", and IndiUnitCh_Heat
        ' receives that same text as the target unit.
        GetResultFormatUnit(astrRtTon, strOilIndi, strOilIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' Row 5 (gdblRt) and word 11 are fixed, so the JRt and TR report lines show the same
            ' capacity in two units. A zero result then passes through ProtectZeroErr as in
            ' PhysicalFormatHeat.
            avarNum = Common.basUnit.IndiUnitCh_Heat(strOilIndi, gvarResNumeric(5, i))
            '20070531
            ProtectZeroErr(avarNum, blnFlgZero)
            strNum = strNum & AddFormatTab(avarNum, strOilIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strOilIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：空白
    '****************************************
    Public Sub PhysicalFormatSpace(ByRef argTmpStr As String)

        Dim strNum As String
        Dim strItem As String
        Dim strUnit As String

        ' A separator report line: three empty fields joined by two tabs. The report builders use
        ' it to group blocks.
        strItem = ""
        strUnit = ""
        strNum = ""
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strUnit, strNum)
    End Sub

    '****************************************
    '　フォーマット：凝縮温度(TC)、蒸発温度(TE)
    '****************************************
    Public Sub PhysicalFormatTcTe(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argObj As String, _
                                  ByRef argSeri As String, ByRef argDiam As String, _
                                  ByRef argRef As String, ByRef argTmpStr As String, ByRef CutRatio As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argObj  : 対象(TC、TE)
        '引数　argSeri : 機種 2009/04/02
        '引数　argDiam : 径 2009/04/02
        '引数　argRef : 冷媒
        '引数  argTmpStr   : 出力値 
        '  20110801 CutRatio

        Dim strProt As String = String.Empty      'プロテクトの存在有無を示す変数
        Dim adblQuit As Double     'ゲージ圧力
        Dim i As Short
        Dim strItem As String
        Dim strTempIndi As String
        Dim strTempIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strTempIndi = String.Empty
        strTempIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Temp", strTempIndi, strTempIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            avarNum = Common.basUnit.IndiUnitCh_Temp(strTempIndi, gvarResNumeric(aintRows, i)) ' 20070524

            ''凝縮、蒸発温度判定
            '2006/09/07　条件を入れた解除に修正
            If gblnFlgProtOut = True Then
                ' The checks read the unconverted row, so the temperature limits in ProtectTc_Free
                ' and ProtectTe_Free are compared in calculation units while the report shows
                ' converted values.
                adblQuit = CDbl(gvarResNumeric(aintRows, i))
                Select Case argObj
                    Case "Con"
                        'TC(Pjpna)
                        ProtectTc_Free(argSeri, argDiam, argRef, strProt, adblQuit)
                    Case "Eva"
                        'TE(Pjpna)
                        ProtectTe_Free(argSeri, argDiam, argRef, strProt, adblQuit, CutRatio)
                    Case Else
                End Select
                '増速 20121005
                If strProt = "RCharc" Then
                    ' As in the pressure formatters, only the exact "RCharc" result marks the
                    ' column. These checks never set gblnFlgErrGBL.
                    avarNum = AddAsterisk(avarNum)
                End If
            End If
            strNum = strNum & AddFormatTab(avarNum, strTempIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strTempIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：排出温度(Tdis)            
    '****************************************
    Public Sub PhysicalFormatTd(ByRef argNumber As Short, ByRef aintRows As Short, ByRef astrSeri As String, ByRef argDiam As String, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数　argTmpStr   : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim strProt As String = String.Empty
        Dim adblQuit As Double
        Dim i As Short
        Dim strItem As String
        Dim strTempIndi As String
        Dim strTempIndiFormat As String
        Dim avarNum As Object
        Dim strNum As String

        strTempIndi = String.Empty
        strTempIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Temp", strTempIndi, strTempIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            avarNum = Common.basUnit.IndiUnitCh_Temp(strTempIndi, gvarResNumeric(aintRows, i))

            ' The Object row is assigned to a Double, which Option Strict Off allows; a
            ' non-numeric cell would fail here.
            adblQuit = gvarResNumeric(aintRows, i)
            ' O_T runs on every column regardless of gblnFlgProtOut, so a "Y" raises gblnFlgErrGBL
            ' even when no marker will be shown.
            strProt = gobjAppLimit.O_T(adblQuit, astrSeri, argDiam)

            If strProt = "Y" Then
                gblnFlgErrGBL = True
            End If

            If gblnFlgProtOut = True Then
                If strProt = "Y" Then avarNum = AddAsterisk(avarNum)
            End If
            strNum = strNum & AddFormatTab(avarNum, strTempIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strTempIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：タイトル
    '　日付：2006/09/17
    '****************************************
    Public Sub PhysicalFormatTitle(ByRef aintNumItem As Short, ByRef astrTmp As String)

        '引数　aintNumItem : 単語No.
        '引数  astrTmp     : 出力値       　　　　　    　　　　　　　　　　　　　　　　　　

        Dim strItem As String
        Dim strNum As String
        Dim strUnit As String

        ' The title word is 1 for the compound report, 2 for separate and 0 for single, as passed
        ' by the three report builders.
        strItem = WordItem(aintNumItem)
        strNum = "2015.ver1" & gstrLVer
        strUnit = Common.basGlobal.gstrMycomwv
        ' The arguments go to ResultTabCRLF as (item, strNum, strUnit), so the version text fills
        ' the unit column and gstrMycomwv the value column.
        astrTmp = ResultTabCRLF(astrTmp, strItem, strNum, strUnit)
    End Sub

    '****************************************
    '　フォーマット：ターボチャージャー入口温度(Tm)
    '****************************************
    Public Sub PhysicalFormatTm(ByRef argTmpStr As String)

        '引数  argTmpStr   : 出力値

        Dim i As Short
        Dim strItem As String
        Dim strTempIndi As String
        Dim strTempIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object
        Dim adblLo As Double

        strTempIndi = String.Empty
        strTempIndiFormat = String.Empty
        strItem = WordItem(65)
        GetResultFormatUnit("Temp", strTempIndi, strTempIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' Row 50 (gdblTm) and word 65 are fixed, so every call writes the same quantity. The
            ' compound and separate reports call it once in the main body; ResultFormatSupplement
            ' calls it again for cycle 3 blocks.
            avarNum = Common.basUnit.IndiUnitCh_Temp(strTempIndi, gvarResNumeric(50, i))
            '電温(TE)
            If gintCycle = 3 Then
                adblLo = gvarResNumeric(9, i)
                PutNullLoad(adblLo, avarNum)
            End If
            strNum = strNum & AddFormatTab(avarNum, strTempIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strTempIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：油戻し路配管径(Toil)
    '****************************************
    Public Sub PhysicalFormatToil(ByRef argDiam As String, ByRef argTmpStr As String)

        '引数　argDiam  : Toil(Pjpnb)
        '引数　argTmpStr   : 出力値      　　　　　    　　　　　    　　　　　　　　　　　　　　　

        Dim strProt As String = String.Empty
        Dim i As Short
        Dim strItem As String
        Dim strTempIndi As String
        Dim strTempIndiFormat As String
        Dim avarNum As Object, avarNum2 As Object
        Dim strNum As String

        strTempIndi = String.Empty
        strTempIndiFormat = String.Empty
        strItem = WordItem(28)
        GetResultFormatUnit("Temp", strTempIndi, strTempIndiFormat)
        strNum = ""

        For i = 1 To gintRepeat
            ' Row 15 (gdblToil) and word 28 are fixed. argDiam only feeds the limit check below.
            avarNum = Common.basUnit.IndiUnitCh_Temp(strTempIndi, gvarResNumeric(15, i))

            If gblnFlgProtOut = True Then
                'Toil(Pjpnb)
                avarNum2 = gvarResNumeric(15, i)
                ' The raw row goes to O_KY_KK through avarNum2 and CDbl, separate from the
                ' converted avarNum used for display.
                gobjAppLimit.O_KY_KK(gblnFlgProtIn, argDiam, strProt, CDbl(avarNum2))

                If strProt = "RCharc" Then
                    avarNum = AddAsterisk(avarNum)
                End If
            End If
            strNum = strNum & AddFormatTab(avarNum, strTempIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strTempIndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：断熱圧縮吐出温度(Ts)
    '  20080528
    '****************************************
    Public Sub PhysicalFormatTs(ByRef argNumber As Short, ByRef aintRows As Short, ByRef argTmpStr As String)

        '引数　argNumber : 単語No.
        '引数　aintRows   : 対象行 
        Dim i As Short
        Dim strItem As String
        Dim strTempIndi As String
        Dim strTempIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strTempIndi = String.Empty
        strTempIndiFormat = String.Empty
        strItem = WordItem(argNumber)
        GetResultFormatUnit("Temp", strTempIndi, strTempIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' Ts report lines are converted and rounded with no limit check and no blanking.
            avarNum = Common.basUnit.IndiUnitCh_Temp(strTempIndi, gvarResNumeric(aintRows, i))
            strNum = strNum & AddFormatTab(avarNum, strTempIndi)
        Next i
        strNum = CutFormatTab(strNum)
        argTmpStr = ResultTabCRLF(argTmpStr, strItem, strTempIndiFormat, strNum)
    End Sub


    '****************************************
    '　配列への結果代入
    '　日付：2007/01/09
    '****************************************
    Public Sub ResultArray(ByRef aintI As Short)

        ' ReDim Preserve can only change the last dimension, so the row bound stays 150 while
        ' columns grow to aintI. Calling with a smaller aintI than before drops the higher
        ' columns.
        ReDim Preserve gvarResNumeric(150, aintI)
        Dim adblPm As Double
        ' A gdblPm at or below zero is replaced by 0.001 only for rows 126 and 127; row 49 still
        ' stores the raw gdblPm. Example: gdblPd 1.5 with gdblPm 0 gives row 126 = 1500.
        If gdblPm <= 0 Then
            adblPm = 0.001
        Else
            adblPm = gdblPm
        End If
        ' Each store writes only column aintI, so earlier columns survive the ReDim Preserve and
        ' later calls. A report of gintRepeat columns takes one call per column index.
        gvarResNumeric(1, aintI) = gdblEad
        gvarResNumeric(2, aintI) = gdblEadL
        gvarResNumeric(3, aintI) = gdblEis
        gvarResNumeric(4, aintI) = gdblEisL

        gvarResNumeric(5, aintI) = gdblRt
        gvarResNumeric(6, aintI) = gdblVthH
        gvarResNumeric(7, aintI) = gdblKw
        gvarResNumeric(8, aintI) = gdblRpmInputH

        gvarResNumeric(9, aintI) = gdblLoIp
        gvarResNumeric(10, aintI) = gdblTc
        gvarResNumeric(11, aintI) = gdblTe
        gvarResNumeric(12, aintI) = gdblSh

        gvarResNumeric(13, aintI) = gdblSc
        gvarResNumeric(14, aintI) = gdblTs
        gvarResNumeric(15, aintI) = gdblToil
        gvarResNumeric(16, aintI) = gdblPs

        gvarResNumeric(17, aintI) = gdblPd
        gvarResNumeric(18, aintI) = gdblPoil
        gvarResNumeric(19, aintI) = gdblDrPs
        gvarResNumeric(20, aintI) = gdblDrPd

        gvarResNumeric(21, aintI) = gdblVth
        ' The other ratios have no guard. With Double operands, a zero divisor yields Infinity or
        ' NaN rather than an exception.
        gvarResNumeric(22, aintI) = gdblEv / gdblEv100
        gvarResNumeric(23, aintI) = gdblTd
        gvarResNumeric(24, aintI) = gdblQvs

        gvarResNumeric(25, aintI) = gdblGl
        gvarResNumeric(26, aintI) = gdblQoilI
        gvarResNumeric(27, aintI) = gdblQoilJ
        gvarResNumeric(28, aintI) = gdblQoilF

        gvarResNumeric(29, aintI) = gdblQoilT
        gvarResNumeric(30, aintI) = gdblOhr
        gvarResNumeric(31, aintI) = gdblVthL
        gvarResNumeric(32, aintI) = gdbldPoil

        gvarResNumeric(33, aintI) = gdblLoIpH
        gvarResNumeric(34, aintI) = gdblPc
        gvarResNumeric(35, aintI) = gdblPe
        gvarResNumeric(36, aintI) = gdblRpmInputL

        gvarResNumeric(37, aintI) = gdblShIn
        gvarResNumeric(38, aintI) = gdblShh
        gvarResNumeric(39, aintI) = gdblShm
        gvarResNumeric(40, aintI) = gdblScm

        gvarResNumeric(41, aintI) = gdblSL
        gvarResNumeric(42, aintI) = gdblGmLsc
        gvarResNumeric(43, aintI) = gdblGmSl
        gvarResNumeric(44, aintI) = gdblViNomi

        gvarResNumeric(45, aintI) = gdblViNomiL

        gvarResNumeric(46, aintI) = gdblEVPL / gdblEv100L
        gvarResNumeric(47, aintI) = gdblEv
        gvarResNumeric(48, aintI) = gdblGmOcd
        gvarResNumeric(49, aintI) = gdblPm

        gvarResNumeric(50, aintI) = gdblTm
        gvarResNumeric(51, aintI) = gdblGm
        ' Row 52 divides the Capacity_kcal_kW result for gdblRt by gdblKw. ResultFormatSupplement
        ' prints it with word 60 through PhysicalFormatDimLess, unconverted.
        gvarResNumeric(52, aintI) = gobjUnit.Capacity_kcal_kW(gdblRt) / gdblKw
        gvarResNumeric(53, aintI) = gdblGa

        gvarResNumeric(54, aintI) = gdblQla
        gvarResNumeric(55, aintI) = gdblTsH
        gvarResNumeric(56, aintI) = gdblTsL
        gvarResNumeric(57, aintI) = gdblEvFH

        gvarResNumeric(58, aintI) = gdblEvFL
        gvarResNumeric(59, aintI) = gdblBkwFH
        gvarResNumeric(60, aintI) = gdblBkwFL
        gvarResNumeric(61, aintI) = gdblEVPH

        gvarResNumeric(62, aintI) = gdblEVPL
        ' Rows 63 to 66 and 119 to 122 hold text and Boolean values. The array is Object, and
        ' these rows are read by PhysicalFormatModel and PhysicalFormatModel_BoosterPort, not the
        ' numeric formatters.
        gvarResNumeric(63, aintI) = gstrModelIndi 'Unit 20090715
        gvarResNumeric(64, aintI) = gstrModelIndiL 'Unit 20090715
        gvarResNumeric(65, aintI) = gstrLPSizeH
        gvarResNumeric(66, aintI) = gstrLPSizeL

        gvarResNumeric(67, aintI) = gdblEVPH / gdblEv100
        gvarResNumeric(68, aintI) = gdblVthL / gdblVthH
        gvarResNumeric(69, aintI) = gdblQoilIL
        gvarResNumeric(70, aintI) = gdblQoilJL

        gvarResNumeric(71, aintI) = gdblQoilFL

        gvarResNumeric(72, aintI) = gdblQoilTL
        ' Row 73 holds the sum of the values stored in rows 29 and 72. The compound and separate
        ' reports print it with word 73 after the two parts.
        gvarResNumeric(73, aintI) = gdblQoilT + gdblQoilTL
        gvarResNumeric(74, aintI) = gdblOhrH

        gvarResNumeric(75, aintI) = gdblOhrL
        gvarResNumeric(76, aintI) = gdblEhr
        gvarResNumeric(77, aintI) = gdblGh
        gvarResNumeric(78, aintI) = gdblTdH

        gvarResNumeric(79, aintI) = gdblTdL
        ' Rows 80 and 81 are the products passed as the Qvs row to PhysicalFormatBKW for the high
        ' and low power report lines of the compound and separate reports.
        gvarResNumeric(80, aintI) = gdblVthH * gdblEVPH
        gvarResNumeric(81, aintI) = gdblVthL * gdblEVPL
        gvarResNumeric(82, aintI) = gdblKwPH
        gvarResNumeric(83, aintI) = gdblKwPL

        gvarResNumeric(84, aintI) = gdblQoilTptb
        gvarResNumeric(85, aintI) = gdblQoilMain
        gvarResNumeric(86, aintI) = gdblQoilSide
        gvarResNumeric(87, aintI) = gdblQoilTptbL

        gvarResNumeric(88, aintI) = gdblQoilMainL
        gvarResNumeric(89, aintI) = gdblQoilSideL
        gvarResNumeric(90, aintI) = gdblQvd
        gvarResNumeric(91, aintI) = gdblQvm

        gvarResNumeric(92, aintI) = gdblQvmLsc
        gvarResNumeric(93, aintI) = gdblQvmOcd
        gvarResNumeric(94, aintI) = gdblQvmSl
        gvarResNumeric(95, aintI) = gdblEadH
        gvarResNumeric(96, aintI) = gdblEisH
        gvarResNumeric(97, aintI) = gdblQvmJctd
        gvarResNumeric(98, aintI) = gdblGmJctd
        gvarResNumeric(99, aintI) = gdblJhr

        gvarResNumeric(100, aintI) = gdblRt134c
        gvarResNumeric(101, aintI) = gdblKw134c
        gvarResNumeric(102, aintI) = gdblSHoil
        gvarResNumeric(103, aintI) = gdblDoil

        gvarResNumeric(104, aintI) = gdblKtrq
        gvarResNumeric(105, aintI) = gdblGD2
        gvarResNumeric(106, aintI) = gdblRpm
        gvarResNumeric(107, aintI) = gdblRpmL

        gvarResNumeric(108, aintI) = gdblKtrqPs
        gvarResNumeric(109, aintI) = gdblKtrqPd
        gvarResNumeric(110, aintI) = gdblKtrqPm
        gvarResNumeric(111, aintI) = gdblM_Flash

        gvarResNumeric(112, aintI) = gdblQoilMSH
        gvarResNumeric(113, aintI) = gdblQoilMSL
        gvarResNumeric(114, aintI) = gdblInjFH
        gvarResNumeric(115, aintI) = gdblInjFL

        gvarResNumeric(116, aintI) = gdblJorFH
        gvarResNumeric(117, aintI) = gdblJorFL
        gvarResNumeric(118, aintI) = gdblM_FlashL
        gvarResNumeric(119, aintI) = gstrOptPort

        gvarResNumeric(120, aintI) = gstrOptPortL
        gvarResNumeric(121, aintI) = gblnOptBooster
        gvarResNumeric(122, aintI) = gblnOptBoosterL
        gvarResNumeric(123, aintI) = gdblOptVi_con

        gvarResNumeric(124, aintI) = gdblOptVi_conL
        ' Row 125 has no guard on gdblPs. For example, gdblPd 1.5 with gdblPs 0.5 stores 3, which
        ' the single report prints with word 183.
        gvarResNumeric(125, aintI) = gdblPd / gdblPs
        gvarResNumeric(126, aintI) = gdblPd / adblPm

        ' With gdblPm 0 this becomes 0.001 / gdblPs. With gdblPm 0.6 and gdblPs 0.2 it is 3,
        ' matching the raw ratio.
        gvarResNumeric(127, aintI) = adblPm / gdblPs

        ' CDbl on the cut-ratio flag strings throws for empty or non-numeric text; "25" stores
        ' 0.25.
        gvarResNumeric(128, aintI) = CDbl(gstrFlgCutRatioH) / 100
        gvarResNumeric(129, aintI) = CDbl(gstrFlgCutRatioL) / 100

    End Sub

    '****************************************
    '　結果出力文字列作成(compound用)     2006/10/14
    '****************************************
    Public Sub ResultFormatCompound(ByRef astrTmp As String)

        '引数　astrTmp  : 結果出力文字列

        Dim argNum1 As Short
        Dim intModel As Short

        ' Appends the compound report to astrTmp in a fixed order and ends with
        ' ResultFormatSupplement. Each formatter call below appends its report lines through
        ' ResultTabCRLF, so moving a call moves its lines in the file. In most calls after the
        ' model report lines, intRows carries the word number and argNum1 the result row.
        argNum1 = 1
        PhysicalFormatTitle(argNum1, astrTmp) 'タイトル  2015.ver3

        'PDF出力時のタイトルとする20080919

        '計算時刻            
        PhysicalFormatDate(astrTmp)

        'seriesH
        argNum1 = 4
        intModel = 63
        PhysicalFormatModel(argNum1, intModel, astrTmp)

        'seriesL
        intModel = 7
        argNum1 = 65
        ' Here intModel carries word 7 and argNum1 row 65 (gstrLPSizeH); the call order is (word,
        ' row).
        PhysicalFormatModel(intModel, argNum1, astrTmp)

        'port
        intModel = 8
        argNum1 = 66
        ' Word 8, row 66 (gstrLPSizeL).
        PhysicalFormatModel(intModel, argNum1, astrTmp)


        '冷媒                                                      
        PhysicalFormatRef(astrTmp)
        ' Word 10 with row 5 (gdblRt) and "RCap". That argObj takes the Case Else path in
        ' PhysicalFormatHeat, so a zero capacity passes through ProtectZeroErr.
        intModel = 10
        argNum1 = 5
        Dim astrTypeObj As String
        astrTypeObj = "RCap"
        '冷凍能力              

        '熱量・動力            
        PhysicalFormatHeat(intModel, argNum1, astrTypeObj, astrTmp)

        Dim strRtTon As String
        ' The JRt line appears only when characters 6 to 9 of gstrEdition equal "Wjpn"; the TR
        ' line is always written.
        If Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wjpn" Then
            '冷凍トン
            strRtTon = "JRt"
            '冷凍トン
            PhysicalFormatRtTon(strRtTon, astrTmp)
        End If
        strRtTon = "TR"
        '冷凍トン
        PhysicalFormatRtTon(strRtTon, astrTmp)

        Dim strFlgHz As String
        '電動機
        argNum1 = 12
        intModel = 7

        '追加20090419
        'LP
        Dim aintPs As Short
        Dim aintPd As Short
        Dim aintQvs As Short
        Dim aintRpm As Short
        Dim aintGl As Short
        Dim aintGm As Short
        Dim aintLo As Short
        Dim strPort As String
        Dim strDiam As String
        Dim blnFlg As Boolean

        'Hの出力
        aintPs = 49
        aintPd = 17
        aintQvs = 80
        aintRpm = 8
        aintGl = 25
        aintGm = 51
        aintLo = 33
        strFlgHz = "H"
        ' Port and diameter are cut by fixed position from gstrModelH: character 10, and
        ' characters 1 to 3. A shorter model string yields shorter or empty parts, since Mid does
        ' not throw past the end.
        strPort = Mid(gstrModelH, 10, 1)
        strDiam = Mid(gstrModelH, 1, 3)
        ' This first power line (word 12, row 7, gdblKw) is written without limit checks; the two
        ' below run them.
        blnFlg = False
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, strDiam, blnFlg, astrTmp)            'BKW

        'Lの出力
        argNum1 = 13
        ' Word 13, row 82 (gdblKwPH), with high-side rows: Ps from row 49 (gdblPm), Pd 17, Qvs 80,
        ' Rpm 8, Lo 33.
        intModel = 82
        aintPs = 49
        aintPd = 17
        aintQvs = 80
        aintRpm = 8
        aintGl = 25
        aintGm = 51
        aintLo = 33
        strFlgHz = "H"
        strPort = Mid(gstrModelH, 10, 1)
        strDiam = Mid(gstrModelH, 1, 3)
        blnFlg = True
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, strDiam, blnFlg, astrTmp)            'BKW

        '追加20090419
        'TLの出力
        argNum1 = 14
        ' Word 14, row 83 (gdblKwPL), with low-side rows: Ps 16, Pd 49 (gdblPm), Qvs 81, Rpm 36,
        ' Lo 9, and the port and diameter of gstrModelL.
        intModel = 83
        aintPs = 16
        aintPd = 49
        aintQvs = 81
        aintRpm = 36
        aintGl = 25
        aintGm = 51
        aintLo = 9
        strFlgHz = "L"
        strPort = Mid(gstrModelL, 10, 1)
        strDiam = Mid(gstrModelL, 1, 3)
        blnFlg = True
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, strDiam, blnFlg, astrTmp)            'BKW

        PhysicalFormatSpace(astrTmp)
        Dim intRows As Short
        Dim strLenG As String
        '回転数　
        intRows = 15
        argNum1 = 8
        ' strLenG is a fixed placeholder. In compound, PhysicalFormatRpm checks by diameter only,
        ' so the length is not read.
        strLenG = "xxx"
        ' Word 15, row 8 (gdblRpmInputH); the next call is word 153, row 106 (gdblRpm).
        PhysicalFormatRpm(intRows, argNum1, gstrDiam, strLenG, astrTmp)
        '追加20090419
        intRows = 153
        argNum1 = 106
        strLenG = "xxx"
        PhysicalFormatRpm(intRows, argNum1, gstrDiam, strLenG, astrTmp)

        'Low圧力比  20061025 MSG 定速の差
        intRows = 19
        argNum1 = 33
        ' Word 19 on row 33 (gdblLoIpH). The next call prints word 20 on row 9 (gdblLoIp), both
        ' through the Single narrowing in PhysicalFormatLo.
        PhysicalFormatLo(intRows, argNum1, astrTmp)

        'Low圧力比  20061025 MSG 定速の差
        intRows = 20
        argNum1 = 9
        PhysicalFormatLo(intRows, argNum1, astrTmp)

        '圧縮比
        intRows = 111
        argNum1 = 68
        ' Word 111 on row 68, the ratio gdblVthL / gdblVthH, printed unconverted.
        PhysicalFormatDimLess(intRows, argNum1, astrTmp)

        '凝縮温度
        intRows = 21
        argNum1 = 10
        Dim strTcte As String
        strTcte = "Con"
        ' The cut-ratio argument is used only by the "Eva" call below.
        PhysicalFormatTcTe(intRows, argNum1, strTcte, gstrSeri, gstrDiam, gstrRef, astrTmp, gstrFlgCutRatioL) '第二段凝縮の場合は変更

        '蒸発温度                                                                   
        intRows = 22
        argNum1 = 11
        strTcte = "Eva"
        PhysicalFormatTcTe(intRows, argNum1, strTcte, gstrSeri, gstrDiam, gstrRef, astrTmp, gstrFlgCutRatioL)

        '過熱度                                                    
        intRows = 23
        argNum1 = 12
        Dim strCon As String
        strCon = "Oth"
        ' Word 23 on row 12 (gdblSh) with "Oth", so no blanking. The Shm and Scm report lines that
        ' follow use "Int".
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        'Shm                                                      
        intRows = 67
        argNum1 = 39
        strCon = "Int"
        ' Word 67 on row 39 (gdblShm), and then word 68 on row 40 (gdblScm). Both are blanked in
        ' every column when gstrFlgLsc is "N".
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        'Scm                                                      
        intRows = 68
        argNum1 = 40
        strCon = "Int"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        '過冷度                                                    
        intRows = 24
        argNum1 = 13
        strCon = "Oth"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)

        '断熱圧縮吐出温度
        intRows = 27
        argNum1 = 56
        ' Word 56 on row 56 (gdblTsL). The later Ts call prints word 55 on row 55 (gdblTsH).
        PhysicalFormatTs(intRows, argNum1, astrTmp)

        '油戻し路配管径
        '20130411
        PhysicalFormatToil(gstrDiam, astrTmp)

        '吸込圧力                      
        intRows = 29
        argNum1 = 16
        Dim aintPl As Short
        Dim aintGc As Short
        Dim astrObj As String
        ' aintPl and aintGc are the Pd and Ps rows read by the "Oil" check: 17 (gdblPd) and 49
        ' (gdblPm).
        aintPl = 17
        aintGc = 49
        astrObj = "Suc"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, astrObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioL)

        '圧縮機後圧力
        intRows = 30
        argNum1 = 17
        aintPl = 17
        aintGc = 49
        astrObj = "Dis"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, astrObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioL)

        'オイル圧力                      
        intRows = 31
        argNum1 = 18
        aintPl = 17
        aintGc = 49
        astrObj = "Oil"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, astrObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioL)

        '吸入圧力損失
        intRows = 91
        argNum1 = 19
        ' The drop report lines use word 19 on row 19 (gdblDrPs) and word 20 on row 20 (gdblDrPd).
        PhysicalFormatDropPres(intRows, argNum1, astrTmp)
        '吐出圧力損失                                           
        intRows = 92
        argNum1 = 20
        PhysicalFormatDropPres(intRows, argNum1, astrTmp)

        PhysicalFormatSpace(astrTmp)

        ' 定格体積流量(Qv)
        intRows = 33
        argNum1 = 6
        strCon = "Oth"
        ' Word 6 on row 6 (gdblVthH), and then word 31 on row 31 (gdblVthL). Both pass through
        ' ProtectZeroErr.
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)
        ' 定格体積流量(Qv)(ton)
        intRows = 34
        argNum1 = 31
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        ' ck=Pm/Psタップ上昇分(%)                            
        intRows = 36
        argNum1 = 67
        strCon = "STD"
        ' Word 36 on row 67 and word 37 on row 46, the two Ev ratios stored by ResultArray, passed
        ' unchanged because the argObj is "STD".
        PhysicalFormatPercent(intRows, argNum1, strCon, astrTmp)

        ' Vi上昇分(%)                                       
        intRows = 37
        argNum1 = 46
        strCon = "STD"
        PhysicalFormatPercent(intRows, argNum1, strCon, astrTmp)

        '計算時吸入温度(Tm)
        PhysicalFormatTm(astrTmp)

        '断熱圧縮吐出温度
        intRows = 26
        argNum1 = 55
        PhysicalFormatTs(intRows, argNum1, astrTmp)

        '仮想温度(TdstrFlg)
        intRows = 39
        argNum1 = 78
        ' Each Td report line is checked with its own side's series and diameter: word 78 on row
        ' 78 (gdblTdH) with gstrSeri and gstrDiam, word 79 on row 79 (gdblTdL) with gstrSeriL and
        ' gstrDiamL.
        PhysicalFormatTd(intRows, argNum1, gstrSeri, gstrDiam, astrTmp)
        intRows = 40
        argNum1 = 79
        PhysicalFormatTd(intRows, argNum1, gstrSeriL, gstrDiamL, astrTmp)

        '計算時中圧(Pm)
        PhysicalFormatPm("Oth", astrTmp)

        '別容量

        '体積流量(Qvs)
        intRows = 44
        argNum1 = 90
        strCon = "Oth"
        ' The volume-flow report lines print rows 90 (gdblQvd), 91 (gdblQvm) and 24 (gdblQvs)
        ' under words 44, 42 and 43.
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        '体積流量(Qm)

        intRows = 42
        argNum1 = 91
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        'インジェクション付流量(Qf)
        intRows = 43
        argNum1 = 24
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)


        '質量流量(Gl)
        intRows = 44
        argNum1 = 77
        strCon = "Oth"
        ' The mass-flow report lines reuse words 44, 42 and 43 for rows 77 (gdblGh), 51 (gdblGm)
        ' and 25 (gdblGl). "Int" and "Oth" both go through ProtectZeroErr.
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        '質量流量(Gm)
        intRows = 42
        argNum1 = 51
        strCon = "Int"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        'インジェクション付流量(Gf)
        intRows = 43
        argNum1 = 25
        strCon = "Oth"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                'ガスクーリング対応の機種でないなら
            Case Else
        End Select

        '吐出型オイル量(Qjor)
        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                'ガスクーリング対応の機種でないなら
            Case Else
                ' This and the following oil rows are skipped for diameters 1290SSC and 1410SSC.
                intRows = 47
                argNum1 = 69
                strCon = "InjL"
                ' Word 47 on row 69 (gdblQoilIL). In the compound cycle it is blanked while
                ' gblnFlgInjStopL is True.
                PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp)
        End Select

        '吐出型オイル量(Qjor)
        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                'ガスクーリング対応の機種でないなら
            Case Else
                intRows = 49
                argNum1 = 27
                strCon = "Jor"
                ' Word 49 on row 27 (gdblQoilJ). "Jor" triggers no blanking.
                PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp)
        End Select


        '吐出型オイル量(Qjort)
        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                'ガスクーリング対応の機種でないなら
            Case Else
                ' Diameters starting with "40" get the split main and side rows instead of the
                ' single rated-oil row.
                If Mid(gstrDiam, 1, 2) = "40" Then
                    'ポート型オイル量

                    intRows = 147
                    argNum1 = 88
                    strCon = "MainL"
                    ' For 40-prefixed diameters: word 147 on row 88 (gdblQoilMainL), then word 150
                    ' on row 89 (gdblQoilSideL). Otherwise word 50 on row 70 (gdblQoilJL).
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '過剰オイル流量(Qjorj)

                    intRows = 150
                    argNum1 = 89
                    strCon = "SideL"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '計量流量(Qjorf)

                Else
                    '定格油量
                    intRows = 50
                    argNum1 = 70
                    strCon = "Jor"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp)
                End If
        End Select


        '吐放型オイル量(Qpot)
        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                'ガスクーリング対応の機種でないなら
            Case Else
                If Left(gstrDiam, 2) = "40" Then
                    'ポート型オイル量

                    intRows = 196
                    argNum1 = 87
                    strCon = "TPTB"
                    ' Mid(gstrDiam, 1, 2) above and Left(gstrDiam, 2) here give the same two
                    ' characters, so a 40-prefixed diameter gets both the split report lines and
                    ' this one, word 196 on row 87 (gdblQoilTptbL).
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'タプテ量(Qpotb)

                Else
                    '定格油量
                End If
        End Select


        ' Ammonia with gintFlgPN46 above zero adds word 131 from row 113, again skipped for
        ' 1290SSC and 1410SSC.
        If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
            If gstrDiam <> "1290SSC" And gstrDiam <> "1410SSC" Then
                'アンモニア対応機種の場合
                'AN?が選択されていたらプロテクト
                intRows = 131
                argNum1 = 113
                strCon = "Jor"
                ' Word 131 on row 113 (gdblQoilMSL). The separate report prints rows 112 and 113
                ' here; the single report prints only row 112.
                PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量
            End If
        End If
        'Qot
        intRows = 55
        argNum1 = 29
        strCon = "Tot"
        ' The totals print word 55 on row 29, word 56 on row 72, and word 54 on row 73, the sum of
        ' the two.
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        'Qotl
        intRows = 56
        argNum1 = 72
        strCon = "Tot"
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        'Qtotb
        intRows = 54
        argNum1 = 73
        strCon = "Tot"
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        ' 必要油量(Qh)                                      
        intRows = 57
        argNum1 = 30
        strCon = "Oil"
        ' Word 57 on row 30 (gdblOhr) with "Oil", which goes through ProtectZeroErr in
        ' PhysicalFormatHeat.
        PhysicalFormatHeat(intRows, argNum1, strCon, astrTmp)

        'SH
        intRows = 78
        argNum1 = 102
        ' Word 78 on row 102 (gdblSHoil), then word 79 on row 103 (gdblDoil). Both use the swapped
        ' label handling of their formatters.
        PhysicalFormatSpecificHeat(intRows, argNum1, astrTmp)

        '密度
        intRows = 79
        argNum1 = 103
        PhysicalFormatDensity(intRows, argNum1, astrTmp)


        'aintCycle = 0のサポート
        ResultFormatSupplement(astrTmp)
    End Sub

    '****************************************
    '　結果出力文字列作成(separate)     2006/10/14
    '****************************************
    Public Sub ResultFormatSeparate(ByRef astrTmp As String)
        Dim Flg As Boolean = True
        Dim argNum1 As Short
        Dim intModel As Short

        ' Word 2 is the separate title. The report then follows the compound order with a per-side
        ' BKW, speed and oil section.
        argNum1 = 2
        PhysicalFormatTitle(argNum1, astrTmp) 'タイトル 2015.ver3
        'PDF出力時のタイトルとする20080919

        '計算時刻            
        PhysicalFormatDate(astrTmp)

        'modelH
        argNum1 = 5
        intModel = 63
        PhysicalFormatModel(argNum1, intModel, astrTmp)

        'modelL
        intModel = 6
        argNum1 = 64
        ' Word 6, row 64 (gstrModelIndiL).
        PhysicalFormatModel(intModel, argNum1, astrTmp)

        '冷媒                                                      
        PhysicalFormatRef(astrTmp)

        intModel = 10
        argNum1 = 5
        Dim astrTypeObj As String
        astrTypeObj = "RCap"
        '冷凍能力              

        '熱量・動力            
        PhysicalFormatHeat(intModel, argNum1, astrTypeObj, astrTmp)

        Dim strRtTon As String
        If Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wjpn" Then
            strRtTon = "JRt"
            '冷凍トン
            PhysicalFormatRtTon(strRtTon, astrTmp)
        End If
        strRtTon = "TR"
        '冷凍トン
        PhysicalFormatRtTon(strRtTon, astrTmp)

        '20090420
        Dim aintPs As Short
        Dim aintPd As Short
        Dim aintQvs As Short
        Dim aintRpm As Short
        Dim aintGl As Short
        Dim aintGm As Short
        Dim aintLo As Short
        Dim strFlgHz As String
        Dim strPort As String
        Dim strDiam As String
        Dim blnFlg As Boolean

        'BKWHの出力値追加20090713　定速をここに入れる
        argNum1 = 13
        ' Unlike the compound report, port and diameter come straight from gstrPort and gstrDiam,
        ' and for the low side from gstrPortL and gstrDiamL, instead of being cut out of a model
        ' string by position.
        intModel = 82
        aintPs = 49
        aintPd = 17
        aintQvs = 80
        aintRpm = 8
        aintGl = 25
        aintGm = 51
        aintLo = 33
        strFlgHz = "H"
        strPort = gstrPort
        strDiam = gstrDiam
        ' blnFlg is Boolean: -1 stores True and 0 stores False.
        blnFlg = -1
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, _
                          strDiam, blnFlg, astrTmp)            'BKW

        argNum1 = 14
        intModel = 83
        aintPs = 16
        aintPd = 49
        aintQvs = 81
        aintRpm = 36
        aintGl = 25
        aintGm = 51
        aintLo = 9

        strFlgHz = "L"
        strPort = gstrPortL
        strDiam = gstrDiamL
        blnFlg = -1
        ' Low-side power uses the L port and diameter with the low-side rows 16, 49, 81, 36 and 9.
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, strDiam, _
         blnFlg, astrTmp)            'BKW

        ' Word 112, row 7 (gdblKw), written without limit checks.
        argNum1 = 112
        '20090707
        'BKWM     
        intModel = 7
        aintPs = 49
        aintPd = 17
        aintQvs = 80
        aintRpm = 8
        aintGl = 25
        aintGm = 51
        aintLo = 33
        strFlgHz = "H"
        strPort = gstrPort
        strDiam = gstrDiam
        blnFlg = 0
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, strDiam, _
         blnFlg, astrTmp)            'BKW

        PhysicalFormatSpace(astrTmp)
        Dim intRows As Short
        '回転数　
        intRows = 16
        argNum1 = 8
        ' High-machine speeds, rows 8 and 106, are checked with gstrDiam and gstrLeng; the low
        ' machine's rows 36 and 107 below use gstrDiamL and gstrLengL.
        PhysicalFormatRpm(intRows, argNum1, gstrDiam, gstrLeng, astrTmp) 'Rpm　
        '追加20090422
        intRows = 154
        argNum1 = 106
        PhysicalFormatRpm(intRows, argNum1, gstrDiam, gstrLeng, astrTmp) 'Rpm　

        intRows = 17
        argNum1 = 36
        PhysicalFormatRpm(intRows, argNum1, gstrDiamL, gstrLengL, astrTmp) 'Rpm　

        intRows = 155
        argNum1 = 107
        PhysicalFormatRpm(intRows, argNum1, gstrDiamL, gstrLengL, astrTmp) 'Rpm　

        'Low圧力比  20061025 MSG 定速の差
        intRows = 19
        argNum1 = 33
        ' The same two Lo report lines as the compound report: word 19 on row 33 and word 20 on
        ' row 9.
        PhysicalFormatLo(intRows, argNum1, astrTmp)

        'Low圧力比  20061025 MSG 定速の差
        intRows = 20
        argNum1 = 9
        PhysicalFormatLo(intRows, argNum1, astrTmp)

        '圧縮比
        intRows = 111
        argNum1 = 68
        PhysicalFormatDimLess(intRows, argNum1, astrTmp)

        '凝縮温度
        intRows = 21
        argNum1 = 10
        Dim strTcte As String
        strTcte = "Con"
        PhysicalFormatTcTe(intRows, argNum1, strTcte, gstrSeri, gstrDiam, gstrRef, astrTmp, gstrFlgCutRatioL) '第二段凝縮の場合は変更

        '蒸発温度                                                        
        intRows = 22
        argNum1 = 11
        strTcte = "Eva"
        PhysicalFormatTcTe(intRows, argNum1, strTcte, gstrSeri, gstrDiam, gstrRef, astrTmp, gstrFlgCutRatioL)

        '過熱度                                                    
        intRows = 23
        argNum1 = 12
        Dim strCon As String
        strCon = "Oth"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        'Shm                                                      
        intRows = 67
        argNum1 = 39
        strCon = "Int"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        'Scm                                                      
        intRows = 68
        argNum1 = 40
        strCon = "Int"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        '過冷度                                                    
        intRows = 24
        argNum1 = 13
        strCon = "Oth"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)

        '断熱圧縮吐出温度
        intRows = 27
        argNum1 = 56
        PhysicalFormatTs(intRows, argNum1, astrTmp)

        '油戻し路配管径
        '20130411
        PhysicalFormatToil(gstrDiam, astrTmp)

        '吸込圧力                      
        intRows = 29
        argNum1 = 16
        Dim aintPl As Short
        Dim aintGc As Short
        Dim strObj As String
        aintPl = 17
        aintGc = 49
        strObj = "Suc"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, strObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioL)

        '圧縮機後圧力
        intRows = 30
        argNum1 = 17
        aintPl = 17
        aintGc = 49
        strObj = "Dis"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, strObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioL)

        'オイル圧力                      
        intRows = 31
        argNum1 = 18
        aintPl = 17
        aintGc = 49
        strObj = "Oil"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, strObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioL)

        '吸入圧力損失
        intRows = 91
        argNum1 = 19
        PhysicalFormatDropPres(intRows, argNum1, astrTmp)
        '吐出圧力損失                                           
        intRows = 92
        argNum1 = 20
        PhysicalFormatDropPres(intRows, argNum1, astrTmp)

        PhysicalFormatSpace(astrTmp)

        ' 定格体積流量(Qv)
        intRows = 33
        argNum1 = 6
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        ' ton定格体積流量(Qv)
        intRows = 34
        argNum1 = 31
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        ' ck=Pm/Psタップ上昇分(%)                            
        intRows = 36
        argNum1 = 67
        strCon = "STD"
        PhysicalFormatPercent(intRows, argNum1, strCon, astrTmp)

        ' Vi上昇分(%)                                       
        intRows = 37
        argNum1 = 46
        strCon = "STD"
        PhysicalFormatPercent(intRows, argNum1, strCon, astrTmp)

        '計算時吸入温度(Tm)
        PhysicalFormatTm(astrTmp)

        '断熱圧縮吐出温度
        intRows = 26
        argNum1 = 55
        PhysicalFormatTs(intRows, argNum1, astrTmp)

        '仮想温度(TdstrFlg)
        intRows = 39
        argNum1 = 78
        PhysicalFormatTd(intRows, argNum1, gstrSeri, gstrDiam, astrTmp)
        intRows = 40
        argNum1 = 79
        PhysicalFormatTd(intRows, argNum1, gstrSeriL, gstrDiamL, astrTmp)

        '計算時中圧(Pm)
        PhysicalFormatPm("Oth", astrTmp)

        '別容量

        '体積流量(Qvs)
        intRows = 44
        argNum1 = 90
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        '体積流量(Qm)

        intRows = 42
        argNum1 = 91
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        'インジェクション付流量(Qf)
        intRows = 43
        argNum1 = 24
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)


        '質量流量(Gl)
        intRows = 44
        argNum1 = 77
        strCon = "Oth"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        '質量流量(Gm)
        intRows = 42
        argNum1 = 51
        strCon = "Int"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        'インジェクション付流量(Gf)
        intRows = 43
        argNum1 = 25
        strCon = "Oth"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        '吐出型オイル量(Qjor)
        Select Case gstrSeri
            ' Series "10S/11S", or any series not listed, writes no high-side injection row.
            Case "SCV", "UD/G", "FM", "V", "i", "J"
                ' Word 46 on row 26 (gdblQoilI) with "InjH". In cycle 2 it is blanked whenever
                ' gblnFlgInjStop is True.
                intRows = 46
                argNum1 = 26
                strCon = "InjH"
                PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'インジェクション油量(Qjorf)_hc
            Case "10S/11S"
                'Nothing
        End Select

        '吐出型オイル量(Qjor)
        intRows = 47
        argNum1 = 69
        strCon = "InjL"
        ' Word 47 on row 69 (gdblQoilIL) is written for every series and blanked by
        ' gblnFlgInjStopL in cycle 2.
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'インジェクション油量(Qjorf)_lc

        Select Case gstrSeri
            Case "SCV", "UD/G", "FM", "V", "i", "J"
                Dim astrFlgHz As String
                '吐出型オイル量(Qjor)
                astrFlgHz = Left(gstrDiam, 3)
                ' The first three characters must equal "400". This is stricter than the compound
                ' report's two-character "40" test, so a diameter starting "40" but not "400"
                ' takes the Else branch here.
                If astrFlgHz = "400" Then

                    ' High side, split oil rows: word 143 on row 84, word 146 on row 85 and word
                    ' 149 on row 86 (gdblQoilTptb, gdblQoilMain, gdblQoilSide).
                    intRows = 143
                    argNum1 = 84
                    strCon = "TptbH"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'タプテ量(Qpotb)_hc()
                    intRows = 146
                    argNum1 = 85
                    strCon = "MainH"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '過剰オイル流量(Qjorj)_hc()
                    intRows = 149
                    argNum1 = 86
                    strCon = "SideH"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '計量流量(Qjorf)_hc()
                Else

                    intRows = 49
                    argNum1 = 27
                    strCon = "Jor"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'インジェクション油量(Qjorf)_hc()
                End If
            Case "10S/11S"
                'Nothing
        End Select

        'SJorL
        Dim aFlgHz As String
        ' The low-side oil rows depend only on gstrDiamL and are written for every series.
        aFlgHz = Left(gstrDiamL, 3)
        If aFlgHz = "400" Then

            ' These low-side rows 87, 88 and 89 are passed with high-side argObj names.
            ' PhysicalFormatQoil only reacts to names starting "Inj" or equal to "Aqu", so the
            ' names do not change the output.
            intRows = 144
            argNum1 = 87
            strCon = "TptbH"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'タプテ量(Qpotb)_hc()
            intRows = 147
            argNum1 = 88
            strCon = "MainH"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '過剰オイル流量(Qjorj)_hc()
            intRows = 150
            argNum1 = 89
            strCon = "SideH"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '計量流量(Qjorf)_hc()
        Else

            intRows = 50
            argNum1 = 70
            strCon = "Jor"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'インジェクション油量(Qjorf)_hc()

        End If

        Select Case gstrSeri
            Case "SCV"
                'ガスクーリング対応の機種でない？
                If Left(gstrDiam, 3) <> "400" Then
                    '20061122
                    intRows = 52
                    ' SCV high side without a "400" prefix adds word 52 on row 28 (gdblQoilF). The
                    ' low side's gstrSeriL and gstrDiamL decide word 53 on row 71 separately.
                    argNum1 = 28
                    strCon = "Fsi"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'スリーブオイル流量(Qfsi)_hc
                End If
            Case "UD/G", "FM"
            Case "V", "10S/11S"
            Case "i"
        End Select


        Select Case gstrSeriL
            Case "SCV"
                'ガスクーリング対応の機種でない？
                If Left(gstrDiamL, 3) <> "400" Then
                    '20061122
                    intRows = 53
                    argNum1 = 71
                    strCon = "Fsi"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'スリーブオイル流量(Qfsi)_hc
                End If
            Case "UD/G", "FM"
            Case "V"
            Case "i"
        End Select

        If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
            'アンモニア対応機種の場合
            'AN?が選択されていたらプロテクト
            intRows = 127
            ' Ammonia with gintFlgPN46 above zero adds word 127 on row 112 (gdblQoilMSH) and word
            ' 128 on row 113 (gdblQoilMSL).
            argNum1 = 112
            strCon = "Jor"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

            intRows = 128
            argNum1 = 113
            strCon = "Jor"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量
        End If

        'Qot
        intRows = 55
        argNum1 = 29
        strCon = "Tot"
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        'Qotl
        intRows = 56
        argNum1 = 72
        strCon = "Tot"
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        'Qtotb
        intRows = 54
        argNum1 = 73
        strCon = "Tot"
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        ' 必要油量(Qh)                                      
        intRows = 58
        ' Word 58 on row 74 (gdblOhrH), then word 59 on row 75 (gdblOhrL). Both go through
        ' ProtectZeroErr.
        argNum1 = 74
        strCon = "Oil"
        PhysicalFormatHeat(intRows, argNum1, strCon, astrTmp)
        ' 必要油量(Qhl)                                      
        intRows = 59
        argNum1 = 75
        strCon = "Oil"
        PhysicalFormatHeat(intRows, argNum1, strCon, astrTmp)

        'SH
        intRows = 78
        argNum1 = 102
        PhysicalFormatSpecificHeat(intRows, argNum1, astrTmp)

        '密度
        intRows = 79
        argNum1 = 103
        PhysicalFormatDensity(intRows, argNum1, astrTmp)

        '10th ED Sep 24, 2012
        If gblnFlgFsp = False Then
            ' Flg is True, so a False gblnFlgFsp writes message 101 and a True one writes message
            ' 102. Exactly one of the two messages appears.
            intRows = 101
            PhysicalFormatMsg(intRows, astrTmp)
        Else
            If gblnFlgFsp = Flg Then
                intRows = 102
                PhysicalFormatMsg(intRows, astrTmp)
            End If
        End If

        'aintCycle = 0のサポート
        ResultFormatSupplement(astrTmp)
    End Sub

    '****************************************
    '　結果出力文字列作成(single用)     2006/10/14
    '****************************************
    Public Sub ResultFormatSingle(ByRef astrTmp As String)

        Dim argNum1 As Short
        Dim intModel As Short
        Dim astrTypeObj As String

        ' Word 0 is the single title. The model report line that follows prints word 4 from row 63
        ' (gstrModelIndi).
        argNum1 = 0
        PhysicalFormatTitle(argNum1, astrTmp) 'タイトル 2015.ver3
        'PDF出力時のタイトルとする20080919

        '計算時刻            
        PhysicalFormatDate(astrTmp)

        'model
        argNum1 = 4
        intModel = 63
        PhysicalFormatModel(argNum1, intModel, astrTmp)

        ''冷媒                                                      
        PhysicalFormatRef(astrTmp)

        'ブースター対応機種
        intModel = 177
        argNum1 = 119
        ' Word 177, row 119 (gstrOptPort); the next call is word 174, row 121 (gblnOptBooster),
        ' which CStr prints as "True" or "False".
        PhysicalFormatModel_BoosterPort(intModel, argNum1, astrTmp)
        'ブースター対応機種
        intModel = 174
        argNum1 = 121
        PhysicalFormatModel_BoosterPort(intModel, argNum1, astrTmp)

        '一般圧縮比
        If Mid(Common.basGlobal.gstrEdition, 16, 4) = "Umyk" Then
            ' Only when characters 16 to 19 of gstrEdition equal "Umyk" does word 180 print row
            ' 123 (gdblOptVi_con).
            intModel = 180
            argNum1 = 123
            PhysicalFormatDimLess(intModel, argNum1, astrTmp)
        End If
        '熱量指数(kcal/(W･h))
        intModel = 183
        ' Row 125 is gdblPd / gdblPs.
        argNum1 = 125
        PhysicalFormatDimLess(intModel, argNum1, astrTmp)
        PhysicalFormatSpace(astrTmp)


        '冷凍能力   

        '熱量・動力            

        intModel = 10
        argNum1 = 5
        astrTypeObj = "RCap"
        ' Capacity is the same word 10 and row 5 report line as in the two-stage reports.
        PhysicalFormatHeat(intModel, argNum1, astrTypeObj, astrTmp)

        Dim strRtTon As String
        If Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wjpn" Then
            strRtTon = "JRt"
            '冷凍トン
            PhysicalFormatRtTon(strRtTon, astrTmp)
        End If
        strRtTon = "TR"
        '冷凍トン
        PhysicalFormatRtTon(strRtTon, astrTmp)

        '電動機                                                    
        argNum1 = 12
        intModel = 7

        '追加20090419
        Dim aintPs As Short
        Dim aintPd As Short
        Dim aintQvs As Short
        Dim aintRpm As Short
        Dim aintGl As Short
        Dim aintGm As Short
        Dim aintLo As Short
        Dim strFlgHz As String
        Dim strPort As String
        Dim strDiam As String
        Dim blnFlg As Boolean
        'BKW
        aintPs = 16
        aintPd = 17
        aintQvs = 24
        aintRpm = 8
        aintGl = 25
        aintGm = 51
        aintLo = 9
        strFlgHz = "H"
        strPort = gstrPort
        strDiam = gstrDiam
        ' The single machine's power is checked, with Ps 16, Pd 17, Qvs 24 and Lo 9.
        blnFlg = -1
        PhysicalFormatBKW(argNum1, intModel, aintPs, aintPd, aintQvs, aintRpm, aintGl, aintGm, aintLo, strFlgHz, strPort, strDiam, _
         blnFlg, astrTmp)            'BKW

        PhysicalFormatSpace(astrTmp)

        Dim intRows As Short
        '回転数　
        intRows = 15
        argNum1 = 8
        ' When reached from WriteFileResult, gintCycle is 3, so PhysicalFormatRpm takes the K_T_KK
        ' check with diameter, gstrLeng and gstrSeri. The compound report takes the diameter-only
        ' check instead.
        PhysicalFormatRpm(intRows, argNum1, gstrDiam, gstrLeng, astrTmp)
        '追加20090419
        intRows = 153
        argNum1 = 106
        PhysicalFormatRpm(intRows, argNum1, gstrDiam, gstrLeng, astrTmp)
        '回転数　                       

        'Low圧力比  20061025 MSG 定速の差
        intRows = 18
        argNum1 = 9
        ' The single report has one Lo report line: word 18 on row 9 (gdblLoIp).
        PhysicalFormatLo(intRows, argNum1, astrTmp)

        '凝縮温度
        intRows = 21
        argNum1 = 10
        Dim strTcte As String
        strTcte = "Con"
        ' Single passes gstrFlgCutRatioH, while the two-stage reports pass gstrFlgCutRatioL. Only
        ' the "Eva" call reads it.
        PhysicalFormatTcTe(intRows, argNum1, strTcte, gstrSeri, gstrDiam, gstrRef, astrTmp, gstrFlgCutRatioH)

        '蒸発温度                                                        
        intRows = 22
        argNum1 = 11
        strTcte = "Eva"
        PhysicalFormatTcTe(intRows, argNum1, strTcte, gstrSeri, gstrDiam, gstrRef, astrTmp, gstrFlgCutRatioH)

        '過熱度                                                    
        intRows = 23
        argNum1 = 12
        Dim strCon As String
        strCon = "Oth"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)
        '過冷度                                                    
        intRows = 24
        argNum1 = 13
        strCon = "Oth"
        PhysicalFormatDeltaTemp(intRows, argNum1, strCon, astrTmp)

        '断熱圧縮吐出温度
        intRows = 25
        argNum1 = 14
        ' Word 25 on row 14 (gdblTs), the only Ts report line in this report.
        PhysicalFormatTs(intRows, argNum1, astrTmp)

        '油戻し路配管径
        '20130411
        PhysicalFormatToil(gstrDiam, astrTmp)

        '吸込圧力                      
        intRows = 29
        argNum1 = 16
        Dim aintPl As Short
        Dim aintGc As Short
        Dim strObj As String
        aintPl = 17
        ' Ps is row 16 (gdblPs) here, where the two-stage reports use row 49 (gdblPm), so the oil
        ' check compares Pd 17 against the single machine's suction side.
        aintGc = 16
        strObj = "Suc"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, strObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioH)

        '圧縮機後圧力
        intRows = 30
        argNum1 = 17
        aintPl = 17
        aintGc = 16
        strObj = "Dis"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, strObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioH)

        'オイル圧力                      
        intRows = 31
        argNum1 = 18
        aintPl = 17
        aintGc = 16
        strObj = "Oil"
        PhysicalFormatPdPsPoil(intRows, argNum1, aintPl, aintGc, strObj, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, astrTmp, gstrFlgCutRatioH)

        '吸入圧力損失
        intRows = 91
        argNum1 = 19
        PhysicalFormatDropPres(intRows, argNum1, astrTmp)
        '吐出圧力損失                                           
        intRows = 92
        argNum1 = 20
        PhysicalFormatDropPres(intRows, argNum1, astrTmp)

        PhysicalFormatSpace(astrTmp)

        ' 定格体積流量(Qv)
        intRows = 32
        argNum1 = 21
        strCon = "Oth"
        ' Word 32 on row 21 (gdblVth).
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        ' ck=Pm/Psタップ上昇分(%)                            
        intRows = 35
        argNum1 = 22
        strCon = "STD"
        ' Word 35 on row 22, the ratio gdblEv / gdblEv100.
        PhysicalFormatPercent(intRows, argNum1, strCon, astrTmp)

        ' 仮想温度(TdstrFlg)
        intRows = 38
        argNum1 = 23
        ' Word 38 on row 23 (gdblTd), checked with gstrSeri and gstrDiam.
        PhysicalFormatTd(intRows, argNum1, gstrSeri, gstrDiam, astrTmp)

        '別容量

        '体積流量(Qvs)
        intRows = 41
        argNum1 = 24
        strCon = "Oth"
        ' Word 41 on row 24 (gdblQvs), then word 71 on row 90 (gdblQvd). The same two words label
        ' the mass flows on rows 25 and 77 below.
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        '体積流量(Qm)
        intRows = 71
        argNum1 = 90
        strCon = "Oth"
        PhysicalFormatQvol(intRows, argNum1, strCon, astrTmp)

        '質量流量(Gl)
        intRows = 41
        argNum1 = 25
        strCon = "Oth"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        '質量流量(Gm)
        intRows = 71
        argNum1 = 77
        strCon = "Oth"
        PhysicalFormatQwei(intRows, argNum1, strCon, astrTmp)

        '吐出型オイル量(Qjor)
        Select Case gstrSeri
            Case "SCV", "UD/G", "FM", "V", "i", "J"
                ' Word 45 on row 26 (gdblQoilI).
                intRows = 45
                argNum1 = 26
                ' "Inj" is blanked in cycle 3 when gblnFlgInjStop is True.
                strCon = "Inj"
                PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'インジェクション油量(Qjorf)_hc
        End Select

        Select Case gstrSeri
            Case "SCV", "UD/G", "FM", "V", "i", "J"

                Dim astrFlgHz As String
                '吐出型オイル量(Qjor)
                astrFlgHz = Left(gstrDiam, 3)
                If astrFlgHz = "400" Then

                    ' For a "400" prefix: word 142 on row 84, word 145 on row 85 and word 148 on
                    ' row 86. Otherwise word 48 on row 27 (gdblQoilJ).
                    intRows = 142
                    argNum1 = 84
                    strCon = "Tptb"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'タプテ量(Qpotb)_hc()
                    intRows = 145
                    argNum1 = 85
                    strCon = "Main"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '過剰オイル流量(Qjorj)_hc()
                    intRows = 148
                    argNum1 = 86
                    strCon = "Side"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '計量流量(Qjorf)_hc()
                Else

                    intRows = 48
                    argNum1 = 27
                    strCon = "Jor"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'インジェクション油量(Qjorf)_hc()
                End If
        End Select

        Select Case gstrSeri
            Case "SCV"
                'ガスクーリング対応の機種でない？
                If Left(gstrDiam, 3) <> "400" Then
                    '20061122
                    intRows = 51
                    ' Word 51 on row 28 (gdblQoilF), only for SCV without a "400" prefix.
                    argNum1 = 28
                    strCon = "Fsi"
                    PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) 'スリーブオイル流量(Qfsi)_hc
                End If
            Case "UD/G", "FM"
            Case "V", "10S/11S"
            Case "i"
                'SCV***_A_400 or 500 以外は、「スリーブオイル流量」を出力しない()
        End Select

        If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
            'アンモニア対応機種の場合
            'AN?が選択されていたらプロテクト
            intRows = 131
            ' The single report adds word 131 on row 112 (gdblQoilMSH) for ammonia. Unlike
            ' compound, it does not exclude 1290SSC and 1410SSC.
            argNum1 = 112
            strCon = "Jor"
            PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        End If

        'Qtotb
        intRows = 54
        argNum1 = 29
        strCon = "Tot"
        ' Word 54 on row 29 (gdblQoilT). The two-stage reports use word 54 for the row-73 total.
        PhysicalFormatQoil(intRows, argNum1, strCon, astrTmp) '定格油量

        ' 必要油量(Qh)                                      
        intRows = 57
        argNum1 = 30
        strCon = "Oil"
        PhysicalFormatHeat(intRows, argNum1, strCon, astrTmp)

        'SH
        intRows = 78
        argNum1 = 102
        PhysicalFormatSpecificHeat(intRows, argNum1, astrTmp)

        '密度
        intRows = 79
        argNum1 = 103
        PhysicalFormatDensity(intRows, argNum1, astrTmp)


        'aintCycle = 0のサポート
        ResultFormatSupplement(astrTmp)
    End Sub

    '****************************************
    '　結果出力文字列作成(複合用) aintCycle = 0のサポート   2006/10/13
    '****************************************
    Public Sub ResultFormatSupplement(ByRef astrTmp As String)

        '引数　astrTmp  : 結果出力文字列

        Dim argNum1 As Short
        Dim intModel As Short
        Dim intRows As Short
        Dim argString As String
        Dim strPor As String
        Dim strOil As String
        Dim strNotRead As String
        Dim strNotDirect As String
        Dim Flg As Boolean = True

        ' All three conditions must hold. Cycles other than 3 then get word 138 on row 111
        ' (gdblM_Flash) and word 139 on row 118 (gdblM_FlashL); cycle 3 gets word 130 on row 111
        ' only.
        If gstrRef = "AMMONIA" And gintFlgPN46 > 0 Then
            If gblnFlgPN46or = True Then
                'AN?が選択されていたらプロテクト
                If gintCycle <> 3 Then
                    argNum1 = 138  '油比トン
                    intModel = 111
                    PhysicalFormatDimLess(argNum1, intModel, astrTmp)

                    argNum1 = 139  '油比トン
                    intModel = 118
                    PhysicalFormatDimLess(argNum1, intModel, astrTmp)
                Else
                    '油比トン(Qoc/Qot)
                    argNum1 = 130
                    intModel = 111
                    PhysicalFormatDimLess(argNum1, intModel, astrTmp)
                End If
            End If

        End If
        PhysicalFormatSpace(astrTmp)
        '20090612
        argNum1 = 60
        ' Word 60 on row 52, the capacity-to-power ratio, is written for every cycle.
        intModel = 52
        PhysicalFormatDimLess(argNum1, intModel, astrTmp)

        ' Torque block, written when gintFlgKtrq is above zero. PhysicalFormatTorque and
        ' PhysicalFormatGD2 show values at or below zero as "-".
        If gintFlgKtrq > 0 Then
            PhysicalFormatSpace(astrTmp)
            ' Word 151 on row 104 (gdblKtrq). PhysicalFormatTorque blanks zero or negative
            ' columns.
            intModel = 151
            argNum1 = 104
            PhysicalFormatTorque(intModel, argNum1, astrTmp) '軸トルク

            '吐出圧力(Prp)
            Dim aintPd1 As Short
            Dim aintPs1 As Short
            Dim strYY As String
            intModel = 29
            ' Word 29 on row 108 (gdblKtrqPs) and word 30 on row 109 (gdblKtrqPd) go through the
            ' pressure formatter with Pd row 17 and Ps row 16.
            argNum1 = 108
            aintPd1 = 17
            aintPs1 = 16
            ' Three spaces match no argObj case, so these pressure rows are converted and printed
            ' with no limit check or asterisk.
            strYY = "   "
            PhysicalFormatPdPsPoil(intModel, argNum1, aintPd1, aintPs1, strYY, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, _
                                   astrTmp, gstrFlgCutRatioH)
            '吸入圧力(Ppr)
            intModel = 30
            argNum1 = 109
            aintPd1 = 17
            aintPs1 = 16
            strYY = "   "
            PhysicalFormatPdPsPoil(intModel, argNum1, aintPd1, aintPs1, strYY, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, _
                                   astrTmp, gstrFlgCutRatioH)
            ' The row-110 (gdblKtrqPm) line is written only for compound.
            If gintCycle = 1 Then
                intModel = 66
                argNum1 = 110
                aintPd1 = 17
                aintPs1 = 16
                strYY = "   "
                PhysicalFormatPdPsPoil(intModel, argNum1, aintPd1, aintPs1, strYY, gstrSeri, gstrDiam, gstrRef, gstrLeng, gstrPort, _
                                       astrTmp, gstrFlgCutRatioH)
            End If

            ' Message 137 is written when gintFlgKtrq is exactly 2; any other positive value
            ' writes 136.
            If gintFlgKtrq = 2 Then
                intModel = 137
                PhysicalFormatMsg(intModel, astrTmp)
            Else
                intModel = 136
                PhysicalFormatMsg(intModel, astrTmp)
            End If


            Dim strTmpStr As String
            ' Only the first eight characters of gstrModel_name are compared, so longer names with
            ' that prefix match too.
            strTmpStr = Left(gstrModel_name, 8)
            ' Caption 199 is used for SI and 152 otherwise. For this model prefix with gintFlgKtrq
            ' = 1, the value row is 0 instead of 105.
            If strTmpStr = "4032XLLL" Then
                If gintFlgKtrq = 1 Then
                    If gstrUnitSystem = "SI" Then
                        intModel = 199
                        intRows = 0
                        PhysicalFormatGD2(intModel, intRows, astrTmp)
                    Else
                        intModel = 152
                        intRows = 0
                        PhysicalFormatGD2(intModel, intRows, astrTmp)
                    End If
                Else
                    If gstrUnitSystem = "SI" Then
                        intModel = 199
                        intRows = 105
                        PhysicalFormatGD2(intModel, intRows, astrTmp)
                    Else
                        intModel = 152
                        intRows = 105
                        PhysicalFormatGD2(intModel, intRows, astrTmp)
                    End If
                End If
            Else
                If gstrUnitSystem = "SI" Then
                    intModel = 199
                    intRows = 105
                    PhysicalFormatGD2(intModel, intRows, astrTmp)
                Else
                    intModel = 152
                    intRows = 105
                    PhysicalFormatGD2(intModel, intRows, astrTmp)
                End If
            End If
        End If

        ' Ev（％）
        If gstrFlgEv = "Y" Then
            PhysicalFormatSpace(astrTmp)
            ' A gstrFlgEv of "Y" prints word 88 on row 47 (gdblEv). "YY" instead prints rows 61
            ' and 62 below. One string cannot hold both values, so at most one block runs.
            argNum1 = 88
            intModel = 47
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

        End If
        '20090828
        '発電保護用Ev(足×足)
        If gstrFlgEv = "YY" Then
            ' Word 89 on row 61 (gdblEVPH) and word 90 on row 62 (gdblEVPL), after a blank
            ' separator.
            PhysicalFormatSpace(astrTmp)
            argNum1 = 89
            intModel = 61
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

            argNum1 = 90
            intModel = 62
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)
        End If
        '凝縮熱量（kW)
        If gstrFlgEad = "Y" Then
            ' gstrFlgEad "Y" prints word 86 on row 1 (gdblEad). "YY" adds a separator and then
            ' rows 1, 95 (gdblEadH) and 2 (gdblEadL).
            argNum1 = 86
            intModel = 1
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

        End If
        '発電保護用Ev(足／足)
        If gstrFlgEad = "YY" Then
            PhysicalFormatSpace(astrTmp)
            argNum1 = 86
            intModel = 1
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

            argNum1 = 105
            intModel = 95
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

            argNum1 = 106
            intModel = 2
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

        End If
        '軸動力（kW)
        If gstrFlgEis = "Y" Then
            ' gstrFlgEis follows the same pattern: "Y" gives word 87 on row 3 (gdblEis), and "YY"
            ' adds rows 96 (gdblEisH) and 4 (gdblEisL).
            argNum1 = 87
            intModel = 3
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

        End If
        '発電保護用Ev(足／足)
        If gstrFlgEis = "YY" Then
            PhysicalFormatSpace(astrTmp)
            argNum1 = 87
            intModel = 3
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

            argNum1 = 107
            intModel = 96
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

            argNum1 = 108
            intModel = 4
            argString = "STD"

            PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)
        End If
        'マッピングのTcMAX
        If gstrFlgLgc = "Y" Then
            ' Either way a separator comes first. "Y" writes message 62 and word 23 on row 37
            ' (gdblShIn); anything else writes message 63 only.
            PhysicalFormatSpace(astrTmp)
            argNum1 = 62
            PhysicalFormatMsg(argNum1, astrTmp)

            argNum1 = 23
            intModel = 37
            strOil = "Oth"
            PhysicalFormatDeltaTemp(argNum1, intModel, strOil, astrTmp)
        Else
            'clc追加
            PhysicalFormatSpace(astrTmp)
            argNum1 = 63
            PhysicalFormatMsg(argNum1, astrTmp)
        End If

        '潤滑オイル
        PhysicalFormatSpace(astrTmp)
        'LeveｌOver
        If gstrFlgOCW = "Y" Then
            ' These flags only add message text: 93 for gstrFlgOCW and 94 for gstrFlgOCT, with no
            ' data report lines.
            argNum1 = 93
            PhysicalFormatMsg(argNum1, astrTmp)

        End If
        'ボリューム比オーバー
        If gstrFlgOCT = "Y" Then
            argNum1 = 94
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        ' 再計算次ループへ
        If gstrFlgOCD = "Y" Then
            ' Message 73, then row 93 (gdblQvmOcd) and row 48 (gdblGmOcd) under word 70. Cycle 3
            ' also repeats the Tm and Pm report lines first.
            argNum1 = 73
            PhysicalFormatMsg(argNum1, astrTmp)

            ' Cycle 3 uses "Ele" for every row, so its mass-flow row skips ProtectZeroErr; cycles
            ' 1 and 2 pass "Oth" and "Int", which both go through it.
            Select Case gintCycle
                Case 1, 2 '20151014左列の場合      2015.ver2
                    '体積流量(Qv)
                    argNum1 = 70
                    intModel = 93
                    strNotDirect = "Oth"
                    PhysicalFormatQvol(argNum1, intModel, strNotDirect, astrTmp)
                    '質量流量(Gm)
                    argNum1 = 70
                    intModel = 48
                    strNotRead = "Int"
                    PhysicalFormatQwei(argNum1, intModel, strNotRead, astrTmp)
                Case 3
                    'Tm=Ta                          
                    PhysicalFormatTm(astrTmp)
                    ''Pm=Pm                        
                    argString = "Ele"
                    PhysicalFormatPm(argString, astrTmp)
                    ''体積流量(Qv)
                    argNum1 = 70
                    intModel = 93
                    argString = "Ele"
                    PhysicalFormatQvol(argNum1, intModel, argString, astrTmp)
                    '質量流量(Gm)
                    argNum1 = 70
                    intModel = 48
                    argString = "Ele"
                    PhysicalFormatQwei(argNum1, intModel, argString, astrTmp)
            End Select

        End If
        'インジェクション
        If gstrFlgOCA = "Y" Then
            ' Message 76, then word 77 on row 38 (gdblShh), word 70 on row 54 (gdblQla) and word
            ' 70 on row 53 (gdblGa). All three use "Aqu", so they are blanked where Td is below Tc
            ' plus Shh.
            argNum1 = 76
            PhysicalFormatMsg(argNum1, astrTmp)
            '仮想温度(Ta)
            argNum1 = 77
            intModel = 38
            argString = "Aqu"
            PhysicalFormatDeltaTemp(argNum1, intModel, argString, astrTmp)
            '仮想投入型オイル量(Qjort)_lc
            argNum1 = 70
            intModel = 54
            argString = "Aqu"
            PhysicalFormatQoil(argNum1, intModel, argString, astrTmp)
            '仮想型オイル量(Qjor)_lc
            argNum1 = 70
            intModel = 53
            argString = "Aqu"
            PhysicalFormatQwei(argNum1, intModel, argString, astrTmp)

            If gblnFlgAquaWithWater = True Then
                'SchAv  Aquaの油量0の時   2015.ver3
                argNum1 = 93
                ' The same message 93 that gstrFlgOCW writes can appear here as well, so the
                ' report may carry it twice.
                PhysicalFormatMsg(argNum1, astrTmp)
            End If
        End If
        'ガスクーリング
        If gstrFlgLsc = "Y" Then
            ' A "Y" writes the gas-cooling block: row 92 (gdblQvmLsc), row 42 (gdblGmLsc) and word
            ' 72 on row 76 (gdblEhr). Cycle 3 adds Tm, Pm and the Shm and Scm rows.
            PhysicalFormatSpace(astrTmp)

            Select Case gintCycle
                Case 1, 2   '20151014左列の場合      2015.ver2
                    argNum1 = 104
                    PhysicalFormatMsg(argNum1, astrTmp)
                    argNum1 = 70
                    intModel = 92
                    strNotDirect = "Oth"
                    PhysicalFormatQvol(argNum1, intModel, strNotDirect, astrTmp)
                    argNum1 = 70
                    intModel = 42
                    strNotRead = "Int"
                    PhysicalFormatQwei(argNum1, intModel, strNotRead, astrTmp)
                    ' EHR
                    argNum1 = 72
                    intModel = 76
                    strNotDirect = "EHR"
                    PhysicalFormatHeat(argNum1, intModel, strNotDirect, astrTmp)
                Case 3
                    'Ta　
                    argNum1 = 64
                    PhysicalFormatMsg(argNum1, astrTmp)
                    'Tm=Ta                                                       '
                    PhysicalFormatTm(astrTmp)
                    ''Pm=Pm                        
                    argString = "Ele"
                    PhysicalFormatPm(argString, astrTmp)
                    '20090713
                    argNum1 = 67
                    intModel = 39
                    argString = "Ele"
                    PhysicalFormatDeltaTemp(argNum1, intModel, argString, astrTmp)
                    argNum1 = 68
                    intModel = 40
                    argString = "Ele"
                    PhysicalFormatDeltaTemp(argNum1, intModel, argString, astrTmp)
                    '体積流量(Qv)
                    argNum1 = 70
                    intModel = 92
                    argString = "Ele"
                    PhysicalFormatQvol(argNum1, intModel, argString, astrTmp)
                    '質量流量(Gm)
                    argNum1 = 70
                    intModel = 42
                    argString = "Ele"
                    PhysicalFormatQwei(argNum1, intModel, argString, astrTmp)
                    ' EHR
                    argNum1 = 72
                    intModel = 76
                    argString = "Ele"
                    PhysicalFormatHeat(argNum1, intModel, argString, astrTmp)
            End Select
        Else
            '20100531
            If gintCycle = 1 Or gintCycle = 2 Then
                ' Without the flag, cycles 1 and 2 write a separator and message 141; cycle 3
                ' writes nothing here.
                PhysicalFormatSpace(astrTmp)
                argNum1 = 141
                PhysicalFormatMsg(argNum1, astrTmp)
            End If
        End If
        'インジェクション温度(Tjin)  配管温度 kaigo20091106
        If gdblSL > 0 Then
            ' gdblSL above zero writes message 74 and the block for rows 94 (gdblQvmSl), 43
            ' (gdblGmSl) and word 75 on row 41 (gdblSL).
            PhysicalFormatSpace(astrTmp)
            argNum1 = 74
            PhysicalFormatMsg(argNum1, astrTmp)

            '体積流量(Qjinvs)= 体積流量(Qjinv) 
            Select Case gintCycle
                Case 1, 2   '20151014左列の場合      2015.ver2
                    argNum1 = 70
                    intModel = 94
                    strNotDirect = "Oth"
                    PhysicalFormatQvol(argNum1, intModel, strNotDirect, astrTmp)
                    '質量流量(Gm)
                    argNum1 = 70
                    intModel = 43
                    strNotRead = "Int"
                    PhysicalFormatQwei(argNum1, intModel, strNotRead, astrTmp)
                    ' EHR
                    argNum1 = 75
                    intModel = 41
                    strNotDirect = "EHR"
                    PhysicalFormatHeat(argNum1, intModel, strNotDirect, astrTmp)
                Case 3
                    PhysicalFormatTm(astrTmp)
                    ''Pm=Pm                        
                    argString = "Ele"
                    PhysicalFormatPm(argString, astrTmp)
                    '体積流量(Qv)
                    argNum1 = 70
                    intModel = 94
                    argString = "Ele"
                    PhysicalFormatQvol(argNum1, intModel, argString, astrTmp)
                    '質量流量(Gm)
                    argNum1 = 70
                    intModel = 43
                    argString = "Ele"
                    PhysicalFormatQwei(argNum1, intModel, argString, astrTmp)
                    ' EHR
                    argNum1 = 75
                    intModel = 41
                    argString = "Ele"
                    PhysicalFormatHeat(argNum1, intModel, argString, astrTmp)
            End Select
        End If

        '部品変更による能力補正（HP）
        If gdblEvFH <> 1 Or gdblBkwFH <> 1 Or gdblEvFL <> 1 Or gdblBkwFL <> 1 Then
            'indimode in ON
            If gblnFlgFacIndi = True Then
                ' The block runs when any of the four part-change factors differs from 1 and
                ' gblnFlgFacIndi is True. A factor of exactly 1 for all four skips it.
                PhysicalFormatSpace(astrTmp)
                argNum1 = 126 '1=Qsc_med(1)='<<部品変更による能力補正（HP）>>
                PhysicalFormatMsg(argNum1, astrTmp)

                Select Case gintCycle
                    Case 1, 2 '20151014左列の場合      2015.ver2
                        '効率変更率, 0, H モード, dDCL/dLr
                        argNum1 = 119
                        intModel = 57
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        '効率変更率, 0, H モード, dCOP/dLr
                        argNum1 = 120
                        intModel = 59
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        '効率変更率, 0, H モード, dBKW/dLr
                        argNum1 = 121
                        intModel = 58
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        '効率変更率, 0, H モード, dMAX_BKW/dLr
                        argNum1 = 122
                        intModel = 60
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)
                    Case 3
                        ' Cycle 3 prints only words 123 and 124, on rows 57 (gdblEvFH) and 59
                        ' (gdblBkwFH).
                        argNum1 = 123
                        intModel = 57
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        argNum1 = 124 'A = (dCOP/dLr) B =
                        intModel = 59
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)
                End Select
            End If
        End If

        '部品変更による能力補正（LP）
        If gdblInjFH <> 1 Or gdblJorFH <> 1 Or gdblInjFL <> 1 Or gdblJorFL <> 1 Then
            'indimode in ON
            If gblnFlgFacIndi = True Then
                ' Same rule for the injection and Jor factors, rows 114 to 117. Cycles 1 and 2 get
                ' words 159 to 162; cycle 3 gets words 163 and 164 on rows 114 and 116.
                PhysicalFormatSpace(astrTmp)
                argNum1 = 132 '1=Qsc_med(1)='<<部品変更による能力補正（LP）>>
                PhysicalFormatMsg(argNum1, astrTmp)

                Select Case gintCycle
                    Case 1, 2 '20151014左列の場合      2015.ver2
                        argNum1 = 159
                        intModel = 114
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        argNum1 = 160
                        intModel = 116
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        argNum1 = 161
                        intModel = 115
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        argNum1 = 162
                        intModel = 117
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)
                    Case 3
                        argNum1 = 163
                        intModel = 114
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)

                        argNum1 = 164
                        intModel = 116
                        argString = "Special"
                        PhysicalFormatPercent(argNum1, intModel, argString, astrTmp)
                End Select
            End If
        End If
        Select Case gintCycle
            Case 1, 2 '20151014左列の場合      2015.ver2
                If gblnFlgShortCutRotor = True Then
                    'True:カットロータ
                    PhysicalFormatSpace(astrTmp)
                    ' In cycles 1 and 2, message 190 comes before the cut rows. Word 187 on row
                    ' 128 and word 186 on row 129 appear only for non-zero flags.
                    argNum1 = 190
                    PhysicalFormatMsg(argNum1, astrTmp)

                    ' The flag is a String compared with 0, converted to a number under Option
                    ' Strict Off: "0" hides the row, and non-numeric text throws.
                    If gstrFlgCutRatioH <> 0 Then
                        argNum1 = 187
                        intModel = 128
                        PhysicalFormatCut(argNum1, intModel, astrTmp)
                    End If
                    If gstrFlgCutRatioL <> 0 Then
                        argNum1 = 186
                        intModel = 129
                        PhysicalFormatCut(argNum1, intModel, astrTmp)
                    End If
                End If

            Case 3
                If gblnFlgShortCutRotor = True Then
                    'True:カットロータ
                    If gstrFlgCutRatioH <> 0 Then
                        ' In cycle 3, the separator and message 190 sit inside the high-side test,
                        ' so with a zero flag nothing of this block is written.
                        PhysicalFormatSpace(astrTmp)
                        argNum1 = 190
                        PhysicalFormatMsg(argNum1, astrTmp)
                        'Cut比率
                        argNum1 = 189
                        intModel = 128
                        PhysicalFormatCut(argNum1, intModel, astrTmp)
                    End If
                End If
        End Select

        'Qsum=Qth,,,
        If gstrFlgAnyVi = "Y" Then
            ' Word 83 on row 44 (gdblViNomi), then message 98.
            PhysicalFormatSpace(astrTmp)
            argNum1 = 83
            intModel = 44
            PhysicalFormatDimLess(argNum1, intModel, astrTmp)
            'vi=vs/vdです
            argNum1 = 98
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        PhysicalFormatSpace(astrTmp)
        '熱量絞りON
        Select Case gintCycle
            Case 1, 2 '20151014左列の場合      2015.ver2

                ' ElseIf gives message 95 at most once, even when both sides are SCV with a "400"
                ' prefix. Cycle 3 tests only the high side.
                If gstrSeri = "SCV" And Left(gstrDiam, 3) = "400" Then
                    argNum1 = 95
                    PhysicalFormatMsg(argNum1, astrTmp)
                ElseIf gstrSeriL = "SCV" And Left(gstrDiamL, 3) = "400" Then
                    argNum1 = 95
                    PhysicalFormatMsg(argNum1, astrTmp)
                End If

            Case 3
                If gstrSeri = "SCV" And Left(gstrDiam, 3) = "400" Then
                    argNum1 = 95
                    PhysicalFormatMsg(argNum1, astrTmp)
                End If

        End Select

        'Rejuv type
        If gstrSeri = "10S/11S" Or gstrSeri = "C" And (gstrDiam = "1290SSC" Or gstrDiam = "1410SSC") Then
            '20090528 Rejuv type
            argString = gstrFlgType
            ' The enclosing test groups as "10S/11S", or "C" together with 1290SSC or 1410SSC,
            ' because And binds tighter than Or. Inside it, gstrFlgType "O" or "F" writes message
            ' 113, and "H" leads to the motor and jacket messages.
            If argString = "O" Or argString = "F" Then
                '20090608
                argNum1 = 113
                PhysicalFormatMsg(argNum1, astrTmp)
            ElseIf argString = "H" Then

                ' Motors "22H", "27H" and "37H" map to messages 133, 134 and 135. Any other value
                ' writes none but still continues to the jacket test.
                strPor = gstrFlgMotor
                If strPor = "22H" Then
                    argNum1 = 133
                    PhysicalFormatMsg(argNum1, astrTmp)
                ElseIf strPor = "27H" Then
                    argNum1 = 134
                    PhysicalFormatMsg(argNum1, astrTmp)
                ElseIf strPor = "37H" Then
                    argNum1 = 135
                    PhysicalFormatMsg(argNum1, astrTmp)
                Else

                End If

                ' Jackets "W", "H" and "D" map to messages 114, 115 and 116. Only "D" can add data
                ' report lines.
                strPor = gstrFlgJacket
                If strPor = "W" Then
                    argNum1 = 114
                    PhysicalFormatMsg(argNum1, astrTmp)
                ElseIf strPor = "H" Then
                    argNum1 = 115
                    PhysicalFormatMsg(argNum1, astrTmp)
                ElseIf strPor = "D" Then
                    argNum1 = 116
                    PhysicalFormatMsg(argNum1, astrTmp)

                    '＊C****** ******(1132:C & Diam = 1290SSC or 1410SSC)
                    If gstrSeri = "C" And (gstrDiam = "1290SSC" Or gstrDiam = "1410SSC") Then '20101012
                        ' Here intModel holds the word and intRows the row: word 70 on rows 97
                        ' (gdblQvmJctd) and 98 (gdblGmJctd), and word 72 on row 99 (gdblJhr).
                        intModel = 70
                        intRows = 97
                        argString = "Oth"
                        PhysicalFormatQvol(intModel, intRows, argString, astrTmp)
                        intModel = 70
                        intRows = 98
                        argString = "Int"
                        PhysicalFormatQwei(intModel, intRows, argString, astrTmp)
                        intModel = 72
                        intRows = 99
                        argString = "EHR"
                        PhysicalFormatHeat(intModel, intRows, argString, astrTmp)
                    End If
                Else
                    'Free
                End If

            Else
            End If
        Else
        End If


        'インジェクションストップ
        If gblnFlgInjStop = True Then
            ' The injection-stop message differs by cycle: 109 for cycles 1 and 2, and 80 for
            ' cycle 3.
            Select Case gintCycle
                Case 1, 2 '20151014左列の場合      2015.ver2
                    argNum1 = 109
                    PhysicalFormatMsg(argNum1, astrTmp)
                Case 3
                    argNum1 = 80
                    PhysicalFormatMsg(argNum1, astrTmp)
            End Select
        End If
        ' Message 110 for the low-side stop is written in any cycle.
        If gblnFlgInjStopL = True Then
            'インジェクションストップLP
            argNum1 = 110
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        'ProtCheckResultIn
        If gblnFlgProtIn = False Then
            ' Messages 81 and 82 appear when the input or output checks are off.
            argNum1 = 81
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        'ProtCheckResultOut
        If gblnFlgProtOut = False Then
            argNum1 = 82
            PhysicalFormatMsg(argNum1, astrTmp)
        End If

        'Rejuv type Old UDG
        If gstrFlgOldUDG = "Y" Then         '20100625
            '古い機種はR134aのみ
            Select Case gintCycle
                ' The old-model message is 84 in cycles 1 and 3 and 117 in cycle 2. The low-side
                ' message 118 needs cycle 2.
                Case 1, 3
                    argNum1 = 84
                    PhysicalFormatMsg(argNum1, astrTmp)
                Case 2
                    argNum1 = 117
                    PhysicalFormatMsg(argNum1, astrTmp)
            End Select
        End If
        If gstrFlgOldUDGL = "Y" And gintCycle = 2 Then         '20100625
            '古い機種はR134aのみ
            argNum1 = 118
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        ''ReciprocationK冷媒アンモニア対応
        If gstrRef = "AMMONIA" Then
            Select Case gintFlgPN46
                Case 0
                    ' gintFlgPN46 0 gives message 156; 1 gives 158, 157 and 166; any other value
                    ' gives 158 with 192 for 1290SSC or 1410SSC, or else 158, 193 and 166.
                    argNum1 = 156
                    PhysicalFormatMsg(argNum1, astrTmp)
                Case 1
                    argNum1 = 158
                    PhysicalFormatMsg(argNum1, astrTmp)
                    argNum1 = 157
                    PhysicalFormatMsg(argNum1, astrTmp)
                    argNum1 = 166
                    PhysicalFormatMsg(argNum1, astrTmp)
                Case Else
                    If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
                        argNum1 = 158
                        PhysicalFormatMsg(argNum1, astrTmp)
                        argNum1 = 192
                        PhysicalFormatMsg(argNum1, astrTmp)
                    Else
                        argNum1 = 158
                        PhysicalFormatMsg(argNum1, astrTmp)
                        argNum1 = 193
                        PhysicalFormatMsg(argNum1, astrTmp)
                        argNum1 = 166
                        PhysicalFormatMsg(argNum1, astrTmp)
                    End If
            End Select
            'PN46
            argNum1 = 96
            ' Message 96 follows every ammonia run, after the gintFlgPN46 messages.
            PhysicalFormatMsg(argNum1, astrTmp)
        End If

        strOil = gstrSeri
        ' For series "J": message 194 needs gblnOptBooster with a non-ammonia refrigerant. The
        ' blocks below add 200 for ammonia with gintFlgPN46 = 2 and 201 for CO2.
        If strOil = "J" Then
            'インジェクションポート
            If gblnOptBooster = True Then
                strPor = gstrRef
                If strPor = "AMMONIA" Then
                    'Nothing
                Else
                    argNum1 = 194
                    PhysicalFormatMsg(argNum1, astrTmp)
                End If
            End If 'If gblnOptBooster = True Then
        Else
            'No Information!
        End If

        strOil = gstrSeri
        If strOil = "J" Then
            'インジェクションポート
            If gstrRef = "AMMONIA" Then
                If gintFlgPN46 = 2 Then
                    'ガスインジェクションブースター暫定対応　--- インジインダイレクト
                    'インジェクションポート

                    argNum1 = 200
                    PhysicalFormatMsg(argNum1, astrTmp)
                End If
            Else
                'No Information!
            End If
        Else
            'No Information!
        End If

        strOil = gstrSeri
        If strOil = "J" Then
            'インジェクションポート
            If gstrRef = "CO2" Then
                argNum1 = 201
                PhysicalFormatMsg(argNum1, astrTmp)
            Else
            End If
        Else
            'No Information!
        End If
        'ＨＣ専用メッセージ
        If gstrSeri = "UD/G" Or gstrSeriL = "UD/G" Then
            'ブースター機種 "HC対応非対応" "HC機種非対応"
            argNum1 = 197 '←文章 0= HC機種で出力仕様特殊の場合のみ選択されるMSG
            ' Message 197 is written when either side's series is "UD/G".
            PhysicalFormatMsg(argNum1, astrTmp)

        End If
        If gstrSeri = "SCV" Or gstrSeriL = "SCV" Then
            ' This compares whole diameter strings with "400", unlike the three-character prefix
            ' tests elsewhere, so only a diameter of exactly "400" on either side writes message
            ' 202.
            If gstrDiam = "400" Or gstrDiamL = "400" Then
                '"HC対応非対応"
                argNum1 = 202 '←文章 0= HC機種で出力仕様特殊の場合のみ選択されるMSG
                PhysicalFormatMsg(argNum1, astrTmp)
            Else

            End If

        Else
            'No Information!
        End If

        'OCA == y
        If gstrFlgOCA = "Y" Then
            'メカブーでしか出力されない         20101009
            argNum1 = 198   '←文章 1='インジェクション用プロテクション' 必要時に出力
            ' Message 198 is written for every gstrFlgOCA of "Y", in addition to the OCA data
            ' block earlier.
            PhysicalFormatMsg(argNum1, astrTmp)
        End If

        '再計算対応メッセージ
        If gstrRef = "R134a" Then
            strOil = gstrFlgOil
            ' For R134a, oil "EO" writes message 100 and "MO" writes 99. Other oil codes write
            ' nothing.
            If strOil = "EO" Then
                argNum1 = 100
                PhysicalFormatMsg(argNum1, astrTmp)
            ElseIf strOil = "MO" Then
                argNum1 = 99
                PhysicalFormatMsg(argNum1, astrTmp)
            Else
            End If
        End If
        ' Series "i" and refrigerant "DME" each add one fixed message, 168 and 169.
        If gstrSeri = "i" Then
            argNum1 = 168
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        If gstrRef = "DME" Then
            'UD DME対応
            argNum1 = 169
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        '旧デフォルト
        If gstrRef = "R134a" Then
            Select Case gstrSeri
                Case "SCV", "UD/G", "FM", "C", "10S/11S"
                    ' For R134a on these series, excluding 1290SSC and 1410SSC, gblnFlgOldR134a
                    ' picks message 171 over 170.
                    If (gstrDiam = "1290SSC" Or gstrDiam = "1410SSC") Then
                    Else
                        If gblnFlgOldR134a = True Then
                            argNum1 = 171
                            PhysicalFormatMsg(argNum1, astrTmp)
                        Else
                            argNum1 = 170
                            PhysicalFormatMsg(argNum1, astrTmp)
                        End If
                    End If
                Case Else
            End Select
        End If
        If gstrRef = "R404A" Or gstrRef = "R507A" Then
            ' For R404A or R507A, only compound runs with 1290SSC or 1410SSC get a message: 173
            ' when gblnFlgOldR404AR507A is True, otherwise 172.
            If gintCycle = 1 Then
                If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
                    If gblnFlgOldR404AR507A = True Then
                        '20110614
                        argNum1 = 173
                        PhysicalFormatMsg(argNum1, astrTmp)
                    Else
                        argNum1 = 172
                        PhysicalFormatMsg(argNum1, astrTmp)
                    End If
                End If
            End If
        End If
        'RefPropエラー
        If gblnFlgRefRef = True Then
            ' Message 85 is written when gblnFlgRefRef is True. The FlgRefprop test below may add
            ' one more message for a non-CO2 refrigerant.
            argNum1 = 85
            PhysicalFormatMsg(argNum1, astrTmp)

        End If
        If gobjRefrigerant.FlgRefprop = True And gstrRef <> "CO2" Then
            ' Only the values 601, 700 and 800 map to a message. Any other gintRefpropVer writes
            ' none.
            If gintRefpropVer = 601 Then
                argNum1 = 167     'MSG ver.6.1
                PhysicalFormatMsg(argNum1, astrTmp)
            ElseIf gintRefpropVer = 700 Then
                argNum1 = 188     'MSG ver.7.0
                PhysicalFormatMsg(argNum1, astrTmp)
            ElseIf gintRefpropVer = 800 Then
                argNum1 = 195     'MSG ver.8.0
                PhysicalFormatMsg(argNum1, astrTmp)
            Else
            End If
        End If
        ' Message 61 needs output checks on, the edition codes tested below, and gblnFlgErrGBL
        ' True. In this module only the BKW, Pm and Td formatters set that flag.
        If gblnFlgProtOut = True Then
            If Mid(Common.basGlobal.gstrEdition, 16, 4) = "Umyk" Then
                If Mid(Common.basGlobal.gstrEdition, 11, 4) = "Pjpn" Or Mid(Common.basGlobal.gstrEdition, 11, 4) = "Plab" Then
                    '非保証の場合以下メッセージを表示する      '20061124
                    If gblnFlgErrGBL = False Then
                    Else
                        If gblnFlgErrGBL = Flg Then
                            argNum1 = 61
                            PhysicalFormatMsg(argNum1, astrTmp)
                        End If
                    End If
                End If
            End If
        End If
        Select Case gintCycle
            Case 1, 2 '20151014左列の場合      2015.ver2

                ' The warning text comes from the compound form for cycles 1 and 2 and from the
                ' single form for cycle 3; any other cycle writes none.
                PhysicalFormatMsg_Warning(frmComp_1.txtWarning, astrTmp)  'ワーニングメッセージ

            Case 3
                PhysicalFormatMsg_Warning(frmSing_1.txtWarning, astrTmp)
        End Select
        ' Characters 11 to 14 of gstrEdition equal to "Plab" add message 191 just before the
        ' closing block.
        If Mid(Common.basGlobal.gstrEdition, 11, 4) = "Plab" Then
            argNum1 = 191
            PhysicalFormatMsg(argNum1, astrTmp)
        End If
        ' Every report ends with a separator, message 203 and a final separator, whatever flags
        ' are set.
        PhysicalFormatSpace(astrTmp)
        argNum1 = 203
        PhysicalFormatMsg(argNum1, astrTmp)
        PhysicalFormatSpace(astrTmp)
    End Sub

    '****************************************
    '　結果を保存するための文字列の作成
    '        改行を含む変数の場合はタブをつけ足す
    '****************************************
    Public Function ResultTabCRLF(ByRef argTmpStr As String, ByRef argStrItem As String, ByRef argStrUnit As String, ByRef argStrNum As String) As String

        '引数 argTmpStr  : 前の結果文字列
        '　　 argStrItem : 項目文字列        
        '         argStrUnit : 単位文字列
        '         argStrNum : 数値     

        Dim strTmp As String

        ' In Visual Basic a Nothing string also compares equal to "", so either starts the report
        ' with no leading CRLF. Any other previous text gets one CRLF before the new report line,
        ' and the report never ends in a CRLF.
        If argTmpStr = "" Then
            strTmp = ""
        Else
            strTmp = (argTmpStr & vbCrLf) '20120807
        End If

        ' This adds two tabs of its own plus any tabs already inside argStrNum. For item "A", unit
        ' "[kW]" and values "1 tab 2", the appended text is "A tab [kW] tab 1 tab 2".
        ResultTabCRLF = strTmp & argStrItem & vbTab & argStrUnit & vbTab & argStrNum
    End Function

    '----------------------------------------------------------------------------
    '機能：プロテクトがかかっていることを示す*付加する 
    '
    '引数：(i/o)avarNum As Variant　対象数値　　　value
    '
    '機能説明 
    '     （１）プロテクトの判定がTRUEの場合、プロテクトがかかっていることを示す*付加する
    '
    '備考 
    '
    '履歴  2006/8/18
    '---------------------------------------------------------------------------- 
    Public Function AddAsterisk(ByRef avarNum As Object)

        ' With Option Strict Off, & turns a number into text before appending, so 12.3 becomes
        ' "12.3*". With no declared return type, the string comes back as Object. AddFormatTab
        ' later strips the "*" to round and then puts it back.
        AddAsterisk = avarNum & "*" '20150529

    End Function

    '----------------------------------------------------------------------------
    '機能：Null文字返す
    '
    '引数：なし
    '
    '機能説明 
    '     （１）null返す
    '
    '備考 
    '
    '履歴  2006/8/18
    '
    '---------------------------------------------------------------------------- 
    Public Function PutNull()

        ' "-" is the only text AddFormatTab passes through without CDbl, so blanking must use
        ' exactly this value and come after any marking. A "-*" would reach CDbl as "-" and throw.
        PutNull = "-"

    End Function


    '****************************************
    '　"result.txt"ファイル出力
    '****************************************
    Public Sub WriteFileResult()

        Dim strTmp As String

        ' The report is built in memory and written in one step below. A gintCycle outside 1 to 3
        ' leaves it empty, and the file then holds only the "IS" header.
        strTmp = ""


        ' The cycle picks exactly one builder. Each builder ends with ResultFormatSupplement, so
        ' the common flag and message block is written once per report.
        Select Case gintCycle

            Case 1  'Compound

                '結果出力文字列作成(compound用)     2006/10/14
                ResultFormatCompound(strTmp)

            Case 2  'separate

                '結果出力文字列作成(separate用)     2006/10/14
                ResultFormatSeparate(strTmp)

            Case 3  'single

                '結果出力文字列作成(single用)      2006/10/14
                ResultFormatSingle(strTmp)

        End Select

        Dim FF As Short
        Dim strPath As String

        'カレントディレクトリの取得
        Common.basCommon.GetAppPath()

        ' FreeFile returns the next unused file number. It must be taken right before FileOpen so
        ' no other open file holds it.
        FF = FreeFile()

        ' The name is relative, so it resolves against the process working directory.
        ' OpenMode.Output replaces any existing contents.
        FileOpen(FF, "datasres.tmp", OpenMode.Output)

        ' The first line is "IS", followed by the report; PrintLine adds a final line break.
        PrintLine(FF, "IS" & vbCrLf & strTmp)

        ' FileClose releases the number and flushes the text, so the file is complete once this
        ' returns.
        FileClose(FF)
    End Sub

    ''' <summary>
    ''' Writes the warning text as one item. Each CRLF inside it becomes tab, tab, CRLF, so every
    ''' warning line gets the two empty columns; ResultTabCRLF adds them to the last line. Example:
    ''' "A" CRLF "B" becomes "A" tab tab CRLF "B" tab tab.
    ''' </summary>
    Public Sub PhysicalFormatMsg_Warning(ByRef aobjTextBox As System.Windows.Forms.TextBox, ByRef astrTmp As String)

        Dim strItem As String
        Dim strNum As String
        Dim strUnit As String

        strItem = aobjTextBox.Text.Replace(vbCrLf, vbTab & vbTab & vbCrLf)
        strUnit = ""
        strNum = ""
        astrTmp = ResultTabCRLF(astrTmp, strItem, strUnit, strNum)


    End Sub

    '****************************************
    '　フォーマット：物理量    Nm
    '****************************************
    Public Sub PhysicalFormatTorque(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  astrTmp   : 文字列　 　　　　　　　　　　　　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strTorqueIndi As String
        Dim strTorqueIndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strTorqueIndi = String.Empty
        strTorqueIndiFormat = String.Empty
        strItem = WordItem(aintNumber)
        GetResultFormatUnit("Torque", strTorqueIndi, strTorqueIndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' The "Torque" label is both the conversion target and the rounding label. The
            ' blanking test below runs on the converted value.
            avarNum = IndiUnitCh_Torque(strTorqueIndi, gvarResNumeric(aintRows, i))
            ' Zero or negative torque is shown as "-"; CDbl throws if the converted value is not
            ' numeric.
            If CDbl(avarNum) <= 0 Then
                avarNum = PutNull()
            End If
            strNum = strNum & AddFormatTab(avarNum, strTorqueIndi)
        Next i
        strNum = CutFormatTab(strNum)
        astrTmp = ResultTabCRLF(astrTmp, strItem, strTorqueIndiFormat, strNum)

    End Sub

    '****************************************
    '　フォーマット：物理量      mm
    '****************************************
    Public Sub PhysicalFormatGD2(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  astrTmp   : 文字列　 　　　　　　　　　　　　　　　　　　　　　　　　　　　　　

        Dim i As Short
        Dim strItem As String
        Dim strGD2Indi As String
        Dim strGD2IndiFormat As String
        Dim strNum As String
        Dim avarNum As Object

        strGD2Indi = String.Empty
        strGD2IndiFormat = String.Empty
        strItem = WordItem(aintNumber)
        GetResultFormatUnit("GD2", strGD2Indi, strGD2IndiFormat)
        strNum = ""
        For i = 1 To gintRepeat
            ' The "GD2" label drives IndiUnitCh_GD2 and rounding. When ResultFormatSupplement
            ' passes row 0, that row is read like any other.
            avarNum = IndiUnitCh_GD2(strGD2Indi, gvarResNumeric(aintRows, i))
            ' Zero or negative GD2 is shown as "-", under the same CDbl rule as torque.
            If CDbl(avarNum) <= 0 Then
                avarNum = PutNull()
            End If
            strNum = strNum & AddFormatTab(avarNum, strGD2Indi)
        Next i
        strNum = CutFormatTab(strNum)
        astrTmp = ResultTabCRLF(astrTmp, strItem, strGD2IndiFormat, strNum)
    End Sub

    '****************************************
    '　フォーマット：ModelName　Port
    ' Sub ModelName()  20090615
    '****************************************
    Public Sub PhysicalFormatModel_BoosterPort(ByRef aintNumber As Short, ByRef aintRows As Short, ByRef astrTmp As String)

        '引数　aintNumber : 単語No.
        '引数　aintRows   : 対象行 
        '引数  astrTmp    : 文字列
        Dim i As Short
        Dim strItem As String
        Dim strUnit As String
        strItem = WordItem(aintNumber)
        strUnit = ""
        Dim strNum As String
        strNum = ""
        ' Each cell is copied with CStr straight from the row, as in PhysicalFormatString, so
        ' there is no rounding or conversion. Boolean rows print as "True" or "False", and text
        ' rows such as gstrOptPort print as stored.
        For i = 1 To gintRepeat
            strNum = strNum & vbTab & CStr(gvarResNumeric(aintRows, i))
        Next

        strNum = CutFormatTab(strNum)
        astrTmp = ResultTabCRLF(astrTmp, strItem, strUnit, strNum)
    End Sub

End Module
End Namespace
