Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form
    '----------------------------------------------
    'Module Name : frmRecipsepa  (Nov.6,2002 New-Style Vers.)
    'Form Name = frmReSepa (display result)
    'Ver.0.1:  Nov, 2002
    '-----------------------------------------------------------------------------------------

    '---< Flag >------------------------------------------------------------
#Region "Flag"
    'Option Selection
#End Region
    '---< Variant >-------------------------------------------------------------
#Region "Variants for results"

#End Region
    '<<<-------PROJECT FILING PART
    'Nov.6,2002 New-Style Vers.-------------------
    Private Sub RecipwToProject(ByRef arrFileData() As String)
        ' ReDim without Preserve replaces whatever array the caller passed in. It gives 366 slots,
        ' indices 0 to 365. Each value is read back by its index, so an existing value must never
        ' move to another slot; add new values only in empty slots.
        ReDim arrFileData(365)
        Dim i As Integer
        ' Every slot starts as an empty string. Slots that are never written below (5, 8, 12, 15,
        ' 16, 21, 24 to 33, 48, 254 to 314 and others) are therefore saved as "" rather than
        ' Nothing.
        For i = 0 To 365
            arrFileData(i) = String.Empty
        Next

        ' The "#" numbers in the trailing comments are not slot indices. For example, msngTc
        ' (#101) goes to slot 0 and msngTm (#104) to slot 1.
        arrFileData(0) = msngTc             'for frmTotal #101 
        ' Singles, Shorts and Booleans reach the String slots by implicit conversion. A Boolean is
        ' stored as "True" or "False", and a Short flag as its number.
        arrFileData(1) = msngTm             'for frmTotal #104 
        arrFileData(2) = msngTe             'for frmTotal #102 
        arrFileData(3) = msngSh             'for frmTotal #106
        arrFileData(4) = msngSc             'for frmTotal #110
        ' arrFileData(5) skip Dec.19 , 2000  (value at the page3)
        arrFileData(6) = msngShm            'for frmTotal #108
        arrFileData(7) = msngScm            'for frmTotal #111
        ' arrFileData(8) skip Dec.19 , 2000  (value at the page3)
        arrFileData(9) = msngTs             'for frmTotal #117 see also 120
        ' Slot 10 holds the same msngTs value as slot 9.
        arrFileData(10) = msngTs             ' same above
        arrFileData(11) = msngT2S            ' L; suction(GC) HD
        ' arrFileData(12) skip Dec.19 , 2000  (value at the page3)
        arrFileData(13) = msngT2L           ' H; suction LD
        arrFileData(14) = msngT2            ' total 
        ' arrFileData(15) skip Dec.19 , 2000  (value at the page3)
        ' arrFileData(16) skip Dec.19 , 2000  (value at the page3)
        arrFileData(17) = msngPd            'for frmTotal #115
        arrFileData(18) = msngPm            'for frmTotal #116
        arrFileData(19) = msngPs            'for frmTotal #117
        arrFileData(20) = msngPe            'for frmTotal #114
        ' arrFileData(21) skip Dec.19 , 2000  (value at the page3)
        arrFileData(22) = msngDrPs          ' drop pressure suction #118
        arrFileData(23) = msngDrPd          ' drop presusre discharge #119
        ' arrFileData(24) thru arrFileData(33) skip Dec. 9 2000  
        arrFileData(34) = msngRpmH          ' LD
        arrFileData(35) = msngRpmL          ' HD
        ' arrFileData(36) thru arrFileData(40) skip Dec. 9 2000  
        arrFileData(41) = msngEvH
        arrFileData(42) = msngEvL
        ' arrFileData(43) thru arrFileData(45) skip Dec. 9 2000  
        arrFileData(46) = msngKwH
        arrFileData(47) = msngKwL
        ' Slot 48 is skipped and stays empty.
        arrFileData(49) = msngRT           ' total (125+97) << IC*GC
        ' arrFileData(50) thru arrFileData(76) skip Dec. 9 2000  
        arrFileData(77) = msngVTHH          ' unit:m3
        arrFileData(78) = msngVTHL          ' @LD CNV
        ' and skip other at the page3
        arrFileData(111) = mstrRef
        ' arrFileData(112) thru arrFileData(115) skip Dec. 9 2000  
        arrFileData(116) = mstrSeriL
        ' and skip other at the page3
        arrFileData(121) = mstrModelH                   ' H
        arrFileData(122) = mstrModelL                   ' L
        ' arrFileData(123) thru arrFileData(167) skip Dec. 9 2000  
        arrFileData(168) = msngEvCoeff                  ' Ev. ID62
        arrFileData(169) = msngKwCoeff                  ' Kw. ID63
        arrFileData(171) = msngShIn
        arrFileData(172) = msngCSL                      ' only 2 boosters
        arrFileData(174) = mflgDXOC
        arrFileData(176) = mflgBooster  '  No returning from 01, 02, 03, 04,05 methods
        arrFileData(178) = msngGL
        arrFileData(179) = msngQvs
        arrFileData(180) = msngQvd                 'for frmTotal #180
        arrFileData(181) = msngCOP

        'flg & Err (see frmTotal)--------------<<<
        arrFileData(188) = mflgTotalErr
        ' A String field that is still Nothing replaces the empty string with Nothing. This slot,
        ' and slots 111, 116, 121, 122 and 226, can therefore hold Nothing rather than "".
        arrFileData(189) = mstrLimitMsg

        'different flg with frmTotal
        arrFileData(190) = basGlobal.gblnFlgFatalErr     '(RecN o=0)Basically.Dec. 13
        ' Slots 190 to 192 hold module-level state from basGlobal rather than this form's results,
        ' so they record the global values at the moment of saving.
        arrFileData(191) = basGlobal.gintInitFile       'Added Feb/21/2005 
        arrFileData(192) = Common.basGlobal.gstrEdition     ' Used "New" series for LD

        arrFileData(203) = msngRTh          ' RT (H)
        arrFileData(204) = msngCOPh
        arrFileData(205) = msngCOPt
        ' Slots 209 to 211 and 233 to 238 hold Short option flags. They are written as numbers,
        ' unlike the Boolean menu flags from slot 315 on, which are written as text.
        arrFileData(209) = mflgNotCalc
        arrFileData(210) = mflgIntCooler
        arrFileData(211) = mflgGusCooler
        arrFileData(212) = msngRTM          ' officially RT=  OC + GC + Inter = "800"
        arrFileData(213) = msngRTIC
        arrFileData(214) = msngRTGC

        arrFileData(215) = msngGM
        arrFileData(216) = msngGH
        arrFileData(217) = msngGmIc
        arrFileData(218) = msngGmGc
        arrFileData(220) = msngGmSL
        arrFileData(221) = msngQvm
        arrFileData(222) = msngQvIc
        arrFileData(223) = msngQvGc
        arrFileData(225) = msngQvSL
        arrFileData(226) = mstrSeriH
        arrFileData(227) = mintCylH
        arrFileData(228) = mintCylL

        'Modified Jan.7,2001
        If mintLoadH <= 67 And mintLoadH >= 65 Then mintLoadH = 66
        ' This assigns the field itself, not a copy, so the form keeps the snapped load after the
        ' save.
        If mintLoadH <= 85 And mintLoadH >= 83 Then mintLoadH = 84
        arrFileData(229) = mintLoadH
        ' This is the same snapping for the L value with the tests in the other order; the result
        ' is identical to the H rule.
        If mintLoadL <= 85 And mintLoadL >= 83 Then mintLoadL = 84
        If mintLoadL <= 67 And mintLoadL >= 65 Then mintLoadL = 66
        arrFileData(230) = mintLoadL
        arrFileData(231) = msngToilH
        arrFileData(232) = msngToilL
        arrFileData(233) = mflgwithOCH
        arrFileData(234) = mflgwithOCL
        arrFileData(235) = mflgDXOCH
        arrFileData(236) = mflgDXOCL
        arrFileData(237) = mflgWOCH
        arrFileData(238) = mflgWOCL

        arrFileData(239) = msngOHRH
        arrFileData(240) = msngOHRL
        arrFileData(241) = msngGmDxOcH
        arrFileData(242) = msngGmDxOcL
        arrFileData(243) = msngQvDxOcH
        arrFileData(244) = msngQvDxOcL
        arrFileData(245) = msngJHRH
        arrFileData(246) = msngJHRL
        arrFileData(247) = msngOilconsumptionH
        arrFileData(248) = msngOilconsumptionL
        arrFileData(249) = msngOilaftersepaH
        arrFileData(250) = msngOilaftersepaL

        arrFileData(251) = msngPc

        arrFileData(252) = basGlobal.gintRefpropFlg
        arrFileData(253) = basGlobal.gintRefpVer

        'Option Menu Variables
        arrFileData(315) = basGlobal.gblnFlgMnuDropPress
        arrFileData(316) = basGlobal.gblnFlgMnuGasCooler
        arrFileData(317) = basGlobal.gblnFlgMnuRTh
        arrFileData(318) = basGlobal.gblnFlgMnuJHRf
        arrFileData(319) = basGlobal.gblnFlgMnuGD2
        arrFileData(320) = basGlobal.gintFlgOptType
        arrFileData(321) = basGlobal.gstrFlgFlyWheel
        arrFileData(322) = basGlobal.gsngFlgTxtTtlDeg
        arrFileData(323) = basGlobal.gintFlgSclShPc
        arrFileData(324) = basGlobal.gblnFlgMnuDetail
        arrFileData(325) = basGlobal.gblnFlgMnuProtect
        arrFileData(326) = basGlobal.gblnFlgMnuEv
        arrFileData(327) = basGlobal.gblnFlgMnuCoeff
        arrFileData(328) = basGlobal.gstrFlgTxtEvF
        arrFileData(329) = basGlobal.gstrTxtBKWF
        arrFileData(330) = basGlobal.gblnFlgMnuOldSeries
        arrFileData(331) = basGlobal.gintFlgMnuValve
        arrFileData(332) = basGlobal.gintFlgMnuPerformance

        arrFileData(333) = basGlobal.gblnFlgMnuEdition
        arrFileData(334) = basGlobal.gblnFlgMnuCbtn
        arrFileData(335) = basGlobal.gintFlgMnuOilCoolerType
        arrFileData(336) = basGlobal.gblnFlgOptiPd

        ' Slots 337 to 340 copy text box contents as strings, without converting them to numbers.
        arrFileData(337) = basGlobal.gstrTxtTpinch
        arrFileData(338) = basGlobal.gstrTxtTapro
        arrFileData(339) = basGlobal.gstrTxtTWaterIn
        arrFileData(340) = basGlobal.gstrTWaterOut

        'Unit Menu Variables
        arrFileData(341) = basGlobal.gintRMnuUnit
        arrFileData(342) = basGlobal.gblnRMnuUSindi
        arrFileData(343) = basGlobal.gblnFlgRMnuSL
        arrFileData(344) = basGlobal.gblnFlgRMnuIntCooler
        arrFileData(345) = basGlobal.gblnFlgRMnuRef
        arrFileData(346) = basGlobal.gblnFlgRMnuRefprop
        arrFileData(347) = basGlobal.gblnFlgRMnuRefpropB

        'Sub forms Variables
        arrFileData(348) = basGlobal.gblnfrmGD2
        arrFileData(349) = basGlobal.gblnfrmGusCooler
        arrFileData(350) = basGlobal.gblnfrmOptionFactor
        arrFileData(351) = basGlobal.gblnfrmRstrq
        arrFileData(352) = basGlobal.gblnfrmShSetting
        arrFileData(353) = basGlobal.gblnFlgmnuSh
        arrFileData(354) = basGlobal.gblnFlgMnuSelectModel

        ' Slots 355 to 365 keep screen text and colour settings as strings, so the screen can be
        ' restored along with the results.
        arrFileData(355) = basGlobal.gstrFlgTxtRequiredRT
        arrFileData(356) = basGlobal.gstrFlgcboRequiredRT
        arrFileData(357) = basGlobal.gstrFlgCboSelectModel
        arrFileData(358) = basGlobal.gstrFlgColorTxtPc
        arrFileData(359) = basGlobal.gstrFlgColorTxtSc
        arrFileData(360) = basGlobal.gstrFlgColorTxtTc
        arrFileData(361) = basGlobal.gstrFlgColorTxtShm
        arrFileData(362) = basGlobal.gstrFlgColorTxtSh
        arrFileData(363) = basGlobal.gstrFlgColorTxtTe
        arrFileData(364) = basGlobal.gstrFlgColorTxtPe
        arrFileData(365) = basGlobal.gstrFlgColorTxtScm

    End Sub

End Class
End Namespace
