' Stand-in for the outside library Microsoft.VisualBasic.PowerPacks (line shapes), which cannot be had here:
' the container stays hidden, draws its visible lines on its parent's surface (under the parent's controls)
' and raises Click on the line clicked, so the parent and its controls keep every other click.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Namespace Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer : Inherits Control
        Public ReadOnly Property Shapes As New ShapeCollection(Me)
        Private mHost As Control

        Public Sub New()
            Visible = False
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            If mHost IsNot Nothing Then
                RemoveHandler mHost.Paint, AddressOf HostPaint
                RemoveHandler mHost.MouseClick, AddressOf HostClick
            End If
            mHost = Parent
            If mHost IsNot Nothing Then
                AddHandler mHost.Paint, AddressOf HostPaint
                AddHandler mHost.MouseClick, AddressOf HostClick
            End If
            MyBase.OnParentChanged(e)
        End Sub

        Private Sub HostPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each objShape As Shape In Shapes
                If objShape.Visible Then objShape.Draw(e.Graphics, Location)
            Next
        End Sub

        ' 上に描かれた線 (後に追加された線) を優先する
        Private Sub HostClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            For i As Integer = Shapes.Count - 1 To 0 Step -1
                If Shapes(i).Visible AndAlso Shapes(i).HitTest(e.X - Left, e.Y - Top) Then
                    Shapes(i).OnClick()
                    Exit Sub
                End If
            Next
        End Sub

        Friend Sub Repaint()
            If mHost IsNot Nothing Then mHost.Invalidate()
        End Sub
    End Class

    Public Class ShapeCollection : Inherits List(Of Shape)
        Private ReadOnly mOwner As ShapeContainer

        Friend Sub New(ByVal owner As ShapeContainer)
            mOwner = owner
        End Sub

        ''' <summary>
        ''' Only AddRange sets Owner and repaints. Shapes put in through Add, Insert or the indexer
        ''' get no Owner, so changing their Visible does not repaint, unlike the library's
        ''' collection.
        ''' </summary>
        Public Shadows Sub AddRange(ByVal shapes() As Shape)
            For Each objShape As Shape In shapes
                objShape.Owner = mOwner
            Next
            MyBase.AddRange(shapes)
            mOwner.Repaint()
        End Sub
    End Class

    Public MustInherit Class Shape : Inherits Component
        Friend Owner As ShapeContainer
        Private mVisible As Boolean = True
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1
        Public Property BorderStyle As DashStyle = DashStyle.Solid

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                If mVisible = value Then Exit Property
                mVisible = value
                If Owner IsNot Nothing Then Owner.Repaint()
            End Set
        End Property

        Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal origin As Point)
        Friend MustOverride Function HitTest(ByVal x As Integer, ByVal y As Integer) As Boolean
        Friend MustOverride Sub OnClick()
    End Class

    Public Class LineShape : Inherits Shape
        Public Event Click As EventHandler
        ''' <summary>
        ''' Changing the end points, colour, width or style does not invalidate the parent in this
        ''' stub. The library's LineShape redraws as soon as any of these changes.
        ''' </summary>
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal origin As Point)
            Using objPen As New Pen(BorderColor, BorderWidth)
                objPen.DashStyle = BorderStyle
                g.DrawLine(objPen, X1 + origin.X, Y1 + origin.Y, X2 + origin.X, Y2 + origin.Y)
            End Using
        End Sub

        ' 線分からの距離が線幅の半分 + 3 ピクセル以内ならその線の上
        Friend Overrides Function HitTest(ByVal x As Integer, ByVal y As Integer) As Boolean
            Dim dx As Double = X2 - X1
            Dim dy As Double = Y2 - Y1
            Dim t As Double = 0
            If dx <> 0 Or dy <> 0 Then t = Math.Max(0, Math.Min(1, ((x - X1) * dx + (y - Y1) * dy) / (dx * dx + dy * dy)))
            Return Math.Sqrt((X1 + t * dx - x) ^ 2 + (Y1 + t * dy - y) ^ 2) <= BorderWidth / 2 + 3
        End Function

        Friend Overrides Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
