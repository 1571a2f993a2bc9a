' Shows a topmost form of sixteen check boxes, each tied to one field of the shared
' udtProjectSettings. Load records the current settings in udtSettingsAtOpen and fills the boxes
' while bisLoading is set. After that, each box's CheckedChanged handler writes its state straight
' into udtProjectSettings while the form is still open. Save then calls UpdateProjectSettings,
' Cancel assigns udtSettingsAtOpen back to udtProjectSettings, and both close the form with
' Dispose.
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel

Public Class frmProjectSettings
	''' <summary>
	''' True only while Load is copying settings into the boxes, so the CheckedChanged handlers skip
	''' writing during that time.
	''' </summary>
	Private bisLoading As Boolean = False
	''' <summary>
	''' Holds what udtProjectSettings held when the form loaded, for Cancel to assign back.
	''' </summary>
	Private udtSettingsAtOpen As NewProjectInfoSettings

	Private Sub frmProjectSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Taken before the Try block, so Cancel has a value to assign even if the rest of Load
		' throws.
		udtSettingsAtOpen = udtProjectSettings
		Try
			bisLoading = True

			LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

			' Only the Metropolis skin changes the size, adding 40 to the height and 25 to the
			' width; every other skin keeps the designer size.
			Select Case udtGlobal.SkinName
				Case "Metropolis"
					Me.Height += 40
					Me.Width += 25
				Case Else

			End Select

			Me.TopMost = True

			' The box-to-field order here (chkSet1 Type through chkSet16 Image4, e.g. chkSet5
			' ProjectSize) must match the handlers below. Changing one side without the other
			' makes a box show one field but write another.
			chkSet1.Checked = udtProjectSettings.Type
			chkSet2.Checked = udtProjectSettings.Start
			chkSet3.Checked = udtProjectSettings.Finish
			chkSet4.Checked = udtProjectSettings.Pattern
			chkSet5.Checked = udtProjectSettings.ProjectSize
			chkSet6.Checked = udtProjectSettings.Fabric1
			chkSet7.Checked = udtProjectSettings.Fabric2
			chkSet8.Checked = udtProjectSettings.Color
			chkSet9.Checked = udtProjectSettings.Cost
			chkSet10.Checked = udtProjectSettings.Inspiration
			chkSet11.Checked = udtProjectSettings.Description
			chkSet12.Checked = udtProjectSettings.Embellishment
			chkSet13.Checked = udtProjectSettings.Image1
			chkSet14.Checked = udtProjectSettings.Image2
			chkSet15.Checked = udtProjectSettings.Image3
			chkSet16.Checked = udtProjectSettings.Image4

		Catch ex As Exception
			' The error is reported without a dialog and the form stays open, with only the boxes
			' filled before the failure showing current values.
			GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		Finally
			' Cleared in Finally so the handlers take user clicks even when Load failed partway.
			bisLoading = False
		End Try
	End Sub

	Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
		' The handlers have been changing udtProjectSettings on every click, so Cancel sets it
		' from the load-time snapshot before closing.
		udtProjectSettings = udtSettingsAtOpen
		Me.Dispose()
	End Sub

	Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
		' Every click has already been written to udtProjectSettings by the handlers, so it holds
		' the form's state when UpdateProjectSettings runs.
		UpdateProjectSettings()

		Me.Dispose()
	End Sub

	Private Sub chkSet1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet1.CheckedChanged
		' The same guard appears in all sixteen handlers: setting Checked in Load can raise this
		' event, and the flag keeps that from writing back.
		If bisLoading = False Then
			udtProjectSettings.Type = chkSet1.Checked
		End If
	End Sub

	Private Sub chkSet2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet2.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Start = chkSet2.Checked
		End If
	End Sub

	Private Sub chkSet3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet3.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Finish = chkSet3.Checked
		End If
	End Sub

	Private Sub chkSet4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet4.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Pattern = chkSet4.Checked
		End If
	End Sub

	Private Sub chkSet5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet5.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.ProjectSize = chkSet5.Checked
		End If
	End Sub

	Private Sub chkSet6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet6.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Fabric1 = chkSet6.Checked
		End If
	End Sub

	Private Sub chkSet7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet7.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Fabric2 = chkSet7.Checked
		End If
	End Sub

	Private Sub chkSet8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet8.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Color = chkSet8.Checked
		End If
	End Sub

	Private Sub chkSet9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet9.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Cost = chkSet9.Checked
		End If
	End Sub

	Private Sub chkSet10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet10.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Inspiration = chkSet10.Checked
		End If
	End Sub

	Private Sub chkSet11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet11.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Description = chkSet11.Checked
		End If
	End Sub

	Private Sub chkSet12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet12.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Embellishment = chkSet12.Checked
		End If
	End Sub

	Private Sub chkSet13_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet13.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Image1 = chkSet13.Checked
		End If
	End Sub

	Private Sub chkSet14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet14.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Image2 = chkSet14.Checked
		End If
	End Sub

	Private Sub chkSet15_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet15.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Image3 = chkSet15.Checked
		End If
	End Sub

	Private Sub chkSet16_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet16.CheckedChanged
		If bisLoading = False Then
			udtProjectSettings.Image4 = chkSet16.Checked
		End If
	End Sub
End Class
