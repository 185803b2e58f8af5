' A pop-up calculator form that builds a number as text in lblIndi from digit, point and function
' buttons, evaluates one pending binary operation at a time, and hands the final text to the
' shared gstrInpCalNum. msngNum holds the left operand and mstrFunc the pending operator. Choosing
' a new operator first completes any pending one through btnEnter_Click, so chained input is
' evaluated left to right. Arithmetic and the reciprocal and square-root menu items pass their
' results through the rounding chosen in the RoundType and RoundPoint menus, applied by
' gobjRar3.RoundRadixPoint.
Option Strict Off
Option Explicit On
Namespace RecipW
Friend Class frmInpCalc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left operand, captured when an operator button is pressed; it is reset to 0 after each
    ''' completed operation and on load.
    ''' </summary>
    Dim msngNum As Single
    ''' <summary>
    ''' Index 0-3 of the checked rounding-type menu item: 0 shows the raw value, and 1, 2 and 3 pass
    ''' "Down", "Up" and "Off" to RoundRadixPoint.
    ''' </summary>
    Dim RoundType As Short
    ''' <summary>
    ''' Index 0-3 of the checked rounding-point menu item, passed unchanged as the first argument of
    ''' RoundRadixPoint.
    ''' </summary>
    Dim RoundPoint As Short

    ''' <summary>
    ''' Pending operator "+", "-", "x" or "/", or empty when none; whether it is empty decides if
    ''' Enter computes or closes the form.
    ''' </summary>
    Dim mstrFunc As String

    ''' <summary>
    ''' With an operator pending, Enter shows the rounded result and leaves the form open; only a
    ''' later Enter with nothing pending publishes the display and closes. For example, 7 + 5 Enter
    ''' shows " 12", because Str puts a leading space before non-negative numbers, and a second
    ''' Enter publishes " 12".
    ''' </summary>
    Private Sub btnEnter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEnter.Click
        Select Case mstrFunc
            Case "+"
                ' Val reads an empty display as 0, so pressing "+" and then Enter without a second
                ' number leaves the operand unchanged.
                btnEnter_Click_sRound((msngNum + Val(Me.lblIndi.Text)))
            Case "-"
                btnEnter_Click_sRound((msngNum - Val(Me.lblIndi.Text)))
            Case "x"
                btnEnter_Click_sRound((msngNum * Val(Me.lblIndi.Text)))
            Case "/"
                btnEnter_Click_sRound((msngNum / Val(Me.lblIndi.Text)))
            Case Else
                ' An empty display is published as "0", so the caller does not receive an empty
                ' string from this path.
                If Me.lblIndi.Text = "" Then
                    Me.lblIndi.Text = "0"
                End If
                gstrInpCalNum = Me.lblIndi.Text

                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Buttons 1-4 pick an operator, 5 negates the display and 6 clears it.
    ''' </summary>
    Private Sub btnFunc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnFunc_6.Click, _btnFunc_5.Click, _btnFunc_4.Click, _btnFunc_3.Click, _btnFunc_2.Click, _btnFunc_1.Click

        Dim Index As Short = 0
        If eventSender Is _btnFunc_1 Then
            Index = 1
        ElseIf eventSender Is _btnFunc_2 Then
            Index = 2
        ElseIf eventSender Is _btnFunc_3 Then
            Index = 3
        ElseIf eventSender Is _btnFunc_4 Then
            Index = 4
        ElseIf eventSender Is _btnFunc_5 Then
            Index = 5
        ElseIf eventSender Is _btnFunc_6 Then
            Index = 6
        End If
        ' Completing the pending operator first puts its result in the display, so it becomes the
        ' new left operand. For example, 2 + 3 x stores 5 with "x" pending. Negate and clear also
        ' finish a pending operation.
        If Not mstrFunc = "" Then
            Me.btnEnter_Click(Me.btnEnter, New System.EventArgs())
        End If
        Select Case Index
            Case 1
                msngNum = CSng(Val(Me.lblIndi.Text))
                mstrFunc = "+"
                Me.lblIndi.Text = ""

            Case 2
                msngNum = CSng(Val(Me.lblIndi.Text))
                mstrFunc = "-"
                Me.lblIndi.Text = ""
            Case 3
                msngNum = CSng(Val(Me.lblIndi.Text))
                mstrFunc = "x"
                Me.lblIndi.Text = ""
            Case 4
                msngNum = CSng(Val(Me.lblIndi.Text))
                mstrFunc = "/"
                Me.lblIndi.Text = ""
            Case 5
                ' Negation goes through Val and Str, so "12" becomes "-12" and "-12" becomes "
                ' 12".
                Me.lblIndi.Text = Str(-Val(Me.lblIndi.Text))
            Case 6
                Me.lblIndi.Text = ""
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each digit is appended to the display.
    ''' </summary>
    Private Sub btnNum_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnNum_9.Click, _btnNum_8.Click, _btnNum_7.Click, _btnNum_6.Click, _btnNum_5.Click, _btnNum_4.Click, _btnNum_3.Click, _btnNum_2.Click, _btnNum_1.Click, _btnNum_0.Click

        Dim Index As Short = 0
        If eventSender Is _btnNum_0 Then
            Index = 0
        ElseIf eventSender Is _btnNum_1 Then
            Index = 1
        ElseIf eventSender Is _btnNum_2 Then
            Index = 2
        ElseIf eventSender Is _btnNum_3 Then
            Index = 3
        ElseIf eventSender Is _btnNum_4 Then
            Index = 4
        ElseIf eventSender Is _btnNum_5 Then
            Index = 5
        ElseIf eventSender Is _btnNum_6 Then
            Index = 6
        ElseIf eventSender Is _btnNum_7 Then
            Index = 7
        ElseIf eventSender Is _btnNum_8 Then
            Index = 8
        ElseIf eventSender Is _btnNum_9 Then
            Index = 9
        End If
        ' Trim removes the leading space that Str adds to results and to the digit itself, so
        ' typing 3 after " 12" gives "123".
        Me.lblIndi.Text = Trim(Me.lblIndi.Text) + Trim(Str(Index))

        Exit Sub
    End Sub

    ''' <summary>
    ''' Index 0 appends a comma and index 1 a period. Val reads only the period as a decimal point
    ''' and stops at a comma, so "1,5" counts as 1 in arithmetic, while Enter with nothing pending
    ''' publishes the text as typed.
    ''' </summary>
    Private Sub btnPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnPoint_1.Click, _btnPoint_0.Click

        Dim Index As Short = 0
        If eventSender Is _btnPoint_0 Then
            Index = 0
        ElseIf eventSender Is _btnPoint_1 Then
            Index = 1
        End If
        Select Case Index
            Case 0
                Me.lblIndi.Text = Trim(Me.lblIndi.Text) + Trim(",")
            Case 1
                Me.lblIndi.Text = Trim(Me.lblIndi.Text) + Trim(".")
        End Select

        Exit Sub
    End Sub

    ''' <summary>
    ''' Every key that reaches this handler is discarded: KeyAscii is forced to 0, so Handled is
    ''' always set and input comes only from the buttons.
    ''' </summary>
    Private Sub frmInpCalc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True

        End If
    End Sub


    ''' <summary>
    ''' Calling the menu handlers directly selects rounding type 3 ("Off") and point index 1,
    ''' keeping the check marks and the fields in agreement.
    ''' </summary>
    Private Sub frmInpCalc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        mnuRoundType_Click(_mnuRoundType_3, New System.EventArgs())
        mnuRoundPoint_Click(_mnuRoundPoint_1, New System.EventArgs())

        ' The form opens at the requested position unless it would run past the screen edge, in
        ' which case it is pushed flush against the edge. For example, with a screen width of
        ' 1920, a form width of 300 and gintInpCalRight at 1700, Left becomes 1620.
        If Screen.PrimaryScreen.Bounds.Width > gintInpCalRight + Me.Width Then
            Me.Left = CInt(gintInpCalRight)
        Else
            Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width
        End If
        If Screen.PrimaryScreen.Bounds.Height > gintInpCalTop + Me.Height Then
            Me.Top = CInt(gintInpCalTop)
        Else
            Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height
        End If

        Call CalroLio.Common.basCommon.ChangeFontStyle(Me)

        msngNum = 0
        Me.lblIndi.Text = ""
    End Sub

    ''' <summary>
    ''' Cancel closes without writing gstrInpCalNum, so the shared value is left as it was.
    ''' </summary>
    Public Sub mnuCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 takes the reciprocal and index 1 the square root of the display. The result is
    ''' rounded like arithmetic results, but msngNum is not reset here.
    ''' </summary>
    Public Sub mnuFunTyp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuFunTyp_1.Click, _mnuFunTyp_0.Click

        Dim Index As Short = 0
        If eventSender Is _mnuFunTyp_0 Then
            Index = 0
        ElseIf eventSender Is _mnuFunTyp_1 Then
            Index = 1
        End If
        Dim sngNum As Single
        Select Case Index
            Case 0
                sngNum = 1 / Val(Me.lblIndi.Text)

            Case 1
                sngNum = Math.Sqrt(Val(Me.lblIndi.Text))

        End Select

        Select Case RoundType
            Case 0
                Me.lblIndi.Text = Str(sngNum)
            Case 1
                Me.lblIndi.Text = Str(gobjRar3.RoundRadixPoint(RoundPoint, sngNum, "Down"))
            Case 2
                Me.lblIndi.Text = Str(gobjRar3.RoundRadixPoint(RoundPoint, sngNum, "Up"))
            Case 3
                Me.lblIndi.Text = Str(gobjRar3.RoundRadixPoint(RoundPoint, sngNum, "Off"))
        End Select

        ' Clearing the operator drops any pending operation without applying it, so the next Enter
        ' publishes this result and closes.
        mstrFunc = ""
    End Sub

    Public Sub mnuRoundPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuRoundPoint_3.Click, _mnuRoundPoint_2.Click, _mnuRoundPoint_1.Click, _mnuRoundPoint_0.Click

        Dim Index As Short = 0
        If eventSender Is _mnuRoundPoint_0 Then
            Index = 0
        ElseIf eventSender Is _mnuRoundPoint_1 Then
            Index = 1
        ElseIf eventSender Is _mnuRoundPoint_2 Then
            Index = 2
        ElseIf eventSender Is _mnuRoundPoint_3 Then
            Index = 3
        End If
        ' Every item is unchecked before one is checked, so only the chosen rounding point shows a
        ' check mark.
        Me._mnuRoundPoint_0.Checked = False
        Me._mnuRoundPoint_1.Checked = False
        Me._mnuRoundPoint_2.Checked = False
        Me._mnuRoundPoint_3.Checked = False

        If Index = 0 Then
            Me._mnuRoundPoint_0.Checked = True
        ElseIf Index = 1 Then
            Me._mnuRoundPoint_1.Checked = True
        ElseIf Index = 2 Then
            Me._mnuRoundPoint_2.Checked = True
        ElseIf Index = 3 Then
            Me._mnuRoundPoint_3.Checked = True
        End If

        RoundPoint = Index

    End Sub

    Public Sub mnuRoundType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuRoundType_3.Click, _mnuRoundType_2.Click, _mnuRoundType_1.Click, _mnuRoundType_0.Click

        Dim Index As Short = 0
        If eventSender Is _mnuRoundType_0 Then
            Index = 0
        ElseIf eventSender Is _mnuRoundType_1 Then
            Index = 1
        ElseIf eventSender Is _mnuRoundType_2 Then
            Index = 2
        ElseIf eventSender Is _mnuRoundType_3 Then
            Index = 3
        End If
        ' Same uncheck-then-check pattern as the rounding-point menu, so only the chosen rounding
        ' type is checked.
        Me._mnuRoundType_0.Checked = False
        Me._mnuRoundType_1.Checked = False
        Me._mnuRoundType_2.Checked = False
        Me._mnuRoundType_3.Checked = False

        If Index = 0 Then
            Me._mnuRoundType_0.Checked = True
        ElseIf Index = 1 Then
            Me._mnuRoundType_1.Checked = True
        ElseIf Index = 2 Then
            Me._mnuRoundType_2.Checked = True
        ElseIf Index = 3 Then
            Me._mnuRoundType_3.Checked = True
        End If

        RoundType = Index

    End Sub

    ''' <summary>
    ''' Shows sngNum in the display, rounded according to RoundType, then clears the operand and
    ''' operator. The next Enter therefore publishes this result instead of computing again.
    ''' </summary>
    Public Sub btnEnter_Click_sRound(ByRef sngNum As Single)

        Select Case RoundType
            Case 0

                Me.lblIndi.Text = Str(sngNum)

            Case 1

                Me.lblIndi.Text = Str(gobjRar3.RoundRadixPoint(RoundPoint, sngNum, "Down"))

            Case 2

                Me.lblIndi.Text = Str(gobjRar3.RoundRadixPoint(RoundPoint, sngNum, "Up"))

            Case 3

                Me.lblIndi.Text = Str(gobjRar3.RoundRadixPoint(RoundPoint, sngNum, "Off"))

        End Select

        msngNum = 0

        mstrFunc = ""

    End Sub
End Class
End Namespace
