' Runs range and limit checks on the results of a compressor calculation and raises a warning, a
' note or a hard error when a value falls outside what the limit objects allow. Many of the public
' routines are thin wrappers. They reset a "Y"/"N" result, pass their arguments plus module-wide
' globals to gobjAppLimit or gobjRas_Limit, and set the shared gblnFlgErrGBL when the answer is
' "Y". ProtectCalcResult drives the checks from the global results, stage by stage, and latches a
' matching gblnFlg… flag after each message so it is not shown again while that flag stays True.
' Fixed character slices of gstrEdition decide whether some checks run at all and whether some
' failures become raised errors instead of warnings. At the end it picks the single-stage or
' compound result form and sets that form's warning icons.
Option Explicit On

Imports Microsoft
Imports Microsoft.VisualBasic
Imports System
Imports System.Type
Imports System.Math
Imports CalroLio.Common.basGlobal

Namespace SCREWW
Module basProtecion
    ''' <summary>
    ''' Asks gobjAppLimit.SK for the indicator flag, which comes back in strIndFlg, and reports only
    ''' when that flag is exactly "Y". Series "i" gets note 45. Every other series gets warning 4,
    ''' and for "J" that holds for every value of adblLo. Because strIndFlg starts empty, nothing is
    ''' shown unless SK leaves "Y" in it.
    ''' </summary>
    Public Sub ProtectIndicater(ByRef astrSeri As String, ByRef astrDiam As String, _
                                ByRef ablnFlgHiStg As Boolean, ByRef adblLo As Double)
        '機械名　          ：保護インジケータ

        '処理概要　
        '　①内部変数の初期化

        '履歴　　1999.09.13　電子化
        '　　　　1999.09.20　インジケータ保護チェック内容変更

        '／／／Ｑ 内部変数の宣言 ／／／／／／／／／／／／／／／／／／／／／／／
        '      strIndFlg        ：インジケータランプフラグ
        Dim strIndFlg As String = String.Empty

        gobjAppLimit.SK(astrSeri, astrDiam, ablnFlgHiStg, adblLo, strIndFlg)

        ' The message choice depends only on the series string, compared case-sensitively, so "I"
        ' falls to the Case Else branch and gets warning 4, not note 45.
        Select Case astrSeri
            Case "J"
                Select Case adblLo
                    Case 1
                        If strIndFlg = "Y" Then
                            Call MsgWarning(4)
                        End If
                    Case Else
                        If strIndFlg = "Y" Then
                            Call MsgWarning(4)
                        End If
                End Select
            Case "i"
                If strIndFlg = "Y" Then
                    Call MsgNote(45)
                End If
            Case Else
                If strIndFlg = "Y" Then
                    Call MsgWarning(4)
                End If
        End Select

        '処理終了
    End Sub

    '**********************************************************************
    ' 機 能 : 吸収動力保護チェック
    ' 履 歴 : 1999/ 8/23
    '*********************************************************************
    Public Sub ProtectAbsorbedPower(ByRef astrDiam As String, ByRef adblRpm As Double, _
                                    ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' Shaft-power check on the full diameter string. astrFlgErr is forced to "N" before the
        ' edition gate, so an early exit still hands the caller a clean "no error". JD_S decides
        ' the outcome.
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        ' Mid takes four characters starting at position 16 (1-based), that is characters 16–19.
        ' If gstrEdition is shorter than 16 characters, Mid yields an empty string, which never
        ' equals "Upcg", so the check still runs.
        callsub = Mid(gstrEdition, 16, 4)

        ' For this edition marker the limit is not checked at all and the caller always reads "N".
        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        ' Only a "Y" touches the shared flag. Any other result leaves gblnFlgErrGBL as it was, so
        ' an error recorded earlier is never cleared by these wrappers.
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
    End Sub

    ''' <summary>
    ''' Same reset, call and latch steps as ProtectAbsorbedPower, but it delegates to JD_S2016 and
    ''' has no gstrEdition gate, so it runs for every edition.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_2016(ByRef astrDiam As String, ByRef adblRpm As Double, _
                               ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S2016(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' High-stage 1612 check. ProtectCalcResult passes characters 3–4 of gstrDiam with the
    ''' high-stage speed gdblRpm and power gdblKwPH, so a diameter string "1612" arrives here as
    ''' "12". No edition gate applies.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_1612H(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S1612H(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' High-stage 1610 check through JD_S1610H. The caller reads astrFlgErr right after this
    ''' returns and then reuses that variable, so gblnFlgErrGBL is the only lasting trace that this
    ''' limit failed.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_1610H(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S1610H(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' High-stage 2016 check through JD_S2016H. It resets to "N" first, so a "Y" left in the
    ''' caller's shared variable by an earlier check cannot survive into this one.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_2016H(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S2016H(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' High-stage 2520 check through JD_S2520H, with the same argument slice and the same latch
    ''' rule as its siblings.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_2520H(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S2520H(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' High-stage 3225 check through JD_S3225H. Nothing but a "Y" result changes gblnFlgErrGBL.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_3225H(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S3225H(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' High-stage 4032 check through JD_S4032H. It is the last of the high-stage series called in
    ''' cycle 1 of ProtectCalcResult.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_4032H(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S4032H(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' Start of the low-stage family. ProtectCalcResult passes characters 1–2 of gstrDiam (so
    ''' "1612" gives "16") with the low-stage speed gdblRpmL and power gdblKwPL.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_1612L(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S1612L(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' Low-stage 1610 check through JD_S1610L. It is called before the other low-stage checks in
    ''' cycle 1.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_1610L(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S1610L(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' Low-stage 2016 check through JD_S2016L, with the same reset-then-latch steps.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_2016L(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S2016L(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' Low-stage 2520 check through JD_S2520L. A "Y" both goes back to the caller and sets
    ''' gblnFlgErrGBL.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_2520L(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S2520L(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' Low-stage 3225 check through JD_S3225L.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_3225L(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S3225L(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub
    ''' <summary>
    ''' Low-stage 4032 check through JD_S4032L. No edition gate applies, unlike the length-aware
    ''' variants below.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_4032L(ByRef astrDiam As String, ByRef adblRpm As Double, _
                             ByRef adblAbsPWR As Double, ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        Call gobjAppLimit.JD_S4032L(astrDiam, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終了
    End Sub

    ''' <summary>
    ''' Length-aware variant. astrLeng goes to JD_S250 along with the diameter, speed and power.
    ''' Like ProtectAbsorbedPower, it resets the result and then skips everything when characters
    ''' 16–19 of gstrEdition are "Upcg".
    ''' </summary>
    Public Sub ProtectAbsorbedPower_250(ByRef astrDiam As String, ByRef astrLeng As String, _
                                        ByRef adblRpm As Double, ByRef adblAbsPWR As Double, _
                                        ByRef astrFlgErr As String)
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        callsub = Mid(gstrEdition, 16, 4)

        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S250(astrDiam, astrLeng, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終
    End Sub

    ''' <summary>
    ''' Length-aware 400 variant through JD_S400. In ProtectCalcResult it is used for the low stage
    ''' in cycle 2 and for the single stage in cycle 3.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_400(ByRef astrDiam As String, ByRef astrLeng As String, _
                                        ByRef adblRpm As Double, ByRef adblAbsPWR As Double, _
                                        ByRef astrFlgErr As String)
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        callsub = Mid(gstrEdition, 16, 4)

        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S400(astrDiam, astrLeng, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終
    End Sub

    ''' <summary>
    ''' Length-aware 200 variant through JD_S200. The result is "N" straight away for the "Upcg"
    ''' marker.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_200(ByRef astrDiam As String, ByRef astrLeng As String, _
                                        ByRef adblRpm As Double, ByRef adblAbsPWR As Double, _
                                        ByRef astrFlgErr As String)
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        callsub = Mid(gstrEdition, 16, 4)

        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S200(astrDiam, astrLeng, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終
    End Sub

    ''' <summary>
    ''' Length-aware 160 variant through JD_S160, with the same edition gate and latch.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_160(ByRef astrDiam As String, ByRef astrLeng As String, _
                                        ByRef adblRpm As Double, ByRef adblAbsPWR As Double, _
                                        ByRef astrFlgErr As String)
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        callsub = Mid(gstrEdition, 16, 4)

        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S160(astrDiam, astrLeng, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終
    End Sub

    ''' <summary>
    ''' Length-aware 125 variant through JD_S125. In cycle 2 it is called for the high stage only.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_125(ByRef astrDiam As String, ByRef astrLeng As String, _
                                        ByRef adblRpm As Double, ByRef adblAbsPWR As Double, _
                                        ByRef astrFlgErr As String)
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        callsub = Mid(gstrEdition, 16, 4)

        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S125(astrDiam, astrLeng, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終
    End Sub

    ''' <summary>
    ''' Length-aware 140 variant through JD_S140. Its only caller here is the single-stage path,
    ''' where no unit-system split is made.
    ''' </summary>
    Public Sub ProtectAbsorbedPower_140(ByRef astrDiam As String, ByRef astrLeng As String, _
                                        ByRef adblRpm As Double, ByRef adblAbsPWR As Double, _
                                        ByRef astrFlgErr As String)
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"
        callsub = Mid(gstrEdition, 16, 4)

        If callsub = "Upcg" Then Exit Sub
        Call gobjAppLimit.JD_S140(astrDiam, astrLeng, adblRpm, adblAbsPWR, astrFlgErr)
        If astrFlgErr = "Y" Then gblnFlgErrGBL = True
        '処理終
    End Sub

    '**********************************************************************
    ' 機 能 :  制限範囲チェック
    ' 履 歴 : 1999/ 8/23
    '*********************************************************************
    Public Sub ProtectAquamizer(ByRef adblGi As Double, ByRef adblGl As Double, ByRef astrFlgErr As String)
        ' The result is set to "N" before either edition gate, so an early exit reports no error
        ' to the caller.
        Dim callsub As String
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        astrFlgErr = "N"

        ' First gate: characters 11–14 of gstrEdition must be "Pjpn" or "Plab". A string too short
        ' for that slice never matches, so the check is skipped.
        callsub = Mid(gstrEdition, 11, 4)
        If (callsub <> "Pjpn") And (callsub <> "Plab") Then Exit Sub '　P用以外（インタンク内冷却器）
        callsub = Mid(gstrEdition, 16, 4)
        If callsub = "Upcg" Then Exit Sub

        ' PrtAqa receives gstrEdition and gblnFlgErrGBL as well, so setting the global flag is
        ' left to the limit object, unlike the absorbed-power wrappers.
        Call gobjRas_Limit.PrtAqa(adblGi, adblGl, gstrEdition, astrFlgErr, gblnFlgErrGBL)

    End Sub

    '**********************************************************************
    ' 機 能 : RAS 計算結果営業保護チェック (Sing)
    ' 履 歴 : 1999/ 8/30
    '       : 2003/ 9/30
    '       : 2007/ 1/27
    '*********************************************************************
    Public Sub ProtectCalcResult()
        ' blnFlgErr holds the Boolean outcome of the refrigerant reference check and of the
        ' ProtectZeroErr chain. Every ProtectZeroErr call overwrites it, so a True left by
        ' ProtectReferenceR404AR507A does not leak into the zero check.
        Dim blnFlgErr As Boolean

        '判定処理用
        Dim strFlgErr As String = String.Empty
        ' strFlgErr is shared by almost every check below, so a check that is moved must stay
        ' right after the call that fills it. strPortH and strPortL hold the port codes given to
        ' ProtectKaAsshuku.
        Dim strPortH As String = String.Empty
        Dim strPortL As String = String.Empty

        ' frmToBeLoad becomes frmComp for cycles 1 and 2 or frmSing for cycle 3. For any other
        ' gintCycle it keeps this new Form, which matches neither at the end, so no warning icon
        ' is changed.
        Dim frmToBeLoad As System.Windows.Forms.Form = New System.Windows.Forms.Form()

        ' The 400-diameter length warning is guarded by gblnFlgErrRep400, so it shows once while
        ' that flag stays True.
        If gblnFlgErrRep400 = False Then
            ' Cycle 3 tests only gstrDiam and gstrLeng, accepts "XL" as well as "L" and "LL", and
            ' uses warning 111.
            If gintCycle = 3 Then   '二段の時は高低段両方なので種類を考えなくてはいけない。
                If gstrDiam = "400" Then
                    ' Length codes are compared as six-character, space-padded strings, so a
                    ' trimmed "LL" would not match.
                    If gstrLeng = "LL    " Or gstrLeng = "L     " Or _
                       gstrLeng = "XL    " Then
                        ' 警告 111
                        Call MsgWarning(111)
                        gblnFlgErrRep400 = True
                    End If
                End If
            Else
                ' The other cycles test the high and low stages separately with warning 84. The
                ' flag is only tested on entry to this block, so a hit on both stages shows
                ' warning 84 twice in the same call.
                If gstrDiam = "400" And (gstrLeng = "LL    " Or gstrLeng = "L     ") Then
                    ' 警告 84
                    Call MsgWarning(84)
                    gblnFlgErrRep400 = True
                End If

                If gstrDiamL = "400" And (gstrLengL = "LL    " Or gstrLengL = "L     ") Then
                    ' 警告 84
                    Call MsgWarning(84)
                    gblnFlgErrRep400 = True
                End If

            End If
        End If

        ' Warning 202 depends only on the refrigerant being one of the four listed and on the oil
        ' flag being exactly "EO". It is computed from nothing else.
        If (gstrRef = "R134a" Or _
             gstrRef = "R404A" Or _
              gstrRef = "R507A" Or _
               gstrRef = "R410A.MIX") Then
            If gstrFlgOil = "EO" Then
                If gblnFlgErrRepTdoil = False Then
                    ' 警告202　オイルクーラー出口油温はオイルフォーミング発生の可能性のある温度です。
                    ' 　　　　　運転可能か、メーカーにお問い合せください。
                    Call MsgWarning(202)
                    gblnFlgErrRepTdoil = True
                End If

            End If
        End If

        ' Superheat check. O_Tsh judges gdblTd against gdblTc for the refrigerant. R134a reports
        ' warning 200 and the other three listed refrigerants report warning 201, both under the
        ' same flag. Any other refrigerant is not checked.
        If gstrRef = "R134a" Then
            If gblnFlgErrRepTdsh = False Then
                strFlgErr = gobjAppLimit.O_Tsh(gdblTd, gdblTc, gstrRef)
                If strFlgErr = "Y" Then
                    ' 警告200　吸込過熱度が小さすぎます。液戻りのないよう、合理的な吸込過熱度を設定してください。
                    Call MsgWarning(200)
                    gblnFlgErrRepTdsh = True
                End If
            End If
        Else
            If gstrRef = "R404A" Or gstrRef = "R507A" Or gstrRef = "R410A.MIX" Then
                If gblnFlgErrRepTdsh = False Then
                    strFlgErr = gobjAppLimit.O_Tsh(gdblTd, gdblTc, gstrRef)
                    If strFlgErr = "Y" Then
                        ' 警告201　吸込過熱度が小さすぎます。液戻りのないよう、合理的な吸込過熱度を設定してください。
                        Call MsgWarning(201)
                        gblnFlgErrRepTdsh = True
                    End If
                End If
            End If
        End If

        ' 警告86　RASテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
        If gblnFlgErrRep320LL = False Then
            ' Model-table check for diameter "320" with length "LL". In cycles 1 and 2, either
            ' stage having the diameter and either stage having the length is enough. A_T_S then
            ' runs for the high stage with gdblPd and for the low stage with gdblPm, and both
            ' calls run because VB's Or does not short-circuit. Cycle 3 needs both on the single
            ' stage.
            Select Case gintCycle
                Case 1, 2
                    If gstrDiam = "320" Or gstrDiamL = "320" Then
                        If gstrLeng = "LL    " Or gstrLengL = "LL    " Then
                            If gobjAppLimit.A_T_S(gstrDiam, gstrLeng, gdblPd) Or _
                               gobjAppLimit.A_T_S(gstrDiamL, gstrLengL, gdblPm) Then
                                Call MsgWarning(86)
                                gblnFlgErrRep320LL = True
                            End If
                        End If
                    End If
                Case 3
                    If gstrDiam = "320" And gstrLeng = "LL    " Then
                        If gobjAppLimit.A_T_S(gstrDiam, gstrLeng, gdblPd) Then
                            Call MsgWarning(86)
                            gblnFlgErrRep320LL = True
                        End If
                    End If
            End Select
        End If

        ' 警告96　RASテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
        If gblnFlgErrRep250VLLD = False Then
            ' Same structure for diameter "250", using A_T_S250, warning 96 and its own flag.
            Select Case gintCycle
                Case 1, 2
                    If gstrDiam = "250" Or gstrDiamL = "250" Then
                        If gstrLeng = "LL    " Or gstrLengL = "LL    " Then
                            If gobjAppLimit.A_T_S250(gstrDiam, gstrLeng, gdblPd) Or _
                               gobjAppLimit.A_T_S250(gstrDiamL, gstrLengL, gdblPm) Then
                                Call MsgWarning(96)
                                gblnFlgErrRep250VLLD = True
                            End If
                        End If
                    End If
                Case 3
                    If gstrDiam = "250" And gstrLeng = "LL    " Then
                        If gobjAppLimit.A_T_S250(gstrDiam, gstrLeng, gdblPd) Then
                            Call MsgWarning(96)
                            gblnFlgErrRep250VLLD = True
                        End If

                    End If
            End Select
        End If

        ' Cycles 1 and 2 run the two-stage checks against the high (H) and low (L) values and end
        ' by choosing frmComp. Cycle 3 runs the single-stage checks and chooses frmSing.
        Select Case gintCycle
            Case 1, 2   '単段または複一段
                '吐出管温度チェック
                If gblnFlgErrRepTdH = False Then
                    ' O_T compares a stage's discharge temperature with the limit for its series
                    ' and diameter. The high stage uses gdblTdH with warning 49, and the low stage
                    ' uses gdblTdL with the L fields and warning 50.
                    strFlgErr = gobjAppLimit.O_T(gdblTdH, gstrSeri, gstrDiam)
                    If strFlgErr = "Y" Then
                        ' 警告49 吐出管温度上限を超えています。"
                        Call MsgWarning(49)
                        gblnFlgErrRepTdH = True
                    End If
                End If
                '吐出管温度チェック
                If gblnFlgErrRepTdL = False Then
                    strFlgErr = gobjAppLimit.O_T(gdblTdL, gstrSeriL, gstrDiamL)
                    If strFlgErr = "Y" Then
                        ' 警告50 吐出管温度上限を超えています。"
                        Call MsgWarning(50)
                        gblnFlgErrRepTdL = True
                    End If
                End If

                If gblnFlgErrRepPm = False Then
                    ' strFlgErr here holds whichever O_T result was assigned last, or its initial
                    ' empty value if both temperature flags were already set. A "YY" shows three
                    ' messages and sets gblnFlgErrRepPm, which also blocks the A_C2 check further
                    ' down.
                    If strFlgErr = "YY" Then
                        ' 警告　　2003.06現在未使用
                        Call MsgWarning(81)

                        ' 警告82　回路数に応じて、吸込圧力が変化します。
                        Call MsgWarning(82)

                        ' 警告83　２点ﾌﾟﾗｲﾑ冷凍能力以外に１点ﾌﾟﾗｲﾑ冷凍能力を使用されています。
                        Call MsgWarning(83)
                        gblnFlgErrRepPm = True
                    End If
                End If

                If gblnFlgErrRepItH = False Then
                    strFlgErr = ProtectIsothermal(gdblPm, gdblVthH * gdblEVPH, gdblPd, gdblKwPH, "H")
                    If strFlgErr = "Y" Then
                        ' 警告53　等温動力が異常に大きくなっています。モデル選定の見直しが必要なものと思われます。
                        Call MsgWarning(53)
                        Call MsgWarning(3)
                        gblnFlgErrRepItH = True
                    End If
                End If

                '   警告54 等温動力が異常に大きくなっています。モデル選定の見直しが必要なものと思われます。
                If gblnFlgErrRepItL = False Then
                    strFlgErr = ProtectIsothermal(gdblPs, gdblVthL * gdblEVPL, gdblPm, gdblKwPL, "L")
                    If strFlgErr = "Y" Then
                        Call MsgWarning(54)
                        Call MsgWarning(3)
                        gblnFlgErrRepItL = True
                    End If
                End If

                ' In cycle 1 the port code is character 10 of each model string. A model whose
                ' tenth character is "M" gives port "M", and ProtectKaAsshuku then uses the middle
                ' ratio.
                Select Case gintCycle
                    Case 1  '単段の時は圧縮機型式から情報を得る
                        strPortH = Mid(gstrModelH, 10, 1)
                        strPortL = Mid(gstrModelL, 10, 1)
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' Each FI/non-FI pair below runs the same check. gstrUnitSystem = "FI"
                            ' only chooses the warning number, 174 here against 175 otherwise.
                            ' Both branches set the same flag, so the warning appears once
                            ' whichever unit system is active.
                            If gblnFlgErrRepAbP1610H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1610H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告174 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(174)
                                    gblnFlgErrRepAbP1610H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP1610H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1610H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告175 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(175)
                                    gblnFlgErrRepAbP1610H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' 1612 high stage: warning 152 under "FI", 153 otherwise, both under
                            ' gblnFlgErrRepAbP1612H.
                            If gblnFlgErrRepAbP1612H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1612H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 152 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(152)
                                    gblnFlgErrRepAbP1612H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP1612H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1612H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 153 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(153)
                                    gblnFlgErrRepAbP1612H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' 2016 high stage: warnings 154 and 155 under one flag.
                            If gblnFlgErrRepAbP2016H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2016H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 154 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(154)
                                    gblnFlgErrRepAbP2016H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP2016H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2016H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 155 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(155)
                                    gblnFlgErrRepAbP2016H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' 2520 high stage: warnings 156 and 157 under one flag.
                            If gblnFlgErrRepAbP2520H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2520H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 156 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(156)
                                    gblnFlgErrRepAbP2520H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP2520H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2520H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 157 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(157)
                                    gblnFlgErrRepAbP2520H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' 3225 high stage: warnings 158 and 159 under one flag.
                            If gblnFlgErrRepAbP3225H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_3225H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 158 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(158)
                                    gblnFlgErrRepAbP3225H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP3225H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_3225H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 159 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(159)
                                    gblnFlgErrRepAbP3225H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' 4032 high stage: warnings 160 and 161 under one flag.
                            If gblnFlgErrRepAbP4032H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_4032H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 160 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(160)
                                    gblnFlgErrRepAbP4032H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP4032H = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_4032H(Mid(gstrDiam, 3, 2), gdblRpm, gdblKwPH, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 161 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(161)
                                    gblnFlgErrRepAbP4032H = True
                                End If
                            End If
                        End If
                        '市販用 2004.05
                        If gstrUnitSystem = "FI" Then
                            ' Low-stage pairs take characters 1–2 of gstrDiam with gdblRpmL and
                            ' gdblKwPL. The diameter slice comes from gstrDiam here as well. 1610
                            ' low uses warnings 172 and 173.
                            If gblnFlgErrRepAbP1610L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1610L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 172 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(172)
                                    gblnFlgErrRepAbP1610L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP1610L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1610L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 173 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(173)
                                    gblnFlgErrRepAbP1610L = True
                                End If
                            End If
                        End If
                        '市販用 2004.05
                        If gstrUnitSystem = "FI" Then
                            ' 1612 low stage: warnings 162 and 163 under one flag.
                            If gblnFlgErrRepAbP1612L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1612L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 162 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(162)
                                    gblnFlgErrRepAbP1612L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP1612L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_1612L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 163 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(163)
                                    gblnFlgErrRepAbP1612L = True
                                End If
                            End If
                        End If
                        '市販用 2004.05
                        If gstrUnitSystem = "FI" Then
                            ' 2016 low stage: warnings 164 and 165 under one flag.
                            If gblnFlgErrRepAbP2016L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2016L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 164 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(164)
                                    gblnFlgErrRepAbP2016L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP2016L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2016L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 165 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(165)
                                    gblnFlgErrRepAbP2016L = True
                                End If
                            End If
                        End If
                        '市販用 2004.05
                        If gstrUnitSystem = "FI" Then
                            ' 2520 low stage: warnings 166 and 167 under one flag.
                            If gblnFlgErrRepAbP2520L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2520L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 166 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(166)
                                    gblnFlgErrRepAbP2520L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP2520L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_2520L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 167 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(167)
                                    gblnFlgErrRepAbP2520L = True
                                End If
                            End If
                        End If
                        '市販用 2004.05
                        If gstrUnitSystem = "FI" Then
                            ' 3225 low stage: warnings 168 and 169 under one flag.
                            If gblnFlgErrRepAbP3225L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_3225L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 168 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(168)
                                    gblnFlgErrRepAbP3225L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP3225L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_3225L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 169 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(169)
                                    gblnFlgErrRepAbP3225L = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' 4032 low stage: warnings 170 and 171 under one flag.
                            If gblnFlgErrRepAbP4032L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_4032L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 170 軸入力が抜出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(170)
                                    gblnFlgErrRepAbP4032L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP4032L = False Then
                                ' 機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                                Call ProtectAbsorbedPower_4032L(Mid(gstrDiam, 1, 2), gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 171 軸入力が吐出-吸込間｛ｋW｝の値を超えています。
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(171)
                                    gblnFlgErrRepAbP4032L = True
                                End If
                            End If
                        End If

                        ' 　　　　油インジェクションを使用する場合、油インジェクションポートは油ガスポートを使用してください。
                        If gblnFlgErrRepPm = False Then
                            ' A_C2 gets the jacket and OCD flags, both pressures, the diameter and
                            ' gintCycle, and reports through strFlgErr. "Y" gives warning 48 and
                            ' "Y3" gives warning 89, and either sets gblnFlgErrRepPm. The call is
                            ' skipped once that flag is set, including by the "YY" branch above.
                            Call gobjAppLimit.A_C2(gstrFlgJacket, gstrFlgOCD, gdblPd, gdblPm, gstrDiam, strFlgErr, gintCycle)
                            If strFlgErr = "Y" Then
                                ' 警告48　『・・・オイルインジェクションを使用しての運転は出来ません。』
                                Call MsgWarning(48)
                                gblnFlgErrRepPm = True
                            End If
                            If strFlgErr = "Y3" Then
                                Call MsgWarning(89)
                                gblnFlgErrRepPm = True
                            End If
                        End If

                    ' Cycle 2 uses gstrPort and gstrPortL directly and passes full diameter
                    ' strings with the length fields instead of two-character slices.
                    Case 2  '複二段のとき
                        strPortH = gstrPort
                        strPortL = gstrPortL
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP320H = False Then
                                ' Full-diameter high-stage check: warning 127 under "FI" and 66
                                ' otherwise, with one flag for both.
                                Call ProtectAbsorbedPower(gstrDiam, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告　127 使用しようとしている潤滑油の性状が適正ではありません。営業部要相談
                                    Call MsgWarning(127)
                                    gblnFlgErrRepAbP320H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP320H = False Then
                                Call ProtectAbsorbedPower(gstrDiam, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告　66 ＲＡＳテーブルに存在しないモデルです。（摺動速度：15 m/s以下）
                                    Call MsgWarning(66)
                                    gblnFlgErrRepAbP320H = True
                                End If
                            End If
                        End If
                        '   機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                        If gblnFlgErrRepAbP320L = False Then
                            ' The low stage uses gstrDiamL, gdblRpmL and gdblKwPL and always shows
                            ' warning 67, with no unit-system split.
                            Call ProtectAbsorbedPower(gstrDiamL, gdblRpmL, gdblKwPL, strFlgErr)
                            If strFlgErr = "Y" Then
                                ' 警告　67 ＲＡＳテーブルに存在しないモデルです。（摺動速度：15 m/s以下）
                                Call MsgWarning(67)
                                gblnFlgErrRepAbP320L = True
                            End If
                        End If
                        strPortH = gstrPort
                        strPortL = gstrPortL
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' Length-aware high-stage pairs, FI then non-FI: 250 gives 131/98, 200
                            ' gives 148/151, 160 gives 142/145 and 125 gives 137/139. Each returns
                            ' "N" at once for the "Upcg" edition marker, so no warning appears for
                            ' that edition.
                            If gblnFlgErrRepAbP250H = False Then
                                Call ProtectAbsorbedPower_250(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告　131 使用しようとしている潤滑油の性状が適正ではありません。営業部要相談
                                    Call MsgWarning(131)
                                    gblnFlgErrRepAbP250H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP250H = False Then
                                Call ProtectAbsorbedPower_250(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告 98 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(98)
                                    gblnFlgErrRepAbP250H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP200H = False Then
                                Call ProtectAbsorbedPower_200(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告 148　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(148)
                                    gblnFlgErrRepAbP200H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP200H = False Then
                                Call ProtectAbsorbedPower_200(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告　151 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(151)
                                    gblnFlgErrRepAbP200H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP160H = False Then
                                Call ProtectAbsorbedPower_160(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告 142　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(142)
                                    gblnFlgErrRepAbP160H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP160H = False Then
                                Call ProtectAbsorbedPower_160(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告　145 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(145)
                                    gblnFlgErrRepAbP160H = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP125H = False Then
                                Call ProtectAbsorbedPower_125(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告 137　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(137)
                                    gblnFlgErrRepAbP125H = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP125H = False Then
                                Call ProtectAbsorbedPower_125(gstrDiam, gstrLeng, gdblRpm, gdblKwPH, strFlgErr)         ' 機械駆動動力チェック
                                If strFlgErr = "Y" Then
                                    ' 警告　139 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(139)
                                    gblnFlgErrRepAbP125H = True
                                End If
                            End If
                        End If

                        '   機械駆動動力チェック  ( P.値の値は圧縮機本体の許容入力値だがその数値はモータにより若干異なる )
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            ' Length-aware low-stage pairs use the L diameter, length, speed and
                            ' power: 250 gives 132/99, 400 gives 134/112, 200 gives 147/150 and
                            ' 160 gives 141/144.
                            If gblnFlgErrRepAbP250L = False Then
                                Call ProtectAbsorbedPower_250(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　132 使用しようとしている潤滑油の性状が適正ではありません。営業部要相談
                                    Call MsgWarning(132)
                                    gblnFlgErrRepAbP250L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP250L = False Then
                                Call ProtectAbsorbedPower_250(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　99 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(99)
                                    gblnFlgErrRepAbP250L = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP400L = False Then
                                Call ProtectAbsorbedPower_400(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　134 使用しようとしている潤滑油の性状が適正では
                                    Call MsgWarning(134)
                                    gblnFlgErrRepAbP400L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP400L = False Then
                                Call ProtectAbsorbedPower_400(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　112 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(112)
                                    gblnFlgErrRepAbP400L = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP200L = False Then
                                Call ProtectAbsorbedPower_200(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告 147　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                                    ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                                    Call MsgWarning(147)
                                    gblnFlgErrRepAbP200L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP200L = False Then
                                Call ProtectAbsorbedPower_200(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　150 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(150)
                                    gblnFlgErrRepAbP200L = True
                                End If
                            End If
                        End If
                        '市販用
                        If gstrUnitSystem = "FI" Then
                            If gblnFlgErrRepAbP160L = False Then
                                Call ProtectAbsorbedPower_160(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　141
                                    Call MsgWarning(141)
                                    gblnFlgErrRepAbP160L = True
                                End If
                            End If
                        Else
                            If gblnFlgErrRepAbP160L = False Then
                                Call ProtectAbsorbedPower_160(gstrDiamL, gstrLengL, gdblRpmL, gdblKwPL, strFlgErr)
                                If strFlgErr = "Y" Then
                                    ' 警告　144 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                                    Call MsgWarning(144)
                                    gblnFlgErrRepAbP160L = True
                                End If
                            End If
                        End If
                End Select

                If gblnFlgErrRepKAH = False Then
                    ' Compression-limit check per stage. The high stage uses gdblPm as inlet and
                    ' gdblPd as outlet pressure with gdblLoIpH. Both stages pass gdblGl and gdblGm
                    ' for the flow-ratio factor. An empty result from a skipped edition counts as
                    ' no error here.
                    strFlgErr = ProtectKaAsshuku(gstrRef, strPortH, gdblPm, gdblPd, gdblGl, gdblGm, gdblLoIpH, "H")
                    If strFlgErr = "Y" Then
                        Call MsgWarning(0)
                        Call MsgWarning(3)
                        gblnFlgErrRepKAH = True
                    End If
                End If
                If gblnFlgErrRepKAL = False Then
                    ' The low stage uses gdblPs as inlet and gdblPm as outlet with gdblLoIp. A
                    ' failure shows warning 1 then 3, where the high stage shows warning 0 then 3.
                    strFlgErr = ProtectKaAsshuku(gstrRef, strPortL, gdblPs, gdblPm, gdblGl, gdblGm, gdblLoIp, "L")
                    If strFlgErr = "Y" Then
                        Call MsgWarning(1)
                        Call MsgWarning(3)
                        gblnFlgErrRepKAL = True
                    End If

                End If
                '恒温チェック
                If gblnFlgErrRepTe12901410 = False Then
                    ' Only series "C" with diameter "1290SSC" or "1410SSC" is checked. An "RCharc"
                    ' answer becomes warning 93 for R404A or 94 for R507A. For any other
                    ' refrigerant the flag stays False, so the check runs again on the next call.
                    If gstrSeri = "C" And (gstrDiam = "1290SSC" Or gstrDiam = "1410SSC") Then
                        Call ProtectTe_Free(gstrSeri, gstrDiam, gstrRef, strFlgErr, gdblTe, gstrFlgCutRatioL)
                        If strFlgErr = "RCharc" Then
                            If gstrRef = "R404A" Then
                                ' 警告 93
                                Call MsgWarning(93)
                                gblnFlgErrRepTe12901410 = True
                            ElseIf gstrRef = "R507A" Then
                                ' 警告 94
                                Call MsgWarning(94)
                                gblnFlgErrRepTe12901410 = True
                            End If
                        End If
                    End If
                End If
                If gblnFlgRepRef = False Then

                    ' gblnFlgRefRef is derived on each evaluation. It is True when PrtRef answers
                    ' "R" or "RI" or when the R404A/R507A reference check returns True, and False
                    ' otherwise. gblnFlgRepRef then stops this block from running again.
                    strFlgErr = ProtectRefrigerant(gstrRef)
                    If strFlgErr = "R" Or strFlgErr = "RI" Then
                        gblnFlgRefRef = True
                    Else
                        gblnFlgRefRef = False
                    End If
                    If gintCycle = 1 Then
                        ' Cycle 1 tests the high-stage series and diameter, and cycle 2 tests the
                        ' low stage.
                        blnFlgErr = ProtectReferenceR404AR507A(gstrSeri, gstrDiam, gstrRef)
                    Else
                        blnFlgErr = ProtectReferenceR404AR507A(gstrSeriL, gstrDiamL, gstrRef)
                    End If

                    If blnFlgErr = True Then
                        gblnFlgRefRef = True
                    ElseIf gblnFlgRefRef = False Then
                        gblnFlgRefRef = False
                    End If

                    gblnFlgRepRef = True
                End If

                If gblnFlgErrRepZero = False Then
                    ' The chain stops at the first negative value among capacity, total power,
                    ' both stage powers and the three Ohr values. Any negative shows warning 51
                    ' once. The CObj values let one Object-typed routine take each Double.
                    Call ProtectZeroErr(CObj(gdblRt), blnFlgErr)
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblKw), blnFlgErr)
                    End If
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblKwPH), blnFlgErr)
                    End If
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblKwPL), blnFlgErr)
                    End If
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblOhr), blnFlgErr)
                    End If
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblOhrH), blnFlgErr)
                    End If
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblOhrL), blnFlgErr)
                    End If
                    If blnFlgErr = True Then
                        Call MsgWarning(51)
                        gblnFlgErrRepZero = True
                    End If
                End If

                ' Note 40 shares gblnFlgErrRepUD with the single-stage path, so it appears once
                ' while that flag is set, whichever path shows it.
                If gstrSeri = "UD/G" Or gstrSeriL = "UD/G" Then
                    If gblnFlgErrRepUD = False Then
                        Call MsgNote(40)
                        gblnFlgErrRepUD = True
                    End If
                Else

                End If

                If gstrSeriL = "SCV" Then
                    If gstrDiamL = "400" Then
                        ' Note 43 for a low-stage "SCV" of diameter "400" shares gblnFlgErrRep400V
                        ' with the single-stage SCV check.
                        If gblnFlgErrRep400V = False Then
                            ' 「注意」 冷気ドレンコイルはサイトサプライから供給される温度の低い冷却水はドレンコイルが凍結する可能性があります。
                            Call MsgNote(43)
                            gblnFlgErrRep400V = True
                        End If
                    Else

                    End If

                Else

                End If

                If gstrSeriL = "J" Then

                    ' With "J" as the low stage, only refrigerant "AMMONIA" passes silently. Any
                    ' other refrigerant gets warnings 212 and 213 once.
                    If gstrRef = "AMMONIA" Then

                    Else
                        If gblnFlgErrSepaJ = False Then
                            ' 警告212　設定外冷媒は２段のモデル選定できません。
                            ' 警告213　単段モデル選定を行って下さい。
                            Call MsgWarning(212)
                            Call MsgWarning(213)
                            gblnFlgErrSepaJ = True
                        End If
                    End If

                End If

                If gstrSeri = "J" Then
                    If gblnFlgErrSepaJPdPs = False Then
                        ' C_R judges oil-separator conditions from gdbldPoil and the high stage's
                        ' Pm and Pd. On "Y", the sign of gdbldPoil read after the call picks the
                        ' number: 14 when negative, 15 otherwise. The Error statement then raises,
                        ' so nothing after it in this routine runs on that call.
                        strFlgErr = gobjAppLimit.C_R(gdbldPoil, gdblPm, gdblPd, gstrSeri, gstrDiam)

                        If strFlgErr = "Y" Then
                            If gdbldPoil < 0 Then
                                ' 警告14 "油分離器入口最小ガス量を下回っています。モデル変更が必要です。"
                                gintFlgErrNum = 14
                                Error Err.Number
                            Else
                                gintFlgErrNum = 15
                                Error Err.Number
                            End If
                        End If
                    End If
                End If
                If gstrSeriL = "J" Then
                    If gblnFlgErrSepaJPdPs = False Then
                        ' A low-stage "J" repeats the test with gdblPs and gdblPm and the same
                        ' numbers, 14 and 15.
                        strFlgErr = gobjAppLimit.C_R(gdbldPoil, gdblPs, gdblPm, gstrSeriL, gstrDiamL)
                        If strFlgErr = "Y" Then
                            If gdbldPoil < 0 Then
                                ' 警告14 "油分離器入口最小ガス量を下回っています。モデル変更が必要です。"
                                gintFlgErrNum = 14
                                Error Err.Number
                            Else
                                gintFlgErrNum = 15
                                Error Err.Number
                            End If
                        End If
                    End If
                End If

                If gstrSeri = "J" Then
                    ' S_S_KK gets the kappa value for gstrRef and gstrSeri plus the port and
                    ' pressures, answers through strFlgErr, and the branch then reads
                    ' gblnFlgProtIn. For "J", a "Y" or "RCharc" with protection input on is hard
                    ' error 16 when gdblPd + gdbldPoil − gdblPm is below 5.1 (15 + 0.5 − 11 = 4.5
                    ' fails) and silent otherwise.
                    gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, gstrDiam, gdblPm, gdbldPoil, gstrPort, strFlgErr, gdblPd)
                    If strFlgErr = "Y" Or strFlgErr = "RCharc" Then
                        If gblnFlgProtIn = True Then
                            If gdblPd + gdbldPoil - gdblPm < 5.1 Then
                                ' 警告16　 5.1未満の場合エラーメッセージ
                                gintFlgErrNum = 16
                                Error Err.Number
                            End If
                        ElseIf gblnFlgProtIn = False Then
                            ' With protection input off, either result shows warnings 203 and 211
                            ' once under gblnFlgErrRepPdPs.
                            Select Case strFlgErr
                                Case "Y", "RCharc"
                                    If gblnFlgErrRepPdPs = False Then
                                        Call MsgWarning(203)
                                        Call MsgWarning(211)
                                        gblnFlgErrRepPdPs = True
                                    End If
                                Case Else
                            End Select
                        End If
                    Else
                    End If
                Else
                    gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, _
                       gstrDiam, gdblPm, gdbldPoil, gstrPort, strFlgErr, gdblPd)
                    ' For other series a "Y" rewrites results instead of stopping. It shows
                    ' warning 15, recomputes gdblTc from the refrigerant at gdblPd − gdblDrPd,
                    ' sets gdblPoil to gdblPd + gdbldPoil and, with gstrFlgOCA "Y", sets gdblShh
                    ' to 60 − gdblTc (25 when gdblTc is 35). No flag guards this, so it repeats on
                    ' every call.
                    Select Case strFlgErr
                        Case "Y"
                            Call MsgWarning(15)
                            gdblTc = gobjRefrigerant.Ztemp(gstrRef, gdblPd - gdblDrPd)
                            gdblPoil = gdblPd + gdbldPoil
                            If gstrFlgOCA = "Y" Then
                                gdblShh = 60 - gdblTc
                            End If
                        Case Else
                    End Select
                End If

                If gstrSeriL = "J" Then
                    ' Low-stage counterpart with gdblPs as the pressure. Its hard error is 20 with
                    ' the same 5.1 threshold, and its warnings share gblnFlgErrRepPdPs with the
                    ' high-stage block, so 203 and 211 appear at most once.
                    gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeriL, gstrDiamL, gdblPs, gdbldPoil, gstrPort, strFlgErr, gdblPd)
                    If strFlgErr = "Y" Or strFlgErr = "RCharc" Then
                        If gblnFlgProtIn = True Then
                            If gdblPd + gdbldPoil - gdblPs < 5.1 Then
                                ' 警告20　 5.1未満の場合エラーメッセージ
                                gintFlgErrNum = 20
                                Error Err.Number
                            End If
                        ElseIf gblnFlgProtIn = False Then
                            Select Case strFlgErr
                                Case "Y", "RCharc"
                                    If gblnFlgErrRepPdPs = False Then
                                        Call MsgWarning(203)
                                        Call MsgWarning(211)
                                        gblnFlgErrRepPdPs = True
                                    End If
                                Case Else
                            End Select
                        End If
                    Else
                    End If
                Else
                    '吐出ガス過熱度チェック
                    gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), _
                       gstrSeri, gstrDiam, gdblPs, gdbldPoil, gstrPort, strFlgErr, gdblPd)
                    ' When the low stage is not "J", S_S_KK runs again for the high-stage series
                    ' with gdblPs. If both calls return "Y", warning 15 and the rewrite of gdblTc,
                    ' gdblPoil and gdblShh happen twice in one call.
                    Select Case strFlgErr
                        Case "Y"
                            Call MsgWarning(15)
                            gdblTc = gobjRefrigerant.Ztemp(gstrRef, gdblPd - gdblDrPd)
                            gdblPoil = gdblPd + gdbldPoil
                            If gstrFlgOCA = "Y" Then
                                gdblShh = 60 - gdblTc
                            End If
                        Case Else
                    End Select

                End If
                If gstrSeriL = "J" Then
                    ' A "J" low stage always gets warnings 214 and 215 once, whatever the computed
                    ' values are.
                    If gblnFlgErrSepaJLoilsepa = False Then
                        ' 警告 214　低段油分離器を選定する必要があります。
                        ' 警告 215　渡し配管上の所定の位置に配置して下さい。
                        Call MsgWarning(214)
                        Call MsgWarning(215)
                        gblnFlgErrSepaJLoilsepa = True
                    End If
                End If
                ' 計算結果出力を行うフォームをセット
                frmToBeLoad = frmComp

            Case 3  '単段のとき
                If gblnFlgErrRepPsPd = False Then
                    ' Single-stage oil-separator check over gdblPs to gdblPd. A "Y" is a hard
                    ' error: 11 when gdbldPoil is negative after the call, 10 otherwise.
                    strFlgErr = gobjAppLimit.C_R(gdbldPoil, gdblPs, gdblPd, gstrSeri, gstrDiam)
                    If strFlgErr = "Y" Then
                        If gdbldPoil < 0 Then
                            gintFlgErrNum = 11
                            Error Err.Number
                        Else
                            '警告１０ NOTE１０　合理的な圧縮機を選定下さい。
                            gintFlgErrNum = 10
                            Error Err.Number
                        End If
                    End If
                End If
                ' For the "Upcg" edition, the maximum-ratio check on series "J" is a hard error,
                ' 12 without LSC and 13 with it. For other editions it becomes warning 183 or 184,
                ' shown once. Other series ignore the result.
                If Mid(gstrEdition, 16, 4) = "Upcg" Then
                    If gblnFlgErrRepPsPdmax = False Then
                        strFlgErr = gobjAppLimit.C_R_max(gdbldPoil, gdblPs, gdblPd, gstrSeri, gstrDiam, gstrFlgLsc, gstrPort)
                        Select Case gstrSeri
                            Case "J"
                                If strFlgErr = "Y" Then
                                    If gstrFlgLsc = "N" Then
                                        gintFlgErrNum = 12
                                        Error Err.Number
                                    ElseIf gstrFlgLsc = "Y" Then
                                        gintFlgErrNum = 13
                                        Error Err.Number
                                    End If
                                End If
                        End Select
                    End If
                Else
                    If gblnFlgErrRepPsPdmax = False Then
                        strFlgErr = gobjAppLimit.C_R_max(gdbldPoil, gdblPs, gdblPd, gstrSeri, gstrDiam, gstrFlgLsc, gstrPort)
                        Select Case gstrSeri
                            Case "J"
                                If strFlgErr = "Y" Then
                                    If gstrFlgLsc = "N" Then
                                        Call MsgWarning(183)
                                        gblnFlgErrRepPsPdmax = True
                                    ElseIf gstrFlgLsc = "Y" Then
                                        Call MsgWarning(184)
                                        gblnFlgErrRepPsPdmax = True
                                    End If
                                End If
                        End Select

                    End If
                End If

                '吐出ガス過熱度チェック
                If Mid(gstrEdition, 16, 4) = "Upcg" Then
                    If gblnFlgErrRepTd = False Then
                        ' The same discharge-temperature check runs either way. Only the warning
                        ' number changes, 181 for the "Upcg" edition and 32 otherwise, and both
                        ' share gblnFlgErrRepTd.
                        strFlgErr = gobjAppLimit.O_T(gdblTd, gstrSeri, gstrDiam)
                        If strFlgErr = "Y" Then
                            ' 警告　181　圧縮機の吐出ガス温度は135度を越えています。
                            Call MsgWarning(181)
                            gblnFlgErrRepTd = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepTd = False Then
                        strFlgErr = gobjAppLimit.O_T(gdblTd, gstrSeri, gstrDiam)
                        If strFlgErr = "Y" Then
                            ' 警告　32 圧縮機の吐出ガス温度は130度を越えています。
                            Call MsgWarning(32)
                            gblnFlgErrRepTd = True
                        End If
                    End If
                End If
                If gstrSeri = "i" Then
                    ' Series "i" warns when the pressure difference is below 7.1379, for example
                    ' Pd 15 and Ps 8 give 7. Separately, a gdblToil of 60 or more gives warning
                    ' 182. Each warning has its own flag.
                    If gdblPd - gdblPs < 7.1379 Then
                        If gblnFlgErrRepioil = False Then
                            ' 警告178 軸入力が吐出－油分離器入口間｛kW｝の値を超えています。
                            Call MsgWarning(178)
                            gblnFlgErrRepioil = True
                        Else
                        End If
                    End If
                    'Toil
                    If gdblToil >= 60 Then
                        If gblnFlgErrMaxiToil = False Then
                            ' 警告 182 Toil の温度が60度を超えています。"
                            Call MsgWarning(182)
                            gblnFlgErrMaxiToil = True
                        Else
                        End If
                    End If
                End If
                If gdblSL > 0 Then
                    If gstrSeri = "J" Then
                        ' With a positive gdblSL, a "J" compressor of diameter 220 or 280 gets
                        ' warning 177 once.
                        If gstrDiam = 220 OrElse gstrDiam = 280 Then
                            If gblnFlgErrRepJSL = False Then
                                ' 警告 177  ローリングピストンの摺動速度は１５m/s を超えています。運転は可能ですが当社技術部に問い合わせ下さい。
                                Call MsgWarning(177)
                                gblnFlgErrRepJSL = True
                            Else
                            End If
                        End If
                    End If
                End If

                If gstrSeri = "J" Then
                    ' All three conditions must hold: Pd below 23.4531, Ps below 9.1773 and a
                    ' difference above 6.14. Pd 20 with Ps 9 (difference 11) triggers warning 180
                    ' once.
                    If (gdblPd < 23.4531) And (gdblPs < 9.1773) And (gdblPd - gdblPs > 6.14) Then
                        If gblnFlgErrJDiffPoil = False Then
                            ' 警告180 使用冷媒は単段では運転出来ない差圧です。冷媒を変更して下さい。"
                            Call MsgWarning(180)
                            gblnFlgErrJDiffPoil = True
                        Else
                        End If
                    End If
                End If

                ' Port codes are three-character padded strings ("L  ", "LB "). Warnings 204 and
                ' 205 have no flag, so they appear on every call while gdblTe is 0 or below.
                If gstrSeri = "SCV" And (gstrPort = "L  " Or gstrPort = "LB ") Then
                    If gdblTe <= 0 Then     '2013.06.更新
                        Call MsgWarning(204)
                        Call MsgWarning(205)
                    End If
                End If

                If gstrSeri = "J" Then
                    ' Single-stage S_S_KK follows the two-stage handling with gdblPs as the inlet
                    ' pressure: hard error 20 or warnings 203/211 for "J", and the warning-15
                    ' rewrite of gdblTc, gdblPoil and gdblShh for other series.
                    gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, _
                                      gstrDiam, gdblPs, gdbldPoil, gstrPort, strFlgErr, gdblPd)
                    If strFlgErr = "Y" Or strFlgErr = "RCharc" Then
                        If gblnFlgProtIn = True Then
                            If gdblPd + gdbldPoil - gdblPs < 5.1 Then
                                ' 警告20　 5.1未満の場合エラーメッセージ
                                gintFlgErrNum = 20
                                Error Err.Number
                            End If
                        ElseIf gblnFlgProtIn = False Then
                            Select Case strFlgErr
                                Case "Y", "RCharc"
                                    If gblnFlgErrRepPdPs = False Then
                                        Call MsgWarning(203)
                                        Call MsgWarning(211)
                                        gblnFlgErrRepPdPs = True
                                    End If
                                Case Else
                            End Select
                        End If
                    Else
                    End If
                Else
                    gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, _
                       gstrDiam, gdblPs, gdbldPoil, gstrPort, strFlgErr, gdblPd)
                    Select Case strFlgErr
                        Case "Y"
                            Call MsgWarning(15)
                            gdblTc = gobjRefrigerant.Ztemp(gstrRef, gdblPd - gdblDrPd)
                            gdblPoil = gdblPd + gdbldPoil
                            If gstrFlgOCA = "Y" Then
                                gdblShh = 60 - gdblTc
                            End If
                        Case Else
                    End Select
                End If

                ' These checks apply only with LSC, OCD or a positive gdblSL. Here A_C2 acts only
                ' on "Y3", with warning 89.
                If gstrFlgLsc = "Y" Or gstrFlgOCD = "Y" Or gdblSL > 0 Then
                    If gblnFlgErrRepPm = False Then
                        Call gobjAppLimit.A_C2(gstrFlgJacket, gstrFlgOCD, gdblPd, gdblPm, gstrDiam, strFlgErr, gintCycle)
                        If strFlgErr = "Y3" Then
                            Call MsgWarning(89)
                            gblnFlgErrRepPm = True
                        End If
                    End If
                    If gstrSeri = "J" Then
                        If gblnFlgErrRepEAPort = False Then
                            ' For "J", a gdblLoIp below 1 shows 176 and 117 and sets
                            ' gblnFlgErrRepEAPort, which then blocks the YS_E test. Warning 88 can
                            ' therefore appear only when gdblLoIp is at least 1 and not above the
                            ' YS_E value for the series and port.
                            If gdblLoIp < 1 Then
                                ' 警告176 軸入力（最大率）は便宜上１（１００％）と計算しています。
                                ' 警告　117 抜きモデル点の冷房効果が近傍抜き点以下となっています。抜きの意味がありません。
                                Call MsgWarning(176)
                                Call MsgWarning(117)
                                gblnFlgErrRepEAPort = True
                            End If
                        End If
                        If gblnFlgErrRepEAPort = False Then
                            If gdblLoIp <= gobjAppLimit.YS_E(gstrSeri, gstrPort) Then  '警告88 抜きモデル点の能力が近傍抜き点以下となっています。抜きの意味がありません。
                                Call MsgWarning(88)
                                gblnFlgErrRepEAPort = True
                            End If
                        End If
                    End If
                End If
                If gstrFlgOCA = "Y" Then
                    ' Note 11 appears on every call while gdblTd is below gdblTc + gdblShh, for
                    ' example Td 60 against Tc 35 plus Shh 30, which is 65.
                    If gdblTd < gdblTc + gdblShh And gstrFlgOCA = "Y" Then
                        Call MsgNote(11)
                    End If
                    If gblnFlgErrRepIt = False Then
                        strFlgErr = ProtectIsothermal(gdblPs, gdblQvs, gdblPd, gdblKw, "H")
                        If strFlgErr = "Y" Then
                            ' 警告55　等温動力が異常に大きくなっています。モデル選定の見直しが必要なものと思われます。
                            Call MsgWarning(55)
                            Call MsgWarning(3)
                            gblnFlgErrRepIt = True
                        End If
                    End If
                    If gstrFlgOCA = "Y" Then
                    End If
                    ' With gstrFlgOCA "Y" the gdblLoIp < 1 test runs without the LSC/OCD/SL
                    ' condition. It uses the same flag as above, so 176 and 117 still appear at
                    ' most once.
                    If gstrSeri = "J" Then
                        If gblnFlgErrRepEAPort = False Then
                            If gblnFlgErrRepEAPort = False Then
                                If gdblLoIp < 1 Then
                                    ' 警告176 軸入力（最大率）は便宜上１（１００％）と計算しています。
                                    ' 警告　117 抜きモデル点の冷房効果が近傍抜き点以下となっています。抜きの意味がありません。"
                                    Call MsgWarning(176)
                                    Call MsgWarning(117)
                                    gblnFlgErrRepEAPort = True
                                Else
                                End If
                            End If
                        End If
                    End If
                End If

                If gblnFlgErrRepKA = False Then
                    If gblnFlgErrRepKA = False Then
                        ' Single-stage compression-limit check with gdblPs as inlet and gdblPd as
                        ' outlet, using gdblLoIp. A failure shows warning 2 then 3.
                        strFlgErr = ProtectKaAsshuku(gstrRef, gstrPort, gdblPs, gdblPd, gdblGl, gdblGm, gdblLoIp, "H")
                        If strFlgErr = "Y" Then
                            Call MsgWarning(2)
                            Call MsgWarning(3)
                            gblnFlgErrRepKA = True
                        End If
                    End If
                End If
                If gblnFlgErrRepCiler = False Then
                    ' ProtectChiller resets strFlgErr to "N" before PrtChi, so only a fresh "Y"
                    ' gives warnings 35 and 206.
                    Call ProtectChiller(gstrSeri, gstrPort, gdblTe, strFlgErr)
                    If strFlgErr = "Y" Then
                        ' 警告35　RASで設定されている温度下限値に達していますが許容範囲です。
                        ' 警告　　206　SCV-CHコントロールバルブの型式を確認下さい。
                        Call MsgWarning(35)
                        Call MsgWarning(206)
                        gblnFlgErrRepCiler = True
                    End If
                End If
                '市販用
                If gstrUnitSystem = "FI" Then
                    ' Single-stage absorbed-power pairs use total shaft power gdblKw with gdblRpm,
                    ' FI then non-FI: full diameter gives 126/65, 250 gives 130/97, 400 gives
                    ' 134/112, 200 gives 146/149, 160 gives 140/143 and 125 gives 136/138.
                    If gblnFlgErrRepAbP320 = False Then
                        Call ProtectAbsorbedPower(gstrDiam, gdblRpm, gdblKw, strFlgErr)           ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　126 使用しようとしている潤滑油の性状が適正ではありません。営業部要相談
                            Call MsgWarning(126)
                            gblnFlgErrRepAbP320 = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepAbP320 = False Then
                        Call ProtectAbsorbedPower(gstrDiam, gdblRpm, gdblKw, strFlgErr)           ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　65 ＲＡＳテーブルに存在しないモデルです。（摺動速度：15 m/s以下）
                            Call MsgWarning(65)
                            gblnFlgErrRepAbP320 = True
                        End If
                    End If
                End If
                '市販用
                If gstrUnitSystem = "FI" Then
                    If gblnFlgErrRepAbP250 = False Then
                        Call ProtectAbsorbedPower_250(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　130 使用しようとしている潤滑油の性状が適正ではありません。営業部要相談
                            Call MsgWarning(130)
                            gblnFlgErrRepAbP250 = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepAbP250 = False Then
                        Call ProtectAbsorbedPower_250(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　97 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                            Call MsgWarning(97)
                            gblnFlgErrRepAbP250 = True
                        End If
                    End If
                End If
                '市販用
                If gstrUnitSystem = "FI" Then
                    If gblnFlgErrRepAbP400 = False Then
                        Call ProtectAbsorbedPower_400(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　134 使用しようとしている潤滑油の性状が適正では
                            Call MsgWarning(134)
                            gblnFlgErrRepAbP400 = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepAbP400 = False Then
                        Call ProtectAbsorbedPower_400(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　112 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                            Call MsgWarning(112)
                            gblnFlgErrRepAbP400 = True
                        End If
                    End If
                End If
                '市販用
                If gstrUnitSystem = "FI" Then
                    If gblnFlgErrRepAbP200 = False Then
                        Call ProtectAbsorbedPower_200(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告 146　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                            ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                            Call MsgWarning(146)
                            gblnFlgErrRepAbP200 = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepAbP200 = False Then
                        Call ProtectAbsorbedPower_200(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　149 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                            Call MsgWarning(149)
                            gblnFlgErrRepAbP200 = True
                        End If
                    End If
                End If
                '市販用
                If gstrUnitSystem = "FI" Then
                    If gblnFlgErrRepAbP160 = False Then
                        Call ProtectAbsorbedPower_160(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告 140　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                            ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                            Call MsgWarning(140)
                            gblnFlgErrRepAbP160 = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepAbP160 = False Then
                        Call ProtectAbsorbedPower_160(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　143 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                            Call MsgWarning(143)
                            gblnFlgErrRepAbP160 = True
                        End If
                    End If
                End If
                '市販用
                If gstrUnitSystem = "FI" Then
                    If gblnFlgErrRepAbP125 = False Then
                        Call ProtectAbsorbedPower_125(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告 136　軸入力が二段駆動動力の｛ｋW｝の値を超えています。　　
                            ' 　　　　 運転は可能ですが、当社技術部へご相談下さい。
                            Call MsgWarning(136)
                            gblnFlgErrRepAbP125 = True
                        End If
                    End If
                Else
                    If gblnFlgErrRepAbP125 = False Then
                        Call ProtectAbsorbedPower_125(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                        If strFlgErr = "Y" Then
                            ' 警告　138 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                            Call MsgWarning(138)
                            gblnFlgErrRepAbP125 = True
                        End If
                    End If
                End If
                ' The 140 check has no unit-system split and always shows warning 115.
                If gblnFlgErrRepAbP140 = False Then
                    Call ProtectAbsorbedPower_140(gstrDiam, gstrLeng, gdblRpm, gdblKw, strFlgErr)         ' 機械駆動動力チェック
                    If strFlgErr = "Y" Then
                        ' 警告　115 ＲＡＳテーブルに存在しないモデルです。（摺動速度：18 m/s以下）
                        Call MsgWarning(115)
                        gblnFlgErrRepAbP140 = True
                    End If
                End If

                If gblnFlgRepRef = False Then
                    ' Same reference logic as the two-stage path, always using the single-stage
                    ' series and diameter.
                    strFlgErr = ProtectRefrigerant(gstrRef)
                    If strFlgErr = "R" Or strFlgErr = "RI" Then
                        gblnFlgRefRef = True
                    Else
                        gblnFlgRefRef = False
                    End If
                    blnFlgErr = ProtectReferenceR404AR507A(gstrSeri, gstrDiam, gstrRef)

                    If blnFlgErr = True Then
                        gblnFlgRefRef = True
                    ElseIf gblnFlgRefRef = False Then
                        gblnFlgRefRef = False
                    End If
                    gblnFlgRepRef = True
                End If

                Select Case gstrSeri
                    Case "J"
                        Select Case gstrRef
                            Case "AMMONIA"
                                ' Series "J" notes: AMMONIA gives note 36 only when gintFlgPN46 is
                                ' 2, CO2 gives note 39, and any refrigerant other than AMMONIA
                                ' with gblnOptBooster set gives note 38. Each note has its own
                                ' flag.
                                If gintFlgPN46 = 2 Then
                                    If gblnFlgErrPN46J = False Then
                                        ' 注意　36　　TS(1)は -15℃以上でお願いします。(アンモニア) 
                                        Call MsgNote(36)

                                        gblnFlgErrPN46J = True
                                    End If
                                End If
                            Case "CO2"
                                If gblnFlgErrCO2J = False Then
                                    '注意　39　　TS(1)は -40℃以上でお願いします
                                    Call MsgNote(39)
                                    gblnFlgErrCO2J = True
                                End If
                            Case Else
                        End Select

                        If gstrRef = "AMMONIA" Then
                        Else
                            If gblnOptBooster = True Then
                                If gblnFlgErrBoosterJ = False Then
                                    '注意　38　　JはＢＯＯＳＴＥＲ付き運転できません。
                                    Call MsgNote(38)

                                    gblnFlgErrBoosterJ = True
                                End If
                            End If
                        End If
                    Case Else
                End Select

                If gblnFlgErrRepZero = False Then
                    ' The single-stage chain covers only capacity, total power and gdblOhr.
                    ' Warning 51 shares gblnFlgErrRepZero with the two-stage chain, so it shows at
                    ' most once across both.
                    Call ProtectZeroErr(CObj(gdblRt), blnFlgErr)
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblKw), blnFlgErr)
                    End If
                    If blnFlgErr = False Then
                        Call ProtectZeroErr(CObj(gdblOhr), blnFlgErr)
                    End If
                    If blnFlgErr = True Then
                        Call MsgWarning(51)
                        gblnFlgErrRepZero = True
                    End If
                End If

                If gblnFlgErrRepRotorCutandEcono = False Then
                    ' Warning 95 needs both the short-cut rotor flag and gstrFlgLsc = "Y".
                    If gblnFlgShortCutRotor = True And gstrFlgLsc = "Y" Then
                        ' 警告 95 cut ratioが - %以上です。(鉄粉の噛み込み防止のため)
                        Call MsgWarning(95)
                        gblnFlgErrRepRotorCutandEcono = True
                    End If
                End If
                If gstrSeri = "UD/G" Then
                    If gblnFlgErrRepUD = False Then
                        ' 「注意」「UF処理をしていない室外機を直接並列台数制御することはできません」
                        Call MsgNote(40)
                        gblnFlgErrRepUD = True
                    End If
                Else

                End If

                If gstrFlgOCA = "Y" Then
                    ' Note 41 has no flag and repeats on every call while gstrFlgOCA is "Y".
                    Call MsgNote(41)
                Else

                End If

                If gstrSeri = "SCV" Then
                    If gstrDiam = "400" Then
                        If gblnFlgErrRep400V = False Then
                            ' 「注意」 冷気ドレンコイルはサイトサプライから供給される温度の低い冷却水はドレンコイルが凍結する可能性があります。
                            Call MsgNote(43)
                            gblnFlgErrRep400V = True
                        End If
                    Else

                    End If

                Else

                End If
                ' 計算結果出力を行うフォームをセット
                frmToBeLoad = frmSing

        End Select

        ' When characters 6–9 of gstrEdition are "Wjpn", warnings 118 and 119 are skipped. Every
        ' other edition, including a string too short for that slice, gets them once.
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then
        Else
            If gblnFlgErrRepMU = False Then
                ' 警告118　「お客様番号」と「物件名」を必ず入力して下さい。
                Call MsgWarning(118)
                ' 警告119　Ｐｒｏｇｒａｍ  Ｖｅｒｓｉｏｎ
                Call MsgWarning(119)

                gblnFlgErrRepMU = True
            End If
        End If

        ' frmToBeLoad is compared by reference. The icons are set on frmSing_1 or frmComp_1:
        ' imgWarning is shown when that form's txtWarning is not empty, and imgWarningF is shown
        ' when it is empty.
        If frmToBeLoad Is frmSing Then
            With frmSing_1
                If .txtWarning.Text = "" Then
                    .imgWarning.Visible = False
                    .imgWarningF.Visible = True
                Else
                    .imgWarning.Visible = True
                    .imgWarningF.Visible = False
                End If
            End With
        ElseIf frmToBeLoad Is frmComp Then

            With frmComp_1
                If .txtWarning.Text = "" Then
                    .imgWarning.Visible = False
                    .imgWarningF.Visible = True
                Else
                    .imgWarning.Visible = True
                    .imgWarningF.Visible = False
                End If
            End With
        End If
        ' Only the local reference is cleared. The result forms keep their state.
        frmToBeLoad = Nothing

    End Sub

    '**********************************************************************
    ' 機 能 :  制限範囲チェック（チラー）
    ' 履 歴 : 1999/ 8/23
    '*********************************************************************
    Public Sub ProtectChiller(ByRef Series As String, ByRef Ports As String, ByRef T1 As Double, ByRef Errflg As String)
        ' Errflg is reset so that a "Y" left from an earlier check is not read as a chiller
        ' failure. PrtChi also gets gblnFlgErrGBL, so setting the global flag is left to it.
        Errflg = "N"    ' エラーをしらせなし
        Call gobjRas_Limit.PrtChi(Series, Ports, T1, Errflg, gblnFlgErrGBL)
    End Sub

    '**********************************************************************
    ' 機 能 : 圧損範囲チェック
    ' 履 歴 : 1999/ 8/23
    '*********************************************************************
    Public Sub ProtectDropPress(ByRef adblPs As Double, ByRef adblPd As Double, ByRef astrFlgErr As String, ByRef adblDrPs As Double, ByRef adblDrPd As Double)
        ' Pure pass-through to PrtDrP. No reset of astrFlgErr happens here, so the caller sees
        ' whatever PrtDrP leaves in it.
        Call gobjRas_Limit.PrtDrP(adblPs, adblPd, astrFlgErr, adblDrPs, adblDrPd)
    End Sub

    '**********************************************************************
    ' 機 能 :  制限範囲チェック（水流量） argGMはゼロ設定等により保護チェック用独自の変数を使用
    ' 履 歴 : 1999/ 8/23
    '*********************************************************************
    Public Sub ProtectElecMassFlowRate(ByRef argGM As Double, ByRef argGl As Double, _
                                       ByRef astrFlgErr As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        Call gobjRas_Limit.PrtEFlow(argGM, argGl, gstrEdition, astrFlgErr, gblnFlgErrGBL)

        ' 処理終了
    End Sub

    '**********************************************************************
    ' 機 能 :  制限範囲チェック
    ' 戻り値 : "Y"エラーあり　"N"エラーなし
    ' 履 歴 : 2011.02.04
    '*********************************************************************
    Public Function ProtectKaAsshuku(ByRef astrRef As String, ByRef astrPort As String, ByRef adblP1 As Double, ByRef adblP2 As Double, _
                                ByRef adblGl As Double, ByRef adblGm As Double, ByRef adblLo As Double, ByRef astrHiLo As String) As String

        ' Returns "Y" when the estimated compressed pressure reaches the outlet pressure adblP2
        ' and "N" otherwise. It returns an empty string when the edition, cycle or series rules
        ' skip the check, and callers only test for "Y".
        Dim callsub As String
        Dim ZkekkaAs As Double      '　結果値
        Dim adblKappa As Double     'ｋａｐａ値
        Dim strRet As String = String.Empty
        Dim strErr As String = "N"

        ' Same edition gates as ProtectAquamizer: characters 11–14 must be "Pjpn" or "Plab", and
        ' characters 16–19 must not be "Upcg".
        callsub = Mid(gstrEdition, 11, 4)
        If (callsub <> "Pjpn") And (callsub <> "Plab") Then Return strRet '　P用以外（インタンク内冷却器）
        callsub = Mid(gstrEdition, 16, 4)
        If callsub = "Upcg" Then Return strRet

        ' Cycle 1 skips diameters "1290SSC" and "1410SSC". Cycle 2 goes on only when the stage
        ' named by astrHiLo is "SCV" or "UD/G", and any other astrHiLo falls through. Cycle 3
        ' accepts "SCV", "UD/G" and "J". Other cycles skip the calculation, leaving the estimate
        ' at 0.
        Select Case gintCycle
            Case 1
                If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then Return strRet
            Case 2
                Select Case astrHiLo
                    Case "H", "h"
                        If (gstrSeri <> "SCV") And (gstrSeri <> "UD/G") Then Return strRet
                    Case "L", "l"
                        If (gstrSeriL <> "SCV") And (gstrSeriL <> "UD/G") Then Return strRet
                End Select
            Case 3
                'UD/G,SCV,J以外のとき何もしない
                If (gstrSeri <> "SCV") And (gstrSeri <> "UD/G") And (gstrSeri <> "J") Then Return strRet
        End Select

        ' Kappa is taken for the refrigerant and the high-stage series gstrSeri, whichever stage
        ' astrHiLo names.
        adblKappa = gobjRefrigerant.Akappa(astrRef, gstrSeri)

        Select Case gintCycle
            Case 1, 2
                ' The estimate is (r ^ kappa × P1) / 1.2, with ^ binding before ×. r comes from
                ' the port's first letter: L is 2.2, M is 3.65, H is 5.8. With kappa 1.3, P1 2 and
                ' port "L": 2.2^1.3 ≈ 2.79, × 2 ≈ 5.57, / 1.2 ≈ 4.65, so an outlet of 4.65 or less
                ' fails. Any other letter leaves the estimate at 0.
                Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                    Case "L"
                        ZkekkaAs = (2.2 ^ adblKappa * adblP1) / 1.2
                    Case "M"
                        ZkekkaAs = (3.65 ^ adblKappa * adblP1) / 1.2
                    Case "H"
                        ZkekkaAs = (5.8 ^ adblKappa * adblP1) / 1.2
                End Select
            Case 3
                ' Cycle 3 scales r by (Gl + Gm) / Gl. Gl 10 and Gm 2 give 1.2, so series "J" with
                ' port "L" uses 2.5 × 1.2 = 3. The unscaled 2.5/3.5/5 is used only for "J" without
                ' LSC, OCD or a positive gdblSL, and with adblLo = 1 or protection input off.
                If adblLo = 1 Or gblnFlgProtIn = False Then
                    If gstrFlgLsc = "Y" Or gstrFlgOCD = "Y" Or gdblSL > 0 Then
                        Select Case gstrSeri
                            Case "J"
                                Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                                    Case "L"
                                        ZkekkaAs = ((2.5 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                    Case "M"
                                        ZkekkaAs = ((3.5 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                    Case "H"
                                        ZkekkaAs = ((5 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                End Select
                            Case Else
                                Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                                    Case "L"
                                        ' Series other than "J" use r of 2.63, 3.65 and 5.8 for L,
                                        ' M and H, always with the flow-ratio factor.
                                        ZkekkaAs = ((2.63 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                    Case "M"
                                        ZkekkaAs = ((3.65 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                    Case "H"
                                        ZkekkaAs = ((5.8 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                End Select
                        End Select
                    Else
                        Select Case gstrSeri
                            Case "J"
                                Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                                    Case "L"
                                        ZkekkaAs = (2.5 ^ adblKappa * adblP1) / 1.2
                                    Case "M"
                                        ZkekkaAs = (3.5 ^ adblKappa * adblP1) / 1.2
                                    Case "H"
                                        ZkekkaAs = (5 ^ adblKappa * adblP1) / 1.2
                                End Select
                            Case Else
                                Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                                    Case "L"
                                        ZkekkaAs = ((2.63 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                    Case "M"
                                        ZkekkaAs = ((3.65 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                    Case "H"
                                        ZkekkaAs = ((5.8 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                End Select
                        End Select
                    End If
                Else
                    Select Case gstrSeri
                        Case "J"
                            Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                                Case "L"
                                    ZkekkaAs = ((2.5 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                Case "M"
                                    ZkekkaAs = ((3.5 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                Case "H"
                                    ZkekkaAs = ((5 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                            End Select
                        Case Else
                            Select Case Left(astrPort, 1)        ' ポート位置 AKAP 取得
                                Case "L"
                                    ZkekkaAs = ((2.63 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                Case "M"
                                    ZkekkaAs = ((3.65 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                                Case "H"
                                    ZkekkaAs = ((5.8 * ((adblGl + adblGm) / adblGl)) ^ adblKappa * adblP1) / 1.2
                            End Select
                    End Select
                End If
        End Select

        ' Equality counts as a failure. Afterwards, series "J" with adblP1 below 5.28 is forced
        ' back to "N" whatever the comparison gave. Only a final "Y" sets gblnFlgErrGBL.
        If ZkekkaAs >= adblP2 Then
            strErr = "Y"
        End If
        If gstrSeri = "J" And (adblP1 < 5.28) Then
            strErr = "N"
        End If
        If strErr = "Y" Then
            gblnFlgErrGBL = True    ' エラーを通知
        End If

        strRet = strErr
        Return strRet

    End Function


    '**********************************************************************
    ' 機 能 : 組み合わせの種類と、キーが一致しているかどうか、一致していない場合の処理
    ' 関 数 : 無
    ' 引 数 :
    '   〔I:String    〕               astrOld       :旧データ
    '   〔I:String     〕              astrModelH    :高段圧縮機モデル名
    '   〔I:String     〕              astrModelL    :低段圧縮機モデル名
    '   〔I:Double    〕              adblRpmH      :高段モータ回転数
    '   〔I:Double    〕              adblRpmL      :低段モータ回転数
    '   〔O:String     〕              astrFlgErr    :処理結果のエラー
    '                                                 "Y"エラーあり
    '                                                 "N"エラーなし
    ' 履 歴 : 1999/12/06
    '*********************************************************************
    Public Sub ProtectKumiawase_Free(ByRef astrOld As String, _
                                        ByRef astrModelH As String, ByRef astrModelL As String, _
                                        ByRef adblRpmH As Double, ByRef adblRpmL As Double, _
                                        ByRef astrFlgErr As String)

        ' Compares a figure from gobjProperty.RO_2 for the high-stage and low-stage models at
        ' their own speeds. "N" asks for mode "O" and "Y" for mode "A". Any other astrOld leaves
        ' both figures at 0, so the difference is 0.
        Dim adblL0H As Double
        Dim adblL0L As Double
        Dim adblL0Si As Double

        Select Case astrOld

            Case "N"
                ' 新圧縮機
                With gobjProperty
                    adblL0H = .RO_2(astrModelH, "O", adblRpmH, "0")
                    adblL0L = .RO_2(astrModelL, "O", adblRpmL, "0")
                End With

            Case "Y"
                ' 旧圧縮機
                With gobjProperty
                    adblL0H = .RO_2(astrModelH, "A", adblRpmH, "0")
                    adblL0L = .RO_2(astrModelL, "A", adblRpmL, "0")
                End With

            Case Else
        End Select

        ' The difference is low minus high, so 1.0 − 0.8 = 0.2 is the non-negative case. If RO_2
        ' yields NaN, neither comparison holds and astrFlgErr keeps the value it came in with.
        adblL0Si = adblL0L - adblL0H
        If adblL0Si >= 0 Then
            ' 組み合わせが同じか低段が大きい場合
            astrFlgErr = "N"
        ElseIf adblL0Si < 0 Then
            ' 組み合わせが異なって高段が大きい場合
            If gblnFlgProtIn = False Then
                astrFlgErr = "N"
            Else
                astrFlgErr = "N"
            End If
        End If

    End Sub

    '**********************************************************************
    ' 機 能 : 制限範囲チェック(冷媒&モデル)
    ' 引 数 :
    '   〔I:String     〕              astrSeri    :シリーズ
    '   〔I:String     〕              astrDiam    :スクリュー径
    '   〔I:String     〕              astrLeng    :ロータ長さ
    '   〔I:String     〕              astrPort    :ポート
    '   〔M:String     〕              astrRef     :冷媒
    '   〔O:Boolean    〕              ablnFlgErr  :処理結果のエラー
    ' 履 歴 : 1999/11/05
    ' 履 歴：2002.08.14
    '*********************************************************************
    Public Sub ProtectRefandModel(ByVal astrSeri As String, ByVal astrDiam As String, ByVal astrLeng As String, ByVal astrPort As String, ByRef astrRef As String, ByRef ablnFlgErr As Boolean)
        ' The first four arguments are ByVal, so PrtRandM_3 cannot change the caller's series,
        ' diameter, length or port. The refrigerant and the result flag are passed by reference.
        Call gobjRas_Limit.PrtRandM_3(astrSeri, astrDiam, astrLeng, astrPort, astrRef, ablnFlgErr)
    End Sub
    '**********************************************************************
    ' 機 能 : 制限範囲チェック:Pd Treat R134a
    ' 機 能 : Pdの制限規定
    ' 履 歴 : Date：02/08/14
    '*********************************************************************
    Public Sub ProtectPdR134a(ByRef astrFlgErr As String, ByRef adblPd As Double)

        ' The refrigerant and discharge pressure drop come from the globals gstrRef and gdblDrPd,
        ' so those must be set before the call. Only the flag and adblPd are parameters.
        Call gobjRas_Limit.PrtPdR134a(gstrRef, gdblDrPd, astrFlgErr, adblPd)

    End Sub
    Public Function ProtectRefrigerant(ByRef astrRef As String) As String

        ' Returns PrtRef's code unchanged. ProtectCalcResult treats "R" and "RI" as setting
        ' gblnFlgRefRef.
        ProtectRefrigerant = gobjRas_Limit.PrtRef(astrRef)

    End Function
    '**********************************************************************
    ' 機 能 : 冷凍能力又は軸馬力がゼロ以下の場合エラー
    ' 戻り値 : なし
    ' 履 歴 : 1999/12/06
    '*********************************************************************
    Public Sub ProtectRtKw(ByRef aintNum As Short)
        ' If capacity or shaft power is zero or below, both are zeroed together; gdblRt 12 with
        ' gdblKw 0 leaves both at 0. aintNum 1 selects error 5 and 2 selects error 6, and other
        ' values leave gintFlgErrNum unchanged. The Error statement then raises.
        If gdblRt <= 0 Or gdblKw <= 0 Then
            gdblRt = 0
            gdblKw = 0
            ' 「５」「６」
            Select Case aintNum
                Case 1
                    gintFlgErrNum = 5
                Case 2
                    gintFlgErrNum = 6
            End Select
            Error Err.Number
        End If
    End Sub
    '**********************************************************************
    ' 機 能 : 制限範囲チェック Sc
    ' 戻り値 : なし
    ' 履 歴 : 2000/12/04
    '*********************************************************************
    Public Sub ProtectSc(ByRef adblTc As Double, ByRef adblTe As Double, _
                            ByRef astrFlgErr As String, ByRef adblSc As Double)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし

        Call gobjRas_Limit.PrtSc(adblTc, adblTe, astrFlgErr, adblSc)

    End Sub
    '**********************************************************************
    ' 機 能 :           制限範囲チェック（過熱度）
    ' 履 歴 : 1999/ 5/31
    '*********************************************************************
    Public Sub ProtectShh_Free(ByRef astrFlgErr As String, ByRef adblShh As Double, ByRef adblTc As Double, ByRef astrSeri As String)
        ' Adds the module-wide gblnFlgProtIn to the caller's arguments for PrtShh.
        Call gobjRas_Limit.PrtShh(gblnFlgProtIn, astrFlgErr, adblShh, adblTc, astrSeri)

    End Sub
    Public Sub ProtectShInlet(ByRef adblSh As Double, ByRef astrFlgErr As String, ByRef adblShIn As Double)
        ' Direct pass-through to PrtShInt with no reset of the result.
        Call gobjRas_Limit.PrtShInt(adblSh, astrFlgErr, adblShIn)
    End Sub

    '**********************************************************************
    ' 機 能 : 等温圧縮動力保護チェック
    ' 履 歴 : 2011.02.04
    '*********************************************************************
    Public Function ProtectIsothermal(ByRef adblPs As Double, ByRef adblQvs As Double, _
                                  ByRef adblPd As Double, ByRef adblKw As Double, _
                                  ByRef astrHiLo As String) As String

        ' 処理終了
        Return String.Empty
    End Function


    Public Sub ProtectTc_Free(ByRef astrSeri As String, ByRef astrDiam As String, ByRef astrRef As String, ByRef astrFlgErr As String, ByRef adblTc As Double)
        ' PrtTc also gets gblnFlgProtIn, the high-stage rotor length gstrLeng and gdblDrPd from
        ' globals, so those must hold values for the stage being checked.
        Call gobjRas_Limit.PrtTc(astrSeri, astrDiam, astrRef, gblnFlgProtIn, gstrLeng, gdblDrPd, astrFlgErr, adblTc)  ' ロータ長さ　追加
    End Sub

    '**********************************************************************
    ' 機 能 :  制限範囲チェック(TE)
    ' 関 数 : 単段、二段一段(吸込温度Ｌo)
    '         鉄粉の関係上型式により温度の下限設定がある。
    ' 履 歴 : 1999/ 8/23
    '*********************************************************************
    Public Sub ProtectTe_Free(ByRef astrSeri As String, ByRef astrDiam As String, ByRef astrRef As String, _
                               ByRef astrFlgErr As String, ByRef adblTe As Double, ByRef CutRatio As String)
        ' astrFlgErr   : 処理結果のエラー　"Y"エラーあり　"N"エラーなし
        Call gobjRas_Limit.PrtTe(astrSeri, astrDiam, astrRef, gblnFlgProtIn, gdblDrPs, gstrLeng, astrFlgErr, adblTe, CutRatio)
    End Sub

    ''' <summary>
    ''' Same argument set as ProtectTe_Free, including the global protection flag, suction pressure
    ''' drop and rotor length, but it delegates to PrtTs.
    ''' </summary>
    Public Sub ProtectTs_Free(ByRef astrSeri As String, ByRef astrDiam As String, ByRef astrRef As String, ByRef astrFlgErr As String, ByRef adblTs As Double, ByRef CutRatio As String)
        Call gobjRas_Limit.PrtTs(astrSeri, astrDiam, astrRef, gblnFlgProtIn, gdblDrPs, gstrLeng, astrFlgErr, adblTs, CutRatio)
    End Sub

    '**********************************************************************
    ' 機 能 : マイナス値のチェック
    ' 引 数 :
    '   〔O:String    〕              astrFlgErr  :処理結果のエラー
    '   〔M:Double    〕              adblValue   :チェック値
    ' 履 歴 : 1999/12/07
    '*********************************************************************
    Public Sub ProtectZero(ByRef astrFlgErr As String, ByRef adblValue As Double)
        ' Negative values are clamped to 0 and reported "Y", so −3.2 becomes 0 with "Y". Zero and
        ' positive values report "N" and are left as they are.
        Select Case adblValue
            Case Is < 0
                astrFlgErr = "Y"       ' エラーを通知
                adblValue = 0
            Case Else
                astrFlgErr = "N"
        End Select
    End Sub

    Public Sub ProtectZeroErr(ByRef avarValue As Object, ByRef ablnFlgErr As Boolean)
        ' The comparison is late-bound on the boxed value. A negative sets ablnFlgErr and
        ' gblnFlgErrGBL, and when gblnFlgProtOut is on the argument is also replaced by
        ' AddAsterisk's result. Every call assigns ablnFlgErr, which lets ProtectCalcResult chain
        ' calls on one Boolean.
        Select Case avarValue
            Case Is < 0
                ablnFlgErr = True
            Case Else
                ablnFlgErr = False
        End Select
        Select Case ablnFlgErr
            Case True
                If gblnFlgProtOut = True Then

                    avarValue = AddAsterisk(avarValue)

                End If

                gblnFlgErrGBL = True    ' エラーを通知

            Case False
        End Select

    End Sub

    Public Function ProtectReferenceR404AR507A(ByRef astrSeri As String, ByRef astrDiam As String, _
                                               ByRef astrRef As String) As Boolean

        ' Returns PrtRR404AR507A's Boolean directly. In ProtectCalcResult, True forces
        ' gblnFlgRefRef on whatever PrtRef answered.
        ProtectReferenceR404AR507A = gobjRas_Limit.PrtRR404AR507A(astrSeri, astrDiam, astrRef)

    End Function

End Module
End Namespace
