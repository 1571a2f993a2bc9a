' Shows one checkbox per notion setting and keeps the shared udtNotionSettings in step with them
' as the user clicks. Load copies each setting into its box while bisLoading is set, so the
' CheckedChanged handlers ignore those changes. After that, each handler writes its box's state
' straight into udtNotionSettings, so edits take effect at once rather than on Save. Cancel puts
' back the value held when the form opened, and Save hands the edited settings to
' modNotions.UpdateNotionsSettings before closing.
Imports DevExpress.XtraEditors

Public Class frmNotionSettings

	''' <summary>
	''' True only while Load fills the checkboxes, so that the CheckedChanged events raised by
	''' setting Checked in code are not written back into udtNotionSettings.
	''' </summary>
	Private bisLoading As Boolean = False
	''' <summary>
	''' Holds what udtNotionSettings was when the form opened, so Cancel can put it back after the
	''' live edits made by the checkbox handlers.
	''' </summary>
	Private udtSettingsAtOpen As NewNotionSettings

	Private Sub frmNotionSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		' Taken before any checkbox is touched, so it reflects the settings as they stood before
		' this form changed anything.
		udtSettingsAtOpen = udtNotionSettings
		' Set before the first Checked assignment. Without it, loading chkSet22 would also
		' overwrite Image2 with Image1's value.
		bisLoading = True
		Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
		Me.TopMost = True

		chkSet1.Checked = udtNotionSettings.Construction
		chkSet2.Checked = udtNotionSettings.Type
		chkSet4.Checked = udtNotionSettings.Storage
		chkSet5.Checked = udtNotionSettings.Width
		chkSet6.Checked = udtNotionSettings.Weight
		chkSet7.Checked = udtNotionSettings.Size
		chkSet8.Checked = udtNotionSettings.Length
		chkSet11.Checked = udtNotionSettings.Description
		chkSet12.Checked = udtNotionSettings.Fibers
		chkSet13.Checked = udtNotionSettings.Colors
		chkSet14.Checked = udtNotionSettings.Care
		chkSet15.Checked = udtNotionSettings.ColorPalette
		chkSet16.Checked = udtNotionSettings.Source
		chkSet17.Checked = udtNotionSettings.Quantity
		chkSet19.Checked = udtNotionSettings.QuantityLeft
		chkSet20.Checked = udtNotionSettings.Price
		chkSet21.Checked = udtNotionSettings.DatePurchased
		chkSet22.Checked = udtNotionSettings.Image1
		chkSet23.Checked = udtNotionSettings.ColorFamily
		' Cleared only after every box is filled, so from here on only user clicks reach
		' udtNotionSettings.
		bisLoading = False

	End Sub

	''' <summary>
	''' Undoes the handlers' changes by assigning the value from form open back to
	''' udtNotionSettings, then closes without calling UpdateNotionsSettings.
	''' </summary>
	Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
		udtNotionSettings = udtSettingsAtOpen
		Me.Dispose()
	End Sub

	Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

		' No copying from the checkboxes is needed here because each handler has already written
		' its value into udtNotionSettings.
		modNotions.UpdateNotionsSettings()

		Me.Dispose()

	End Sub

	''' <summary>
	''' Every handler below follows this pattern: when not loading, copy the box's Checked value
	''' into one setting.
	''' </summary>
	Private Sub chkSet1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet1.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Construction = chkSet1.Checked
	End Sub

	Private Sub chkSet2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet2.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Type = chkSet2.Checked
	End Sub

	Private Sub chkSet4_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet4.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Storage = chkSet4.Checked
	End Sub

	Private Sub chkSet5_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet5.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Width = chkSet5.Checked
	End Sub

	Private Sub chkSet6_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet6.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Weight = chkSet6.Checked
	End Sub

	Private Sub chkSet7_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet7.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Size = chkSet7.Checked
	End Sub

	Private Sub chkSet8_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet8.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Length = chkSet8.Checked
	End Sub

	Private Sub chkSet11_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet11.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Description = chkSet11.Checked
	End Sub

	Private Sub chkSet12_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet12.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Fibers = chkSet12.Checked
	End Sub

	Private Sub chkSet13_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet13.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Colors = chkSet13.Checked
	End Sub

	Private Sub chkSet14_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet14.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Care = chkSet14.Checked
	End Sub

	Private Sub chkSet15_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet15.CheckedChanged
		If bisLoading = False Then udtNotionSettings.ColorPalette = chkSet15.Checked
	End Sub

	Private Sub chkSet16_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet16.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Source = chkSet16.Checked
	End Sub

	Private Sub chkSet17_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet17.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Quantity = chkSet17.Checked
	End Sub

	Private Sub chkSet19_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet19.CheckedChanged
		If bisLoading = False Then udtNotionSettings.QuantityLeft = chkSet19.Checked
	End Sub

	Private Sub chkSet20_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet20.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Price = chkSet20.Checked
	End Sub

	Private Sub chkSet21_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet21.CheckedChanged
		If bisLoading = False Then udtNotionSettings.DatePurchased = chkSet21.Checked
	End Sub

	Private Sub chkSet23_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet23.CheckedChanged
		If bisLoading = False Then udtNotionSettings.ColorFamily = chkSet23.Checked
	End Sub

	''' <summary>
	''' This one box drives two settings. Load shows only Image1, but a click sets Image1 and Image2
	''' to the same value.
	''' </summary>
	Private Sub chkSet22_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet22.CheckedChanged
		If bisLoading = False Then udtNotionSettings.Image1 = chkSet22.Checked
		If bisLoading = False Then udtNotionSettings.Image2 = chkSet22.Checked
	End Sub

End Class
