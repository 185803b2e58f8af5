' Stand-in for the outside library Microsoft.VisualBasic.PowerPacks.Printing (PrintForm, VB6 Printer), which cannot be had here:
' the Printer lays out what the code prints on A4 page images (VB6 twips, 1440 per inch; ScaleLeft/ScaleTop move the origin)
' and EndDoc saves them beside the program as print_<DocumentName>_<page>.png.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Namespace Microsoft.VisualBasic.PowerPacks.Printing
    ''' <summary>
    ''' Only holds its settings in this stub. The library's PrintForm also has a Print method that
    ''' sends an image of the form to the printer, file or preview chosen by PrintAction.
    ''' </summary>
    Public Class PrintForm : Inherits Component
        Public Property DocumentName As String
        Public Property Form As Form
        Public Property PrintAction As PrintAction
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer
        ' ページ画像の解像度 (dpi)
        Private Const mcintDpi As Integer = 150
        Private ReadOnly mPages As New List(Of Bitmap)
        Private ReadOnly mFormat As StringFormat

        Public Property DocumentName As String = "page"
        ' A4 用紙 (twip)
        Public ReadOnly Property Width As Integer = 11906
        Public ReadOnly Property Height As Integer = 16838
        Public Property ScaleLeft As Single
        Public Property ScaleTop As Single
        Public Property CurrentX As Single
        Public Property CurrentY As Single
        Public Property FontName As String = SystemFonts.DefaultFont.Name
        Public Property FontSize As Single = 10
        Public Property FontBold As Boolean
        Public Property FontItalic As Boolean
        Public Property FontStrikethru As Boolean
        Public Property FontUnderline As Boolean
        ' DrawWidth はページ画像のピクセル、DrawStyle は VB6 の値 (0 実線 1 破線 2 点線 3 一点鎖線 4 二点鎖線)
        Public Property DrawWidth As Integer = 1
        Public Property DrawStyle As Integer
        ''' <summary>
        ''' Stored but never read: every page is drawn in black whatever this holds.
        ''' </summary>
        Public Property ColorMode As Integer = 1
        Public ReadOnly Property Page As Integer = 1

        Public Sub New()
            mFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
            mFormat.FormatFlags = mFormat.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        End Sub

        ''' <summary>
        ''' Gives the whole paper width in twips. The library's Printer gives the printable area
        ''' inside the printer's margins, in the current scale units.
        ''' </summary>
        Public ReadOnly Property ScaleWidth As Single
            Get
                Return Width
            End Get
        End Property

        Public ReadOnly Property ScaleHeight As Single
            Get
                Return Height
            End Get
        End Property

        ' 文字を CurrentX, CurrentY に印字し、次の行の左端へ進む
        Public Sub Print(ByVal ParamArray args() As Object)
            Using g As Graphics = PageGraphics(), objFont As Font = PrintFont()
                For Each strLine As String In Lines(String.Concat(args))
                    g.DrawString(strLine, objFont, Brushes.Black, ToPixel(CurrentX - ScaleLeft), ToPixel(CurrentY - ScaleTop), mFormat)
                    CurrentX = ScaleLeft
                    CurrentY = CurrentY + objFont.GetHeight(1440)
                Next
            End Using
        End Sub

        Public Function TextWidth(ByVal text As String) As Single
            Dim sngWidth As Single
            Using g As Graphics = PageGraphics(), objFont As Font = PrintFont()
                For Each strLine As String In Lines(text)
                    sngWidth = Math.Max(sngWidth, g.MeasureString(strLine, objFont, PointF.Empty, mFormat).Width * 1440 / mcintDpi)
                Next
            End Using
            Return sngWidth
        End Function

        Public Function TextHeight(ByVal text As String) As Single
            Using objFont As Font = PrintFont()
                Return Lines(text).Length * objFont.GetHeight(1440)
            End Using
        End Function

        Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
            Using g As Graphics = PageGraphics(), objPen As New Pen(Color.Black, DrawWidth)
                objPen.DashStyle = CType(DrawStyle, DashStyle)
                g.DrawLine(objPen, ToPixel(x1 - ScaleLeft), ToPixel(y1 - ScaleTop), ToPixel(x2 - ScaleLeft), ToPixel(y2 - ScaleTop))
            End Using
            CurrentX = x2
            CurrentY = y2
        End Sub

        Public Sub NewPage()
            PageGraphics().Dispose()
            _Page = _Page + 1
            CurrentX = ScaleLeft
            CurrentY = ScaleTop
        End Sub

        ' 印字したページを PNG ファイルとして保存し、次の印刷は 1 ページ目から
        Public Sub EndDoc()
            For i As Integer = 0 To mPages.Count - 1
                mPages(i).Save("print_" & DocumentName & "_" & (i + 1) & ".png", System.Drawing.Imaging.ImageFormat.Png)
                mPages(i).Dispose()
            Next
            mPages.Clear()
            _Page = 1
            CurrentX = ScaleLeft
            CurrentY = ScaleTop
        End Sub

        Private Function PageGraphics() As Graphics
            Do While mPages.Count < Page
                Dim objPage As New Bitmap(CInt(ToPixel(Width)), CInt(ToPixel(Height)))
                objPage.SetResolution(mcintDpi, mcintDpi)
                Using g As Graphics = Graphics.FromImage(objPage)
                    g.Clear(Color.White)
                End Using
                mPages.Add(objPage)
            Loop
            Dim objGraphics As Graphics = Graphics.FromImage(mPages(Page - 1))
            objGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Return objGraphics
        End Function

        Private Function PrintFont() As Font
            Dim intStyle As FontStyle = If(FontBold, FontStyle.Bold, FontStyle.Regular) Or If(FontItalic, FontStyle.Italic, FontStyle.Regular) Or If(FontUnderline, FontStyle.Underline, FontStyle.Regular) Or If(FontStrikethru, FontStyle.Strikeout, FontStyle.Regular)
            Return New Font(FontName, FontSize, intStyle, GraphicsUnit.Point)
        End Function

        Private Shared Function Lines(ByVal text As String) As String()
            Return (text & "").Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
        End Function

        Private Shared Function ToPixel(ByVal twips As Single) As Single
            Return twips * mcintDpi / 1440
        End Function
    End Class
End Namespace
