' Holds the program's shared state as public module fields and constants: calculation inputs such
' as temperatures, speeds and their start/step/count ranges, unit-label strings, menu and form
' flags with matching Temp copies, and the refrigerant and Rar objects. Every member is Public in
' a module, so any code in the RecipW namespace reads and writes them directly, and a value set by
' one form stays visible to all others until something overwrites it. Option Strict Off lets
' Object values such as the Inouts slots be used late-bound. The constants fix standard operating
' conditions, code values for lists and flags, colors and key codes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace RecipW
Partial Module basGlobal

    Public gstrRecipwVersion As String
    Public gstrRecipwDate As String
    Public gstrMainWordFile As String
    Public gstrSubWordFile As String
    Public gflgEditionIndi As Short
    Public gflgCalc As Short
    Public gstrInpCalNum As String
    Public gintInpCalTop As Single
    Public gintInpCalRight As Single
    Public gsngDrPs As Single   'IN Ps     (mmHg)
    Public gsngDrPd As Single   'IN Pd     (kg/cm2)
    Public gsngSh As Single     'IN Sh
    Public gsngShIn As Single   'IN Sh     (deg.C)
    Public gsngEvCoeff As Single
    Public gsngKwCoeff As Single
    Public gflgPword As Short
    Public gintInitFile As Short
    Public gflgRefprop As Boolean 'true->refprop/false->atlref
    Public gintRefpropVer As Short
    Public gblnIndiFlg As Boolean

    ''' <summary>
    ''' All six objects are built by their New initializers when the module is first accessed,
    ''' whatever gflgRefprop holds, so both property back ends exist side by side.
    ''' </summary>
    Public gobjRefrigerant As New ATLRefcat913.ATLRefcat
    Public gobjRar1 As New ATLRar1071.Rar1
    Public gobjRar2 As New ATLRar1071.Rar2
    Public gobjRar3 As New ATLRar1071.Rar3
    Public gobjRar4 As New ATLRar1071.Rar4
    Public gobjRar5 As New ATLRar1071.Rar5
    ''' <summary>
    ''' ManualData is a Structure, so assigning Manual to another variable copies all six fields
    ''' rather than sharing them.
    ''' </summary>
    Public Manual As ManualData
    Public Structure ManualData
        Public Resin As Short
        Public Recom As Short
        Public Resep As Short
        Public Opt As Short
        ''' <summary>
        ''' VBFixedString only fixes the width used by the VB file functions such as FilePut and
        ''' FileGet (38 and 354 characters here, 392 together, after four 2-byte Short fields);
        ''' ordinary assignment does not pad or cut the string.
        ''' </summary>
        <VBFixedString(38)> Public Titl As String
        <VBFixedString(354)> Public Manu As String
    End Structure

    Public gstrModelName As String
    Public gstrRef As String 'R134a
    Public gstrSeri As String 'OPEN
    Public gintCyl As Short
    Public gsngTc As Single
    Public gsngTe As Single
    Public gsngRpm As Single
    Public gsngKw As Single
    Public gsngTo As Single
    Public gsngTb As Single
    Public gsngToL As Single
    Public gsngTbL As Single
    Public gsngTu As Single
    Public gsngTf As Single
    Public gstrdetail As String
    Public gsngCSL As Single
    Public gflgCancel As Short
    Public gsngRpmS As Single
    Public gsngRpmD As Single
    Public gintRpmN As Short
    Public gsngTcS As Single
    Public gsngTcD As Single
    Public gintTcN As Short
    Public gsngTeS As Single
    Public gsngTeD As Single
    Public gintTeN As Short
    Public gflgUnload As Short
    Public gintHorL As Short
    Public gsngGcOut As Single  'over v5.0 seem to be remove
    Public gsngdTPinch As Single  'over v5.0 seem to be remove
    Public gsngTwIn As Single  'over v5.0 seem to be remove
    Public gsngTwOut As Single  'over v5.0 seem to be remove
    Public gsngdTapro As Single  'over v5.0 seem to be remove

    Public gstrUnitSystem As String  'unit system(si or indi)
    Public gstrShUnit As String
    Public gstrPsUnit As String
    Public gstrPdUnit As String
    Public gstrTcUnit As String
    Public gstrTeUnit As String
    Public gstrCapaUnit As String
    Public gstrCapatonUnit As String
    Public gstrCapatonUnitJ As String
    Public gstrPowerUnit As String
    Public gstrPresUnit As String
    Public gstrTempUnit As String
    Public gstrVolumeUnit As String
    Public gstrWeightUnit As String
    Public gstrTrqUnit As String
    Public gstrGD2Unit As String

    ''' <summary>
    ''' Standard conditions are typed Double even where the prefix says Single, so assigning them to
    ''' the Single globals narrows the value under Option Strict Off without a warning.
    ''' </summary>
    Public Const csngStdTc As Double = 35#
    Public Const csngStdTeTandan As Double = -15 'Tandan
    Public Const csngStdTeNidan As Double = -25 'affected 2013.05.16 Nidan
    Public Const csngStdSc As Double = 5#
    Public Const csngStdSh As Double = 0#
    Public Const csngStdShIn As Double = 0#
    Public Const csngStdDrPd As Double = 0#
    Public Const csngStdDrPs As Double = 0#
    Public Const cintStdLoad As Short = 100
    Public Const csngStdToil As Short = 45 'over v5.0 seems to remove
    Public Const csngStdRpm As Double = 1000
    Public Const csngStdRpm2HT As Double = 1450
    Public Const csngStdEvCoeff As Double = 1#
    Public Const csngStdKWCoeff As Double = 1#
    Public Const csngStdGcOut As Double = 20  'over v5.0   seems to remove
    Public Const csngStddTPinch As Double = 3 'over v5.0   seems to remove
    Public Const csngStdTwIn As Double = 15   'over v5.0   seems to remove
    Public Const csngStdTwOut As Double = 90  'over v5.0   seems to remove
    Public Const csngStddTapro As Double = 5 'over v5.0    seems to remove

    ''' <summary>
    ''' Pi rounded to eleven decimals, close enough for Single results but not full Double
    ''' precision.
    ''' </summary>
    Public Const conPI As Double = 3.14159265359#
    ''' <summary>
    ''' 0.0254 is the number of metres in one inch.
    ''' </summary>
    Public Const conIN As Double = 0.0254
    Public Const UserFileName As String = "RecipW.dat"
    Public Const conResultFile As String = "datarres.tmp"
    Public Const conDelimiter As String = "IS"
    ''' <summary>
    ''' conRound holds the same text as strOff, so a comparison against either constant gives the
    ''' same result.
    ''' </summary>
    Public Const conRound As String = "Off"
    Public Const gcstrNull As String = ""
    Public Const gcstrSPACE As String = " "
    Public Const strOff As String = "Off"
    Public Const strUp As String = "Up"
    Public Const strDown As String = "Down"
    'gintInitFile(十の位:モード 一の位:1 ReCom 2 ReSepa 3 Resin)と性能区分(性能メニューの位置)
    Public Enum ComstList As Short
        ''' <summary>
        ''' RecipwList has the same value, 13, as ManuFile below, while the regional lists run 0 to
        ''' 4.
        ''' </summary>
        RecipwList = 13
        KELLOGGlist = 0
        AmericanList = 1
        EuropeList = 2
        AustraliaList = 3
        Japanlist = 4
    End Enum
    Public Const ManuFile As Short = 13
    Public Const gintINITRecipWversion As Short = 33
    '信頼性区分
    Public Const NONElist As Short = 0
    Public Const ONEOFfifTList As Short = 1
    Public Const TwoOFfiveList As Short = 2
    '単位系(gstrFlgCus の添字と gstrUnit の位置)
    Public Const gFileIniUnit As Short = 1
    ''' <summary>
    ''' These values index gstrUnit directly: gstrUnit(SIList) is "SI", gstrUnit(GIList) is "GI" and
    ''' gstrUnit(FIList) is "FI"; gFileIniUnit shares the value 1 with GIList.
    ''' </summary>
    Public Const SIList As Short = 0
    Public Const GIList As Short = 1
    Public Const FIList As Short = 2
    Public gstrUnit() As String = {"SI", "GI", "FI"}
    'gflgEditionIndi, gflgCalc, gblnFlgCus の値
    Public Const edMAKER As Short = -1
    Public Const edNONEMAKER As Short = 0
    Public Const CalcMode As Short = -1
    Public Const Num1 As Short = 1
    Public Const Num2 As Short = 2
    'VB6 の色定数(OLE 色)
    Public Const vbBlack As Integer = &H0
    ''' <summary>
    ''' OLE colors keep red in the low byte, green in the next and blue in the third, so vbBlue is
    ''' &amp;HFF0000, not &amp;HFF.
    ''' </summary>
    Public Const vbRed As Integer = &HFF
    Public Const vbGreen As Integer = &HFF00
    Public Const vbBlue As Integer = &HFF0000
    ''' <summary>
    ''' 112 to 116 are the Windows virtual-key codes for F1 to F5, as reported in
    ''' KeyEventArgs.KeyValue.
    ''' </summary>
    Public Const KEY_F1 As Integer = 112
    Public Const KEY_F2 As Integer = 113
    Public Const KEY_F3 As Integer = 114
    Public Const KEY_F4 As Integer = 115
    Public Const KEY_F5 As Integer = 116

    ''' <summary>
    ''' These repeat the vb colors and add mixes by adding bytes: YELLOW is 255 + 65280 = 65535,
    ''' MAGENTA is 255 + 16711680 = 16711935, CYAN is 65280 + 16711680 = 16776960. GRAY is negative
    ''' because its high bit is set, so it is not built from the three color bytes.
    ''' </summary>
    Public Const BLACK As Integer = 0
    Public Const RED As Integer = 255
    Public Const GREEN As Integer = 65280
    Public Const YELLOW As Integer = 65535
    Public Const BLUE As Integer = 16711680
    Public Const MAGENTA As Integer = 16711935
    Public Const CYAN As Integer = 16776960
    Public Const WHITE As Integer = 16777215
    Public Const GRAY As Integer = -2147483633
    Public gblnFlgFatalErr As Boolean

    Public gflgSuperCritical As Boolean
    Public gflgGCPinchTempInput As Boolean 'gas cooler temp
    ''' <summary>
    ''' Inouts(200) gives indices 0 to 200, 201 slots in all, each starting as Nothing.
    ''' </summary>
    Public Inouts(200) As Object
    ''' <summary>
    ''' gstrFlyWheel starts as String.Empty while gstrFlgFlyWheel below starts as Nothing; both
    ''' compare equal to "" with the VB = operator, but calling a member such as Length on the one
    ''' still Nothing throws.
    ''' </summary>
    Public gstrFlyWheel As String = String.Empty

    Public gblnFlgGD2 As Boolean
    Public gflgFlyWheel As Short
    Public gintRefpVer As Short
    Public gintRefpVer6 As Boolean
    Public gintRefpVer7 As Boolean
    Public gintRefpVer8 As Boolean

    Public gintRefpropFlg As Short
    Public gsngGD2 As Single

    Public frmResin_1 As frmResin
    Public frmReCom_1 As frmReCom
    Public frmReSepa_1 As frmReSepa
    ''' <summary>
    ''' The array has no elements until it is sized with ReDim, and MFrmDResultCount starts at zero
    ''' alongside it.
    ''' </summary>
    Public frmDResultInstance() As frmDResult
    Public MFrmDResultCount As Integer = 0

    Public gblnFlgMnuDropPress As Boolean
    Public gblnFlgMnuGasCooler As Boolean
    Public gblnFlgMnuRTh As Boolean
    Public gblnFlgMnuJHRf As Boolean
    Public gblnFlgMnuGD2 As Boolean
    Public gintFlgOptType As Short
    Public gstrFlgFlyWheel As String
    Public gsngFlgTxtTtlDeg As Single
    Public gintFlgSclShPc As Short
    Public gblnFlgMnuDetail As Boolean
    Public gblnFlgMnuProtect As Boolean
    Public gblnFlgMnuEv As Boolean
    Public gblnFlgMnuCoeff As Boolean
    Public gstrFlgTxtEvF As String
    Public gstrTxtBKWF As String
    Public gblnFlgMnuOldSeries As Boolean
    Public gintFlgMnuValve As Short
    Public gintFlgMnuPerformance As Short
    Public gblnFlgMnuEdition As Boolean
    Public gblnFlgMnuCbtn As Boolean
    Public gintFlgMnuOilCoolerType As Short
    Public gblnFlgOptiPd As Boolean
    Public gstrTxtTpinch As String
    Public gstrTxtTapro As String
    Public gstrTxtTWaterIn As String
    Public gstrTWaterOut As String
    Public gintRMnuUnit As Short
    Public gblnRMnuUSindi As Boolean
    Public gblnFlgRMnuSL As Boolean
    Public gblnFlgRMnuIntCooler As Boolean
    Public gblnFlgRMnuRef As Boolean
    Public gblnFlgRMnuRefprop As Boolean
    Public gblnFlgRMnuRefpropB As Boolean

    ''' <summary>
    ''' Each Temp field pairs by name with a field in the block above and shares its type, so the
    ''' two sets can be copied one to one; the string Temp fields start as String.Empty rather than
    ''' Nothing.
    ''' </summary>
    Public gintFlgOptTypeTemp As Short
    Public gstrFlgFlyWheelTemp As String = String.Empty
    Public gsngFlgTxtTtlDegTemp As Single
    Public gintFlgSclShPcTemp As Short
    Public gblnFlgMnuDetailTemp As Boolean
    Public gstrFlgTxtEvFTemp As String = String.Empty
    Public gstrTxtBKWFTemp As String = String.Empty
    Public gblnFlgOptiPdTemp As Boolean
    Public gstrTxtTpinchTemp As String = String.Empty
    Public gstrTxtTaproTemp As String = String.Empty
    Public gstrTxtTWaterInTemp As String = String.Empty
    Public gstrTWaterOutTemp As String = String.Empty

    Public gblnFlgmnuSh As Boolean
    Public gblnfrmGD2 As Boolean
    Public gblnfrmGusCooler As Boolean
    Public gblnfrmOptionFactor As Boolean
    Public gblnfrmRstrq As Boolean
    Public gblnfrmShSetting As Boolean
    'TEMP
    Public gblnfrmGD2Temp As Boolean
    Public gblnfrmGusCoolerTemp As Boolean
    Public gblnfrmOptionFactorTemp As Boolean
    Public gblnfrmRstrqTemp As Boolean
    Public gblnfrmShSettingTemp As Boolean

    Public gblnFlgMnuSelectModel As Boolean
    ''' <summary>
    ''' These selection and color strings start as String.Empty, so reading their Length before any
    ''' assignment returns 0 instead of throwing.
    ''' </summary>
    Public gstrFlgTxtRequiredRT As String = String.Empty
    Public gstrFlgcboRequiredRT As String = String.Empty
    Public gstrFlgCboSelectModel As String = String.Empty
    Public gstrFlgColorTxtPc As String = String.Empty
    Public gstrFlgColorTxtSc As String = String.Empty
    Public gstrFlgColorTxtTc As String = String.Empty
    Public gstrFlgColorTxtShm As String = String.Empty
    Public gstrFlgColorTxtSh As String = String.Empty
    Public gstrFlgColorTxtTe As String = String.Empty
    Public gstrFlgColorTxtPe As String = String.Empty
    Public gstrFlgColorTxtScm As String = String.Empty
End Module
End Namespace
