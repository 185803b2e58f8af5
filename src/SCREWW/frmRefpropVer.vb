' A dialog lets the user pick which REFPROP version (601, 700 or 800) later calculations use, and
' stores the choice in the shared global gintRefpropVer. On load it sets localized captions and
' fonts, asks RefpropInfo which versions are present, hides the option buttons for missing ones
' and checks the present ones in turn. Each option that becomes checked records its position in
' RefVerNo. The command button maps that position to a version number and closes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Namespace SCREWW
Friend Class frmRefpropVer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Position of the selected option: 0 is 601, 1 is 700, 2 is 800. It starts at 0, so if no
    ''' option is ever checked, the click still writes 601.
    ''' </summary>
    Dim RefVerNo As Short

    Private Sub cmdRefVer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdRefVer_0.Click
        ' --------------------------------------
        ' バージョン選択 計算実行
        ' --------------------------------------
        Dim intIndex As Short

        ' intIndex is fixed at 0, so a click always runs the calculate branch.
        intIndex = 0
        Select Case intIndex
            Case 0    '計算実行
                Cursor.Current = Cursors.WaitCursor

                ' The global must be set before Close, since the form is discarded afterwards.
                Call Refpropversion()

                Me.Close()
            Case 1    '中止
                Cursor.Current = Cursors.WaitCursor
                Me.Close()
            Case 2    'ヘルプ
                MsgHelp((1))
        End Select
    End Sub

    Private Sub frmRefpropVer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Cursor.Current = Cursors.WaitCursor

        Dim blnFlgRefprop(3) As Boolean

        FormCenter(Me)
        Me.Text = WordCaption((145))

        Call frmrefpropvercmdCaption()
        Call frmrefpropveroptCaption()

        Call FormFontStyle(Me)
        Call ControlFontStyle(_cmdRefVer_0)
        Call ControlFontStyle(_optRefVer_0)
        Call ControlFontStyle(_optRefVer_1)
        Call ControlFontStyle(_optRefVer_2)
        Call ChangeFontStyle(Me)

        ' Flags 1 to 3 stand for 601, 700 and 800; flag 0 is filled but not read here.
        Call RefpropInfo(blnFlgRefprop(0), blnFlgRefprop(1), blnFlgRefprop(2), blnFlgRefprop(3)) ' 2006/12/15

        If blnFlgRefprop(1) = False Then    '601
            _optRefVer_0.Visible = False
        End If
        If blnFlgRefprop(2) = False Then    '700
            _optRefVer_1.Visible = False
        End If
        If blnFlgRefprop(3) = False Then    '800
            _optRefVer_2.Visible = False
        End If

        ' Checking in ascending order fires CheckedChanged each time, so RefVerNo follows the last
        ' option checked. For example, if only 601 and 700 are present, RefVerNo ends at 1 and a
        ' click writes 700.
        If blnFlgRefprop(1) = True Then _optRefVer_0.Checked = True
        If blnFlgRefprop(2) = True Then _optRefVer_1.Checked = True
        If blnFlgRefprop(3) = True Then _optRefVer_2.Checked = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmrefpropvercmdCaption()
        ' --------------------------------------
        ' Refprop ver 選択ボタン中央
        ' --------------------------------------

        _cmdRefVer_0.Text = WordCaption((163)) 'o
    End Sub

    Private Sub frmrefpropveroptCaption()
        ' --------------------------------------
        ' Refprop ver 選択ボタン中央
        ' --------------------------------------
        _optRefVer_0.Text = WordCaption((206)) 'Ver.601
        _optRefVer_1.Text = WordCaption((207)) 'Ver.700
        _optRefVer_2.Text = WordCaption((215)) 'Ver.800

    End Sub

    Private Sub Refpropversion()

        ' ----------------------------------------------
        ' refpropVersion更新
        ' ----------------------------------------------
        Select Case RefVerNo
            Case 0   'ver.601
                gintRefpropVer = 601
            Case 1   'ver.700
                gintRefpropVer = 700
            Case 2   'ver.800
                gintRefpropVer = 800
        End Select

    End Sub

    Private Sub optRefVer_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optRefVer_0.CheckedChanged, _optRefVer_1.CheckedChanged, _optRefVer_2.CheckedChanged

        Dim Index As Short

        ' Checked is read late-bound under Option Strict Off. Events from options being unchecked
        ' are ignored, so only the newly selected button updates RefVerNo.
        If eventSender.Checked Then
            Select Case True
                Case eventSender Is _optRefVer_0
                    Index = 0
                Case eventSender Is _optRefVer_1
                    Index = 1
                Case eventSender Is _optRefVer_2
                    Index = 2
            End Select
            Select Case Index
                Case 0
                    RefVerNo = 0 'ver.601
                Case 1
                    RefVerNo = 1 'ver.700
                Case 2
                    RefVerNo = 2 'ver.800
            End Select
        End If
    End Sub
End Class
End Namespace
