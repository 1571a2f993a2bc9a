' Lets the user pick which fabric construction type and color family to show, writing each combo
' choice straight into the shared udtShow setting as it changes. Load fills both combos, turns
' blank choices into "All" and sets the combo text while bIsLoading keeps the change handlers
' quiet. Cancel restores the setting saved at open; both buttons close the form by disposing it.
Imports DevExpress.XtraEditors.Controls

Public Class frmFabricViews

    ''' <summary>
    ''' True only during Load, so filling the combos and setting their text does not write into
    ''' udtShow.
    ''' </summary>
    Private bIsLoading As Boolean = False
    Private udtShowAtOpen As NewShowSetting

    Private Sub frmFabricViews_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try

            bIsLoading = True

            ' Values on opening, put back if the user cancels.
            udtShowAtOpen = udtShow

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Only the Metropolis skin enlarges the form, by 40 in height and 25 in width.
            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    Me.Height += 40
                    Me.Width += 25
            End Select

            LoadFabricViewsArrays()

            LoadConstructionTypesCombo()
            LoadFabricsColorFamiliesCombo()

            ' A blank stored choice is shown in the combo as "All".
            If udtShow.ShowConstruction = "" Then udtShow.ShowConstruction = "All"
            If udtShow.ShowColorFamily = "" Then udtShow.ShowColorFamily = "All"

            cboShowConstruction.Text = udtShow.ShowConstruction
            cboShowColorFamily.Text = udtShow.ShowColorFamily

        Catch ex As Exception
            GeneralError(REFLECTION.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Cleared even if loading fails, so the user's later selections are still stored.
            bIsLoading = False
        End Try

    End Sub

    Private Sub cboShowConstruction_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboShowConstruction.SelectedIndexChanged
        If bIsLoading = False Then
            ' Stored on every change; Cancel puts back the values from opening.
            udtShow.ShowConstruction = cboShowConstruction.Text
        End If
    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboShowColorFamily.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowColorFamily = cboShowColorFamily.Text
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        udtShow = udtShowAtOpen
        Me.Dispose()
    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        ' Nothing more to save here, since each change was already written to udtShow.
        Me.Dispose()
    End Sub

End Class
