<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpgrade
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpgrade))
        Me.lblMeasure = New System.Windows.Forms.Label()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtFolder = New FocusedTextBox.FocusedTextBox()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpgrade = New DevExpress.XtraEditors.SimpleButton()
        Me.treeImage = New System.Windows.Forms.ImageList(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMeasure
        '
        Me.lblMeasure.AutoSize = True
        Me.lblMeasure.Location = New System.Drawing.Point(1560, 1058)
        Me.lblMeasure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.Size = New System.Drawing.Size(67, 19)
        Me.lblMeasure.TabIndex = 5
        Me.lblMeasure.Text = "Measure"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.ProgressBar1)
        Me.XtraScrollableControl1.Controls.Add(Me.btnDone)
        Me.XtraScrollableControl1.Controls.Add(Me.btnUpgrade)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(877, 468)
        Me.XtraScrollableControl1.TabIndex = 10
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl1.Location = New System.Drawing.Point(18, 49)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(717, 154)
        Me.PanelControl1.TabIndex = 334
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Controls.Add(Me.txtFolder)
        Me.XtraScrollableControl3.Controls.Add(Me.btnBrowse)
        Me.XtraScrollableControl3.Controls.Add(Me.Label1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(713, 150)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.Ivory
        Me.txtFolder.CharacterOnly = False
        Me.txtFolder.Enabled = False
        Me.txtFolder.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFolder.EnterKey = False
        Me.txtFolder.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolder.Location = New System.Drawing.Point(19, 71)
        Me.txtFolder.Mandatory = False
        Me.txtFolder.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFolder.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.NumericOnly = False
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.ReplaceApostrophe = False
        Me.txtFolder.ReplaceChar = True
        Me.txtFolder.Size = New System.Drawing.Size(481, 31)
        Me.txtFolder.TabIndex = 325
        Me.txtFolder.Text = "C:\ObviLin2"
        '
        'btnBrowse
        '
        Me.btnBrowse.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBrowse.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Appearance.Options.UseBackColor = True
        Me.btnBrowse.Appearance.Options.UseFont = True
        Me.btnBrowse.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBrowse.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBrowse.AppearanceHovered.Options.UseFont = True
        Me.btnBrowse.AppearanceHovered.Options.UseForeColor = True
        Me.btnBrowse.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBrowse.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBrowse.AppearancePressed.Options.UseFont = True
        Me.btnBrowse.AppearancePressed.Options.UseForeColor = True
        Me.btnBrowse.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBrowse.ImageOptions.Image = CType(resources.GetObject("btnBrowse.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBrowse.Location = New System.Drawing.Point(513, 56)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(175, 62)
        Me.btnBrowse.TabIndex = 324
        Me.btnBrowse.Text = "Browse"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 29)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Stitch-n-Stash v2 Folder:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(100, 356)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Properties.ShowTitle = True
        Me.ProgressBar1.Size = New System.Drawing.Size(543, 33)
        Me.ProgressBar1.TabIndex = 105
        Me.ProgressBar1.Visible = False
        '
        'btnDone
        '
        Me.btnDone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDone.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.Appearance.Options.UseBackColor = True
        Me.btnDone.Appearance.Options.UseFont = True
        Me.btnDone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDone.AppearanceHovered.Options.UseFont = True
        Me.btnDone.AppearanceHovered.Options.UseForeColor = True
        Me.btnDone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDone.AppearancePressed.Options.UseFont = True
        Me.btnDone.AppearancePressed.Options.UseForeColor = True
        Me.btnDone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.Location = New System.Drawing.Point(406, 253)
        Me.btnDone.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(170, 62)
        Me.btnDone.TabIndex = 102
        Me.btnDone.Tag = "0"
        Me.btnDone.Text = "Done"
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUpgrade.Appearance.Options.UseBackColor = True
        Me.btnUpgrade.Appearance.Options.UseFont = True
        Me.btnUpgrade.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUpgrade.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnUpgrade.AppearanceHovered.Options.UseFont = True
        Me.btnUpgrade.AppearanceHovered.Options.UseForeColor = True
        Me.btnUpgrade.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUpgrade.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnUpgrade.AppearancePressed.Options.UseFont = True
        Me.btnUpgrade.AppearancePressed.Options.UseForeColor = True
        Me.btnUpgrade.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUpgrade.ImageOptions.Image = CType(resources.GetObject("btnUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpgrade.Location = New System.Drawing.Point(198, 253)
        Me.btnUpgrade.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(168, 62)
        Me.btnUpgrade.TabIndex = 101
        Me.btnUpgrade.Tag = "0"
        Me.btnUpgrade.Text = "Upgrade"
        '
        'treeImage
        '
        Me.treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImage.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImage.Images.SetKeyName(0, "")
        Me.treeImage.Images.SetKeyName(1, "")
        Me.treeImage.Images.SetKeyName(2, "")
        Me.treeImage.Images.SetKeyName(3, "")
        Me.treeImage.Images.SetKeyName(4, "")
        Me.treeImage.Images.SetKeyName(5, "")
        Me.treeImage.Images.SetKeyName(6, "")
        Me.treeImage.Images.SetKeyName(7, "")
        Me.treeImage.Images.SetKeyName(8, "")
        Me.treeImage.Images.SetKeyName(9, "")
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Metropolis"
        '
        'frmUpgrade
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 468)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.Controls.Add(Me.lblMeasure)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmUpgrade.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmUpgrade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stitch-n-Stash Upgrade Wizard"
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMeasure As System.Windows.Forms.Label
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnUpgrade As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents treeImage As System.Windows.Forms.ImageList
    Friend WithEvents ProgressBar1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnBrowse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFolder As FocusedTextBox.FocusedTextBox
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel

End Class
