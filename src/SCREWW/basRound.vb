' Turns numbers into display text. NumerationSystem writes an integer as the digits of a given
' base, each digit followed by "s". RoundFormat uses a unit string and the size of the value to
' choose a significant-digit count, a threshold and a decimal count. It passes these to
' gobjNumber.RoundSigDig and RoundRadixPoint, which do the actual rounding, and then chooses a
' fixed-point format for the result. Replace_One sets values within one millionth of 1 to exactly
' 1. The functions share no state and can be called in any order.
Namespace SCREWW
Module basRound
	''' <summary>
	''' Digits come out least significant first through repeated division by aintN, and each new
	''' digit is put in front, so the result reads most significant first. For example, 5 in base 2
	''' gives "1s", then "0s1s", then "1s0s1s".
	''' </summary>
	Public Function NumerationSystem(ByVal aintDec As Int16, _
									ByVal aintN As Int16) As String

		Dim intDec As Int16                        '計算値
		Dim intWork As Int16                       '作業用
		Dim strRet As String                                '戻り値


		intDec = aintDec
		intWork = aintDec

		' This is the result for zero, because the loop below would otherwise build a string for
		' the quotient sequence.
		NumerationSystem = "0s"

		'商のForでは「0000」状態のため、「0」のみを返す
		If aintDec = 0 Then
			Exit Function
		End If

		Do
			' Int takes the floor of the floating-point quotient. The line below gets the digit as
			' the remainder intWork minus quotient times base.
			intDec = Int(intDec / aintN)
			' strRet starts as Nothing, and VB concatenates Nothing as an empty string, so the
			' first pass leaves only the digit and its "s".
			strRet = intWork - (intDec * aintN) & "s" & strRet
			intWork = intDec
		Loop While intDec <> 0

		NumerationSystem = strRet
    End Function

    '追加START
    Public Function RoundFormat(ByVal adblNum As Double, _
                                ByVal astrUnit As String) As String

        Dim intKeta As Int16
        Dim dblDistinct As Double
        Dim intPoint As Int16
        Dim dblWork As Double
        Dim strFormat As String
        Dim strRet As String


        ' Each unit sets three values: intKeta, the significant digits for RoundSigDig;
        ' dblDistinct, the size below which decimals are fixed; and intPoint, those decimals. The
        ' banded units raise intKeta and dblDistinct tenfold for each decade of |adblNum|. For
        ' example, 250 kW falls in the under-1000 band, which gives intKeta 4, dblDistinct 10 and
        ' intPoint 2.
        Select Case astrUnit
            Case "Mcal/h"
                Dim dblMcal As Double
                dblMcal = Math.Abs(adblNum)
                If dblMcal < 100 Then
                    intKeta = 3
                    dblDistinct = 1
                    intPoint = 2
                ElseIf dblMcal < 1000 Then
                    intKeta = 4
                    dblDistinct = 10
                    intPoint = 2
                ElseIf dblMcal < 10000 Then
                    intKeta = 5
                    dblDistinct = 100
                    intPoint = 2
                Else
                    intKeta = 6
                    dblDistinct = 1000
                    intPoint = 2
                End If

            Case "kcal/h"
                Dim dblKcal As Double
                dblKcal = Math.Abs(adblNum)
                If dblKcal < 100000 Then
                    intKeta = 3
                    dblDistinct = 1000
                    intPoint = 0
                ElseIf dblKcal < 1000000 Then
                    intKeta = 4
                    dblDistinct = 10000
                    intPoint = 0
                ElseIf dblKcal < 10000000 Then
                    intKeta = 5
                    dblDistinct = 100000
                    intPoint = 0
                Else
                    intKeta = 6
                    dblDistinct = 1000000
                    intPoint = 0
                End If

            Case "kBTU/H"
                Dim dblkBTU As Double
                dblkBTU = Math.Abs(adblNum)
                If dblkBTU < 1000 Then
                    intKeta = 4
                    dblDistinct = 10
                    intPoint = 2
                ElseIf dblkBTU < 10000 Then
                    intKeta = 5
                    dblDistinct = 100
                    intPoint = 2
                ElseIf dblkBTU < 100000 Then
                    intKeta = 6
                    dblDistinct = 1000
                    intPoint = 2
                Else
                    intKeta = 7
                    dblDistinct = 10000
                    intPoint = 2
                End If

            Case "kW", "HP", "PS", "kgfm"
                Dim dblPower As Double
                dblPower = Math.Abs(adblNum)
                If dblPower < 100 Then
                    intKeta = 3
                    dblDistinct = 1
                    intPoint = 2
                ElseIf dblPower < 1000 Then
                    intKeta = 4
                    dblDistinct = 10
                    intPoint = 2
                Else
                    intKeta = 5
                    dblDistinct = 100
                    intPoint = 2
                End If

            Case "Nm"
                Dim dblNm As Double
                dblNm = Math.Abs(adblNum)
                If dblNm < 1000 Then
                    intKeta = 3
                    dblDistinct = 10
                    intPoint = 2
                ElseIf dblNm < 10000 Then
                    intKeta = 4
                    dblDistinct = 100
                    intPoint = 2
                Else
                    intKeta = 5
                    dblDistinct = 1000
                    intPoint = 2
                End If

            Case "JRt", "TR"
                Dim dblJt As Double
                dblJt = Math.Abs(adblNum)
                If dblJt < 100 Then
                    intKeta = 3
                    dblDistinct = 1
                    intPoint = 2
                ElseIf dblJt < 1000 Then
                    intKeta = 4
                    dblDistinct = 10
                    intPoint = 2
                Else
                    intKeta = 5
                    dblDistinct = 100
                    intPoint = 2
                End If

            ' These units and those below ignore magnitude and use one fixed set of settings.
            Case "rpm", "min-1"
                intKeta = 4
                dblDistinct = 1000
                intPoint = 0


            Case "(%)"
                intKeta = 2
                dblDistinct = 10
                intPoint = 0

            Case "degC", "F"
                intKeta = 3
                dblDistinct = 1
                intPoint = 2

            Case "MPaA", "MPaG"
                intKeta = 3
                ' A threshold of 0.1 means only values under 0.1 MPa get the fixed three decimals.
                dblDistinct = 0.1
                intPoint = 3

            Case "kPaA", "kPaG"
                intKeta = 3
                dblDistinct = 100
                intPoint = 0

            Case "barA", "barG"
                intKeta = 3
                dblDistinct = 1
                intPoint = 2

            Case "kgf/cm2A", "kgf/cm2G", "mmHgA", "mmHgG"
                intKeta = 3
                dblDistinct = 1
                intPoint = 2

            Case "PSIA", "PSIG"
                intKeta = 3
                dblDistinct = 10
                intPoint = 1

            Case "m3/h", "CFM"
                intKeta = 3
                dblDistinct = 1
                intPoint = 2

            Case "%"
                intKeta = 3
                dblDistinct = 10
                intPoint = 2

            Case "kg/h", "kgf/h", "LB/H"
                intKeta = 4
                dblDistinct = 10
                intPoint = 2

            Case "L/min", "USGPM"
                intKeta = 3
                dblDistinct = 1
                intPoint = 2

            Case "-"
                intKeta = 3
                dblDistinct = 1
                intPoint = 3

            Case "kg.m2", "kgfm2", "lbft2"
                intKeta = 3
                dblDistinct = 1
                intPoint = 3

            ' Any unit not listed, including an empty string, gets 3 significant digits, threshold
            ' 1 and 2 decimals.
            Case Else
                intKeta = 3
                dblDistinct = 1
                intPoint = 2

        End Select

        'まず規定の丸め桁を処理
        dblWork = gobjNumber.RoundSigDig(intKeta, adblNum, "Off")

        ' A value under the threshold is rounded again to intPoint decimals and shown with exactly
        ' that many. For example, 0.456 degC with intPoint 2 is formatted with F2.
        If Math.Abs(dblWork) < dblDistinct Then
            '単位仮数の記載形式とする場合

            '規定の少数点桁数による丸め

            dblWork = gobjNumber.RoundRadixPoint(intPoint, dblWork, "Off")
            ' An intPoint of 0 falls to Case Else, so F0 prints no decimals.
            Select Case intPoint
                Case 1
                    strFormat = "{0:F1}"
                Case 2
                    strFormat = "{0:F2}"
                Case 3
                    strFormat = "{0:F3}"
                Case 4
                    strFormat = "{0:F4}"
                Case Else
                    strFormat = "{0:F0}"
            End Select

        Else

            '単位仮数の記載形式としない場合

            Dim dblRadix As Double
            ' The value is divided by 10^(intKeta-3) to choose its decimals. For example, a
            ' rounded 250 kW with intKeta 4 gives 25, which picks F1 and prints "250.0". A rounded
            ' 50000 kcal/h with intKeta 3 gives 50000, which picks F0.
            dblRadix = Math.Abs(dblWork) / (10 ^ (intKeta - 3))
            If dblRadix < 0.1 Then
                strFormat = "{0:F4}"
            ElseIf dblRadix < 1 Then
                strFormat = "{0:F3}"
            ElseIf dblRadix < 10 Then
                strFormat = "{0:F2}"
            ElseIf dblRadix < 100 Then
                strFormat = "{0:F1}"
            Else
                strFormat = "{0:F0}"
            End If

        End If

        ' String.Format with no provider uses the current culture's decimal separator, and the F
        ' format rounds again to the chosen number of decimals.
        strRet = String.Format(strFormat, dblWork)
        ' An empty result is returned as "0".
        If strRet = "" Then
            Return "0"
        Else
            Return strRet
        End If

    End Function

	''' <summary>
	''' Bounds are inclusive. For example, 0.9999995 becomes 1, while 1.00001 and negatives are
	''' returned unchanged.
	''' </summary>
	Public Function Replace_One(ByVal adblVal As Double) As Double
		If adblVal <= 1.000001 And adblVal >= 0.999999 Then
			Replace_One = 1
		Else
			Replace_One = adblVal
		End If
	End Function
    '追加END

End Module
End Namespace
