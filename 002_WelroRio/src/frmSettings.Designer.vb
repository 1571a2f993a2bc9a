<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        grpSettings = New DevExpress.XtraEditors.GroupControl()
        lblUnits = New DevExpress.XtraEditors.LabelControl()
        cboUnits = New DevExpress.XtraEditors.ComboBoxEdit()
        lblSkin = New DevExpress.XtraEditors.LabelControl()
        cboSkin = New DevExpress.XtraEditors.ComboBoxEdit()
        btnSave = New DevExpress.XtraEditors.SimpleButton()
        btnCancel = New DevExpress.XtraEditors.SimpleButton()
        grpSettings.SuspendLayout()
        SuspendLayout()
        ' 
        ' grpSettings
        ' 
        grpSettings.Controls.Add(lblUnits)
        grpSettings.Controls.Add(cboUnits)
        grpSettings.Controls.Add(lblSkin)
        grpSettings.Controls.Add(cboSkin)
        grpSettings.Location = New Point(20, 20)
        grpSettings.Name = "grpSettings"
        grpSettings.Size = New Size(420, 130)
        grpSettings.TabIndex = 0
        grpSettings.Text = "Program Settings"
        ' 
        ' lblUnits
        ' 
        lblUnits.Location = New Point(20, 45)
        lblUnits.Name = "lblUnits"
        lblUnits.Text = "Units:"
        ' 
        ' cboUnits
        ' 
        cboUnits.Location = New Point(140, 40)
        cboUnits.Name = "cboUnits"
        cboUnits.Size = New Size(250, 24)
        cboUnits.TabIndex = 1
        ' 
        ' lblSkin
        ' 
        lblSkin.Location = New Point(20, 85)
        lblSkin.Name = "lblSkin"
        lblSkin.Text = "Skin:"
        ' 
        ' cboSkin
        ' 
        cboSkin.Location = New Point(140, 80)
        cboSkin.Name = "cboSkin"
        cboSkin.Size = New Size(250, 24)
        cboSkin.TabIndex = 2
        ' 
        ' btnSave
        ' 
        btnSave.Location = New Point(240, 170)
        btnSave.Name = "btnSave"
        btnSave.Size = New Size(95, 35)
        btnSave.TabIndex = 3
        btnSave.Text = "Save"
        ' 
        ' btnCancel
        ' 
        btnCancel.Location = New Point(345, 170)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(95, 35)
        btnCancel.TabIndex = 4
        btnCancel.Text = "Cancel"
        ' 
        ' frmSettings
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        AutoScaleMode = AutoScaleMode.None
        ClientSize = New Size(460, 225)
        Controls.Add(grpSettings)
        Controls.Add(btnSave)
        Controls.Add(btnCancel)
        Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmSettings"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Settings"
        grpSettings.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents grpSettings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboUnits As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblSkin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSkin As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
