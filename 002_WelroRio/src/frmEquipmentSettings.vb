' Lets the user pick which of sixteen equipment fields are turned on, with one check box per field
' of the shared udtEquipmentSettings. Load puts each setting into its check box and keeps the
' starting settings in udtSettingsAtOpen, with bisLoading raised so the change handlers stay idle.
' After that, each toggle is written straight into udtEquipmentSettings. Save hands control to
' UpdateEquipmentSettings, and Cancel assigns the starting settings back; both then dispose the
' form.
Imports DevExpress.XtraEditors

Public Class frmEquipmentSettings

    ''' <summary>
    ''' True only while Load fills the check boxes. Each CheckedChanged handler tests it, so setting
    ''' Checked from code is not taken as a user edit.
    ''' </summary>
    Private bisLoading As Boolean = False
    ''' <summary>
    ''' Assigned from udtEquipmentSettings before any check box can change, so it holds the state
    ''' Cancel returns to.
    ''' </summary>
    Private udtSettingsAtOpen As NewEquipInfoSettings

    Private Sub frmEquipmentSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Taken first, before bisLoading is set or any control is touched.
        udtSettingsAtOpen = udtEquipmentSettings
        bisLoading = True
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        ' Only the Metropolis skin enlarges the form, by 40 pixels in height and 25 in width;
        ' every other skin keeps the designer size.
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                Me.Height = Me.Height + 40
                Me.Width = Me.Width + 25
            Case Else
        End Select

        Me.TopMost = True

        ' Box N maps to one field in a fixed order, and the matching chkSetN_CheckedChanged
        ' handler must use the same field; box 14 shows only Image1.
        chkSet1.Checked = udtEquipmentSettings.Storage
        chkSet2.Checked = udtEquipmentSettings.Type
        chkSet3.Checked = udtEquipmentSettings.Mfg
        chkSet4.Checked = udtEquipmentSettings.Model
        chkSet5.Checked = udtEquipmentSettings.Serial
        chkSet6.Checked = udtEquipmentSettings.Description
        chkSet7.Checked = udtEquipmentSettings.Dimensions
        chkSet8.Checked = udtEquipmentSettings.Accessories
        chkSet9.Checked = udtEquipmentSettings.Source
        chkSet10.Checked = udtEquipmentSettings.Quantity
        chkSet11.Checked = udtEquipmentSettings.QtyLeft
        chkSet12.Checked = udtEquipmentSettings.Price
        chkSet13.Checked = udtEquipmentSettings.DatePurchased
        chkSet14.Checked = udtEquipmentSettings.Image1
        chkSet15.Checked = udtEquipmentSettings.Warranty
        chkSet16.Checked = udtEquipmentSettings.Notes

        ' Cleared last, so from here on every Checked change, whether by the user or by code, is
        ' written through.
        bisLoading = False

    End Sub

    ''' <summary>
    ''' Each CheckedChanged handler has already written its toggle into udtEquipmentSettings, so
    ''' Cancel puts back the values the form opened with.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        udtEquipmentSettings = udtSettingsAtOpen
        Me.Dispose()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' No values are passed; by the time Save is clicked, the handlers have already placed
        ' every toggle in udtEquipmentSettings.
        UpdateEquipmentSettings()
        Me.Dispose()

    End Sub

    Private Sub chkSet1_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet1.CheckedChanged
        ' Writes through at once rather than on Save, which is why Cancel must put the starting
        ' settings back.
        If bisLoading = False Then udtEquipmentSettings.Storage = chkSet1.Checked
    End Sub

    Private Sub chkSet2_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet2.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Type = chkSet2.Checked
    End Sub

    Private Sub chkSet3_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet3.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Mfg = chkSet3.Checked
    End Sub

    Private Sub chkSet4_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet4.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Model = chkSet4.Checked
    End Sub

    Private Sub chkSet5_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet5.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Serial = chkSet5.Checked
    End Sub

    Private Sub chkSet6_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet6.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Description = chkSet6.Checked
    End Sub

    Private Sub chkSet7_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet7.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Dimensions = chkSet7.Checked
    End Sub

    Private Sub chkSet8_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet8.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Accessories = chkSet8.Checked
    End Sub

    Private Sub chkSet9_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet9.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Source = chkSet9.Checked
    End Sub

    Private Sub chkSet10_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet10.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Quantity = chkSet10.Checked
    End Sub

    Private Sub chkSet11_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet11.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.QtyLeft = chkSet11.Checked
    End Sub

    Private Sub chkSet12_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet12.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Price = chkSet12.Checked
    End Sub

    Private Sub chkSet13_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet13.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.DatePurchased = chkSet13.Checked
    End Sub

    Private Sub chkSet14_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet14.CheckedChanged
        ' This one box drives two fields: Image1 and Image2 both take its value. Load reads only
        ' Image1, so an Image2 that differed at open is set to match on the first toggle.
        If bisLoading = False Then udtEquipmentSettings.Image1 = chkSet14.Checked
        If bisLoading = False Then udtEquipmentSettings.Image2 = chkSet14.Checked
    End Sub

    Private Sub chkSet15_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet15.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Warranty = chkSet15.Checked
    End Sub

    Private Sub chkSet16_CheckedChanged(sender As Object, e As EventArgs) Handles chkSet16.CheckedChanged
        If bisLoading = False Then udtEquipmentSettings.Notes = chkSet16.Checked
    End Sub

End Class
