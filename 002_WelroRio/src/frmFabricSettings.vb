' Keeps a set of on/off fields in the shared udtFabricSettings in step with one checkbox per
' field. Load sets each checkbox from its field while bisLoading is raised, and from then on every
' CheckedChanged handler writes its checkbox straight back into udtFabricSettings. Edits therefore
' take effect while the form is open, not when it closes. Save hands the edited settings to
' modFabrics.UpdateFabricPrintSettings, Cancel restores the snapshot taken at load, and both then
' dispose the form.
Imports DevExpress.XtraEditors
Public Class frmFabricSettings
    ''' <summary>
    ''' Raised only for the length of Load, so the handlers can tell the form filling its checkboxes
    ''' apart from a user click.
    ''' </summary>
    Dim bisLoading As Boolean = False
    ''' <summary>
    ''' Holds udtFabricSettings as it stood before the form touched anything; only btnCancel reads
    ''' it.
    ''' </summary>
    Dim udtSettingsAtOpen As NewMaterialSettings
    Private Sub frmFabricSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Taken before any checkbox is assigned, so nothing written during Load or later can leak
        ' into the snapshot.
        udtSettingsAtOpen = udtFabricSettings
        ' Assigning Checked below raises CheckedChanged, and with this flag set each handler skips
        ' its write. Without it, chkSet22's handler would overwrite Image2 with Image1 during
        ' load: Image1 False and Image2 True would leave both False before the user did anything.
        bisLoading = True
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        ' Keeps the dialog in front of other windows while it is open.
        Me.TopMost = True


        chkSet1.Checked = udtFabricSettings.Construction
        chkSet2.Checked = udtFabricSettings.Direction
        chkSet3.Checked = udtFabricSettings.SpreadType
        chkSet4.Checked = udtFabricSettings.Storage
        chkSet5.Checked = udtFabricSettings.Width
        chkSet6.Checked = udtFabricSettings.Weight
        chkSet7.Checked = udtFabricSettings.TopSelvage
        chkSet8.Checked = udtFabricSettings.BottomSelvage
        chkSet9.Checked = udtFabricSettings.HStretch
        chkSet10.Checked = udtFabricSettings.VStretch
        chkSet11.Checked = udtFabricSettings.Description
        chkSet12.Checked = udtFabricSettings.Fibers
        chkSet13.Checked = udtFabricSettings.Colors
        chkSet14.Checked = udtFabricSettings.Care
        chkSet15.Checked = udtFabricSettings.ColorPalette
        chkSet16.Checked = udtFabricSettings.Source
        chkSet17.Checked = udtFabricSettings.Quantity
        chkSet19.Checked = udtFabricSettings.QuantityLeft
        chkSet20.Checked = udtFabricSettings.Price
        chkSet21.Checked = udtFabricSettings.DatePurchased
        ' The checkbox shows only Image1; Image2 has no checkbox of its own and follows chkSet22
        ' once the user toggles it.
        chkSet22.Checked = udtFabricSettings.Image1
        chkSet23.Checked = udtFabricSettings.ColorFamily

        ' Cleared only after every checkbox has been set, so from here on each tick updates
        ' udtFabricSettings immediately.
        bisLoading = False
    End Sub

    ''' <summary>
    ''' Ticks have already been written to udtFabricSettings, so Cancel puts back the values the
    ''' form opened with and skips UpdateFabricPrintSettings.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        udtFabricSettings = udtSettingsAtOpen
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' Nothing is gathered from the checkboxes here, because the handlers have already written
        ' every tick into udtFabricSettings; the call works from that shared value as it now
        ' stands.
        modFabrics.UpdateFabricPrintSettings()

        ' Disposing without restoring the snapshot leaves the edited values in udtFabricSettings
        ' for the rest of the program.
        Me.Dispose()
    End Sub

    Private Sub chkSet1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet1.CheckedChanged
        ' Every handler below follows this pattern: ignore the event while Load is running,
        ' otherwise copy the tick into the matching field of udtFabricSettings.
        If Not bisLoading Then udtFabricSettings.Construction = chkSet1.Checked
    End Sub

    Private Sub chkSet2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet2.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Direction = chkSet2.Checked
    End Sub

    Private Sub chkSet3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet3.CheckedChanged
        If Not bisLoading Then udtFabricSettings.SpreadType = chkSet3.Checked
    End Sub

    Private Sub chkSet4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet4.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Storage = chkSet4.Checked
    End Sub

    Private Sub chkSet5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet5.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Width = chkSet5.Checked
    End Sub

    Private Sub chkSet6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet6.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Weight = chkSet6.Checked
    End Sub

    Private Sub chkSet7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet7.CheckedChanged
        If Not bisLoading Then udtFabricSettings.TopSelvage = chkSet7.Checked
    End Sub

    Private Sub chkSet8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet8.CheckedChanged
        If Not bisLoading Then udtFabricSettings.BottomSelvage = chkSet8.Checked
    End Sub

    Private Sub chkSet9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet9.CheckedChanged
        If Not bisLoading Then udtFabricSettings.HStretch = chkSet9.Checked
    End Sub

    Private Sub chkSet10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet10.CheckedChanged
        If Not bisLoading Then udtFabricSettings.VStretch = chkSet10.Checked
    End Sub

    Private Sub chkSet11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet11.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Description = chkSet11.Checked
    End Sub

    Private Sub chkSet12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet12.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Fibers = chkSet12.Checked
    End Sub

    Private Sub chkSet13_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet13.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Colors = chkSet13.Checked
    End Sub

    Private Sub chkSet14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet14.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Care = chkSet14.Checked
    End Sub

    Private Sub chkSet15_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet15.CheckedChanged
        If Not bisLoading Then udtFabricSettings.ColorPalette = chkSet15.Checked
    End Sub

    Private Sub chkSet16_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet16.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Source = chkSet16.Checked
    End Sub

    Private Sub chkSet17_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet17.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Quantity = chkSet17.Checked
    End Sub

    Private Sub chkSet19_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet19.CheckedChanged
        If Not bisLoading Then udtFabricSettings.QuantityLeft = chkSet19.Checked
    End Sub

    Private Sub chkSet20_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet20.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Price = chkSet20.Checked
    End Sub

    Private Sub chkSet21_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet21.CheckedChanged
        If Not bisLoading Then udtFabricSettings.DatePurchased = chkSet21.Checked
    End Sub

    Private Sub chkSet23_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet23.CheckedChanged
        If Not bisLoading Then udtFabricSettings.ColorFamily = chkSet23.Checked
    End Sub

    Private Sub chkSet22_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSet22.CheckedChanged
        If Not bisLoading Then udtFabricSettings.Image1 = chkSet22.Checked
        ' One checkbox drives both image fields, so after any user toggle Image1 and Image2 match,
        ' whatever they held at load.
        If Not bisLoading Then udtFabricSettings.Image2 = chkSet22.Checked
    End Sub
End Class
