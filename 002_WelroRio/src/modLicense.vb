' Startup check that decides whether the program runs in licensed (retail) mode or evaluation
' mode, and which first form the user sees. StartProgram records whether the internet is
' reachable. It then confirms the local settings database exists, loads the stored license ID and
' password, asks the licensing server for the current status when online, and validates the stored
' license record. It passes the outcome to StatusChanged. StatusChanged sets the mode flag and
' window title, shows the main MDI form, and opens either the welcome form (with a first-launch
' upgrade notice or an update prompt) or the license form. The module-level sMsg and iResponse
' hold the text and answer of the last message box.
Imports System.IO

Module modLicense

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Dim sFileName As String = ""

    Friend Sub StartProgram()
        Dim bResult As Boolean = False

        Try
            gbReleaseMode = True
            udtGlobal.WindowState = FormWindowState.Normal
            gbInternetConnection = IsConnectionAvailable()

            ' GetINIFile's name is also the SQL Server Compact Data Source used in modLicenseNET,
            ' so this checks for the settings database itself, not a text ini file.
            sFileName = gsSystemPath & "\" & GetINIFile()

            'Test for database file.  If it doesn't exist then
            'the program needs to be properly installed.
            If File.Exists(sFileName) Then
                ' The order matters because GetLicenseID must fill udtGlobal.LicenseID and
                ' LicensePW before GetCurrentLicenseStatus sends them to the server. That status
                ' call may delete this same file and exit the application.
                GetLicenseID()
                If gbInternetConnection Then
                    GetCurrentLicenseStatus()
                End If
                ' True only when the decrypted computer number matches this machine, the stored
                ' status is True and the stored program code matches udtGlobal.Program.
                bResult = LoadLicenseRecord()
            Else
                ' A missing database always leads to evaluation mode and the license form.
                bResult = False
            End If
            StatusChanged(bResult)

        Catch ex As Exception
            Const sRoutine As String = NameOf(StartProgram)
            GeneralError(sRoutine, ex)
        End Try

    End Sub

    Sub StatusChanged(ByVal result As Boolean)
        Dim LicenseOK As Boolean = True
        Dim sLink As String = GetDownloadLink()

        ' A missing license ID or password forces evaluation mode even if LoadLicenseRecord
        ' succeeded.
        If udtGlobal.LicenseID = 0 Or udtGlobal.LicensePW = "" Then result = False

        Try

            Select Case result
                Case True
                    gbRetailMode = LicenseOK
                Case Else
                    gbRetailMode = False
            End Select

            Select Case gbRetailMode
                Case False
                    udtGlobal.ProgramTitle = "Stitch-n-Stash - Evaluation"
                Case LicenseOK
                    udtGlobal.ProgramTitle = "Stitch-n-Stash v7 - " & udtGlobal.LastUpdate
            End Select

            'This is the Main MDI Parent Form
            frmMain.Show()

            If gbRetailMode Then
                ' LaunchInstance marks that a licensed first launch has happened. Saving it
                ' through UpdateSettings means the upgrade notice appears only once, and later
                ' launches go to the update check instead.
                If udtGlobal.LaunchInstance = False Then
                    udtGlobal.LaunchInstance = True
                    UpdateSettings()
                    ' The folder's presence is taken as a sign of an earlier installation, which
                    ' triggers the upgrade warning.
                    If Directory.Exists("C:\ObviLin2") Then
                        sMsg = "If you are upgrading this program from Stitch-n-Stash v2, we strongly recommend that you review the Upgrade Wizard topic in Program Help. " & vbCrLf & vbCrLf
                        sMsg = sMsg & "You MUST run the Upgrade Wizard before adding any new data to Stitch-n-Stash v7."
                        iResponse = CustomBox(sMsg, CustomBoxStyle.stOkOnly)
                    End If
                    'This is the Welcome Form
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.Show()
                Else
                    If gbInternetConnection Then
                        ' Update checks run only on licensed launches after the first, and only
                        ' with a connection.
                        If CheckForUpdate() Then
                            gbShowUpdate = True
                            sMsg = "There is an update for this program available.  Would you like to close this program and download this update?"
                            iResponse = CustomBox(sMsg, CustomBoxStyle.stYesNo)
                            ' A response of 2 opens the download page from GetDownloadLink and
                            ' exits. Any other answer continues to the welcome form.
                            If iResponse = 2 Then
                                Process.Start(sLink)
                                Application.Exit()
                            Else
                                frmWelcome.MdiParent = frmMain
                                frmWelcome.Show()
                            End If
                        Else
                            frmWelcome.MdiParent = frmMain
                            frmWelcome.Show()
                        End If
                    Else
                        frmWelcome.MdiParent = frmMain
                        frmWelcome.Show()
                    End If
                End If
            Else
                'For a Cancel this is the License Form.
                frmLicense1.MdiParent = frmMain
                frmLicense1.Show()
            End If
            frmMain.Cursor = Cursors.Default

        Catch ex As Exception
            Const sRoutine As String = NameOf(StatusChanged)
            GeneralError(sRoutine, ex)
        End Try

    End Sub

End Module
