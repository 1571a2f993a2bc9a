''' <summary>
''' The program-wide settings that no other screen sets: the units (Settings.Units, 0 yards,
''' 1 meters) and the skin (Settings.Skin). Save writes them through UpdateSettings.
''' </summary>
Public Class frmSettings
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        cboUnits.Properties.Items.Add("Yards")
        cboUnits.Properties.Items.Add("Meters")
        cboUnits.SelectedIndex = If(udtGlobal.iUnits = PrintUnit.Metric, 1, 0)

        cboSkin.Properties.Items.Add("Metropolis")
        If udtGlobal.SkinName <> "Metropolis" Then cboSkin.Properties.Items.Add(udtGlobal.SkinName)
        cboSkin.Text = udtGlobal.SkinName
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        udtGlobal.iUnits = cboUnits.SelectedIndex
        udtGlobal.SkinName = cboSkin.Text
        UpdateSettings()
        ReturnToWelcome()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ReturnToWelcome()
    End Sub

    Private Sub ReturnToWelcome()
        Me.Dispose()

        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub
End Class
