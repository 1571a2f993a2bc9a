''' <summary>
''' Lets the user choose company, category and body type filters, writing each choice straight into
''' the shared udtShow as its combo changes. Load first stores udtShow in udtShowAtOpen, then fills
''' the combos, sets blank filters to "All" and shows them, with bIsLoading keeping the change
''' handlers quiet meanwhile. Select closes and keeps the edits, while Cancel puts udtShowAtOpen
''' back.
''' </summary>
Public Class frmPatternViews
    Private bIsLoading As Boolean = False
    Private udtShowAtOpen As NewShowSetting

    Private Sub frmPatternViews_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' This is assigned before blank filters become "All" below, so Cancel returns them to
        ' blank.
        udtShowAtOpen = udtShow
        Try
            ' Filling the combos and setting their Text can raise SelectedIndexChanged, and this
            ' flag stops those handlers from writing values into udtShow.
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    ' Only the Metropolis skin enlarges the form, by 40 high and 25 wide.
                    Me.Height += 40
                    Me.Width += 25
            End Select

            LoadPatternViewsArrays()

            LoadPatternCompaniesCombo()
            LoadPatternCategoriesCombo()
            LoadPatternBodyTypesCombo()

            If udtShow.ShowCompany = "" Then udtShow.ShowCompany = "All"
            If udtShow.ShowCategory = "" Then udtShow.ShowCategory = "All"
            If udtShow.ShowBodyType = "" Then udtShow.ShowBodyType = "All"

            cboShowCompany.Text = udtShow.ShowCompany
            cboShowCategory.Text = udtShow.ShowCategory
            cboShowBodyType.Text = udtShow.ShowBodyType

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            ' This is cleared in Finally so the handlers work again even when loading failed and
            ' GeneralError reported it.
            bIsLoading = False

        End Try
    End Sub

    Private Sub cboShowCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCompany.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtShow.ShowCompany = cboShowCompany.Text

    End Sub

    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtShow.ShowCategory = cboShowCategory.Text

    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        If bIsLoading Then Exit Sub

        udtShow.ShowBodyType = cboShowBodyType.Text

    End Sub

    ''' <summary>
    ''' Picks are stored in udtShow as soon as they change, so Cancel puts back the filters the
    ''' form opened with.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        udtShow = udtShowAtOpen
        Me.Dispose()

    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' udtShow already holds the picks, so closing is all Select needs.
        Me.Dispose()

    End Sub
End Class
