''' <summary>
''' Shows fourteen check boxes, one for each field of the global udtEmbroiderySettings, and edits
''' those fields as the boxes change. Load fills the boxes from the global while bisLoading is set.
''' After that, each box's CheckedChanged handler writes its state straight into the global. Save
''' keeps the edits and calls UpdateEmbroiderySettings, Cancel assigns udtSettingsAtOpen back to the
''' global, and both buttons then dispose the form.
''' </summary>
Public Class frmEmbroiderySettings
    ''' <summary>
    ''' True only while Load sets the boxes. Setting Checked in code raises CheckedChanged, and
    ''' every handler skips its write while this flag is set, so filling the form never writes to
    ''' the settings.
    ''' </summary>
    Dim bisLoading As Boolean = False
    ''' <summary>
    ''' Assigned at the very start of Load, before any box can raise a change, and read back only by
    ''' Cancel.
    ''' </summary>
    Dim udtSettingsAtOpen As NewEmbroiderySettings
    Private Sub frmEmbroiderySettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' This must stay ahead of the box assignments and of clearing bisLoading, because Cancel
        ' restores whatever is captured here.
        udtSettingsAtOpen = udtEmbroiderySettings
        bisLoading = True
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        TopMost = True

        chkSet1.Checked = udtEmbroiderySettings.Category
        chkSet2.Checked = udtEmbroiderySettings.Company
        chkSet3.Checked = udtEmbroiderySettings.Artist
        chkSet4.Checked = udtEmbroiderySettings.Source
        chkSet5.Checked = udtEmbroiderySettings.Dimensions
        chkSet6.Checked = udtEmbroiderySettings.StitchCount
        chkSet7.Checked = udtEmbroiderySettings.Formats
        chkSet8.Checked = udtEmbroiderySettings.Colors
        chkSet9.Checked = udtEmbroiderySettings.ColorStops
        chkSet10.Checked = udtEmbroiderySettings.Description
        chkSet11.Checked = udtEmbroiderySettings.Notes
        chkSet12.Checked = udtEmbroiderySettings.ColorPalette
        ' Only Image1 is read here, although chkSet13's handler also writes Image2. If the two
        ' fields differ at open, the box shows Image1's value.
        chkSet13.Checked = udtEmbroiderySettings.Image1
        chkSet14.Checked = udtEmbroiderySettings.ColorFamily

        ' Cleared only after all fourteen boxes are set, so changes made by the user from now on
        ' reach the handlers.
        bisLoading = False
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' UpdateEmbroiderySettings is not called on this path, so whatever it does happens only on
        ' Save.
        udtEmbroiderySettings = udtSettingsAtOpen
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Each tick is already copied into udtEmbroiderySettings by its handler, so Cancel puts back
    ''' the values the form opened with; only Save also calls UpdateEmbroiderySettings.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        UpdateEmbroiderySettings()
        Me.Dispose()
    End Sub
    Private Sub chkSet1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet1.CheckedChanged
        ' Every handler follows this pattern: the tick is written to the global at once, with no
        ' other check, so the global already holds the edit before Save or Cancel is pressed.
        If bisLoading = False Then udtEmbroiderySettings.Category = chkSet1.Checked
    End Sub
    Private Sub chkSet2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet2.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Company = chkSet2.Checked
    End Sub
    Private Sub chkSet3_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet3.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Artist = chkSet3.Checked
    End Sub
    Private Sub chkSet4_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet4.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Source = chkSet4.Checked
    End Sub
    Private Sub chkSet5_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet5.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Dimensions = chkSet5.Checked
    End Sub
    Private Sub chkSet6_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet6.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.StitchCount = chkSet6.Checked
    End Sub
    Private Sub chkSet7_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet7.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Formats = chkSet7.Checked
    End Sub
    Private Sub chkSet8_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet8.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Colors = chkSet8.Checked
    End Sub
    Private Sub chkSet9_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet9.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.ColorStops = chkSet9.Checked
    End Sub
    Private Sub chkSet10_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet10.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Description = chkSet10.Checked
    End Sub
    Private Sub chkSet11_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet11.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Notes = chkSet11.Checked
    End Sub
    Private Sub chkSet12_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet12.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.ColorPalette = chkSet12.Checked
    End Sub
    Private Sub chkSet14_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet14.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.ColorFamily = chkSet14.Checked
    End Sub
    ''' <summary>
    ''' This one box drives two fields. Ticking chkSet13 sets both Image1 and Image2 to True, and
    ''' clearing it sets both to False.
    ''' </summary>
    Private Sub chkSet13_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet13.CheckedChanged
        If bisLoading = False Then udtEmbroiderySettings.Image1 = chkSet13.Checked
        If bisLoading = False Then udtEmbroiderySettings.Image2 = chkSet13.Checked
    End Sub
End Class
