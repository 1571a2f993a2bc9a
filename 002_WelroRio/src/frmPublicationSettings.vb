' Shows the book settings as 18 check boxes and writes each tick straight into the shared
' udtBookSettings as soon as it changes. Load takes a snapshot of udtBookSettings, fills the boxes
' from it, and sets the bisLoading guard for the whole time it does so. Save hands the edited
' values to UpdateBookSettings. Cancel puts the snapshot back. Both buttons then dispose the form.
Imports System.ComponentModel
Public Class frmPublicationSettings
    ''' <summary>
    ''' True only inside Load, so the CheckedChanged events raised while boxes are filled don't
    ''' write values back into udtBookSettings.
    ''' </summary>
    Private bisLoading As Boolean = False

    ''' <summary>
    ''' The udtBookSettings values as they were when the dialog opened, put back by Cancel.
    ''' </summary>
    Private udtSettingsAtOpen As NewBookSettings


    ''' <summary>
    ''' The snapshot is taken before any box is touched, so Cancel restores exactly what the dialog
    ''' opened with.
    ''' </summary>
    Private Sub frmPublicationSettings_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load


        ' Setting Checked raises CheckedChanged; without this guard each box would echo its own
        ' value back into udtBookSettings.
        bisLoading = True

        udtSettingsAtOpen = udtBookSettings

        ' The skin name comes from the global settings, so the dialog matches the rest of the
        ' program.
        Me.LookAndFeel.SetSkinStyle(modStructures.udtGlobal.SkinName)

        ' Only the Metropolis skin changes the size. For example, a 300 by 400 form opens at 340
        ' by 425; any other skin keeps the designer size.
        Select Case modStructures.udtGlobal.SkinName

            Case "Metropolis"

                Me.Height += 40
                Me.Width += 25

            Case Else

        End Select

        ' Keeps the dialog above other windows while it is open.
        Me.TopMost = True

        ' The boxes map to fields in order, chkSet1 to Name2 through chkSet18 to Image4. Each
        ' handler below must use the same pairing.
        chkSet1.Checked = udtBookSettings.Name2
        chkSet2.Checked = udtBookSettings.Category
        chkSet3.Checked = udtBookSettings.Authors
        chkSet4.Checked = udtBookSettings.Publisher
        chkSet5.Checked = udtBookSettings.Subject
        chkSet6.Checked = udtBookSettings.Format
        chkSet7.Checked = udtBookSettings.PubDate
        chkSet8.Checked = udtBookSettings.Cost
        chkSet9.Checked = udtBookSettings.ISBN
        chkSet10.Checked = udtBookSettings.Loaned
        chkSet11.Checked = udtBookSettings.Storage
        chkSet12.Checked = udtBookSettings.Source
        chkSet13.Checked = udtBookSettings.Description
        chkSet14.Checked = udtBookSettings.Notes
        chkSet15.Checked = udtBookSettings.Image1
        chkSet16.Checked = udtBookSettings.Image2
        chkSet17.Checked = udtBookSettings.Image3
        chkSet18.Checked = udtBookSettings.Image4

        ' Cleared last, so only ticks made by the user from here on reach udtBookSettings.
        bisLoading = False

    End Sub

    ''' <summary>
    ''' Does not call UpdateBookSettings. Ticks made in this dialog are put back in udtBookSettings
    ''' to the values it held when the dialog opened.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click

        udtBookSettings = udtSettingsAtOpen
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Ticks were already written into udtBookSettings as they happened, so Save only passes the
    ''' current values to UpdateBookSettings.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click

        UpdateBookSettings()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Each handler copies one box into its own field at once, so udtBookSettings always mirrors
    ''' the boxes while the dialog is open. Cancel is the only step that undoes these writes.
    ''' </summary>
    Private Sub chkSet1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet1.CheckedChanged

        If Not bisLoading Then udtBookSettings.Name2 = chkSet1.Checked

    End Sub
    Private Sub chkSet2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet2.CheckedChanged

        If Not bisLoading Then udtBookSettings.Category = chkSet2.Checked

    End Sub
    Private Sub chkSet3_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet3.CheckedChanged

        If Not bisLoading Then udtBookSettings.Authors = chkSet3.Checked

    End Sub
    Private Sub chkSet4_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet4.CheckedChanged

        If Not bisLoading Then udtBookSettings.Publisher = chkSet4.Checked

    End Sub
    Private Sub chkSet5_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet5.CheckedChanged

        If Not bisLoading Then udtBookSettings.Subject = chkSet5.Checked

    End Sub
    Private Sub chkSet6_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet6.CheckedChanged

            If Not bisLoading Then udtBookSettings.Format = chkSet6.Checked

    End Sub
    Private Sub chkSet7_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet7.CheckedChanged

        If Not bisLoading Then udtBookSettings.PubDate = chkSet7.Checked

    End Sub
    Private Sub chkSet8_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet8.CheckedChanged

        If Not bisLoading Then udtBookSettings.Cost = chkSet8.Checked

    End Sub
    Private Sub chkSet9_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet9.CheckedChanged

        If Not bisLoading Then udtBookSettings.ISBN = chkSet9.Checked

    End Sub
    Private Sub chkSet10_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet10.CheckedChanged

        If Not bisLoading Then udtBookSettings.Loaned = chkSet10.Checked

    End Sub
    Private Sub chkSet11_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet11.CheckedChanged

        If Not bisLoading Then udtBookSettings.Storage = chkSet11.Checked

    End Sub
    Private Sub chkSet12_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet12.CheckedChanged

        If Not bisLoading Then udtBookSettings.Source = chkSet12.Checked

    End Sub
    Private Sub chkSet13_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet13.CheckedChanged

        If Not bisLoading Then udtBookSettings.Description = chkSet13.Checked

    End Sub
    Private Sub chkSet14_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet14.CheckedChanged

        If Not bisLoading Then udtBookSettings.Notes = chkSet14.Checked

    End Sub
    ''' <summary>
    ''' chkSet15 to chkSet18 feed Image1 to Image4, so a box's number runs 14 ahead of its image
    ''' number.
    ''' </summary>
    Private Sub chkSet15_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet15.CheckedChanged

        If Not bisLoading Then udtBookSettings.Image1 = chkSet15.Checked

    End Sub
    Private Sub chkSet16_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet16.CheckedChanged

        If Not bisLoading Then udtBookSettings.Image2 = chkSet16.Checked

    End Sub
    Private Sub chkSet17_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet17.CheckedChanged

        If Not bisLoading Then udtBookSettings.Image3 = chkSet17.Checked

    End Sub
    ''' <summary>
    ''' This is the last box. A new setting needs a box, a line in Load and a handler like these.
    ''' </summary>
    Private Sub chkSet18_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet18.CheckedChanged

        If Not bisLoading Then udtBookSettings.Image4 = chkSet18.Checked

    End Sub
End Class
