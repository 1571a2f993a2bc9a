' Shows a dialog for picking construction, type and color-family filters, kept in the shared
' udtShow setting. Load saves udtShow, applies the skin, fills the lists, turns empty filters into
' "All" and shows them, with bIsLoading blocking the change handlers. After that, each combo
' change writes straight into udtShow. Select closes the form, and Cancel assigns the saved
' setting back first.
Imports System.Reflection

Public Class frmNotionViews

    ''' <summary>
    ''' True only while Load fills the combos and sets their Text, so the change handlers ignore
    ''' those programmatic changes; Finally clears it even when loading fails.
    ''' </summary>
    Dim bIsLoading As Boolean = False
    Dim udtShowAtOpen As NewShowSetting

    Private Sub frmNotionViews_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        ' Taken before Load writes any "All" defaults into udtShow, and assigned back by Cancel.
        udtShowAtOpen = udtShow
        Try

            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    ' Under the Metropolis skin the form grows 40 pixels taller and 25 wider, so
                    ' 400 by 300 becomes 440 by 325; other skins keep the designed size.
                    Me.Height = Me.Height + 40
                    Me.Width = Me.Width + 25
                Case Else

            End Select

            ' The lists are filled before the saved filters are written into the combos' Text
            ' below.
            Call LoadNotionViewsArrays()

            Call LoadNotionsConstruction()
            Call LoadNotionsTypesCombo()
            Call LoadNotionsColorFamilyCombo()

            ' An empty saved choice is written back as "All", so Select keeps the default even if
            ' nothing is picked.
            If udtShow.ShowConstruction = "" Then
                udtShow.ShowConstruction = "All"
            End If
            If udtShow.ShowType = "" Then
                udtShow.ShowType = "All"
            End If
            If udtShow.ShowColorFamily = "" Then
                udtShow.ShowColorFamily = "All"
            End If

            cboShowConstruction.Text = udtShow.ShowConstruction
            cboShowNType.Text = udtShow.ShowType
            cboShowColorFamily.Text = udtShow.ShowColorFamily

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod().Name, ex)

        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub cboShowNConstruction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowNConstruction.SelectedIndexChanged

        ' Each change goes into udtShow at once; Select only closes the form, and Cancel puts back
        ' the filters it opened with.
        If bIsLoading = True Then Exit Sub

        udtShow.ShowConstruction = cboShowNConstruction.Text

    End Sub

    Private Sub cboShowNType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowNType.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowType = cboShowNType.Text

    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowColorFamily = cboShowColorFamily.Text

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The caller then reads the filters as they were when the form opened.
        udtShow = udtShowAtOpen
        Me.Dispose()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Me.Dispose()
    End Sub

End Class
