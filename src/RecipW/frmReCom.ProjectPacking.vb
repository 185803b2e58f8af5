Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills a fresh 366-slot array (indices 0 to 365) with the current inputs, results and screen
    ''' and menu settings, each at a fixed index. The ReDim replaces whatever array the caller
    ''' passed in.
    ''' </summary>
    Private Sub RecipwToProject(ByRef arrFileData() As String)

        Dim intCou As Integer

        '------
        'Initialize of arrFileData
        '------
        ReDim arrFileData(365)
        ' Every slot starts as an empty string, so unused indices such as 5, 8, 12 and 24 to 40
        ' are saved as blanks instead of Nothing.
        For intCou = 0 To 365
            arrFileData(intCou) = String.Empty
        Next intCou

        '******************************
        '* RECIPW.MCW
        '*=========================
        '*
        '*                                   V18
        '*  1:Tc
        '*  2:Tm
        '*  3:Te  deg(C)
        '*  4:Sh
        '*  5:Sc
        '*  7:Shm
        '*  8:Scm
        '* 10:Ts
        '* 11:Ts
        '* 12:T2L
        '* 14:T2S
        '* 16:T2
        '* 17:Toil
        '* 
        '* 19:Pd  MPaG
        '* 20:Pm  MPaG
        '* 21:Ps  MPaG
        '* 22:Pe  MPaG
        '* 
        '* 24:DrPs bar
        '* 25:DrPd bar
        '42:EvH m3/hr
        '43:EvL m3/hr
        '46:KW
        '50:RT
        '78:VTHH
        '79:VTHL
        '112:Ref
        '116:Seri
        '165:mintCyl'Cylinder
        '166:Load
        '167:Rpm
        '168:Model
        '169:EvCoeff
        '170:KwCoeff
        '172:ShIn
        '173:CSL
        '174:Wit OC
        '175:Dx.OC
        '176:W/o OC
        '177:Booster flg
        '178:OHR
        '179:GL
        '180:m3/hr Qvs
        '181:m3/hr
        '182:COP
        '183:Kw
        '184:ÅpToË·ç³
        '185:ÅpTo±æ·ç³
        '186:ÅpTbË·ç³
        '187:ÅpTb±æ·ç³
        '188:Tu
        '189:Tf
        '190:TotalCheck
        '191:mstrLimitMsg
        '192:gblnFlgFatalErr
        '193:gintinitFile
        '194:gstrEdition check for protectcheck
        '196:JHR
        '197:Oil Consumption US/min
        '198:Wk2 lb-ft GD2
        '199:FlywheelFlag
        '200:Flywheel
        '206:Hermetic RT
        '207:Hermetic COP
        '207:Hermetic COP
        '210:Title
        '211:NotCalulator
        '212:IntCoolTypeFlg   2011/12/09
        '213:gblnfrmGusCooler
        '214:RT Motor
        '215:RT IC 2011/12/09
        '216:RT GC 2011/12/09
        '217:GMII 2011/12/09 m3/hr
        '218:GMGC 2011/12/09 m3/hr
        '219:GMDXOC 2011/12/09 m3/hr
        '220:GMSL 2011/12/09 m3/hr
        '221:Qvm m3ár
        '222:Qv IC m3ár
        '223:Qv GC m3ár
        '224:Qv SL m3ár
        '225:Qv Optioin m3ár
        '242:VTHL 2011/12/09 m3/hr
        '243:VTHH 2011/12/09 m3/hr
        '262:Pc 2011/12/09 m3/hr
        'mintCyl
        arrFileData(0) = CStr(msngTc)
        ' The numbered list above counts from 1 and the array from 0, so slot index is the listed
        ' number minus one. For example, listed 112:Ref is written to arrFileData(111).
        arrFileData(1) = CStr(msngTm)
        arrFileData(2) = CStr(msngTe)
        arrFileData(3) = CStr(msngSh)
        arrFileData(4) = CStr(msngSc)

        ' Slot 5 is left blank. Positions are fixed, so a new value must go into an unused slot
        ' and never shift the later indices.
        arrFileData(6) = CStr(msngShm)
        arrFileData(7) = CStr(msngScm)

        ' Slots 9 and 10 both take msngTs, matching the two Ts entries listed as 10 and 11.
        arrFileData(9) = CStr(msngTs)
        arrFileData(10) = CStr(msngTs)
        arrFileData(11) = CStr(msngT2S)

        arrFileData(13) = CStr(msngT2L)
        arrFileData(14) = CStr(msngT2)
        arrFileData(15) = CStr(msngToil)

        arrFileData(17) = CStr(msngPd)
        arrFileData(18) = CStr(msngPm)
        arrFileData(19) = CStr(msngPs)
        arrFileData(20) = CStr(msngPe)

        arrFileData(22) = CStr(msngDrPs)
        arrFileData(23) = CStr(msngDrPd)

        'ver1027E window 8.1 Recip.cmp from BMC600
        arrFileData(41) = CStr(msngEvH)
        arrFileData(42) = CStr(msngEvL)

        arrFileData(45) = CStr(msngKw)

        arrFileData(49) = CStr(msngRT)

        arrFileData(77) = CStr(msngVTHH)
        arrFileData(78) = CStr(msngVTHL)
        'ver1027D Window 8.1  Add Freon22A,404A for 1080
        arrFileData(111) = CStr(mstrRef)
        arrFileData(115) = CStr(mstrSeri)
        arrFileData(164) = CStr(mintCyl)

        'ver141 startup and Jspa CWM3000w &
        '     when value = 65,66,67 then set one =66
        If mintLoad <= 67 And mintLoad >= 65 Then mintLoad = 66

        ' The If above rewrites the field itself, not just the saved text, so after saving the
        ' form holds 66 for loads of 65 to 67. For example, 65 and 67 become 66, while 64 and 68
        ' are kept as they are.
        arrFileData(165) = CStr(mintLoad)
        ' CStr formats Single values with the current culture, so the decimal separator can be a
        ' comma. The code that reads the file must parse with the same culture.
        arrFileData(166) = CStr(msngRpm)
        arrFileData(167) = CStr(mstrModel)
        arrFileData(168) = CStr(msngEvCoeff)
        arrFileData(169) = CStr(msngKwCoeff)
        arrFileData(171) = CStr(msngShIn)
        arrFileData(172) = CStr(msngCSL)               '2011/12/30
        arrFileData(173) = CStr(mflgWithOC)            '2010/03/22
        arrFileData(174) = CStr(mflgDXOC)              '2010/03/22
        arrFileData(175) = CStr(mflgWOC)                'ver1027G added
        arrFileData(176) = CStr(mflgBooster)
        arrFileData(177) = CStr(msngOHR)
        arrFileData(178) = CStr(msngGL)
        arrFileData(179) = CStr(msngQvs)
        arrFileData(180) = CStr(msngQvd)
        arrFileData(181) = CStr(msngCOP)
        ' Slots 182 to 187 and several later ones take module-level globals rather than form
        ' fields, so the saved project also captures shared state that other forms may have
        ' changed.
        arrFileData(182) = CStr(gsngTo)
        arrFileData(183) = CStr(gsngTb)
        arrFileData(184) = CStr(gsngToL)
        arrFileData(185) = CStr(gsngTbL)
        arrFileData(186) = CStr(gsngTu)
        arrFileData(187) = CStr(gsngTf)
        arrFileData(188) = CStr(mflgTotalErr)
        arrFileData(189) = CStr(mstrLimitMsg)
        ' CStr writes Boolean values as "True" or "False", so the reader must convert them back
        ' with CBool rather than a numeric parse.
        arrFileData(190) = CStr(gblnFlgFatalErr)
        arrFileData(191) = CStr(gintInitFile)
        arrFileData(192) = CStr(CalroLio.Common.basGlobal.gstrEdition)
        arrFileData(194) = CStr(msngJHR)
        arrFileData(195) = CStr(msngOilconsumption)
        arrFileData(196) = CStr(msngGD2)               '2011/01/12
        arrFileData(197) = CStr(gflgFlyWheel)
        arrFileData(198) = CStr(gstrFlyWheel)
        'RTh,COPh,COPtanka  '2010/01/08
        arrFileData(203) = CStr(msngRTh)
        arrFileData(204) = CStr(msngCOPh)
        arrFileData(205) = CStr(msngCOPt)
        arrFileData(208) = CStr(msngOilaftersepa)
        arrFileData(209) = CStr(mflgNotCalc)
        arrFileData(210) = CStr(mflgIntCooler)
        arrFileData(211) = CStr(mflgGusCooler)
        arrFileData(212) = CStr(msngRTM)
        arrFileData(213) = CStr(msngRTIC)
        arrFileData(214) = CStr(msngRTGC)
        '2011/12/09 GM GH Start
        arrFileData(215) = CStr(msngGM)
        arrFileData(216) = CStr(msngGH)
        arrFileData(217) = CStr(msngGmIc)
        arrFileData(218) = CStr(msngGmGc)
        arrFileData(219) = CStr(msngGmDxOc)
        arrFileData(220) = CStr(msngGmSL)
        arrFileData(221) = CStr(msngQvm)
        arrFileData(222) = CStr(msngQvIc)
        arrFileData(223) = CStr(msngQvGc)
        arrFileData(224) = CStr(msngQvDxOc)
        arrFileData(225) = CStr(msngQvSL)
        '2011/12/09 GM GH End
        arrFileData(251) = CStr(msngPc)
        ' Slots 252 and 253 keep the Refprop flag and version next to Pc in slot 251. Slots 254 to
        ' 314 are not written and stay blank.
        arrFileData(252) = CStr(gintRefpropFlg)        '2011/06/21 Refprop
        arrFileData(253) = CStr(gintRefpVer)           '2011/06/21 Refprop


        '2011/12/30 Start
        '´f¹Ø(Xª¬·È¯¸) /* Start */
        arrFileData(315) = CStr(gblnFlgMnuDropPress)
        arrFileData(316) = CStr(gblnFlgMnuGasCooler)
        arrFileData(317) = CStr(gblnFlgMnuRTh)
        arrFileData(318) = CStr(gblnFlgMnuJHRf)
        arrFileData(319) = CStr(gblnFlgMnuGD2)
        arrFileData(320) = CStr(gintFlgOptType)
        arrFileData(321) = CStr(gstrFlgFlyWheel)
        arrFileData(322) = CStr(gsngFlgTxtTtlDeg)
        arrFileData(323) = CStr(gintFlgSclShPc)
        arrFileData(324) = CStr(gblnFlgMnuDetail)
        arrFileData(325) = CStr(gblnFlgMnuProtect)
        arrFileData(326) = CStr(gblnFlgMnuEv)
        arrFileData(327) = CStr(gblnFlgMnuCoeff)
        arrFileData(328) = CStr(gstrFlgTxtEvF)
        arrFileData(329) = CStr(gstrTxtBKWF)
        arrFileData(330) = CStr(gblnFlgMnuOldSeries)
        '2011/12/26 Start
        arrFileData(331) = CStr(gintFlgMnuValve)
        arrFileData(332) = CStr(gintFlgMnuPerformance)
        arrFileData(333) = CStr(gblnFlgMnuEdition)
        arrFileData(334) = CStr(gblnFlgMnuCbtn)
        '2011/12/26 End
        '2011/12/27
        arrFileData(335) = CStr(gintFlgMnuOilCoolerType)
        arrFileData(336) = CStr(gblnFlgOptiPd)
        arrFileData(337) = CStr(gstrTxtTpinch)
        arrFileData(338) = CStr(gstrTxtTapro)
        arrFileData(339) = CStr(gstrTxtTWaterIn)
        arrFileData(340) = CStr(gstrTWaterOut)
        arrFileData(341) = CStr(gintRMnuUnit)
        arrFileData(342) = CStr(gblnRMnuUSindi)
        arrFileData(343) = CStr(gblnFlgRMnuSL)
        arrFileData(344) = CStr(gblnFlgRMnuIntCooler)
        arrFileData(345) = CStr(gblnFlgRMnuRef)
        arrFileData(346) = CStr(gblnFlgRMnuRefprop)
        arrFileData(347) = CStr(gblnFlgRMnuRefpropB)   '2011/12/30 Refpropb
        arrFileData(348) = CStr(gblnfrmGD2)
        arrFileData(349) = CStr(gblnfrmGusCooler)
        arrFileData(350) = CStr(gblnfrmOptionFactor)
        arrFileData(351) = CStr(gblnfrmRstrq)
        arrFileData(352) = CStr(gblnfrmShSetting)
        arrFileData(353) = CStr(gblnFlgmnuSh)
        arrFileData(354) = CStr(gblnFlgMnuSelectModel)
        arrFileData(355) = CStr(gstrFlgTxtRequiredRT)
        arrFileData(356) = CStr(gstrFlgcboRequiredRT)
        arrFileData(357) = CStr(gstrFlgCboSelectModel)
        arrFileData(358) = CStr(gstrFlgColorTxtPc)
        arrFileData(359) = CStr(gstrFlgColorTxtSc)
        arrFileData(360) = CStr(gstrFlgColorTxtTc)
        arrFileData(361) = CStr(gstrFlgColorTxtShm)
        arrFileData(362) = CStr(gstrFlgColorTxtSh)
        arrFileData(363) = CStr(gstrFlgColorTxtTe)
        arrFileData(364) = CStr(gstrFlgColorTxtPe)
        ' Slot 365 is the last index. A new setting beyond it needs the ReDim bound and the
        ' initialisation loop bound raised together, or the assignment fails with an index out of
        ' range.
        arrFileData(365) = CStr(gstrFlgColorTxtScm)
        '2011/12/30 End
    End Sub
End Class
End Namespace
