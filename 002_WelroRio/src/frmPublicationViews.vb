' Lets the user pick author, category, publisher, subject and format filters held in the shared
' udtShow setting. Load fills the combos and shows the current values with bIsLoading raised so
' the change handlers stay quiet. After that, each handler writes its combo's text into udtShow at
' once. Select closes and keeps those writes, while Cancel assigns back the value saved in
' udtShowAtOpen when the form loaded.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors

Public Class frmPublicationViews
    ''' <summary>
    ''' True only while Load runs, including when it fails, since Finally clears it; every
    ''' SelectedIndexChanged handler returns early while it is set.
    ''' </summary>
    Private bIsLoading As Boolean = False
    ''' <summary>
    ''' Assigned from udtShow as the first step of Load, before any blank filter is set to "All".
    ''' </summary>
    Private udtShowAtOpen As NewShowSetting
    Private Sub frmPublicationViews_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        udtShowAtOpen = udtShow
        Try

            ' Raised before the Text assignments below so they do not reach the change handlers.
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    ' Only the Metropolis skin enlarges the form, by 40 in height and 25 in width.
                    Me.Height += 40
                    Me.Width += 25
            End Select

            LoadPublicationViewsArrays()
            LoadBookCategoriesCombo()
            LoadBookAuthorsCombo()
            LoadBookPublishersCombo()
            LoadBookSubjectsCombo()
            LoadBookFormatsCombo()

            ' A blank filter becomes "All" in udtShow and then in its combo.
            If udtShow.ShowCategory = "" Then udtShow.ShowCategory = "All"
            If udtShow.ShowAuthor = "" Then udtShow.ShowAuthor = "All"
            If udtShow.ShowPublisher = "" Then udtShow.ShowPublisher = "All"
            If udtShow.ShowSubject = "" Then udtShow.ShowSubject = "All"
            If udtShow.ShowFormats = "" Then udtShow.ShowFormats = "All"

            cboShowAuthor.Text = udtShow.ShowAuthor
            cboShowCategory.Text = udtShow.ShowCategory
            cboShowPublisher.Text = udtShow.ShowPublisher
            cboShowSubject.Text = udtShow.ShowSubject
            cboShowFormat.Text = udtShow.ShowFormats

        Catch ex As Exception
            ' The failing method's name goes to GeneralError with the exception, and the form
            ' stays open with whatever was loaded so far.
            Dim Message As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Message, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Each choice goes straight into udtShow; Cancel puts back the filters the dialog opened
    ''' with.
    ''' </summary>
    Private Sub cboShowAuthors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowAuthors.SelectedIndexChanged
        If bIsLoading Then Return
        udtShow.ShowAuthor = cboShowAuthors.Text
    End Sub

    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged
        If bIsLoading Then Return
        udtShow.ShowCategory = cboShowCategory.Text
    End Sub

    Private Sub cboShowPublisher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowPublisher.SelectedIndexChanged
        If bIsLoading Then Return
        udtShow.ShowPublisher = cboShowPublisher.Text
    End Sub

    Private Sub cboShowSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSubject.SelectedIndexChanged
        If bIsLoading Then Return
        udtShow.ShowSubject = cboShowSubject.Text
    End Sub

    Private Sub cboShowFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowFormat.SelectedIndexChanged
        If bIsLoading Then Return
        udtShow.ShowFormats = cboShowFormat.Text
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        udtShow = udtShowAtOpen
        Me.Dispose()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' Nothing is restored here, so udtShow keeps every choice the handlers already wrote.
        Me.Dispose()
    End Sub
End Class
