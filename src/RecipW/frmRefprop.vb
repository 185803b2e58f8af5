' Lets the user choose a version from three options. On load, the form is centred, its font and OK
' caption are set, and each option is enabled and checked when its global flag is False. OK stores
' 601, 700 or 800 in gintRefpVer, then closes the form.
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basCommon

Namespace RecipW
Friend Class frmRefprop


    Private Sub frmRefprop_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Call modPictCenter(Me)
        Call ChangeFontStyle(Me)
        Call frmCaptionSetting()

        If gintRefpVer6 = False Then
            _Ver601_0.Enabled = True
            _Ver601_0.Checked = True
        End If

        If gintRefpVer7 = False Then
            _Ver700_1.Enabled = True
            _Ver700_1.Checked = True
        End If

        If gintRefpVer8 = False Then
            _Ver800_2.Enabled = True
            _Ver800_2.Checked = True
        End If

    End Sub

    Private Sub frmCaptionSetting()

        ok.Text = modWordReading(gstrSubWordFile, 972)

    End Sub

    Private Sub ok_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ok.Click

        ' The checks run in order, so if more than one option is checked the last one wins: 800
        ' beats 700, which beats 601. If none is checked, gintRefpVer keeps its earlier value.
        If _Ver601_0.Checked = True Then gintRefpVer = 601
        If _Ver700_1.Checked = True Then gintRefpVer = 700
        If _Ver800_2.Checked = True Then gintRefpVer = 800

        Call Me.Close()

    End Sub
End Class
End Namespace
