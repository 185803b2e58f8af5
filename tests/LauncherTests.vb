''' <summary>The launcher's start: edition from the marker files beside the program, dataenv.dat written and read back.</summary>
Public Class LauncherTests

    <Fact>
    Public Sub LauncherStartDecidesEditionAndReadsEnvironmentBack()
        Common.basCommon.GetAppPath()
        IO.File.Delete("dataenv.dat")
        Common.gstrMycomwv = Nothing
        Dim f As New DraviDor.frmStart
        f.Show()
        Assert.Equal("Ejpn_Wjpn_Pjpn_Upcg_Lfac", Common.gstrEdition)
        Assert.True(IO.File.Exists("dataenv.dat"))
        Assert.Equal("DRAVIDOR " & Common.basCommon.GetVersionNumber(), Common.gstrMycomwv)
        Assert.True(f.Visible)
        f.Dispose()
    End Sub
End Class
