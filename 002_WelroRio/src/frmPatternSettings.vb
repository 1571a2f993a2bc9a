''' <summary>
''' Edits a set of Boolean flags held in the shared udtPatternSettings, with one check box per flag.
''' Load first saves udtPatternSettings into udtSettingsAtOpen and applies the global skin. It then
''' copies every flag into its check box with bisLoading raised, so the CheckedChanged handlers do
''' nothing during that step. After loading, each handler writes its tick straight into
''' udtPatternSettings, so the shared value changes while the form is still open. Save then calls
''' UpdatePatternSettings, Cancel assigns the saved value back, and both dispose the form.
''' </summary>
Public Class frmPatternSettings

    ''' <summary>
    ''' Raised for the whole of Load. Every CheckedChanged handler tests it and skips its write
    ''' while it is True, so filling the boxes from udtPatternSettings does not write back into it.
    ''' </summary>
    Dim bisLoading As Boolean = False
    ''' <summary>
    ''' Holds the value udtPatternSettings had at the start of Load, before any check box can change
    ''' it. btnCancel_Click assigns it back.
    ''' </summary>
    Dim udtSettingsAtOpen As NewPatternInfoSettings

    Private Sub frmPatternSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This runs first, before bisLoading is cleared and the handlers can start writing, so it
        ' holds the opening values.
        udtSettingsAtOpen = udtPatternSettings
        bisLoading = True

        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' Only the Metropolis skin enlarges the form, adding 40 to the height and 25 to the width,
        ' so a 400 by 300 form becomes 440 by 325. Every other skin name keeps the designer size.
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                Me.Height = Me.Height + 40
                Me.Width = Me.Width + 25
            Case Else
        End Select

        ' Keeps the form above other windows while it is open.
        Me.TopMost = True

        ' Box numbers do not follow field order: chkSet16 is Source, chkSet24 is Price and
        ' chkSet11 is Description. Each pairing here must match the handler that writes the same
        ' field back.
        chkSet1.Checked = udtPatternSettings.Num
        chkSet2.Checked = udtPatternSettings.Company
        chkSet3.Checked = udtPatternSettings.Category
        chkSet4.Checked = udtPatternSettings.Storage
        chkSet5.Checked = udtPatternSettings.BodyType
        chkSet6.Checked = udtPatternSettings.SizeRange
        chkSet16.Checked = udtPatternSettings.Source
        chkSet24.Checked = udtPatternSettings.Price
        chkSet7.Checked = udtPatternSettings.Fabrics
        chkSet8.Checked = udtPatternSettings.Width1
        chkSet9.Checked = udtPatternSettings.Qty1
        chkSet10.Checked = udtPatternSettings.Width2
        chkSet12.Checked = udtPatternSettings.Qty2
        chkSet13.Checked = udtPatternSettings.Notions
        chkSet14.Checked = udtPatternSettings.Zippers
        chkSet17.Checked = udtPatternSettings.Buttons
        chkSet19.Checked = udtPatternSettings.Hooks
        chkSet20.Checked = udtPatternSettings.Snaps
        chkSet11.Checked = udtPatternSettings.Description
        chkSet21.Checked = udtPatternSettings.Notes
        chkSet22.Checked = udtPatternSettings.Image1
        chkSet15.Checked = udtPatternSettings.Image2
        chkSet23.Checked = udtPatternSettings.Image3
        chkSet18.Checked = udtPatternSettings.Image4

        ' Cleared only after every box is set. From here on, each click updates udtPatternSettings
        ' at once.
        bisLoading = False
    End Sub

    ''' <summary>
    ''' Each handler wrote its tick into udtPatternSettings when it fired, so Cancel puts back the
    ''' values the form opened with.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        udtPatternSettings = udtSettingsAtOpen
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The ticks are already in udtPatternSettings through the handlers, so Save adds only this
        ' call before closing.
        Call UpdatePatternSettings()
        Me.Dispose()
    End Sub

#Region "checked changed"
    ''' <summary>
    ''' Every handler in this region has the same shape: when not loading, it copies its box's
    ''' Checked value into one field of udtPatternSettings. A new box needs its own handler and a
    ''' line in Load, and both must name the same field.
    ''' </summary>
    Private Sub chkSet1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet1.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Num = chkSet1.Checked
    End Sub

    Private Sub chkSet2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet2.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Company = chkSet2.Checked
    End Sub

    Private Sub chkSet3_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet3.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Category = chkSet3.Checked
    End Sub

    Private Sub chkSet4_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet4.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Storage = chkSet4.Checked
    End Sub

    Private Sub chkSet5_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet5.CheckedChanged
        If bisLoading = False Then udtPatternSettings.BodyType = chkSet5.Checked
    End Sub

    Private Sub chkSet6_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet6.CheckedChanged
        If bisLoading = False Then udtPatternSettings.SizeRange = chkSet6.Checked
    End Sub

    Private Sub chkSet7_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet7.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Fabrics = chkSet7.Checked
    End Sub

    Private Sub chkSet8_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet8.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Width1 = chkSet8.Checked
    End Sub

    Private Sub chkSet9_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet9.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Qty1 = chkSet9.Checked
    End Sub

    Private Sub chkSet10_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet10.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Width2 = chkSet10.Checked
    End Sub

    Private Sub chkSet11_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet11.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Description = chkSet11.Checked
    End Sub

    Private Sub chkSet12_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet12.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Qty2 = chkSet12.Checked
    End Sub

    Private Sub chkSet13_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet13.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Notions = chkSet13.Checked
    End Sub

    Private Sub chkSet14_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet14.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Zippers = chkSet14.Checked
    End Sub

    Private Sub chkSet16_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet16.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Source = chkSet16.Checked
    End Sub

    Private Sub chkSet17_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet17.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Buttons = chkSet17.Checked
    End Sub

    Private Sub chkSet19_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet19.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Hooks = chkSet19.Checked
    End Sub

    Private Sub chkSet20_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet20.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Snaps = chkSet20.Checked
    End Sub

    Private Sub chkSet21_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet21.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Notes = chkSet21.Checked
    End Sub

    ''' <summary>
    ''' chkSet22, chkSet15, chkSet23 and chkSet18 map to Image1 through Image4 in that order, so
    ''' their numbers give no hint of which image flag they set.
    ''' </summary>
    Private Sub chkSet22_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet22.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Image1 = chkSet22.Checked
    End Sub

    Private Sub chkSet15_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet15.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Image2 = chkSet15.Checked
    End Sub

    Private Sub chkSet23_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet23.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Image3 = chkSet23.Checked
    End Sub

    Private Sub chkSet24_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet24.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Price = chkSet24.Checked
    End Sub

    Private Sub chkSet18_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet18.CheckedChanged
        If bisLoading = False Then udtPatternSettings.Image4 = chkSet18.Checked
    End Sub
#End Region

End Class
