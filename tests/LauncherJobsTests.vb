Imports System.Linq
Imports System.Runtime.InteropServices
Imports CalroLio.Project

''' <summary>
''' Jobs of the launcher, Common and Project run through the program's own handlers: start,
''' launcher buttons, project toolbar, Common dialogs and the progress window. Dialogs are answered
''' from a queued call, as a user would; the program's message flag keeps boxes from waiting.
''' </summary>
Public Class LauncherJobsTests

    Private Shared ReadOnly Host As New Form

    Private Shared ReadOnly Property MyForms As Global.CalroLio.My.MyProject.MyForms
        Get
            Return Global.CalroLio.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs click, which opens a modal dialog, and answers the dialog with answer.</summary>
    Private Shared Sub Answer(ByVal answer As Action(Of Form), ByVal click As Action)
        If Not Host.IsHandleCreated Then Host.Handle.ToString()
        Host.BeginInvoke(Sub() answer(Application.OpenForms.Cast(Of Form)().Last(Function(d) d.Modal)))
        click()
    End Sub

    ' The X display of the tests: other programs' windows (the Notepad stand-in, a second CalroLio)
    ' are found by title and answered with a key, as a user would.
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal d As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal d As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef n As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal d As IntPtr, ByVal w As IntPtr, ByRef name As IntPtr) As Integer
    Private Declare Function XKeysymToKeycode Lib "libX11.so.6" (ByVal d As IntPtr, ByVal keysym As IntPtr) As Byte
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal d As IntPtr, ByVal w As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByVal ev() As Long) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal d As IntPtr) As Integer
    Private Shared ReadOnly Display As IntPtr = XOpenDisplay(IntPtr.Zero)

    ''' <summary>The top windows of the display titled strTitle.</summary>
    Private Shared Function TopWindows(ByVal strTitle As String) As List(Of IntPtr)
        Dim root, parent, children, name As IntPtr, n As Integer
        TopWindows = New List(Of IntPtr)
        XQueryTree(Display, XDefaultRootWindow(Display), root, parent, children, n)
        For i As Integer = 0 To n - 1
            Dim w As IntPtr = Marshal.ReadIntPtr(children, i * IntPtr.Size)
            If XFetchName(Display, w, name) <> 0 AndAlso Marshal.PtrToStringAnsi(name) = strTitle Then TopWindows.Add(w)
        Next
    End Function

    ''' <summary>Presses Return in window w (an XKeyEvent in the 24 longs of an XEvent).</summary>
    Private Shared Sub PressReturn(ByVal w As IntPtr)
        Dim ev(23) As Long
        ev(2) = 1 : ev(3) = Display.ToInt64() : ev(4) = w.ToInt64() : ev(11) = 1
        ev(10) = CLng(XKeysymToKeycode(Display, New IntPtr(&HFF0D))) << 32
        ev(0) = 2 : XSendEvent(Display, w, True, New IntPtr(1), ev)
        ev(0) = 3 : XSendEvent(Display, w, True, New IntPtr(2), ev)
        XFlush(Display)
    End Sub

    ''' <summary>Job 1: splash, dataenv.dat written and read back, captions and the font of datafont.dat; the marker files decide the buttons.</summary>
    <Fact>
    Public Sub StartShowsSplashCaptionsFontAndTheEditionsButtons()
        Common.basCommon.GetAppPath()
        IO.File.Delete("dataenv.dat")
        Common.gstrMycomwv = Nothing
        IO.File.WriteAllLines("datafont.dat", {"IPAGothic", "11", "False", "False", "False", "False", "0"})
        Dim blnSplash As Boolean
        AddHandler MyForms.frmOpening.VisibleChanged, Sub(s, e) blnSplash = blnSplash Or CType(s, Form).Visible
        Dim f As New DraviDor.frmStart
        f.Show()
        Assert.True(blnSplash)
        Assert.Equal("Ejpn_Wjpn_Pjpn_Upcg_Lfac", Common.gstrEdition)
        Assert.True(IO.File.Exists("dataenv.dat"))
        Assert.Equal("DRAVIDOR " & Common.basCommon.GetVersionNumber(), Common.gstrMycomwv)
        Assert.Equal({"終了", "バージョン情報", "フォント", "スクリュー", "レシプロ", "取扱説明"},
                     {f._cmdAction_0.Text, f._cmdAction_1.Text, f._cmdAction_2.Text, f._lblTitle_0.Text, f._lblTitle_1.Text, f._lblTitle_3.Text})
        Assert.Equal("IPAGothic 11", f._cmdAction_0.Font.Name & " " & f._cmdAction_0.Font.SizeInPoints)
        Assert.True(f._cmd3DAction_0.Visible And f._cmd3DAction_3.Visible)
        f.Dispose()
        ' Without the Japanese and the not-Thai markers: English, no Instructions, no Screw
        IO.File.Move("kagienvjp.dat", "kagienvjp.off") : IO.File.Move("kagivernothai.dat", "kagivernothai.off")
        Try
            f = New DraviDor.frmStart
            f.Show()
            Assert.Equal("Eusa_Wusa_Pjpn_Upcg_Ltai", Common.gstrEdition)
            Assert.Equal("Exit", f._cmdAction_0.Text)
            Assert.False(f._cmd3DAction_3.Visible Or f._cmd3DAction_0.Visible)
            Assert.True(f._cmd3DAction_1.Visible)
        Finally
            f.Dispose()
            IO.File.Move("kagienvjp.off", "kagienvjp.dat") : IO.File.Move("kagivernothai.off", "kagivernothai.dat")
            DraviDor.basDravidor.Main()
        End Try
    End Sub

    ''' <summary>Job 1: with no performance marker the program shows message 1 and ends, writing nothing.</summary>
    <Fact>
    Public Sub StartWithoutMarkerFilesShowsMessage1AndEnds()
        Common.basCommon.GetAppPath()
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "calrolio-nomarker")
        IO.Directory.CreateDirectory(strDir)
        IO.File.Delete(IO.Path.Combine(strDir, "dataenv.dat"))
        For Each strFile As String In {"CalroLio.exe", "Stubs.dll", "mmsgus.dat"}
            IO.File.Copy(strFile, IO.Path.Combine(strDir, strFile), True)
        Next
        Dim lstBefore As List(Of IntPtr) = TopWindows("DRAVIDOR"), lstNew As New List(Of IntPtr)
        Using p As Process = Process.Start(New ProcessStartInfo("mono", "CalroLio.exe") With {.WorkingDirectory = strDir, .UseShellExecute = False})
            ' the launcher's window and, over it, the message box
            For i As Integer = 1 To 600
                If lstNew.Count >= 2 Or p.HasExited Then Exit For
                Threading.Thread.Sleep(100)
                lstNew = TopWindows("DRAVIDOR").Except(lstBefore).ToList()
            Next
            lstNew.ForEach(AddressOf PressReturn)
            Dim blnEnded As Boolean = lstNew.Count = 2 AndAlso p.WaitForExit(30000)
            If Not p.HasExited Then p.Kill()
            Assert.Equal(2, lstNew.Count)
            Assert.True(blnEnded)
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(strDir, "dataenv.dat")))
    End Sub

    ''' <summary>Job 1: a datafont.dat that does not read brings the font dialog, and its choice is saved.</summary>
    <Fact>
    Public Sub UnreadableFontFileIsRewrittenFromTheFontDialog()
        Common.basCommon.GetAppPath()
        Common.gblnFlgRetrieve = False
        IO.File.WriteAllLines("datafont.dat", {"IPAGothic", "abc"})
        Try
            Answer(Sub(d) CType(d.AcceptButton, Button).PerformClick(), AddressOf DraviDor.basDravidor.Main)
            Assert.Equal(7, IO.File.ReadAllLines("datafont.dat").Length)
        Finally
            Common.basCommon.SaveFileFont()
            Common.gblnFlgRetrieve = True
        End Try
    End Sub

    ''' <summary>Job 2: Version, Font, Instructions (Notepad), Screw and Reciprocating from the launcher.</summary>
    <Fact>
    Public Sub LauncherButtonsOpenTheirScreensAndFiles()
        Common.basCommon.GetAppPath()
        Common.gblnFlgRetrieve = False
        Common.glngMyAppID = 0
        Dim f As New DraviDor.frmStart
        f.Show()
        Dim strNotes As String = Nothing
        Answer(Sub(v)
                   strNotes = CType(v, DraviDor.frmVersion).txtVer.Text
                   v.Close()
               End Sub, AddressOf f._cmdAction_1.PerformClick)
        Assert.StartsWith(IO.File.ReadAllLines("mverjp.dat")(0), strNotes)
        ' the font dialog opens on the launcher's font; OK saves it and puts it on the buttons
        f.Font = New Drawing.Font("IPAGothic", 12)
        Answer(Sub(d) CType(d.AcceptButton, Button).PerformClick(), AddressOf f._cmdAction_2.PerformClick)
        Assert.Equal({"IPAGothic", "12"}, IO.File.ReadAllLines("datafont.dat").Take(2))
        Assert.Equal(12.0F, f._cmdAction_0.Font.SizeInPoints)
        f._cmd3DAction_3.PerformClick()
        Using p As Process = Process.GetProcessById(Common.glngMyAppID)
            For i As Integer = 1 To 300
                If TopWindows("mycomwjp.txt - Notepad").Count > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Single(TopWindows("mycomwjp.txt - Notepad"))
            p.Kill()
        End Using
        f._cmd3DAction_0.PerformClick()
        Assert.False(f.Visible)
        Assert.True(MyForms.CalroLio_SCREWW_frmStart.Visible)
        MyForms.CalroLio_SCREWW_frmStart.Close()
        f.Show()
        f._cmd3DAction_1.PerformClick()
        Assert.True(MyForms.frmRecipW.Visible)
        MyForms.frmRecipW.Close()
        f.Dispose()
        Common.gblnFlgRetrieve = True
    End Sub

    ''' <summary>A SCREWW single-stage screen opened the way its start menu opens it.</summary>
    Private Shared Function OpenSing() As SCREWW.frmSing
        DraviDor.basDravidor.Main()
        SCREWW.basStart.Main()
        SCREWW.gintCycle = 3
        SCREWW.frmSing_1 = New SCREWW.frmSing
        SCREWW.frmSing_1.Show()
        Return SCREWW.frmSing_1
    End Function

    Private Shared Function Projects() As String()()
        Return IO.File.ReadAllLines(basProjectFile.mcstrFileName).Select(Function(l) l.Split(" "c)).ToArray()
    End Function

    Private Shared Sub ChooseFirst(ByVal d As Form)
        CType(d, frmProjectList).lvwProject.Items(0).Selected = True
        CType(d, frmProjectList).btnOK.PerformClick()
    End Sub

    ''' <summary>Job 3: the project toolbar of a screen: New (empty name refused), Update, Retrieve, Delete.</summary>
    <Fact>
    Public Sub ProjectToolbarSavesUpdatesReopensAndDeletes()
        Common.basCommon.GetAppPath()
        IO.File.Delete(basProjectFile.mcstrFileName)
        Common.gstrProjectId = Nothing : Common.gstrArea = Nothing : Common.gblnFlgRetrieve = False
        Dim bar As ctlProject = OpenSing().ctlProject1
        Dim blnRefused As Boolean
        Answer(Sub(d)
                   Dim i As frmProjectInfo = CType(d, frmProjectInfo)
                   i.txtProjectName.Text = ""
                   blnRefused = Not i.btnOK.Enabled
                   i.txtProjectName.Text = "Plant A"
                   i.btnOK.PerformClick()
               End Sub, AddressOf bar.tsbNewProject.PerformClick)
        Assert.True(blnRefused)
        Dim strId As String = Common.gstrProjectId
        Assert.Equal({strId, "Plant%20A", "スクリュー単段"}, Projects().Select(Function(r) {r(0), r(3), r(4)}).Single())
        ' Update rewrites the open project with the screen's values
        SCREWW.gdblTc = 38
        Answer(Sub(d) CType(d, frmProjectInfo).btnOK.PerformClick(), AddressOf bar.tsbUpdate.PerformClick)
        Assert.Equal({strId, "38"}, Projects().Select(Function(r) {r(0), r(6)}).Single())
        ' Get returns the stored values only, and Nothing for an id not in the file
        Assert.Equal(Projects().Single().Length - 6, basProjectFile.GetProject(strId).Length)
        Assert.Null(basProjectFile.GetProject("NO-SUCH-ID"))
        ' Retrieve reopens the screen with the chosen project's values
        SCREWW.gdblTc = 20
        Answer(AddressOf ChooseFirst, AddressOf bar.tsbRetrieve.PerformClick)
        Assert.Equal(38.0, SCREWW.gdblTc)
        Assert.EndsWith("Project:Plant A", SCREWW.frmSing_1.Text)
        ' Delete asks first: after No the list stays open and the project is kept; Yes removes it
        ' (a temporary file left over from an earlier failed run is not taken into the data file)
        IO.File.WriteAllText(basProjectFile.mcstrTmpFileName, "STALE" & vbCrLf)
        bar = SCREWW.frmSing_1.ctlProject1
        Dim blnKept As Boolean
        Answer(Sub(d)
                   Answer(Sub(c) CType(c, frmProjectDeleteConfirm).btnNo.PerformClick(), Sub() ChooseFirst(d))
                   blnKept = d.Visible And Projects().Length = 1
                   Answer(Sub(c) CType(c, frmProjectDeleteConfirm).btnYes.PerformClick(), Sub() ChooseFirst(d))
               End Sub, AddressOf bar.tsbDelete.PerformClick)
        Assert.True(blnKept)
        Assert.Empty(Projects())
        Assert.Null(Common.gstrProjectId)
        SCREWW.frmSing_1.Close()
        ' The list shows no model item of an earlier combined-stage line for a single-stage line
        basProjectFile.CreateProject("C", "u", "c", "p", "スクリュー組合せ２段機", Enumerable.Repeat("M", 317).ToArray())
        basProjectFile.CreateProject("S", "u", "c", "p", "スクリュー単段", Enumerable.Repeat("M", 317).ToArray())
        Assert.Null(basProjectFile.GetProjectList()(1)(7))
        Common.gblnFlgRetrieve = True
    End Sub

    ''' <summary>Job 4: SideLoad (negative refused), About and Customize (used by the next screen start) from a screen's menus.</summary>
    <Fact>
    Public Sub CommonDialogsFromTheScreensMenus()
        Common.basCommon.GetAppPath()
        Common.gstrProjectId = Nothing : Common.gstrArea = Nothing : Common.gblnFlgRetrieve = False
        Dim strFiles() As String = {"datascus.dat", "datascuss1.dat"}
        Dim strOld() As String = strFiles.Select(Function(n) If(IO.File.Exists(n), IO.File.ReadAllText(n), Nothing)).ToArray()
        Dim s As SCREWW.frmSing = OpenSing()
        Dim blnStayed As Boolean
        Answer(Sub(d)
                   Dim l As Common.frmSideLoad = CType(d, Common.frmSideLoad)
                   l.txtSL.Text = "-5"
                   l._cmdSL_0.PerformClick()
                   blnStayed = l.Visible
                   l.txtSL.Text = "20"
                   l._cmdSL_0.PerformClick()
               End Sub, Sub() s.mnuSL_Click(Nothing, Nothing))
        Assert.True(blnStayed)
        Assert.Equal(Common.CalcUnitCh_Heat("kW", 20), SCREWW.gdblSL)
        Dim strAbout As String = Nothing
        Answer(Sub(d)
                   Dim v As Common.frmVersion = CType(d, Common.frmVersion)
                   strAbout = v._lblVer_0.Text & " " & v._lblVer_1.Text
                   v._cmdVer_0.PerformClick()
               End Sub, Sub() s.mnuVersion_Click(Nothing, Nothing))
        Assert.Equal("スクリュー圧縮機 性能計算 2015.ver1", strAbout)
        Try
            Answer(Sub(d)
                       Dim c As Common.frmCustomize = CType(d, Common.frmCustomize)
                       c.txtTc.Text = "30"
                       c._optFrequency_1.Checked = True
                       c._cmdCustomize_0.PerformClick()
                   End Sub, Sub() s.mnuCustomize_Click(Nothing, Nothing))
            Assert.Equal("3550", IO.File.ReadAllLines("datascus.dat")(1))
            s.Close()
            OpenSing().Close()
            Assert.Equal(30.0, SCREWW.gdblTc)
        Finally
            For i As Integer = 0 To 1
                If strOld(i) Is Nothing Then IO.File.Delete(strFiles(i)) Else IO.File.WriteAllText(strFiles(i), strOld(i))
            Next
            Common.gblnFlgRetrieve = True
        End Try
    End Sub

    ''' <summary>Job 5: the progress window shows while SCREWW starts (without its Cancel); its Cancel stops RecipW's CO2 search.</summary>
    <Fact>
    Public Sub ProgressWindowShowsAndItsStopIsHonoured()
        Common.basCommon.GetAppPath()
        DraviDor.basDravidor.Main()
        Common.gblnFlgRetrieve = False
        Dim blnShown, blnStop As Boolean, ind As Common.frmIndicator = MyForms.frmIndicator
        AddHandler ind.VisibleChanged, Sub(s, e)
                                           blnShown = blnShown Or ind.Visible
                                           blnStop = blnStop Or ind.cmdStop.Visible
                                       End Sub
        MyForms.CalroLio_SCREWW_frmStart.Show()
        Assert.True(blnShown And Not blnStop And ind.IsDisposed)
        MyForms.CalroLio_SCREWW_frmStart.Close()
        ' Cancel at the first step: the search ends, keeps the entry pressure and reports failure
        Dim sngPc As Single = 100
        Host.BeginInvoke(Sub()
                             ind = MyForms.frmIndicator
                             ind.cmdStop.PerformClick()
                         End Sub)
        RecipW.basRECIPW.modCo2GusCoolerPdcla("R744", 0, 0, 5, -5, 30, sngPc)
        Assert.Equal(100.0F, sngPc)
        Assert.True(RecipW.gblnFlgFatalErr And ind.IsDisposed)
        Common.gblnFlgRetrieve = True
    End Sub
End Class
