' Lets the user choose category, company and color-family filters, writing each combo choice
' straight into the shared udtShow setting as soon as it changes. On load the form keeps udtShow
' as it stood, fills the three combos, turns empty filters into "All" and shows the current
' values. bIsLoading stops the change handlers from writing back during this setup. Cancel puts
' the kept setting back before closing, while Select just closes and keeps the edits.
Option Strict Off
Option Explicit On

Public Class frmEmbroideryViews
    ''' <summary>
    ''' True only while Load runs, so that filling and setting the combos does not overwrite udtShow
    ''' through the change handlers.
    ''' </summary>
    Dim bIsLoading As Boolean = False
    Dim udtShowAtOpen As NewShowSetting

    Private Sub frmEmbroideryViews_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Taken before the Try, so Cancel has it even if loading fails.
        udtShowAtOpen = udtShow
        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadEmbroideryViewsArrays()

            ' Under the Metropolis skin the form grows by 40 in height and 25 in width; other
            ' skins keep the designed size.
            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    Me.Height = Me.Height + 40
                    Me.Width = Me.Width + 25
            End Select


            LoadEmbroideryCategoriesCombo()
            LoadEmbroideryCompaniesCombo()
            LoadEmbroideryColorFamiliesCombo()

            ' Empty filters are stored as "All" in udtShow itself, not only shown that way in the
            ' combos.
            If udtShow.ShowCategory = "" Then udtShow.ShowCategory = "All"
            If udtShow.ShowCompany = "" Then udtShow.ShowCompany = "All"
            If udtShow.ShowColorFamily = "" Then udtShow.ShowColorFamily = "All"

            cboShowCategory.Text = udtShow.ShowCategory
            cboShowCompany.Text = udtShow.ShowCompany
            cboShowColorFamily.Text = udtShow.ShowColorFamily
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Cleared in Finally so the handlers work again even if loading threw.
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        udtShow = udtShowAtOpen
        Dispose()
    End Sub

    Private Sub cboShowCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCompany.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowCompany = cboShowCompany.Text
    End Sub

    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowCategory = cboShowCategory.Text
    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        udtShow.ShowColorFamily = cboShowColorFamily.Text
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' No save step is needed because each combo change already went into udtShow.
        Me.Dispose()
    End Sub
End Class
