Imports System.Drawing
Imports Microsoft.VisualBasic.PowerPacks

''' <summary>
''' Jobs of the control and printer stand-ins as the program uses them: cycle-picture lines shown and
''' hidden, and a long SCREWW result printed as PNG pages.
''' </summary>
Public Class ControlsTests

    ''' <summary>True when the form's surface shows the line (its colour near a quarter of its length).</summary>
    Private Function Drawn(frm As Form, lin As LineShape) As Boolean
        Using bmp As New Bitmap(frm.ClientSize.Width, frm.ClientSize.Height)
            frm.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
            Dim x As Integer = lin.X1 + (lin.X2 - lin.X1) \ 4
            Dim y As Integer = lin.Y1 + (lin.Y2 - lin.Y1) \ 4
            For i As Integer = 0 To 8
                If bmp.GetPixel(x + i \ 3 - 1, y + i Mod 3 - 1).ToArgb() = lin.BorderColor.ToArgb() Then Return True
            Next
        End Using
        Return False
    End Function

    <Fact>
    Public Sub CyclePicturesShowTheLinesTheirRoutinesLeaveVisible()
        SCREWW.frmSing_1 = New SCREWW.frmSing
        SCREWW.gstrFlgOCD = "N" : SCREWW.gstrFlgOCA = "N" : SCREWW.gdblSL = 0
        For Each strLsc As String In {"N", "Y"}
            SCREWW.gstrFlgLsc = strLsc
            SCREWW.basPicture.PictureCycleSingle()
            Assert.Equal(strLsc = "N", Drawn(SCREWW.frmSing_1, SCREWW.frmSing_1.linExpC))
            Assert.Equal(strLsc = "Y", Drawn(SCREWW.frmSing_1, SCREWW.frmSing_1.linExpB))
        Next
        RecipW.frmResin_1 = New RecipW.frmResin
        RecipW.gflgSuperCritical = True
        RecipW.basRECIPW.PictureCyclecritical(Nothing)
        Assert.True(Drawn(RecipW.frmResin_1, RecipW.frmResin_1._cliticalLine_0))
        Assert.False(Drawn(RecipW.frmResin_1, RecipW.frmResin_1.linL1))
    End Sub

    ''' <summary>The start as the launcher and SCREWW run it: edition, font, dataenv.dat.</summary>
    Private Sub StartProgram()
        DraviDor.basDravidor.Main()
        SCREWW.basStart.Main()
    End Sub

    ''' <summary>A SCREWW single-stage result as WriteFileResult leaves it in datasres.tmp.</summary>
    Private Sub WriteScrewResult(intRows As Integer)
        StartProgram()
        SCREWW.gintCycle = 3
        SCREWW.frmSing_1 = New SCREWW.frmSing
        Dim strLines As New List(Of String) From {"IS"}
        For i As Integer = 1 To intRows
            strLines.Add("項目" & i & vbTab & "kW" & vbTab & (i * 1.5).ToString())
        Next
        IO.File.WriteAllLines("datasres.tmp", strLines)
    End Sub

    ''' <summary>Deletes the earlier pages of the document, runs the print and returns the pages left.</summary>
    Private Function Pages(strDocument As String, print As Action) As String()
        For Each strFile As String In IO.Directory.GetFiles(".", "print_" & strDocument & "_*.png")
            IO.File.Delete(strFile)
        Next
        print()
        Return IO.Directory.GetFiles(".", "print_" & strDocument & "_*.png")
    End Function

    ''' <summary>True when the page image has printed (dark) dots in the band from y1 to y2 (fractions of the page).</summary>
    Friend Shared Function Inked(strFile As String, y1 As Double, y2 As Double) As Boolean
        Using bmp As New Bitmap(strFile)
            For y As Integer = CInt(bmp.Height * y1) To CInt(bmp.Height * y2) - 1 Step 2
                For x As Integer = 0 To bmp.Width - 1 Step 2
                    If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    <Fact>
    Public Sub ScrewPrintLeavesPngPagesOfTheResult()
        WriteScrewResult(100)
        Dim strPages() As String = Pages("SCREWW", Sub() SCREWW.frmSing_1.mnuPrint_Click(Nothing, Nothing))
        Assert.Equal(2, strPages.Length)
        Assert.True(Inked("print_SCREWW_2.png", 0.05, 0.2))
        ' 63 rows fill exactly one A4 page: no blank second page follows
        WriteScrewResult(63)
        Assert.Single(Pages("SCREWW", Sub() SCREWW.frmSing_1.mnuPrint_Click(Nothing, Nothing)))
    End Sub
End Class
