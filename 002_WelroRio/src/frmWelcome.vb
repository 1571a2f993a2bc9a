''' <summary>
''' Shows a welcome screen that applies the shared skin, keeps its main panel centred and sends each
''' button to a section form. Each navigation handler stores a numeric code in the shared
''' giWelcomeFlag, disposes this form, then shows the target form as an MDI child of frmMain. The
''' codes run 0 to 10, then 12. Help opens alongside without closing this form. Exit saves settings
''' and deletes temp files before ending the process.
''' </summary>
Public Class frmWelcome
    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The skin is read from udtGlobal.SkinName each time the form loads.
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
    End Sub

    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Re-centring on every resize keeps the panel in the middle as the window changes size.
        CenterMainPanel()
    End Sub

    Private Sub CenterMainPanel()
        Dim iX As Integer = 0
        Dim iY As Integer = 0

        ' The gap can go negative when the panel is larger than the form, which pushes the panel's
        ' top-left corner off-screen.
        iX = Me.Width - panelMain.Width
        iY = Me.Height - panelMain.Height

        ' "/" gives a Double that is rounded back to Integer with banker's rounding. For example,
        ' a gap of 199 gives 99.5, which becomes 100.
        iX = iX / 2
        iY = iY / 2

        panelMain.Location = New Point(iX, iY)
    End Sub

    Private Sub btnFabrics_Click(sender As Object, e As EventArgs) Handles btnFabrics.Click
        giWelcomeFlag = 0
        ' The rest of the handler still runs after Dispose, so the target form opens even though
        ' this form is already gone.
        Me.Dispose()

        frmFabrics.MdiParent = frmMain
        frmFabrics.Show()
    End Sub

    Private Sub btnNotions_Click(sender As Object, e As EventArgs) Handles btnNotions.Click
        giWelcomeFlag = 1
        Me.Dispose()

        frmNotions.MdiParent = frmMain
        frmNotions.Show()
    End Sub

    Private Sub btnPatterns_Click(sender As Object, e As EventArgs) Handles btnPatterns.Click
        giWelcomeFlag = 2
        Me.Dispose()

        frmPatterns.MdiParent = frmMain
        frmPatterns.Show()
    End Sub

    Private Sub btnPublications_Click(sender As Object, e As EventArgs) Handles btnPublications.Click
        giWelcomeFlag = 3
        Me.Dispose()

        frmPublications.MdiParent = frmMain
        frmPublications.Show()
    End Sub

    Private Sub btnEmbroidery_Click(sender As Object, e As EventArgs) Handles btnEmbroidery.Click
        giWelcomeFlag = 4
        Me.Dispose()

        frmEmbroidery.MdiParent = frmMain
        frmEmbroidery.Show()
    End Sub

    Private Sub btnEquipment_Click(sender As Object, e As EventArgs) Handles btnEquipment.Click
        giWelcomeFlag = 5
        Me.Dispose()

        frmEquipment.MdiParent = frmMain
        frmEquipment.Show()
    End Sub

    Private Sub btnProjects_Click(sender As Object, e As EventArgs) Handles btnProjects.Click
        giWelcomeFlag = 6
        Me.Dispose()

        frmProjects.MdiParent = frmMain
        frmProjects.Show()
    End Sub

    Private Sub btnSources_Click(sender As Object, e As EventArgs) Handles btnSources.Click
        giWelcomeFlag = 7
        Me.Dispose()

        frmVendors.MdiParent = frmMain
        frmVendors.Show()
    End Sub

    Private Sub btnStash_Click(sender As Object, e As EventArgs) Handles btnStash.Click
        giWelcomeFlag = 8
        Me.Dispose()

        frmStash.MdiParent = frmMain
        frmStash.Show()
    End Sub

    Private Sub btnImages_Click(sender As Object, e As EventArgs) Handles btnImages.Click
        giWelcomeFlag = 9
        Me.Dispose()

        frmGallery.MdiParent = frmMain
        frmGallery.Show()
    End Sub

    Private Sub btnEditor_Click(sender As Object, e As EventArgs) Handles btnEditor.Click
        giWelcomeFlag = 10
        Me.Dispose()

        ' The shared gsReportDocLoad is cleared here so that a value set elsewhere does not carry
        ' into this opening of frmReport.
        gsReportDocLoad = ""
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        giWelcomeFlag = 12
        Me.Dispose()

        frmSettings.MdiParent = frmMain
        frmSettings.Show()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' End stops the process at once without normal form closing, so saving and cleanup must
        ' come first.
        UpdateSettings()
        KillTempFiles()
        End
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            ' A failure to start Explorer is logged without a dialog, using this method's name
            ' found by reflection.
            System.Diagnostics.Process.Start("explorer.exe", gsSystemPath)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub
End Class
