<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.Panel2 = New DevExpress.XtraEditors.PanelControl()
        Me.btnEditor = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImages = New DevExpress.XtraEditors.SimpleButton()
        Me.btnStash = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSources = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEquipment = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEmbroidery = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPublications = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPatterns = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNotions = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFabrics = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.btnProjects = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnProjects)
        Me.Panel2.Controls.Add(Me.btnEditor)
        Me.Panel2.Controls.Add(Me.btnImages)
        Me.Panel2.Controls.Add(Me.btnStash)
        Me.Panel2.Controls.Add(Me.btnSources)
        Me.Panel2.Controls.Add(Me.btnEquipment)
        Me.Panel2.Controls.Add(Me.btnEmbroidery)
        Me.Panel2.Controls.Add(Me.btnPublications)
        Me.Panel2.Controls.Add(Me.btnPatterns)
        Me.Panel2.Controls.Add(Me.btnNotions)
        Me.Panel2.Controls.Add(Me.btnFabrics)
        Me.Panel2.Location = New System.Drawing.Point(9, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(875, 562)
        Me.Panel2.TabIndex = 377
        '
        'btnEditor
        '
        Me.btnEditor.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEditor.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEditor.Appearance.Options.UseBackColor = True
        Me.btnEditor.Appearance.Options.UseFont = True
        Me.btnEditor.Appearance.Options.UseForeColor = True
        Me.btnEditor.Appearance.Options.UseTextOptions = True
        Me.btnEditor.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnEditor.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEditor.AppearanceDisabled.Options.UseFont = True
        Me.btnEditor.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEditor.AppearanceHovered.Options.UseFont = True
        Me.btnEditor.AppearanceHovered.Options.UseForeColor = True
        Me.btnEditor.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEditor.AppearancePressed.Options.UseFont = True
        Me.btnEditor.AppearancePressed.Options.UseForeColor = True
        Me.btnEditor.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEditor.ImageOptions.Image = CType(resources.GetObject("btnEditor.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEditor.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEditor.Location = New System.Drawing.Point(535, 374)
        Me.btnEditor.Name = "btnEditor"
        Me.btnEditor.Size = New System.Drawing.Size(175, 140)
        Me.btnEditor.TabIndex = 384
        Me.btnEditor.Tag = "10"
        Me.btnEditor.Text = "Report Editor"
        '
        'btnImages
        '
        Me.btnImages.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnImages.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnImages.Appearance.Options.UseBackColor = True
        Me.btnImages.Appearance.Options.UseFont = True
        Me.btnImages.Appearance.Options.UseForeColor = True
        Me.btnImages.Appearance.Options.UseTextOptions = True
        Me.btnImages.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnImages.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnImages.AppearanceDisabled.Options.UseFont = True
        Me.btnImages.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnImages.AppearanceHovered.Options.UseFont = True
        Me.btnImages.AppearanceHovered.Options.UseForeColor = True
        Me.btnImages.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnImages.AppearancePressed.Options.UseFont = True
        Me.btnImages.AppearancePressed.Options.UseForeColor = True
        Me.btnImages.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnImages.ImageOptions.Image = CType(resources.GetObject("btnImages.ImageOptions.Image"), System.Drawing.Image)
        Me.btnImages.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnImages.Location = New System.Drawing.Point(343, 374)
        Me.btnImages.Name = "btnImages"
        Me.btnImages.Size = New System.Drawing.Size(175, 140)
        Me.btnImages.TabIndex = 383
        Me.btnImages.Tag = "9"
        Me.btnImages.Text = "Image Gallery"
        '
        'btnStash
        '
        Me.btnStash.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnStash.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStash.Appearance.Options.UseBackColor = True
        Me.btnStash.Appearance.Options.UseFont = True
        Me.btnStash.Appearance.Options.UseForeColor = True
        Me.btnStash.Appearance.Options.UseTextOptions = True
        Me.btnStash.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnStash.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStash.AppearanceDisabled.Options.UseFont = True
        Me.btnStash.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStash.AppearanceHovered.Options.UseFont = True
        Me.btnStash.AppearanceHovered.Options.UseForeColor = True
        Me.btnStash.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStash.AppearancePressed.Options.UseFont = True
        Me.btnStash.AppearancePressed.Options.UseForeColor = True
        Me.btnStash.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnStash.ImageOptions.Image = CType(resources.GetObject("btnStash.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStash.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnStash.Location = New System.Drawing.Point(144, 374)
        Me.btnStash.Name = "btnStash"
        Me.btnStash.Size = New System.Drawing.Size(175, 140)
        Me.btnStash.TabIndex = 382
        Me.btnStash.Tag = "8"
        Me.btnStash.Text = "View Stash"
        '
        'btnSources
        '
        Me.btnSources.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSources.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSources.Appearance.Options.UseBackColor = True
        Me.btnSources.Appearance.Options.UseFont = True
        Me.btnSources.Appearance.Options.UseForeColor = True
        Me.btnSources.Appearance.Options.UseTextOptions = True
        Me.btnSources.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSources.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSources.AppearanceDisabled.Options.UseFont = True
        Me.btnSources.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSources.AppearanceHovered.Options.UseFont = True
        Me.btnSources.AppearanceHovered.Options.UseForeColor = True
        Me.btnSources.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSources.AppearancePressed.Options.UseFont = True
        Me.btnSources.AppearancePressed.Options.UseForeColor = True
        Me.btnSources.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSources.ImageOptions.Image = CType(resources.GetObject("btnSources.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSources.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnSources.Location = New System.Drawing.Point(631, 195)
        Me.btnSources.Name = "btnSources"
        Me.btnSources.Size = New System.Drawing.Size(175, 140)
        Me.btnSources.TabIndex = 381
        Me.btnSources.Tag = "7"
        Me.btnSources.Text = "Sources"
        '
        'btnEquipment
        '
        Me.btnEquipment.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEquipment.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEquipment.Appearance.Options.UseBackColor = True
        Me.btnEquipment.Appearance.Options.UseFont = True
        Me.btnEquipment.Appearance.Options.UseForeColor = True
        Me.btnEquipment.Appearance.Options.UseTextOptions = True
        Me.btnEquipment.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnEquipment.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEquipment.AppearanceDisabled.Options.UseFont = True
        Me.btnEquipment.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEquipment.AppearanceHovered.Options.UseFont = True
        Me.btnEquipment.AppearanceHovered.Options.UseForeColor = True
        Me.btnEquipment.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEquipment.AppearancePressed.Options.UseFont = True
        Me.btnEquipment.AppearancePressed.Options.UseForeColor = True
        Me.btnEquipment.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEquipment.ImageOptions.Image = CType(resources.GetObject("btnEquipment.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEquipment.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEquipment.Location = New System.Drawing.Point(242, 195)
        Me.btnEquipment.Name = "btnEquipment"
        Me.btnEquipment.Size = New System.Drawing.Size(175, 140)
        Me.btnEquipment.TabIndex = 379
        Me.btnEquipment.Tag = "5"
        Me.btnEquipment.Text = "Equipment"
        '
        'btnEmbroidery
        '
        Me.btnEmbroidery.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEmbroidery.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEmbroidery.Appearance.Options.UseBackColor = True
        Me.btnEmbroidery.Appearance.Options.UseFont = True
        Me.btnEmbroidery.Appearance.Options.UseForeColor = True
        Me.btnEmbroidery.Appearance.Options.UseTextOptions = True
        Me.btnEmbroidery.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnEmbroidery.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEmbroidery.AppearanceDisabled.Options.UseFont = True
        Me.btnEmbroidery.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEmbroidery.AppearanceHovered.Options.UseFont = True
        Me.btnEmbroidery.AppearanceHovered.Options.UseForeColor = True
        Me.btnEmbroidery.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnEmbroidery.AppearancePressed.Options.UseFont = True
        Me.btnEmbroidery.AppearancePressed.Options.UseForeColor = True
        Me.btnEmbroidery.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEmbroidery.ImageOptions.Image = CType(resources.GetObject("btnEmbroidery.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEmbroidery.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnEmbroidery.Location = New System.Drawing.Point(43, 195)
        Me.btnEmbroidery.Name = "btnEmbroidery"
        Me.btnEmbroidery.Size = New System.Drawing.Size(175, 140)
        Me.btnEmbroidery.TabIndex = 378
        Me.btnEmbroidery.Tag = "4"
        Me.btnEmbroidery.Text = "Embroidery"
        '
        'btnPublications
        '
        Me.btnPublications.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPublications.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPublications.Appearance.Options.UseBackColor = True
        Me.btnPublications.Appearance.Options.UseFont = True
        Me.btnPublications.Appearance.Options.UseForeColor = True
        Me.btnPublications.Appearance.Options.UseTextOptions = True
        Me.btnPublications.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnPublications.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPublications.AppearanceDisabled.Options.UseFont = True
        Me.btnPublications.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPublications.AppearanceHovered.Options.UseFont = True
        Me.btnPublications.AppearanceHovered.Options.UseForeColor = True
        Me.btnPublications.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPublications.AppearancePressed.Options.UseFont = True
        Me.btnPublications.AppearancePressed.Options.UseForeColor = True
        Me.btnPublications.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPublications.ImageOptions.Image = CType(resources.GetObject("btnPublications.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPublications.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPublications.Location = New System.Drawing.Point(631, 31)
        Me.btnPublications.Name = "btnPublications"
        Me.btnPublications.Size = New System.Drawing.Size(175, 140)
        Me.btnPublications.TabIndex = 377
        Me.btnPublications.Tag = "3"
        Me.btnPublications.Text = "Publications"
        '
        'btnPatterns
        '
        Me.btnPatterns.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatterns.Appearance.Options.UseBackColor = True
        Me.btnPatterns.Appearance.Options.UseFont = True
        Me.btnPatterns.Appearance.Options.UseForeColor = True
        Me.btnPatterns.Appearance.Options.UseTextOptions = True
        Me.btnPatterns.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnPatterns.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatterns.AppearanceDisabled.Options.UseFont = True
        Me.btnPatterns.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatterns.AppearanceHovered.Options.UseFont = True
        Me.btnPatterns.AppearanceHovered.Options.UseForeColor = True
        Me.btnPatterns.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatterns.AppearancePressed.Options.UseFont = True
        Me.btnPatterns.AppearancePressed.Options.UseForeColor = True
        Me.btnPatterns.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPatterns.ImageOptions.Image = CType(resources.GetObject("btnPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPatterns.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPatterns.Location = New System.Drawing.Point(437, 31)
        Me.btnPatterns.Name = "btnPatterns"
        Me.btnPatterns.Size = New System.Drawing.Size(175, 140)
        Me.btnPatterns.TabIndex = 376
        Me.btnPatterns.Tag = "2"
        Me.btnPatterns.Text = "Patterns"
        '
        'btnNotions
        '
        Me.btnNotions.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnNotions.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnNotions.Appearance.Options.UseBackColor = True
        Me.btnNotions.Appearance.Options.UseFont = True
        Me.btnNotions.Appearance.Options.UseForeColor = True
        Me.btnNotions.Appearance.Options.UseTextOptions = True
        Me.btnNotions.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnNotions.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnNotions.AppearanceDisabled.Options.UseFont = True
        Me.btnNotions.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnNotions.AppearanceHovered.Options.UseFont = True
        Me.btnNotions.AppearanceHovered.Options.UseForeColor = True
        Me.btnNotions.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnNotions.AppearancePressed.Options.UseFont = True
        Me.btnNotions.AppearancePressed.Options.UseForeColor = True
        Me.btnNotions.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnNotions.ImageOptions.Image = CType(resources.GetObject("btnNotions.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNotions.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnNotions.Location = New System.Drawing.Point(242, 31)
        Me.btnNotions.Name = "btnNotions"
        Me.btnNotions.Size = New System.Drawing.Size(175, 140)
        Me.btnNotions.TabIndex = 375
        Me.btnNotions.Tag = "1"
        Me.btnNotions.Text = "Notions"
        '
        'btnFabrics
        '
        Me.btnFabrics.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFabrics.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFabrics.Appearance.Options.UseBackColor = True
        Me.btnFabrics.Appearance.Options.UseFont = True
        Me.btnFabrics.Appearance.Options.UseForeColor = True
        Me.btnFabrics.Appearance.Options.UseTextOptions = True
        Me.btnFabrics.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnFabrics.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFabrics.AppearanceDisabled.Options.UseFont = True
        Me.btnFabrics.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFabrics.AppearanceHovered.Options.UseFont = True
        Me.btnFabrics.AppearanceHovered.Options.UseForeColor = True
        Me.btnFabrics.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFabrics.AppearancePressed.Options.UseFont = True
        Me.btnFabrics.AppearancePressed.Options.UseForeColor = True
        Me.btnFabrics.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFabrics.ImageOptions.Image = CType(resources.GetObject("btnFabrics.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFabrics.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnFabrics.Location = New System.Drawing.Point(43, 31)
        Me.btnFabrics.Name = "btnFabrics"
        Me.btnFabrics.Size = New System.Drawing.Size(175, 140)
        Me.btnFabrics.TabIndex = 374
        Me.btnFabrics.Tag = "0"
        Me.btnFabrics.Text = "Fabrics"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl2.Location = New System.Drawing.Point(9, 7)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(877, 123)
        Me.PanelControl2.TabIndex = 1
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.btnSettings)
        Me.XtraScrollableControl1.Controls.Add(Me.picIcon)
        Me.XtraScrollableControl1.Controls.Add(Me.btnExit)
        Me.XtraScrollableControl1.Controls.Add(Me.btnHelp)
        Me.XtraScrollableControl1.Controls.Add(Me.btnOpen)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(873, 119)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'btnSettings
        '
        Me.btnSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSettings.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnSettings.Appearance.Options.UseBackColor = True
        Me.btnSettings.Appearance.Options.UseFont = True
        Me.btnSettings.Appearance.Options.UseForeColor = True
        Me.btnSettings.Appearance.Options.UseTextOptions = True
        Me.btnSettings.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSettings.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearanceDisabled.Options.UseFont = True
        Me.btnSettings.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnSettings.AppearanceHovered.Options.UseFont = True
        Me.btnSettings.AppearanceHovered.Options.UseForeColor = True
        Me.btnSettings.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnSettings.AppearancePressed.Options.UseFont = True
        Me.btnSettings.AppearancePressed.Options.UseForeColor = True
        Me.btnSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSettings.ImageOptions.Image = CType(resources.GetObject("btnSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSettings.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnSettings.Location = New System.Drawing.Point(504, 24)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(78, 78)
        Me.btnSettings.TabIndex = 160
        Me.btnSettings.Tag = "12"
        Me.btnSettings.Text = "Settings"
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(41, 25)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(381, 79)
        Me.picIcon.TabIndex = 156
        Me.picIcon.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.Appearance.Options.UseBackColor = True
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.Appearance.Options.UseForeColor = True
        Me.btnExit.Appearance.Options.UseTextOptions = True
        Me.btnExit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnExit.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.AppearanceDisabled.Options.UseFont = True
        Me.btnExit.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.AppearanceHovered.Options.UseFont = True
        Me.btnExit.AppearanceHovered.Options.UseForeColor = True
        Me.btnExit.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.AppearancePressed.Options.UseFont = True
        Me.btnExit.AppearancePressed.Options.UseForeColor = True
        Me.btnExit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnExit.Location = New System.Drawing.Point(768, 24)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(78, 78)
        Me.btnExit.TabIndex = 159
        Me.btnExit.Text = "Exit"
        '
        'btnHelp
        '
        Me.btnHelp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.Appearance.Options.UseBackColor = True
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Appearance.Options.UseForeColor = True
        Me.btnHelp.Appearance.Options.UseTextOptions = True
        Me.btnHelp.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnHelp.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.AppearanceDisabled.Options.UseFont = True
        Me.btnHelp.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.AppearanceHovered.Options.UseFont = True
        Me.btnHelp.AppearanceHovered.Options.UseForeColor = True
        Me.btnHelp.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.AppearancePressed.Options.UseFont = True
        Me.btnHelp.AppearancePressed.Options.UseForeColor = True
        Me.btnHelp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnHelp.Location = New System.Drawing.Point(680, 25)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(78, 78)
        Me.btnHelp.TabIndex = 154
        Me.btnHelp.Tag = "11"
        Me.btnHelp.Text = "Help"
        '
        'btnOpen
        '
        Me.btnOpen.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.Appearance.Options.UseBackColor = True
        Me.btnOpen.Appearance.Options.UseFont = True
        Me.btnOpen.Appearance.Options.UseForeColor = True
        Me.btnOpen.Appearance.Options.UseTextOptions = True
        Me.btnOpen.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnOpen.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpen.AppearanceDisabled.Options.UseFont = True
        Me.btnOpen.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpen.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.AppearanceHovered.Options.UseFont = True
        Me.btnOpen.AppearanceHovered.Options.UseForeColor = True
        Me.btnOpen.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpen.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.AppearancePressed.Options.UseFont = True
        Me.btnOpen.AppearancePressed.Options.UseForeColor = True
        Me.btnOpen.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnOpen.Location = New System.Drawing.Point(592, 25)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(78, 78)
        Me.btnOpen.TabIndex = 157
        Me.btnOpen.Text = "Folder"
        '
        'panelMain
        '
        Me.panelMain.Controls.Add(Me.Panel2)
        Me.panelMain.Controls.Add(Me.PanelControl2)
        Me.panelMain.Location = New System.Drawing.Point(12, 12)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(900, 719)
        Me.panelMain.TabIndex = 379
        '
        'btnProjects
        '
        Me.btnProjects.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnProjects.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnProjects.Appearance.Options.UseBackColor = True
        Me.btnProjects.Appearance.Options.UseFont = True
        Me.btnProjects.Appearance.Options.UseForeColor = True
        Me.btnProjects.Appearance.Options.UseTextOptions = True
        Me.btnProjects.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnProjects.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnProjects.AppearanceDisabled.Options.UseFont = True
        Me.btnProjects.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnProjects.AppearanceHovered.ForeColor = System.Drawing.Color.Gray
        Me.btnProjects.AppearanceHovered.Options.UseFont = True
        Me.btnProjects.AppearanceHovered.Options.UseForeColor = True
        Me.btnProjects.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnProjects.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnProjects.AppearancePressed.Options.UseFont = True
        Me.btnProjects.AppearancePressed.Options.UseForeColor = True
        Me.btnProjects.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnProjects.ImageOptions.Image = CType(resources.GetObject("btnStyles.ImageOptions.Image"), System.Drawing.Image)
        Me.btnProjects.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnProjects.Location = New System.Drawing.Point(437, 195)
        Me.btnProjects.Name = "btnProjects"
        Me.btnProjects.Size = New System.Drawing.Size(175, 140)
        Me.btnProjects.TabIndex = 385
        Me.btnProjects.Tag = "0"
        Me.btnProjects.Text = "Projects"
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.Silver
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 731)
        Me.ControlBox = False
        Me.Controls.Add(Me.panelMain)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmWelcome"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Home Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEditor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImages As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStash As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSources As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEquipment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEmbroidery As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPublications As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPatterns As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNotions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFabrics As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panelMain As Panel
    Friend WithEvents btnProjects As DevExpress.XtraEditors.SimpleButton
End Class
