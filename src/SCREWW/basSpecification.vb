' Builds a two-level tree from text files, with series names as top-level nodes and model names as
' leaves. It also turns a selected model node back into specification fields and supplies default
' specification values. GetModel and GetModelTreeView read a series list file chosen by gintCycle,
' then hand each series to their Sub variant, which reads that series' own file into leaf
' children. GetModelProperty and GetModelPropertyTreeView go the other way: they take the parent
' of a leaf as the series and the leaf as the model, and let gobjRas_Prop.ModelProp fill the ByRef
' outputs. The Initialize, Entry and PutIndi functions return defaults keyed by series, cycle and
' shared globals, and many of them delegate to gobjRas_Prop.
Option Strict Off
Option Explicit On

Imports CalroLio.Common

Namespace SCREWW
Module basSpecification

    ''' <summary>
    ''' Image keys used by both tree builders: "closed" for a collapsed series node, "open" for an
    ''' expanded or selected series node, and "leaf" for every model node.
    ''' </summary>
    Const cmstrOPEN As String = "open"
    Const cmstrCLOSED As String = "closed"
    Const cmstrLEAF As String = "leaf"

    ''' <summary>
    ''' Expects a model leaf whose Parent is a series node: the parent's default property supplies
    ''' the series and the leaf's Key supplies the model. Every output except astrModel_name is
    ''' filled by ModelProp through ByRef.
    ''' </summary>
    Public Sub GetModelProperty(ByRef anodModel As ComctlLib.Node, ByRef astrSeri As String, ByRef astrModel_name As String, ByRef astrDiam As String, ByRef astrLeng As String, ByRef astrPort As String, ByRef astrSpeedReg As String)
    'UPGRADE_NOTE: Node オブジェクトは更新されました。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"' をクリックしてください。
        Dim astrSeries As String
        Dim astrModel As String

        With anodModel 'UPGRADE_WARNING: オブジェクト anodModel.Parent の既定プロパティを解決できませんでした。 オブジェクトの既定のプロパティの詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
            astrSeries = .Parent._ObjectDefault
            astrModel = .Key

        End With
        astrModel_name = astrModel
        gobjRas_Prop.ModelProp(gintCycle, astrSeries, astrModel, astrSeri, astrDiam, astrLeng, astrPort, astrSpeedReg)

        ' Only cycles 2 and 3 check the diameter; cycle 1 and any other value show no note.
        Select Case gintCycle
            Case 1
            Case 2, 3
                ' The comparison expects the three-character padded form, so " 80" matches but
                ' "80" without the leading space does not.
                If astrDiam = " 80" Or astrDiam = "100" Then
                    Call MsgNote(22)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Reads the series' model file one line at a time and adds each line as a child of the node
    ''' keyed astrSeries, using the line as both key and text. anodModel ends up holding the last
    ''' leaf added.
    ''' </summary>
    Public Sub GetModelSub(ByRef astrSeries As String, ByRef astrFileName As String, _
                           ByRef aobjTreeView As AxComctlLib.AxTreeView, _
                           ByRef anodModel As ComctlLib.Node)

        ' Any error, such as a failed open or an Add the control rejects, jumps to Err_. The
        ' remaining lines are then skipped and the file is still closed through Exit_.
        On Error GoTo Err_

        Dim iintFNO As Short
        Dim astrModel As String

        ' FreeFile returns a number not currently in use, so this file gets a different number
        ' from the series list file GetModel still has open.
        iintFNO = FreeFile
        FileOpen(iintFNO, astrFileName, OpenMode.Input)
        Do While EOF(iintFNO) = False

            astrModel = LineInput(iintFNO)
            With aobjTreeView.Nodes
                anodModel = .Add(astrSeries, _
                ComctlLib.TreeRelationshipConstants.tvwChild, astrModel, _
                astrModel, cmstrLEAF)
            End With
        Loop
Exit_:
        FileClose(iintFNO)
        Exit Sub

Err_:
        Resume Exit_
    End Sub

    Public Sub GetModel(ByRef aobjTreeView As AxComctlLib.AxTreeView, _
                               ByRef anodModel As ComctlLib.Node)

        ' <summary>
        ' Business Rule：
        ' 1．与えられた条件より、ファイル名を得る。
        '    ｘ       →　SeritxｘＦ
        '    ＳCV,FM,K→　SerisxｘＦ
        ' </summary>
        Dim strSeries As String
        Dim iintFNO As Short
        Dim astrFileName As String
        Dim astrTemp As String

        ' Cycle 1 reads the list named by GetFileName("Seric"); every other cycle value uses
        ' GetFileName("Seris").
        Select Case gintCycle
            Case 1
                strSeries = GetFileName("Seric")
            Case Else
                strSeries = GetFileName("Seris")
        End Select

        ' Caption 26 goes after the series name in each top-level node's text only. The node key
        ' stays the bare series name, which GetModelSub uses as its parent key.
        astrTemp = WordCaption(26)
        Try
            'UPGRADE_WARNING: オブジェクト basCommon.GetAppPath の既定プロパティを解決できませんでした。 オブジェクトの既定のプロパティの詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
            GetAppPath()

            iintFNO = FreeFile()
            FileOpen(iintFNO, strSeries, OpenMode.Input)

            Do While EOF(iintFNO) = False
                ' strSeries held the list file name until the open; from here on it holds one
                ' series name per line.
                strSeries = LineInput(iintFNO)
                With aobjTreeView.Nodes
                    ' With no relative given, the node is added at the root level.
                    anodModel = .Add(, , strSeries, _
                            strSeries & " " & astrTemp, cmstrCLOSED)
                    anodModel.ExpandedImage = cmstrOPEN ' open
                End With
                ' The leaves of each series are loaded before the next series line is read, so two
                ' files are open at once at this point.
                astrFileName = GetFileName(strSeries)
                GetModelSub(strSeries, astrFileName, _
                           aobjTreeView, anodModel)

            Loop
            FileClose(iintFNO)

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Console.WriteLine(ex.StackTrace)
            If iintFNO <> 0 Then FileClose(iintFNO)
        End Try
    End Sub

    Public Function PutIndiModel(ByRef argRef As String, ByRef argSeri As String, ByRef argDiam As String, ByRef argLeng As String, ByRef argPort As String, ByRef argLsc As String, ByRef argDxoc As String, ByRef argLiq As String, ByRef adblSL As Double, ByRef astrSpeedReg As String) As String

        ' Adds the global cycle, flag type and jacket flag to the caller's arguments before
        ' delegating.
        PutIndiModel = gobjRas_Prop.DisModel(argRef, argSeri, argDiam, argLeng, argPort, argLsc, argDxoc, argLiq, adblSL, astrSpeedReg, gintCycle, gstrFlgType, gstrFlgJacket)

    End Function

    Public Function PutIndiModelCompound(ByRef astrRef As String, ByRef astrCompound As String) As String

        PutIndiModelCompound = gobjRas_Prop.DisModelComp(astrRef, astrCompound)

    End Function

    ''' <summary>
    ''' Keeps characters 1–5 and 10–11 of the compound model. For example, "ABCDEFGHIJKLM" gives
    ''' "ABCDE" &amp; "JK" = "ABCDEJK". For an 8-character input Mid(…, 10, 2) returns "", so only
    ''' the first five characters come back.
    ''' </summary>
    Public Function PutIndiModelRotorPort(ByRef astrModelC As String) As String

        Dim astrModelR As String = String.Empty

        astrModelR = astrModelR
        astrModelR = astrModelR & Mid(astrModelC, 1, 5)
        astrModelR = astrModelR & Mid(astrModelC, 10, 2)

        PutIndiModelRotorPort = astrModelR

    End Function

    Public Function InitializeCompoudModel() As String

        InitializeCompoudModel = "1612LSC-MBL-*1"

    End Function

    ''' <summary>
    ''' Series "J" gives "220"; "SCV", "V", "FM" and "i" give "160". "UD/G" depends on astrOld: "N"
    ''' gives "125" and "Y" gives "160". Anything else, including a different letter case, returns
    ''' an empty string. Only the "J" value differs from InitializeDiam.
    ''' </summary>
    Public Function InitializeDiamL(ByRef astrSeri As String, ByRef astrOld As String) As String

        '    ｘ       →"160"
        '    Ｊ→220
        '    ＳCV,FM,K→"160"
        '    UD/G→


        Dim astrDiam As String = String.Empty

        Select Case astrSeri
            Case "J"
                astrDiam = "220"
            Case "SCV", "V", "FM", "i"
                astrDiam = "160"
            Case "UD/G"
                Select Case astrOld
                    Case "N"
                        astrDiam = "125"
                    Case "Y"
                        astrDiam = "160"
                End Select
            Case Else
        End Select

        InitializeDiamL = astrDiam


    End Function

    ''' <summary>
    ''' Same mapping as InitializeDiamL, except that series "J" gives "170".
    ''' </summary>
    Public Function InitializeDiam(ByRef astrSeri As String, ByRef astrOld As String) As String

        '    ｘ       →"160"
        '    Ｊ→170
        '    ＳCV,FM,K→"160"
        '    UD/G→


        Dim astrDiam As String = String.Empty

        Select Case astrSeri
            Case "J"
                astrDiam = "170"
            Case "SCV", "V", "FM", "i"
                astrDiam = "160"
            Case "UD/G"
                Select Case astrOld
                    Case "N"
                        astrDiam = "125"
                    Case "Y"
                        astrDiam = "160"
                End Select
            Case Else
        End Select

        InitializeDiam = astrDiam


    End Function

    Public Function InitializeLeng(ByRef astrSeri As String) As String

        '    ｘ/Ｊ　　→"Ｌ"


        Dim astrLeng As String = String.Empty

        ' Listed series get "L" padded with spaces to six characters, keeping the fixed width;
        ' other series get an empty string.
        Select Case astrSeri
            Case "SCV", "V", "FM", "UD/G", "i", "J"
                astrLeng = "L     "
            Case Else
        End Select

        InitializeLeng = astrLeng

    End Function

    Public Function InitializePort(ByRef astrSeri As String) As String

        '    ｘ       →MB（SPEC.NO:１，７，８：VB)
        '    ｘ       →  "　 "
        '    Ｊ→VB
        '    ＳCV,FM,K→VB

        Dim astrPort As String = String.Empty

        ' For these series the booster flag chooses "MB " or "V  ". Series "J" is always "V  "
        ' whatever the flag. Both values are three characters wide.
        Select Case astrSeri
            Case "SCV", "V", "FM", "UD/G", "i"
                If gblnFlgBooster = True Then
                    astrPort = "MB "
                Else
                    astrPort = "V  "
                End If
            Case "J"
                astrPort = "V  "
            Case Else
        End Select

        InitializePort = astrPort

    End Function


    Public Function EntryRef(ByRef aintEntry As Short) As String
        'VB6.FixedLengthString:
        '    Face entry 1 : Title  10
        '    Face entry 1 : Digit  5

        EntryRef = gobjRas_Prop.EntRef(aintEntry)

    End Function

    Public Function InitializeRef() As String

        'VB6.FixedLengthString:
        '    Face         : Title  10
        '    Face         : Digit  3

        InitializeRef = gobjRas_Prop.IniRef()

    End Function

    Public Function InitializeSeriesBooster() As String
        '-------------------------------------
        'Determine default Series(Booster)
        '-------------------------------------

        InitializeSeriesBooster = "J"

    End Function
    'COMPOUND ADDED 2006.3.17

    Public Function InitializeSeriesCompound() As String
        '-------------------------------------
        'Determine default Series(Compound)
        '-------------------------------------

        Dim strTemp As String = String.Empty

        ' Cycle 1 gives "C" and cycle 2 gives "J"; cycle 3 or any other value returns an empty
        ' string.
        Select Case gintCycle
            Case 1
                strTemp = "C"
            Case 2
                strTemp = "J"
        End Select

        InitializeSeriesCompound = strTemp

    End Function

    Public Function InitializeSeriesSingle() As String
        '-------------------------------------
        'Determine default Series
        '-------------------------------------

        InitializeSeriesSingle = "J"

    End Function

    Public Function InitializedPoil(ByRef astrSeri As String, ByRef astrDiam As String) As Double
        '----------------------------------------------
        'Measurement(Default) of POil Injection Quantity
        '----------------------------------------------
        InitializedPoil = gobjRas_Prop.InidPoil(astrSeri, astrDiam)

    End Function

    Public Function InitializeToil(ByRef astrSeri As String, ByRef astrDiam As String) As Double
        'UpDate 2005.04.26
        '----------------------------------------------
        'Measurement(Default) of TOil Injection Quantity
        '----------------------------------------------
        InitializeToil = gobjRas_Prop.IniToil(astrSeri, astrDiam, gstrRef)

    End Function
    Public Function Initialize1stOilInj_Stop() As Boolean
        ' Takes no arguments; every input comes from the shared globals for cycle, refrigerant,
        ' diameter and the PN46 flag.
        Initialize1stOilInj_Stop = gobjRas_Prop.Ini1stOilInj_Stop(gintCycle, gstrRef, gstrDiam, gintFlgPN46)

    End Function

    ''' <summary>
    ''' Delegates completely; any outputs come back through the ByRef parameters as gobjRas_Prop
    ''' sets them.
    ''' </summary>
    Public Sub InitializePropOil(ByRef astrRef As String, ByRef astrFlgOil As String, ByRef aintFlgPN46 As Short, ByRef adblSHoil As Double, ByRef adblDoil As Double)
        '   08/09/2005 Added To Create the Common Returns Declared function for cycle1 and 
        '             cycle 2  cycle 3 

        gobjRas_Prop.IniPropOil(astrRef, astrFlgOil, aintFlgPN46, adblSHoil, adblDoil)

    End Sub
    Public Function GetRotorMaterial(ByRef iintFlgKtrq As Short) As String

        ' Flag 2 gives "SCM"; flag 1 and every other value give "FCD".
        Select Case iintFlgKtrq
            Case 1
                GetRotorMaterial = "FCD"
            Case 2
                GetRotorMaterial = "SCM"     '2006.04.26
            Case Else
                GetRotorMaterial = "FCD"     '2007.12.07
        End Select
    End Function
    ''' <summary>
    ''' Whatever gstrDiam holds, entries 0, 1 and 2 map to "2", "10" and "15". Any index outside 0–2
    ''' raises IndexOutOfRangeException.
    ''' </summary>
    Public Function EntryShortcut(ByRef aintEntry As Short) As String
        'VB6.FixedLengthString:
        'UPGRADE_WARNING: 配列 EntryReturn には新しい既定のプロパティが割り当てられています。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
        Dim EntryReturn(2) As String

        'UPGRADE_WARNING: Select ブロックにテストされてないケースがありました : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="801AAC2B-6260-40C4-81B4-463F4FCC6AEC"'
        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                EntryReturn(0) = "2"
                EntryReturn(1) = "10"
                EntryReturn(2) = "15"
            Case Else
                EntryReturn(0) = "2"
                EntryReturn(1) = "10"
                EntryReturn(2) = "15"
        End Select

        EntryShortcut = EntryReturn(aintEntry)

    End Function


    ''' <summary>
    ''' Returns "10" for every value of gstrDiam.
    ''' </summary>
    Public Function InitializeShortcut() As String
        'VB6.FixedLengthString:
        'UPGRADE_WARNING: Select ブロックにテストされてないケースがありました : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="801AAC2B-6260-40C4-81B4-463F4FCC6AEC"'
        Select Case gstrDiam
            Case "1290SSC", "1410SSC"
                InitializeShortcut = "10"  '2016.03.22
            Case Else
                InitializeShortcut = "10"
        End Select

    End Function

    ''' <summary>
    ''' Windows Forms counterpart of GetModel. The file number is taken before Try, so Finally
    ''' closes the list file whether reading succeeds or throws.
    ''' </summary>
    Public Sub GetModelTreeView(ByRef aobjTreeView As System.Windows.Forms.TreeView, _
                              ByRef anodModel As System.Windows.Forms.TreeNode)

        ' <summary>
        ' Business Rule：
        ' 1．与えられた条件より、ファイル名を得る。
        '    ｘ       →　SeritxｘＦ
        '    ＳCV,FM,K→　SerisxｘＦ
        ' </summary>
        Dim strSeries As String
        Dim iintFNO As Short
        Dim astrFileName As String
        Dim astrTemp As String

        Select Case gintCycle
            Case 1
                strSeries = GetFileName("Seric")
            Case Else
                strSeries = GetFileName("Seris")
        End Select

        astrTemp = WordCaption(26)
        'UPGRADE_WARNING: オブジェクト basCommon.GetAppPath の既定プロパティを解決できませんでした。 オブジェクトの既定のプロパティの詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
        GetAppPath()

        iintFNO = FreeFile()
        Try
            FileOpen(iintFNO, strSeries, OpenMode.Input)

            Do While EOF(iintFNO) = False
                strSeries = LineInput(iintFNO)
                With aobjTreeView.Nodes
                    ' The overload is (key, text, imageKey, selectedImageKey). The node's Name
                    ' becomes the bare series name, and its selected image is "open".
                    anodModel = .Add(strSeries, strSeries & " " & astrTemp, cmstrCLOSED, cmstrOPEN)    ' open
                End With

                astrFileName = GetFileName(strSeries)
                GetModelSubTreeView(strSeries, astrFileName, _
                           anodModel)

            Loop

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Console.WriteLine(ex.StackTrace)

        Finally
            FileClose(iintFNO)
        End Try

    End Sub

    ''' <summary>
    ''' Adds each line of the series' model file under anodModel, with Name and Text both set to the
    ''' model. The Windows Forms collection accepts repeated keys, so a duplicate line yields a
    ''' duplicate node. An exception stops reading at that line, and Finally still closes the file.
    ''' </summary>
    Public Sub GetModelSubTreeView(ByRef astrSeries As String, ByRef astrFileName As String, _
               ByRef anodModel As System.Windows.Forms.TreeNode)

        Dim iintFNO As Short
        Dim astrModel As String

        iintFNO = FreeFile()
        Try
            FileOpen(iintFNO, astrFileName, OpenMode.Input)
            Do While EOF(iintFNO) = False
                astrModel = LineInput(iintFNO)
                anodModel.Nodes.Add(astrModel, astrModel, cmstrLEAF, cmstrLEAF)
            Loop

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Console.WriteLine(ex.StackTrace)

        Finally
            FileClose(iintFNO)
        End Try

    End Sub

    ''' <summary>
    ''' Series comes from the parent's Name, which is the bare key and not the captioned text. Model
    ''' comes from the node's own Name. A top-level node has no Parent, so this must receive a model
    ''' leaf.
    ''' </summary>
    Public Sub GetModelPropertyTreeView(ByRef anodModel As System.Windows.Forms.TreeNode, ByRef astrSeri As String, ByRef astrModel_name As String, ByRef astrDiam As String, ByRef astrLeng As String, ByRef astrPort As String, ByRef astrSpeedReg As String)
        'UPGRADE_NOTE: Node オブジェクトは更新されました。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"' をクリックしてください。
        Dim astrSeries As String
        Dim astrModel As String

        With anodModel
            astrSeries = .Parent.Name
            astrModel = .Name

        End With
        astrModel_name = astrModel
        gobjRas_Prop.ModelProp(gintCycle, astrSeries, astrModel, astrSeri, astrDiam, astrLeng, astrPort, astrSpeedReg)

        Select Case gintCycle
            Case 1
            Case 2, 3
                If astrDiam = " 80" Or astrDiam = "100" Then
                    Call MsgNote(22)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Depth-first pre-order flattening: each node is listed before its descendants. A series A
    ''' with models a1 and a2, followed by series B, gives A, a1, a2, B.
    ''' </summary>
    Function GetAllNodes(ByVal Nodes As TreeNodeCollection) As ArrayList
        Dim temp As New ArrayList()
        For Each node As TreeNode In Nodes
            temp.Add(node)
            If node.GetNodeCount(False) > 0 Then
                temp.AddRange(GetAllNodes(node.Nodes))
            End If
        Next
        Return temp
    End Function

    ''' <summary>
    ''' Returns the first node in GetAllNodes order whose Name equals selName by exact comparison,
    ''' or Nothing. A series listed earlier would win over a model with the same name. The whole
    ''' tree is flattened again on each call.
    ''' </summary>
    Function GetSelectNode(ByVal Nodes As TreeNodeCollection, ByVal selName As String) As TreeNode
        For Each selNode As TreeNode In GetAllNodes(Nodes)
            If selNode.Name = selName Then Return selNode
        Next
        Return Nothing
    End Function

End Module
End Namespace
