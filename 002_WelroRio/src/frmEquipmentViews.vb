' Lets the user pick which equipment type to show, stored in the shared udtShow. Load fills the
' type combo and selects the current ShowType; later picks write to udtShow at once, so Select
' only closes while Cancel restores the opening value.
Imports DevExpress.XtraEditors
Imports WelroRio.modStructures
Imports DevExpress.LookAndFeel

Public Class frmEquipmentViews
  Dim bIsLoading As Boolean = False
  ''' <summary>
  ''' udtShow as it was when the form opened, put back on Cancel.
  ''' </summary>
  Dim udtShowAtOpen As NewShowSetting
  Private Sub frmEquipmentViews_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
    udtShowAtOpen = udtShow
    Try
      ' Stops the combo's change handler from overwriting udtShow while Load fills and sets the
      ' combo; Finally clears it even when loading fails.
      bIsLoading = True
      Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
      Select Case udtGlobal.SkinName
        Case "Metropolis"
          Me.Height = Me.Height + 40
          Me.Width = Me.Width + 25
      End Select


      LoadEquipmentViewsArrays()
      LoadEquipmentTypesCombo()
      ' An empty ShowType defaults to "All" before the combo is set.
      If udtShow.ShowType = "" Then udtShow.ShowType = "All"
      cboShowType.Text = udtShow.ShowType
    Catch ex As Exception
      Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
    Finally
      bIsLoading = False
    End Try
  End Sub

  Private Sub cboShowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowType.SelectedIndexChanged
    If Not bIsLoading Then udtShow.ShowType = cboShowType.Text
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    udtShow = udtShowAtOpen
    Me.Dispose()
  End Sub

  Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click

    Me.Dispose()

  End Sub
End Class
