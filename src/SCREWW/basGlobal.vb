' Holds the program-wide state of the compressor performance calculation as shared module fields:
' temperature and pressure inputs, refrigerant property results, rotation speeds, calculated
' outputs, option settings, error flags and the library objects the program calls. A module's
' fields exist once for the whole application, so every caller reads and writes the same values. A
' value left by one calculation stays until something overwrites it. Option settings appear twice,
' as live fields and as a separately initialised set with a Temp suffix. Constants at the end fix
' file names, display strings, cycle codes, and list and message numbers that other code relies
' on.
Namespace SCREWW
Module basGlobal

    '-------------------------------------------------------------------------------
    ' グローバル変数
    '-------------------------------------------------------------------------------
    Public frmSing_1 As frmSing
    ''' <summary>
    ''' Both form references start as Nothing and stay so until assigned, so any use before
    ''' assignment raises a null reference error.
    ''' </summary>
    Public frmComp_1 As frmComp

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim gives it a size, and indexing
    ''' it before that throws. MFrmDResultCount below starts at 0 and is the companion count of
    ''' forms placed in it.
    ''' </summary>
    Public frmDResultInstance() As frmDResult          '設定されたTcTeの回数分 
    Public MFrmDResultCount As Integer = 0             'インスタンス化したフォームの数 

    '温度入力
    Public gdblTc As Double 'Tc[℃]
    Public gdblTe As Double 'Te[℃]
    Public gdblTm As Double 'Tm[℃]
    Public gdblSh As Double 'Sh[deg]
    Public gdblShm As Double 'Shm[deg]
    Public gdblShIn As Double 'Shin[deg]
    Public gdblSc As Double 'Sc[deg]
    Public gdblScm As Double 'Scm[deg]
    Public gdblToil As Double 'Toil[℃]
    ''' <summary>
    ''' The First and Dis fields are two extra sets beside gdblTc and gdblTe. A CAPEXP run can
    ''' therefore keep the first-pass conditions and the converted ones alongside the current
    ''' inputs. The same First/Dis pattern repeats below for LoIp, LoIpH and Rpm.
    ''' </summary>
    Public gdblFirstTc As Double 'CAPEXP用一回目 Tc[℃]
    Public gdblFirstTe As Double 'CAPEXP用一回目 Te[℃]
    Public gdblDisTc As Double 'CAPEXP変換用Tc[℃]
    Public gdblDisTe As Double 'CAPEXP変換用Te[℃]

    Public gdblShh As Double 'Shh[deg] 20030407

    '冷媒物性値 [℃][MPa]
    '温度物性
    Public gdblTs As Double 'Ts[℃]
    ''' <summary>
    ''' Plain, L and H forms of one quantity are separate fields with nothing here linking them.
    ''' Code working on one side must read and write its own variant.
    ''' </summary>
    Public gdblTsL As Double 'Ts[℃]
    Public gdblTsH As Double 'Ts[℃]
    Public gdblTd As Double 'Td[℃]
    Public gdblTdL As Double 'Td[℃]
    Public gdblTdH As Double 'Td[℃]
    Public gdbldPoil As Double 'dPoil[℃]
    '圧力物性
    Public gdblPd As Double 'Pd[MPa]
    Public gdblPm As Double 'Pm[MPa]
    Public gdblPs As Double 'Ps[MPa]
    Public gdblPe As Double 'Pe[MPa]
    Public gdblPc As Double 'Pc[MPa]
    ''' <summary>
    ''' The two Dr pressure fields have no initializer and so start at 0.0. The option defaults
    ''' further down are instead given explicitly.
    ''' </summary>
    Public gdblDrPs As Double
    Public gdblDrPd As Double
    ' Ktrq
    Public gdblPoil As Double 'Ktrq計算用 Poil[MPa](G)
    ''' <summary>
    ''' The Ktrq pressures are held apart from gdblPs, gdblPd and gdblPm, so a Ktrq calculation can
    ''' use its own pressures without overwriting the main ones. Only gdblPoil is marked in its
    ''' comment as a gauge value (G).
    ''' </summary>
    Public gdblKtrqPs As Double 'Ktrq計算用 Ps[MPa]
    Public gdblKtrqPd As Double 'Ktrq計算用 Pd[MPa]
    Public gdblKtrqPm As Double 'Ktrq計算用 Pm[MPa]
    '比体積物性
    '圧縮機一覧表用
    Public gdblLoIp As Double 'LoIp[dm3/kg]
    ''' <summary>
    ''' The H variants of LoIp follow the same First/Dis split as the plain ones, giving six
    ''' separate LoIp fields in all.
    ''' </summary>
    Public gdblLoIpH As Double 'LoIp[dm3/kg] 20030407
    Public gdblFirstLoIp As Double 'LoIp[dm3/kg] CAPEXP用一回目
    Public gdblFirstLoIpH As Double 'LoIp[dm3/kg] CAPEXP用一回目 20030407
    Public gdblDisLoIp As Double 'LoIp[dm3/kg] CAPEXP変換用
    Public gdblDisLoIpH As Double 'LoIp[dm3/kg] CAPEXP変換用 20030407

    '運転回転数 [rpm]
    Public gdblRpm As Double
    ''' <summary>
    ''' Speeds are held both as Doubles and, for the speed registers, as Strings. Nothing in this
    ''' module converts one form into the other.
    ''' </summary>
    Public gdblRpmL As Double
    Public gdblRpmInputH As Double
    Public gdblRpmInputL As Double
    Public gstrSpeedRegH As String
    Public gstrSpeedRegL As String
    Public gdblFirstRpm As Double 'CAPEXP用一回目
    Public gdblDisRpm As Double 'CAPEXP変換用

    ' Ktrq
    Public gdblKtrq As Double

    Public gdblGD2 As Double
    '計算結果 
    '冷暖空調用
    Public gdblEv As Double
    ''' <summary>
    ''' Totals such as gdblEv and gdblKw have separate PH and PL fields beside them, and no code
    ''' here keeps the parts and the total in step.
    ''' </summary>
    Public gdblEVPH As Double
    Public gdblEVPL As Double
    Public gdblEv100 As Double
    Public gdblEv100L As Double
    Public gdblKw As Double
    Public gdblKwPH As Double
    Public gdblKwPL As Double
    Public gdblKw134c As Double
    Public gdblSL As Double
    Public gdblRt As Double
    Public gdblRt134c As Double
    Public gdblOhr As Double
    Public gdblOhrH As Double
    Public gdblOhrL As Double
    Public gdblEhr As Double
    ' Ktrq
    '冷凍用
    Public gdblLad As Double
    Public gdblLis As Double
    Public gdblLadH As Double
    Public gdblLisH As Double
    Public gdblLadL As Double
    Public gdblLisL As Double
    Public gdblJhr As Double
    'Ekyukan 20030630
    Public gdblEad As Double
    Public gdblEis As Double
    Public gdblEadH As Double
    Public gdblEisH As Double
    Public gdblEadL As Double
    Public gdblEisL As Double

    ' Ktrq
    '64bit化 Double
    '圧縮機一覧表用
    Public gdblQvs As Double
    ''' <summary>
    ''' These are Doubles per the 64-bit comment. The Qvm and Gm quantities each have a main field
    ''' plus Lsc, Ocd, Sl and Jctd variants, each set on its own.
    ''' </summary>
    Public gdblQvd As Double
    Public gdblQvm As Double
    Public gdblQvmLsc As Double
    Public gdblQvmOcd As Double
    Public gdblQvmSl As Double
    Public gdblQvmJctd As Double
    Public gdblVth As Double
    Public gdblVthH As Double
    Public gdblVthL As Double
    Public gdblQla As Double
    Public gdblGh As Double
    Public gdblGl As Double
    Public gdblGm As Double
    Public gdblGmLsc As Double
    Public gdblGmOcd As Double
    Public gdblGmSl As Double
    Public gdblGmJctd As Double
    Public gdblGa As Double
    ' Ktrq
    Public gdblGmFlash As Double
    Public gdblViNomi As Double
    Public gdblViNomiL As Double
    Public gdblQoilI As Double
    Public gdblQoilJ As Double
    Public gdblQoilF As Double
    Public gdblQoilT As Double
    Public gdblQoilTptb As Double
    Public gdblQoilMain As Double
    Public gdblQoilSide As Double
    Public gdblQoilIL As Double
    Public gdblQoilJL As Double
    Public gdblQoilFL As Double
    Public gdblQoilTL As Double
    Public gdblQoilTptbL As Double
    Public gdblQoilMainL As Double
    Public gdblQoilSideL As Double 'メカブ容量計算?差:側路油補正
    '冷凍用
    Public gdblSHoil As Double '油いれ量
    Public gdblDoil As Double '比重
    ''' <summary>
    ''' The flash values come as a plain and an L field, matching the H/L split used throughout the
    ''' results.
    ''' </summary>
    Public gdblM_Flash As Double
    Public gdblM_FlashL As Double
    '冷暖空調用
    Public gdblQoilMSH As Double
    Public gdblQoilMSL As Double

    ' Ktrq
    '-------------------------------------------------------------------------------
    '
    ' 静的クラスの呼出し
    '
    '-------------------------------------------------------------------------------
    '
    Public gobjDelegation As New clsDelegation
    ''' <summary>
    ''' Each library object is created once by its New initializer, when the module is first used,
    ''' and then shared by every caller. Any state one of these objects keeps internally therefore
    ''' carries over from one calculation to the next.
    ''' </summary>
    Public gobjRefrigerant As New ATLRefcat913.ATLRefcat 'Refcat913
    Public gobjUnit As New ATLStandardization210.UnitConversion 'Stdzn210
    Public gobjNumber As New ATLStandardization210.Number 'Stdzn210
    Public gobjThermo As New ATLStandardization210.Thermodynamics 'Stdzn210
    Public gobjPerformance As New ATLNeji1753.Neji1 'Neji
    Public gobjAppLimit As New ATLNeji1753.Neji2 'Neji
    Public gobjProperty As New ATLNeji1753.Neji3 'Neji
    Public gobjKtrq As New ATLtrq579.Ktrq 'Trq579
    Public gobjRas_Per As New ATLRas1005.Ras1
    Public gobjRas_Limit As New ATLRas1005.Ras2
    Public gobjRas_Prop As New ATLRas1005.Ras3

    '-------------------------------------------------------------------------------
    '
    ' その他変数
    '
    '-------------------------------------------------------------------------------
    '冷媒
    Public gstrRef As String 'Ver3.0更新
    'サイクル
    Public gintCycle As Short
    ' 型名
    Public gstrModelIndi As String
    ''' <summary>
    ''' Model descriptors come in pairs from here on, a plain or H field and an L field marked Ktrq,
    ''' so two different models can be held at once.
    ''' </summary>
    Public gstrModelIndiL As String 'Ktrq
    ' 機械容量番号
    Public gstrLPSizeH As String
    Public gstrLPSizeL As String

    ' シリアルNo
    Public gstrSeri As String
    Public gstrSeriL As String 'Ktrq
    'ボア
    Public gstrDiam As String
    Public gstrDiamL As String
    ' 係数パラメータ
    Public gstrLeng As String
    Public gstrLengL As String 'Ktrq
    'インジェクションポート
    Public gstrPort As String
    Public gstrPortL As String 'Ktrq
    ' 型式
    Public gstrModel As String
    Public gstrModelH As String
    Public gstrModelL As String 'Ktrq
    Public gstrModel_name As String 'Ktrq
    Public gstrModelL_name As String 'Ktrq
    ' Optionポート数
    Public gstrOptPort As String
    Public gstrOptPortL As String
    ' Optionカスタムメード設定値
    Public gdblOptVi_con As Double
    Public gdblOptVi_conL As Double
    Public gblnOptBooster As Boolean
    Public gblnOptBoosterL As Boolean
    ' Option破線
    Public gstrFlgOldUDG As String
    Public gstrFlgOldUDGL As String
    '
    ' エラーチェック用
    '
    'エラー数
    Public gintFlgErrNum As Short
    'エラーフラグ(全体)
    Public gblnFlgErrGBL As Boolean
    'エラーフラグ
    Public gblnFlgErrRepPsPd As Boolean
    ''' <summary>
    ''' Each flag is a Boolean that starts False and, as a module field, keeps its value across
    ''' runs. A check that sets a flag leaves it set until code clears it. gintFlgErrNum and
    ''' gblnFlgErrGBL above are the count and overall flag kept beside these.
    ''' </summary>
    Public gblnFlgErrRepPsPdmax As Boolean
    Public gblnFlgErrRepTd As Boolean
    Public gblnFlgErrRepTdH As Boolean
    Public gblnFlgErrRepTdL As Boolean
    Public gblnFlgErrRepAqua As Boolean
    Public gblnFlgErrRepPm As Boolean
    Public gblnFlgErrRepIt As Boolean
    Public gblnFlgErrRepItH As Boolean
    Public gblnFlgErrRepItL As Boolean
    Public gblnFlgErrRepKA As Boolean
    Public gblnFlgErrRepKAH As Boolean
    Public gblnFlgErrRepKAL As Boolean
    Public gblnFlgErrRepAbP320 As Boolean
    Public gblnFlgErrRepAbP320H As Boolean
    Public gblnFlgErrRepAbP320L As Boolean
    Public gblnFlgErrRepAbP250 As Boolean
    Public gblnFlgErrRepAbP250H As Boolean
    Public gblnFlgErrRepAbP250L As Boolean
    Public gblnFlgErrRepElec As Boolean
    Public gblnFlgErrRepEAPort As Boolean
    Public gblnFlgErrRep400 As Boolean
    Public gblnFlgErrRepCiler As Boolean
    Public gblnFlgErrRep320LL As Boolean
    Public gblnFlgErrRep250VLLD As Boolean
    Public gblnFlgErrRepZero As Boolean
    Public gblnFlgErrRepTe12901410 As Boolean
    Public gblnFlgErrRepRotorCutandEcono As Boolean
    Public gblnFlgErrRepAbP2016 As Boolean
    Public gblnFlgErrRepAbP400 As Boolean
    Public gblnFlgErrRepAbP400L As Boolean
    Public gblnFlgErrRep400LL As Boolean
    Public gblnFlgErrRepAbP140 As Boolean
    Public gblnFlgErrRepMU As Boolean
    Public gblnFlgErrRepUD As Boolean
    Public gblnFlgErrRepAbP200 As Boolean
    Public gblnFlgErrRepAbP160 As Boolean
    Public gblnFlgErrRepAbP125 As Boolean
    Public gblnFlgErrRepAbP200L As Boolean
    Public gblnFlgErrRepAbP160L As Boolean
    Public gblnFlgErrRepAbP200H As Boolean
    Public gblnFlgErrRepAbP160H As Boolean
    Public gblnFlgErrRepAbP125H As Boolean
    Public gblnFlgErrRepAbP1612H As Boolean
    Public gblnFlgErrRepAbP1612L As Boolean
    Public gblnFlgErrRepAbP2016H As Boolean
    Public gblnFlgErrRepAbP2016L As Boolean
    Public gblnFlgErrRepAbP2520H As Boolean
    Public gblnFlgErrRepAbP2520L As Boolean
    Public gblnFlgErrRepAbP3225H As Boolean
    Public gblnFlgErrRepAbP3225L As Boolean
    Public gblnFlgErrRepAbP4032H As Boolean
    Public gblnFlgErrRepAbP4032L As Boolean
    Public gblnFlgErrRepAbP1610H As Boolean
    Public gblnFlgErrRepAbP1610L As Boolean
    'エラーフラグ
    Public gblnFlgErrPN46J As Boolean
    ''' <summary>
    ''' These flags use a J suffix instead of the Rep naming. Code that handles the Rep flags by
    ''' name does not touch them unless it names them too.
    ''' </summary>
    Public gblnFlgErrCO2J As Boolean
    Public gblnFlgErrBoosterJ As Boolean
    Public gblnFlgErrRep400V As Boolean '20030702 ADD
    Public gblnFlgErrRepioil As Boolean '20030710 ADD
    Public gblnFlgErrRepJSL As Boolean   'ADD i0.3
    Public gblnFlgErrJDiffPoil As Boolean   'ADD PcPiOil
    Public gblnFlgErrMaxiToil As Boolean ' Ktrq
    Public gblnFlgErrRepTdsh As Boolean ' Ktrq
    Public gblnFlgErrRepTdoil As Boolean ' Ktrq
    Public gblnFlgErrRepPdPs As Boolean ' Ktrq
    Public gblnFlgErrSepaJ As Boolean 'Separator 20110418
    Public gblnFlgErrSepaJPdPs As Boolean
    Public gblnFlgErrSepaJLoilsepa As Boolean
    'フラグ
    Public gblnFlgRepRef As Boolean 'Ver3.0更新(複数冷媒)
    Public gblnFlgRepeat As Boolean
    Public gblnFlgBooster As Boolean
    Public gblnFlgProtIn As Boolean
    Public gblnFlgProtOut As Boolean
    Public gblnFlgInjStop As Boolean
    Public gblnFlgInjStopL As Boolean 'Ver3.0更新(複数冷媒)
    '冷媒
    Public gblnFlgRefRef As Boolean
    'フローチャートフラグ
    Public gblnFlgFsp As Boolean
    'オートアウトカウント
    Public gblnFlgOCdef As Boolean
    Public gblnFlgFacIndi As Boolean
    '出力画面
    '<-Sktnoi0.34a->
    Public gblnFlgPress As Boolean '出力画面(No.9)のShioへの変換用
    ''' <summary>
    ''' The output-screen flags are Booleans and start False, so the conversions they select are off
    ''' until set.
    ''' </summary>
    Public gblnFlgOptPort As Boolean 'Option画面の表示変換
    '<-Sktnoi0.3b->
    Public gblnFlgOldR134a As Boolean ' 20031001
    Public gblnFlgOldR404AR507A As Boolean ' 20031001
    '油補正
    Public gstrFlgAnyVi As String
    Public gstrFlgBeep As String
    Public gstrFlgEv As String
    Public gstrFlgEad As String
    Public gstrFlgEis As String
    Public gstrFlgOil As String
    Public gintFlgPN46 As Short
    Public gblnFlgPN46or As Boolean 'ADD
    '油量
    Public gstrFlgOCW As String
    Public gstrFlgOCD As String
    Public gstrFlgOCT As String
    Public gstrFlgOCA As String
    Public gstrFlgLgc As String
    Public gstrFlgLsc As String
    'Option
    Public gstrFlgType As String
    Public gstrFlgMotor As String
    Public gstrFlgJacket As String   '20080109 追加 Sktnoi0.7
    Public gstrFlgFreq As String
    Public gstrFlgVol As String
    Public gstrFlgCutRatioH As String 'Ktrq
    Public gstrFlgCutRatioL As String 'Ktrq
    'Ktrq
    Public gintFlgKtrq As Short
    ''' <summary>
    ''' gintFlgKtrq is a Short code while the flags beside it are Booleans. Its meaning comes from
    ''' the values assigned to it, not from True/False.
    ''' </summary>
    Public gblnFlgAllModels As Boolean
    Public gblnFlgKtrqPres As Boolean
    Public gblnFlgShortCutRotor As Boolean 'GBL.Bas
    '
    Public gblnFlgShortcutRotorVisible As Boolean '20120207 ADD
    '
    Public gblnFlgAquaWithWater As Boolean ' Ktrq
    Public gintRefpropVer As Short
    Public gblnFlgRefprop As Boolean
    'Jketton Port
    Public gblnFlgJKport As Boolean
    'Jkeytton Port
    Public gintRefpropFlg As Short
    ''' <summary>
    ''' gblnFlgJKport and gintFlgJKport are separate fields of different types, so setting one does
    ''' not change the other.
    ''' </summary>
    Public gintFlgJKport As Short
    '高低温対応
    Public gdblEvFH As Double
    ''' <summary>
    ''' The EvF, BkwF, InjF and JorF high/low factors have no initializer and read 0.0 until set.
    ''' This differs from the text-box factors such as gdblTxtEvFH, which start at 1.
    ''' </summary>
    Public gdblEvFL As Double
    Public gdblBkwFH As Double
    Public gdblBkwFL As Double
    Public gdblInjFH As Double
    Public gdblInjFL As Double
    Public gdblJorFH As Double
    Public gdblJorFL As Double
    ''' <summary>
    ''' The repeat counters are Short. Assigning a count above 32767 raises an overflow error under
    ''' VB's default checked integer arithmetic.
    ''' </summary>
    Public gintRepeatTc As Short 'ADD 20030615
    Public gintRepeatTe As Short 'ADD 20030615
    Public gintRepeatLo As Short
    Public gintRepeatLoH As Short
    Public gintRepeatRpm As Short
    Public gintRepeat As Short '作動範囲一覧表用 20030615
    '計算台数
    Public gintNumberH As Short
    Public gintNumberL As Short
    ' 計算後の遷移先のフォームが変わるように追加　20030501
    Public gintNextFormNo As Short
    '結果出力変数
    Public gvarResNumeric(,) As Object   '計算結果用(吸込)
    ' VBから呼び出していたdllの古い版情報
    Public gstrLVer As String
    '単位系
    Public gstrUnitSystem As String
    '
    Public gstrErrString

    '
    Public Const gcstrFILERES As String = "datasres.tmp"
    ''' <summary>
    ''' Both are bare file names with no directory part. Any path built from them depends on the
    ''' folder they are combined with, or on the current directory.
    ''' </summary>
    Public Const gcstrFILEPRI As String = "dataspri.tmp"
    '
    Public Const gcstrDELIMITER As String = "IS"
    '
    Public Const gcstrOFF As String = "Off"
    ''' <summary>
    ''' Comparisons against these strings under VB's default Option Compare Binary are
    ''' case-sensitive, so "Off" and "off" do not match.
    ''' </summary>
    Public Const gcstrUP As String = "Up"
    Public Const gcstrDOWN As String = "Down"
    Public Const gcstrNULL As String = ""
    Public Const gcstrSPACE As String = " "
    Public Const gcstrBAR As String = "-"
    Public Const gcstrSEPARATOR As String = "\"
    Public Const gcstrC As String = "C"
    Public Const gcstrSCV As String = "SCV"
    Public Const gcstrVR As String = "(VR)"
    Public Const gcstrUDG As String = "UD/G"
    Public Const gcstrFM As String = "FM"
    Public Const gcstri As String = "i"
    Public Const gcstr10S11S As String = "10S/11S"
    Public Const gcstrJ As String = "J"
    Public Const gcstrJHS As String = "JHS"
    Public Const gcstrSERIESS As String = "Seris"
    Public Const gcstrSERIESC As String = "Seric"
    Public Const gcstrHP As String = "HP"
    Public Const gcstrPS As String = "PS"
    Public Const gcstrKGFM As String = "kgfm"
    Public Const gcstrNM As String = "Nm"
    Public Const gcstrKGFM2 As String = "kgfm2"
    Public Const gcstrKGM2 As String = "kg.m2"
    Public Const gcstrLBFT As String = "lbft"
    Public Const gcstrLBFT2 As String = "lbft2"
    Public Const gcstrKGPH As String = "kg/h"
    Public Const gcstrKGFPH As String = "kgf/h"
    ''' <summary>
    ''' Unlike the other unit strings this one is upper case, so text matched against it must read
    ''' "LB/H" exactly.
    ''' </summary>
    Public Const gcstrLBPH As String = "LB/H"
    'gintCycle の値(1:単機２段 2:組合せ２段 3:単段 4:ブースタ)
    Public Const cCND As Short = 1
    ''' <summary>
    ''' The four cycle codes run 1 to 4 without gaps, and gintCycle is meant to hold one of them.
    ''' </summary>
    Public Const cCNH As Short = 2
    Public Const [cSNG] As Short = 3
    Public Const cBST As Short = 4
    ''' <summary>
    ''' The enum reuses cCNH and cSNG, so gintCycle = 2 equals eDsnCycle.BARATARGET and 3 equals
    ''' eDsnCycle.NORMAL. Values 1 and 4 have no member, and converting them yields an unnamed enum
    ''' value rather than an error.
    ''' </summary>
    Public Enum eDsnCycle As Short
        BARATARGET = cCNH
        NORMAL = [cSNG]
    End Enum
    'gstrEdition の項目位置(Mid の開始は +1)
    Public Enum eEditType As Short
        ''' <summary>
        ''' With position 5, a Mid call for this item starts at character 6, because Mid counts from
        ''' 1.
        ''' </summary>
        CustomrNo = 5
    End Enum
    'GetComboBoxListIndex のリスト種類
    Public Const enmRef As Short = 1
    ''' <summary>
    ''' These are plain Short constants, not an enum, so any Short is accepted where a list kind is
    ''' expected. The eight values run 1 to 8 with none repeated.
    ''' </summary>
    Public Const enmSh As Short = 2
    Public Const enmTemp As Short = 3
    Public Const enmPres As Short = 4
    Public Const enmHeat As Short = 5
    Public Const enmPower As Short = 6
    Public Const enmSpecificHeat As Short = 7
    Public Const enmDensity As Short = 8
    'MsgHelp の番号(frmSing と同じ)
    Public Enum CheckBox_Renamed As Short
        ''' <summary>
        ''' Members are not consecutive. They keep the numbers of the shared frmSing numbering, so a
        ''' new member must take its matching number, not the next integer.
        ''' </summary>
        ShortutRotor = 3
        Tc = 21
        Shm = 23
        Scm = 24
        Pd = 37
        Ps = 38
        Te = 40
        Sc = 41
        Sh = 42
    End Enum
    'MsgNote の番号
    Public Enum MsgStock As Short
        RefpropReady = 30
        DefpropReady = 31
    End Enum
    Public gintSMnuUnit As Short
    'Sktnoi0.4
    '作動条件（標準）
    Public gblnFlgMnuBeep As Boolean
    Public gblnSMnuUSindi As Boolean
    '作動設定
    Public gblnMnuInjStop As Boolean
    Public gblnMnuInjStopL As Boolean
    Public gintFlgMnuKtrq As Short   'Ktrq
    'Option
    Public gintFlgOptPres As Short = 0
    ''' <summary>
    ''' The two slopes apply on either side of Ps1: 1.35 when Pd is below it, 0.151 at or above it.
    ''' gdblPres0Temp and gdblPres1Temp start with the same numbers, so both copies agree before any
    ''' change.
    ''' </summary>
    Public gdblPres0 As Double = 1.35 '圧力損失方程式以外の方程式におけるPd < Ps1のときの方程式の傾き
    Public gdblPres1 As Double = 0.151 '圧力損失方程式以外の方程式におけるPd >= Ps1のときの方程式の傾き
    Public gblnFlgSMnuSL As Boolean   'Separator 20110425
    Public gblnFlgSMnuIntCooler As Boolean
    '機種
    Public gblnFlgSMnuRef As Boolean  'ADD i0.4
    Public gblnFlgSMnuRefprop As Boolean
    Public gblnFlgMnuOldR134a As Boolean ' Aqua20080530
    '機種(Old)
    Public gblnFlgMnuOldR404 As Boolean 'ADD i0.4
    '<-Sktnoi0.40->
    'Option
    Public gintFlgOptSh As Short
    Public gdblTxtSh As Double
    ''' <summary>
    ''' The drop values default to 0. Their Temp copies have no initializer and also read 0, so the
    ''' two sets match at start.
    ''' </summary>
    Public gdblFlgTxtDrPd As Double = 0
    Public gdblFlgTxtDrPs As Double = 0
    'Optionオリジナル
    '<-Sktnoi0.40->
    Public gblnFlgMnuPro As Boolean
    Public gblnFlgMnuProO As Boolean
    Public gblnFlgOilsup0 As Boolean
    Public gblnFlgOilsup1 As Boolean
    Public gintFlgMnuENA As Short
    Public gblnFlgMnuEv As Boolean
    Public gblnFlgMnuSEad As Boolean   'Ekyukan 20030630
    Public gblnFlgMnuSEis As Boolean  'Ekyukan 20030630
    '機種(RefpropB)
    'Option
    Public gblnFlgSMnuRefpropB As Boolean
    'Jkeyton Port
    Public gblnFlgMnuJKport As Boolean
    ''' <summary>
    ''' These factors default to 1, but their Temp copies further down have no initializer and start
    ''' at 0. For example, gdblTxtEvFH is 1 while gdblTxtEvFHTemp is 0 until it is filled.
    ''' </summary>
    Public gdblTxtEvFH As Double = 1
    Public gdblTxtBKWFH As Double = 1
    Public gdblOilFactor0 As Double = 1
    Public gdblOilFactor1 As Double = 1
    Public gdblTxtEvFL As Double = 1
    Public gdblTxtBKWFL As Double = 1
    Public gdblOilFactor2 As Double = 1
    Public gdblOilFactor3 As Double = 1
    'Option画面(No.5_4)
    Public gblnFlgMnuOilsup As Boolean
    Public gblnFlgMnuKeisuu As Boolean
    Public gintOptOilCooler As Short = 0
    Public gblnchkAquamizerWithWater As Boolean
    ''' <summary>
    ''' gdblTxtShh starts at 25 while gdblTxtShhTemp starts at 0. gintOptOilCooler is set to 0
    ''' explicitly and its Temp copy, named gintFlgoptOilCoolerTemp, reads 0 by default, so those
    ''' two agree.
    ''' </summary>
    Public gdblTxtShh As Double = 25
    Public gdblTxtToil As Double
    Public gdblTxtPoil As Double
    Public gdblTxtdPoil As Double
    Public gblnChkOil0 As Boolean
    Public gblnChkOil1 As Boolean
    Public gdblTxtProp0 As Double
    Public gdblTxtProp1 As Double
    Public gintOptKeisiki As Short
    Public gintOptMotor As Short
    Public gintOptJacke As Short
    Public gintOptFrequency As Short
    'Option画面(No.5_4)
    Public gdblPres0Temp As Double = 1.35 '圧力損失方程式以外の方程式におけるPd < Ps1のときの方程式の傾き
    Public gdblPres1Temp As Double = 0.151 '圧力損失方程式以外の方程式におけるPd >= Ps1のときの方程式の傾き
    Public gdblFlgTxtDrPdTemp As Double
    Public gdblFlgTxtDrPsTemp As Double
    ''' <summary>
    ''' Each Temp field matches a live field by name plus the Temp suffix, except the oil cooler
    ''' value. Only the two pressure slopes and gblnChkFactorTemp are given starting values; the
    ''' rest take the type default.
    ''' </summary>
    Public gdblTxtEvFHTemp As Double
    Public gdblTxtBKWFHTemp As Double
    Public gdblOilFactor0Temp As Double
    Public gdblOilFactor1Temp As Double
    Public gdblTxtEvFLTemp As Double
    Public gdblTxtBKWFLTemp As Double
    Public gdblOilFactor2Temp As Double
    Public gdblOilFactor3Temp As Double
    Public gdblTxtShhTemp As Double
    Public gdblTxtToilTemp As Double
    Public gdblTxtPoilTemp As Double
    Public gdblTxtdPoilTemp As Double
    Public gblnChkOil0Temp As Boolean
    Public gblnChkOil1Temp As Boolean
    Public gdblTxtProp0Temp As Double
    Public gdblTxtProp1Temp As Double
    Public gintOptKeisikiTemp As Short
    Public gintOptMotorTemp As Short
    Public gintOptJackeTemp As Short
    Public gintOptFrequencyTemp As Short
    Public gintFlgoptOilCoolerTemp As Short
    Public gblnchkAquamizerWithWaterTemp As Boolean

    ''' <summary>
    ''' gintFlgOptPres starts at 0, so under the 0/1 coding given here the default is the standard
    ''' equations. This Temp copy also reads 0 by default.
    ''' </summary>
    Public gintFlgOptPresTemp As Short '圧力損失方程式以外の方程式を使用しているか否かを  [　0：標準　1：圧損　]
    Public gintFlgOptShTemp As Short
    Public gdblTxtShTemp As Double

    ''' <summary>
    ''' There is one Boolean per option sub-form, each paired with a Temp flag below. All of them
    ''' start False.
    ''' </summary>
    Public gblnfrmDropPress As Boolean
    Public gblnfrmKtrq As Boolean
    Public gblnfrmMHSini As Boolean
    Public gblnfrmOil As Boolean
    Public gblnfrmOilCooler As Boolean
    Public gblnfrmOptionFactor As Boolean
    Public gblnfrmSuperHeat As Boolean
    Public gblnfrmDropPressTemp As Boolean
    Public gblnfrmKtrqTemp As Boolean
    Public gblnfrmMHSiniTemp As Boolean
    Public gblnfrmOilTemp As Boolean
    Public gblnfrmOilCoolerTemp As Boolean
    Public gblnfrmOptionFactorTemp As Boolean
    Public gblnfrmSuperHeatTemp As Boolean
    ''' <summary>
    ''' Both factor check flags start True. No other Boolean field in this module is given an
    ''' initial value, so the rest start False.
    ''' </summary>
    Public gblnChkFactor As Boolean = True
    Public gblnChkFactorTemp As Boolean = True
End Module
End Namespace
