' Stand-in for the outside ActiveX control MSFlexGrid (AxMSFlexGridLib, MSFlexGridLib), which cannot be had here:
' a drawn grid of text cells with fixed rows/columns, a current cell and a selection (Row/Col to RowSel/ColSel),
' Clip as tab/CR separated text, sizes in twips, and the events the forms handle.
Imports System.ComponentModel
Namespace AxMSFlexGridLib
    ''' <summary>
    ''' Derives from ScrollableControl and draws the grid itself, where the interop wrapper derives
    ''' from AxHost, so no ActiveX control is created and OcxState is only stored, never applied.
    ''' </summary>
    Public Class AxMSFlexGrid : Inherits ScrollableControl : Implements ISupportInitialize
        Public Event ClickEvent As EventHandler
        Public Event DblClick As EventHandler
        Public Event KeyDownEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyDownEvent)
        Public Event MouseDownEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_MouseDownEvent)

        ' 1 ピクセル = 15 twip
        Private Const mcintTwips As Integer = 15
        Private ReadOnly mCells As New List(Of String())
        Private ReadOnly mColWidth As New Dictionary(Of Integer, Integer)
        Private ReadOnly mRowHeight As New Dictionary(Of Integer, Integer)
        Private ReadOnly mColAlignment As New Dictionary(Of Integer, Short)
        Private ReadOnly mFixedAlignment As New Dictionary(Of Integer, Short)
        Private mCols As Integer = 2
        Private mLeft() As Integer
        Private mTop() As Integer
        Private mRow As Integer = 1
        Private mCol As Integer = 1
        Private mScrollBars As MSFlexGridLib.ScrollBarsSettings = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
        Private mHighLight As MSFlexGridLib.HighLightSettings = MSFlexGridLib.HighLightSettings.flexHighlightAlways
        Public Property FixedRows As Integer = 1
        Public Property FixedCols As Integer = 1
        Public Property RowSel As Integer = 1
        Public Property ColSel As Integer = 1
        Public Property OcxState As AxHost.State

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            AutoScroll = True
            Rows = 2
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Rows As Integer
            Get
                Return mCells.Count
            End Get
            Set(ByVal value As Integer)
                Do While mCells.Count < value
                    mCells.Add(New String(mCols - 1) {})
                Loop
                mCells.RemoveRange(value, mCells.Count - value)
                mRow = Math.Min(mRow, value - 1)
                RowSel = Math.Min(RowSel, value - 1)
                ResizeArea()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal value As Integer)
                mCols = value
                For i As Integer = 0 To mCells.Count - 1
                    Array.Resize(mCells(i), value)
                Next
                mCol = Math.Min(mCol, value - 1)
                ColSel = Math.Min(ColSel, value - 1)
                ResizeArea()
            End Set
        End Property

        ' 現在のセルを動かすと選択範囲もそのセルだけに戻る
        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                mRow = value
                RowSel = value
                Invalidate()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                mCol = value
                ColSel = value
                Invalidate()
            End Set
        End Property

        Public Shadows Property Text As String
            Get
                Return mCells(mRow)(mCol) & ""
            End Get
            Set(ByVal value As String)
                mCells(mRow)(mCol) = value
                Invalidate()
            End Set
        End Property

        ' 選択範囲の文字列: セルはタブ、行は CR で区切る。設定は選択範囲の左上から範囲内だけに入れる
        Public Property Clip As String
            Get
                Dim strRows As New List(Of String)
                For r As Integer = Math.Min(mRow, RowSel) To Math.Max(mRow, RowSel)
                    Dim strCells As New List(Of String)
                    For c As Integer = Math.Min(mCol, ColSel) To Math.Max(mCol, ColSel)
                        strCells.Add(mCells(r)(c) & "")
                    Next
                    strRows.Add(String.Join(vbTab, strCells))
                Next
                Return String.Join(vbCr, strRows)
            End Get
            Set(ByVal value As String)
                Dim strRows() As String = value.Split(CChar(vbCr))
                For r As Integer = 0 To Math.Min(strRows.Length, Math.Abs(RowSel - mRow) + 1) - 1
                    Dim strCells() As String = strRows(r).Split(CChar(vbTab))
                    For c As Integer = 0 To Math.Min(strCells.Length, Math.Abs(ColSel - mCol) + 1) - 1
                        mCells(Math.Min(mRow, RowSel) + r)(Math.Min(mCol, ColSel) + c) = strCells(c)
                    Next
                Next
                Invalidate()
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Font.Bold
            End Get
            Set(ByVal value As Boolean)
                Font = New Font(Font, If(value, Font.Style Or FontStyle.Bold, Font.Style And Not FontStyle.Bold))
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return Font.SizeInPoints
            End Get
            Set(ByVal value As Single)
                Font = New Font(Font.FontFamily, value, Font.Style)
            End Set
        End Property

        Public Property HighLight As MSFlexGridLib.HighLightSettings
            Get
                Return mHighLight
            End Get
            Set(ByVal value As MSFlexGridLib.HighLightSettings)
                mHighLight = value
                Invalidate()
            End Set
        End Property

        Public Property ScrollBars As MSFlexGridLib.ScrollBarsSettings
            Get
                Return mScrollBars
            End Get
            Set(ByVal value As MSFlexGridLib.ScrollBarsSettings)
                mScrollBars = value
                ResizeArea()
            End Set
        End Property

        ' 幅・高さは twip
        Public Sub set_ColWidth(ByVal index As Integer, ByVal value As Integer)
            ' Only setters exist for column width, row height and both alignments in this stub.
            ' The interop wrapper also has matching get_ methods for reading these values back.
            mColWidth(index) = value
            ResizeArea()
        End Sub

        Public Sub set_RowHeight(ByVal index As Integer, ByVal value As Integer)
            mRowHeight(index) = value
            ResizeArea()
        End Sub

        ' 配置: 0-2 左 (上/中/下), 3-5 中央, 6-8 右, 9 一般 (数値は右、文字は左)
        Public Sub set_ColAlignment(ByVal index As Integer, ByVal value As Short)
            mColAlignment(index) = value
            Invalidate()
        End Sub

        Public Sub set_FixedAlignment(ByVal index As Integer, ByVal value As Short)
            mFixedAlignment(index) = value
            Invalidate()
        End Sub

        Private Function ColPixels(ByVal c As Integer) As Integer
            Dim intTwips As Integer
            If Not mColWidth.TryGetValue(c, intTwips) Then intTwips = 960
            Return intTwips \ mcintTwips
        End Function

        Private Function RowPixels(ByVal r As Integer) As Integer
            Dim intTwips As Integer
            If Not mRowHeight.TryGetValue(r, intTwips) Then Return Font.Height + 4
            Return intTwips \ mcintTwips
        End Function

        ' セルの位置 (スクロール分を含む、固定行・列は動かない)
        Private Function CellRect(ByVal r As Integer, ByVal c As Integer) As Rectangle
            Dim x As Integer = If(c < FixedCols, 0, AutoScrollPosition.X) + mLeft(c)
            Dim y As Integer = If(r < FixedRows, 0, AutoScrollPosition.Y) + mTop(r)
            Return New Rectangle(x, y, mLeft(c + 1) - mLeft(c), mTop(r + 1) - mTop(r))
        End Function

        ' 行・列の境の位置を計算し直し、スクロール範囲を合わせる
        Private Sub ResizeArea()
            ReDim mLeft(mCols)
            For c As Integer = 0 To mCols - 1
                mLeft(c + 1) = mLeft(c) + ColPixels(c)
            Next
            ReDim mTop(Rows)
            For r As Integer = 0 To Rows - 1
                mTop(r + 1) = mTop(r) + RowPixels(r)
            Next
            AutoScrollMinSize = New Size(If((mScrollBars And 1) <> 0, mLeft(mCols), 0), If((mScrollBars And 2) <> 0, mTop(Rows), 0))
            Invalidate()
        End Sub

        Private Function Selected(ByVal r As Integer, ByVal c As Integer) As Boolean
            Return r >= Math.Min(mRow, RowSel) And r <= Math.Max(mRow, RowSel) And c >= Math.Min(mCol, ColSel) And c <= Math.Max(mCol, ColSel)
        End Function

        ' スクロールするセル、固定列、固定行、左上の順に描く (後のものが上)
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.AppWorkspace)
            Dim blnHighLight As Boolean = mHighLight = 1 Or (mHighLight = 2 And Focused)
            For intPass As Integer = 0 To 3
                For r As Integer = 0 To Rows - 1
                    For c As Integer = 0 To mCols - 1
                        Dim blnFixed As Boolean = r < FixedRows Or c < FixedCols
                        If If(r < FixedRows, 2, 0) + If(c < FixedCols, 1, 0) <> intPass Then Continue For
                        Dim rctCell As Rectangle = CellRect(r, c)
                        If Not rctCell.IntersectsWith(e.ClipRectangle) Then Continue For
                        Dim blnMark As Boolean = blnHighLight And Not blnFixed And Selected(r, c) And Not (r = mRow And c = mCol)
                        Dim objBack As Color = If(blnFixed, SystemColors.Control, If(blnMark, SystemColors.Highlight, BackColor))
                        Using objBrush As New SolidBrush(objBack), objFormat As New StringFormat(StringFormatFlags.NoWrap)
                            g.FillRectangle(objBrush, rctCell)
                            g.DrawRectangle(If(blnFixed, SystemPens.ControlDark, SystemPens.ControlLight), rctCell.X, rctCell.Y, rctCell.Width - 1, rctCell.Height - 1)
                            Dim intAlign As Short
                            If Not If(blnFixed, mFixedAlignment, mColAlignment).TryGetValue(c, intAlign) OrElse intAlign = 9 Then intAlign = If(IsNumeric(mCells(r)(c)), 7, 1)
                            objFormat.Alignment = CType(intAlign \ 3, StringAlignment)
                            objFormat.LineAlignment = CType(intAlign Mod 3, StringAlignment)
                            rctCell.Inflate(-2, 0)
                            g.DrawString(mCells(r)(c) & "", Font, If(blnMark, SystemBrushes.HighlightText, SystemBrushes.WindowText), rctCell, objFormat)
                            rctCell.Inflate(2, 0)
                        End Using
                        If Focused And r = mRow And c = mCol Then ControlPaint.DrawFocusRectangle(g, rctCell)
                    Next
                Next
            Next
        End Sub

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            ResizeArea()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ' クリックしたセルを現在のセルにする (Shift またはドラッグで選択を広げる)。
        ' 固定行をクリックすると列、固定列をクリックすると行を選ぶ
        Private Sub SelectAt(ByVal x As Integer, ByVal y As Integer, ByVal blnExtend As Boolean)
            For r As Integer = 0 To Rows - 1
                For c As Integer = 0 To mCols - 1
                    If CellRect(r, c).Contains(x, y) Then
                        If r < FixedRows Or c < FixedCols Then
                            If blnExtend Then Exit Sub
                            Row = If(r < FixedRows, FixedRows, r)
                            Col = If(c < FixedCols, FixedCols, c)
                            If r < FixedRows Then RowSel = Rows - 1
                            If c < FixedCols Then ColSel = mCols - 1
                        ElseIf blnExtend Then
                            RowSel = r
                            ColSel = c
                        Else
                            Row = r
                            Col = c
                        End If
                        Invalidate()
                        Exit Sub
                    End If
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            If e.Button = MouseButtons.Left Then SelectAt(e.X, e.Y, (ModifierKeys And Keys.Shift) <> 0)
            RaiseEvent MouseDownEvent(Me, New DMSFlexGridEvents_MouseDownEvent())
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then SelectAt(e.X, e.Y, True)
            MyBase.OnMouseMove(e)
        End Sub

        ''' <summary>
        ''' Keys only raise KeyDownEvent in this stub. In MSFlexGrid, the arrow and page keys also
        ''' move the current cell and the selection.
        ''' </summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDownEvent(Me, New DMSFlexGridEvents_KeyDownEvent(e.KeyCode))
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            RaiseEvent ClickEvent(Me, e)
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            RaiseEvent DblClick(Me, e)
            MyBase.OnDoubleClick(e)
        End Sub
    End Class

    ''' <summary>
    ''' Carries only keyCode. The interop event class also has a shift field for the Shift, Ctrl and
    ''' Alt state.
    ''' </summary>
    Public Class DMSFlexGridEvents_KeyDownEvent
        Public keyCode As Short

        Public Sub New(ByVal keyCode As Short)
            Me.keyCode = keyCode
        End Sub
    End Class

    ''' <summary>
    ''' Carries no data in this stub. The interop class gives the button, the shift state and the x,
    ''' y position of the press.
    ''' </summary>
    Public Class DMSFlexGridEvents_MouseDownEvent : End Class
End Namespace

Namespace MSFlexGridLib
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
    End Enum

    Public Enum HighLightSettings
        flexHighlightAlways = 1
    End Enum

    Public Enum ScrollBarsSettings
        flexScrollBarVertical = 2
        flexScrollBarBoth = 3
    End Enum
End Namespace
