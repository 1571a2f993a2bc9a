''' <summary>
''' Lets the user choose a show type for the project view. Each combo change writes straight into
''' the shared udtShow setting. The setting held at load is kept, so Cancel can put it back, while
''' Select just closes and keeps the edits.
''' </summary>
Public Class frmProjectViews

    Private bIsLoading As Boolean = False
    Private udtShowAtOpen As NewShowSetting

    Private Sub frmProjectViews_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        udtShowAtOpen = udtShow
        Try

            ' While this flag is set, the combo handler ignores changes, so filling and presetting
            ' the combo never writes back to udtShow.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Select Case udtGlobal.SkinName

                Case "Metropolis"
                    Height += 40
                    Width += 25

            End Select

            'Load all the combo boxes
            LoadProjectViewsArrays()
            LoadProjectTypesCombo()

            'Set the current information
            If udtShow.ShowType = "" Then udtShow.ShowType = "All"
            cboShowType.Text = udtShow.ShowType

        Catch excep As Exception

            Dim sMsg As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMsg, excep)

        Finally

            ' Cleared even after an error, so later user picks are still recorded.
            bIsLoading = False

        End Try

    End Sub

    Private Sub cboShowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowType.SelectedIndexChanged

        If bIsLoading = False Then
            udtShow.ShowType = cboShowType.Text
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        udtShow = udtShowAtOpen
        Dispose()

    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click

        ' Nothing is restored here, so the choice already written by the combo handler stays in
        ' effect.
        Dispose()

    End Sub

End Class
