' Startup license prompt that offers three paths. Activate replaces this form with frmLicense
' inside frmMain. Evaluate shows a notice, clears gbRetailMode and opens frmWelcome maximized.
' Exit saves settings, deletes temp files and ends the process. On load it checks for the license
' file and disables only activation when that file is absent, while the buy and agreement links
' open external targets only when their conditions hold.
Imports DevExpress.XtraEditors

Public Class frmLicense1

    Private Sub frmLicense1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim sINIFile As String
            Dim sMsg As String
            Dim iResp As Integer

            Me.Text = udtGlobal.ProgramTitle
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The license file is looked for in the program's system folder. If it is missing,
            ' only Activate is disabled, so Evaluate and Exit still work.
            sINIFile = gsSystemPath & "\" & GetINIFile()
            If (System.IO.File.Exists(sINIFile) = False) Then
                ' file does not exist
                Me.btnActivate.Enabled = False

                sMsg = "The license file is missing or has been de-activated.  Please contact technical support for assistance."
                iResp = CustomBox(sMsg, 1)
                Exit Sub
            End If

        Catch ex As Exception
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sName, ex)
        End Try
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Me.Dispose()
        ' This form is disposed first, and then frmLicense is shown as an MDI child of frmMain.
        frmLicense.MdiParent = frmMain
        frmLicense.Show()
    End Sub

    Private Sub btnEvaluate_Click(sender As Object, e As EventArgs) Handles btnEvaluate.Click
        Dim sMsg As String
        Dim iResp As Integer

        sMsg = "You have chosen to run this program in demonstration mode." & vbCrLf & vbCrLf &
                "This program will not save records while in demonstration mode." & vbCrLf & vbCrLf &
                "Click on the Help button on the Home screen and review the Getting Started article to guide you through exploring the program." & vbCrLf & vbCrLf &
                "We do provide totally free technical support and will be happy to answer any questions you have while evaluating this program."
        iResp = CustomBox(sMsg, 1)

        ' Clearing this flag selects the demonstration mode that the message describes.
        gbRetailMode = False

        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.WindowState = FormWindowState.Maximized
        frmWelcome.Show()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try

            ' These are the same steps as frmMain's closing handler, so exiting from here stores
            ' the window state and settings the same way.
            udtGlobal.WindowState = Me.WindowState

            If (gbShowHelp = True) Then
                frmHelp.Close()
            End If

            UpdateSettings()

            KillTempFiles()
        Catch ex As Exception
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            ' The error is logged without a dialog. The End in Finally then terminates the whole
            ' application, whether or not the cleanup succeeded.
            GeneralErrorNoDialog(sName, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnBuy_Click(sender As Object, e As EventArgs) Handles btnBuy.Click
        ' Without a known internet connection, the click does nothing.
        If (gbInternetConnection = True) Then
            Process.Start("https://store.example/shop/category.aspx?catid=2")
        End If
    End Sub

    Private Sub linkEULA_Click(sender As Object, e As EventArgs) Handles linkEULA.Click
        Dim sPath As String

        sPath = gsSystemPath & "\Help\SNSEula.pdf"
        If (System.IO.File.Exists(sPath) = True) Then
            Process.Start(sPath)
        End If
        ' The link is marked visited even when the PDF is not found.
        Me.linkEULA.LinkVisited = True
    End Sub
End Class
