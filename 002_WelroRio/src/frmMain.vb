''' <summary>
''' Main MDI container window that restores its saved layout on load and saves state when it closes.
''' Saved size and location are applied only for a Normal window state. They are then capped to the
''' display, for example a display 1100 wide gives a width of 1000. Closing stores the window state,
''' closes help if it is shown, writes settings and deletes temp files, logging any error without a
''' dialog.
''' </summary>
Public Class frmMain
    Private bIsLoading As Boolean = True

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            udtGlobal.WindowState = Me.WindowState

            If (gbShowHelp = True) Then
                frmHelp.Close()
            End If

            UpdateSettings()

            KillTempFiles()
        Catch ex As Exception
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralErrorNoDialog(sName, ex)
        End Try
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Text = udtGlobal.ProgramTitle

            If (udtGlobal.WindowState = FormWindowState.Normal) Then
                Me.Size = udtGlobal.formMainSize
                Me.Location = udtGlobal.formMainPt
                If (udtDisplay.Width < 1200) Then
                    Me.Width = udtDisplay.Width - 100
                End If
                If (udtDisplay.Height < 825) Then
                    Me.Height = udtDisplay.Height - 100
                End If
            End If
        Catch ex As Exception
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sName, ex)
        Finally
            ' Resetting the flag in Finally clears it even when loading fails.
            bIsLoading = False
        End Try
    End Sub

End Class
