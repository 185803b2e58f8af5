' Applies the shared font name and size from Common to forms and controls, and positions forms
' relative to the primary screen or to another form. When a font cannot be applied to a single
' control, the globals are reset through InitializeFonts, message 4 is shown and the assignment is
' retried.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports CalroLio.Common

Namespace DraviDor
Module basPicture


    ''' <summary>
    ''' Only each control's family and size change, and its existing style is kept. Form.Controls
    ''' holds only direct children, so nested controls are not reached. On Error Resume Next skips
    ''' any control whose font cannot be built.
    ''' </summary>
    Public Sub SetFontsStyle(ByRef aobjForm As System.Windows.Forms.Form) 'No41 6/5/8 追加
        'フォームのすべてコントロールの文字形式変更
        Dim objControl As System.Windows.Forms.Control 'コントロール ｵﾌﾞｼﾞｪｸﾄ変数
        On Error Resume Next
        For Each objControl In aobjForm.Controls
            With objControl
                .Font = New System.Drawing.Font(Common.gstrFontDataName,
                                                     Common.gsngFontDataSize, .Font.Style)
            End With
        Next
    End Sub

    ''' <summary>
    ''' The new font takes the default style, so bold or italic on the control is dropped.
    ''' </summary>
    Public Sub ControlFontStyle(ByRef aobjControl As Control)
        On Error GoTo ControlFontStyle_Err 'エラー処理
ControlFontStyle_Start:
        With aobjControl
            .Font = New Font(Common.gstrFontDataName, Common.gsngFontDataSize)
        End With
        Exit Sub
ControlFontStyle_Err:
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Call InitializeFonts() 'No41 6/5/9 ﾌｫﾝﾄ初期化
        Call MsgDRAVIDOR(4)
        Resume ControlFontStyle_Start
    End Sub
    Public Sub FormFontStyle(ByRef aobjForm As Form)
        On Error GoTo FormFontStyle_Err 'エラー処理

FormFontStyle_Exit:
        Exit Sub

FormFontStyle_Err:
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Call InitializeFonts() 'No41 6/5/9 ﾌｫﾝﾄ初期化
        Call MsgDRAVIDOR(4)
        Resume FormFontStyle_Exit
    End Sub

    ' 改修Ｎｏ．１６０（フォームの中央表示）
    Public Sub FormCenter(ByRef aobjForm As System.Windows.Forms.Form)
        With aobjForm
            ' Dividing by 2 centres the form, for example (1920 - 800) / 2 = 560. Option Strict
            ' Off converts the Double result to Integer.
            .Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - .Width) / 2
            .Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - .Height) / 2
        End With
    End Sub
    ' 改修Ｎｏ．32
    Public Sub FormLeftKou(ByRef aobjForm As System.Windows.Forms.Form)
        With aobjForm
            ' Places the form a fifth of the free space in from the top-left, for example (1920 -
            ' 800) / 5 = 224.
            .Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - .Width) / 5
            .Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - .Height) / 5
        End With
    End Sub
    Public Sub FormLeftMoveKou(ByRef argForm As System.Windows.Forms.Form)

        ' Gives the same position as FormLeftKou in a single call. BoundsSpecified.Location makes
        ' the zero width and height be ignored.
        argForm.SetBounds((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - argForm.Width) / 5, (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - argForm.Height) / 5, 0, 0, System.Windows.Forms.BoundsSpecified.Location)

    End Sub
    Public Sub FormLeftOtu(ByRef aobjBaseForm As System.Windows.Forms.Form, ByRef aobjForm As System.Windows.Forms.Form)
        ' Integer division offsets the form by a tenth of the base form's size, for example Left
        ' 100 plus 500 \ 10 gives 150.
        aobjForm.Left = aobjBaseForm.Left + aobjBaseForm.Width \ 10
        aobjForm.Top = aobjBaseForm.Top + aobjBaseForm.Height \ 10
    End Sub
End Module
End Namespace
