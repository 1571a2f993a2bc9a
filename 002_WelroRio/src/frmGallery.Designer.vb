Partial Class frmGallery
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGallery))
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Help = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnStash = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.chkActive = New DevExpress.XtraBars.BarCheckItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnWidth = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnSize = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuSize = New DevExpress.XtraBars.BarSubItem()
        Me.btnViews = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.webCatalog = New System.Windows.Forms.WebBrowser()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.grpPublications = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboPUBShowFormat = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboPUBShowSubject = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboPUBShowPublisher = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboPUBShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboPUBShowAuthors = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.grpProjects = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboPRJShowType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpPatterns = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboPATShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboPATShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboPATShowCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpNotions = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboNOTShowColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboNOTShowType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboNOTShowConstruction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpFabrics = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboFABShowColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboFABShowConstruction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpEquipment = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboEQUShowType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpEmbroidery = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboEMBShowColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboEMBShowCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboEMBShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnStashType = New DevExpress.XtraBars.BarEditItem()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.grpPublications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPublications.SuspendLayout()
        Me.XtraScrollableControl9.SuspendLayout()
        CType(Me.cboPUBShowFormat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPUBShowSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPUBShowPublisher.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPUBShowCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPUBShowAuthors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpProjects, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpProjects.SuspendLayout()
        Me.XtraScrollableControl8.SuspendLayout()
        CType(Me.cboPRJShowType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPatterns.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.cboPATShowBodyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPATShowCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPATShowCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNotions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotions.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.cboNOTShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNOTShowType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNOTShowConstruction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFabrics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFabrics.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.cboFABShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFABShowConstruction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpEquipment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEquipment.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.cboEQUShowType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpEmbroidery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmbroidery.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cboEMBShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEMBShowCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEMBShowCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(113, 37)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(185, 103)
        Me.webPrint.TabIndex = 352
        Me.webPrint.Visible = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Help})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPrint, Me.btnHelp, Me.btnDone, Me.btnStash, Me.btnSize, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItem3, Me.BarStaticItem4, Me.btnWidth, Me.mnuSize, Me.chkActive, Me.btnViews})
        Me.BarManager1.MaxItemId = 30
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3, Me.RepositoryItemComboBox4})
        '
        'Help
        '
        Me.Help.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Help.BarAppearance.Normal.Options.UseFont = True
        Me.Help.BarName = "Tools"
        Me.Help.DockCol = 0
        Me.Help.DockRow = 0
        Me.Help.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Help.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStash), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkActive, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnViews), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem4, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnWidth, "", False, True, True, 93), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem3), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnSize, "", False, True, True, 91), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Help.OptionsBar.AllowQuickCustomization = False
        Me.Help.OptionsBar.DrawDragBorder = False
        Me.Help.OptionsBar.UseWholeRow = True
        Me.Help.Text = "Tools"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Stash:"
        Me.BarStaticItem1.Id = 21
        Me.BarStaticItem1.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Hovered.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'btnStash
        '
        Me.btnStash.Caption = "Stash"
        Me.btnStash.Edit = Me.RepositoryItemComboBox2
        Me.btnStash.EditValue = "All"
        Me.btnStash.EditWidth = 121
        Me.btnStash.Id = 19
        Me.btnStash.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnStash.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnStash.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnStash.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStash.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnStash.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnStash.Name = "btnStash"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox2.Appearance.Options.UseFont = True
        Me.RepositoryItemComboBox2.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox2.AppearanceDropDown.Options.UseFont = True
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.DropDownRows = 10
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"All", "Fabrics", "Notions", "Embroidery", "Equipment", "Patterns", "Publications", "Projects"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'chkActive
        '
        Me.chkActive.Caption = "Active"
        Me.chkActive.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.chkActive.Id = 28
        Me.chkActive.ImageOptions.Image = CType(resources.GetObject("chkActive.ImageOptions.Image"), System.Drawing.Image)
        Me.chkActive.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkActive.ItemAppearance.Normal.Options.UseFont = True
        Me.chkActive.Name = "chkActive"
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Page Width:"
        Me.BarStaticItem4.Id = 25
        Me.BarStaticItem4.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem4.ItemAppearance.Hovered.Options.UseFont = True
        Me.BarStaticItem4.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem4.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem4.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem4.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem4.Name = "BarStaticItem4"
        '
        'btnWidth
        '
        Me.btnWidth.Caption = "Page Width"
        Me.btnWidth.Edit = Me.RepositoryItemComboBox4
        Me.btnWidth.EditValue = "Wide"
        Me.btnWidth.EditWidth = 70
        Me.btnWidth.Id = 26
        Me.btnWidth.ImageOptions.Image = CType(resources.GetObject("btnWidth.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWidth.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnWidth.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnWidth.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnWidth.ItemAppearance.Normal.Options.UseFont = True
        Me.btnWidth.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnWidth.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnWidth.Name = "btnWidth"
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox4.Appearance.Options.UseFont = True
        Me.RepositoryItemComboBox4.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox4.AppearanceDropDown.Options.UseFont = True
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.Items.AddRange(New Object() {"Wide", "Medium", "Narrow"})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        Me.RepositoryItemComboBox4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Image Size:"
        Me.BarStaticItem3.Id = 23
        Me.BarStaticItem3.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem3.ItemAppearance.Hovered.Options.UseFont = True
        Me.BarStaticItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem3.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem3.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem3.Name = "BarStaticItem3"
        '
        'btnSize
        '
        Me.btnSize.Caption = "Image Size"
        Me.btnSize.Edit = Me.RepositoryItemComboBox3
        Me.btnSize.EditValue = "Medium"
        Me.btnSize.EditWidth = 68
        Me.btnSize.Id = 20
        Me.btnSize.ImageOptions.Image = CType(resources.GetObject("btnSize.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSize.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSize.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnSize.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSize.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSize.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSize.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnSize.Name = "btnSize"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox3.Appearance.Options.UseFont = True
        Me.RepositoryItemComboBox3.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox3.AppearanceDropDown.Options.UseFont = True
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"Small", "Medium", "Large"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        Me.RepositoryItemComboBox3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Id = 4
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 6
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.Id = 7
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1529, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 816)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1529, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 767)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1529, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 767)
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "View:"
        Me.BarStaticItem2.Id = 22
        Me.BarStaticItem2.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem2.ItemAppearance.Hovered.Options.UseFont = True
        Me.BarStaticItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem2.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarStaticItem2.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'mnuSize
        '
        Me.mnuSize.Caption = "Formats"
        Me.mnuSize.Id = 27
        Me.mnuSize.ImageOptions.Image = CType(resources.GetObject("mnuSize.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSize.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSize.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSize.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSize.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuSize.Name = "mnuSize"
        '
        'btnViews
        '
        Me.btnViews.Caption = "Views"
        Me.btnViews.Enabled = False
        Me.btnViews.Id = 29
        Me.btnViews.ImageOptions.Image = CType(resources.GetObject("btnViews.ImageOptions.Image"), System.Drawing.Image)
        Me.btnViews.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnViews.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnViews.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnViews.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnViews.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnViews.ItemAppearance.Normal.Options.UseFont = True
        Me.btnViews.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnViews.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnViews.Name = "btnViews"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox1.Appearance.Options.UseFont = True
        Me.RepositoryItemComboBox1.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.RepositoryItemComboBox1.AppearanceDropDown.Options.UseFont = True
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"All", "Fabrics", "Notions", "Patterns", "Publications", "Embroidery", "Equipment", "Projects"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 764.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 448.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.webCatalog, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl2, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1529, 767)
        Me.TableLayoutPanel1.TabIndex = 354
        '
        'webCatalog
        '
        Me.webCatalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCatalog.IsWebBrowserContextMenuEnabled = False
        Me.webCatalog.Location = New System.Drawing.Point(3, 16)
        Me.webCatalog.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webCatalog.Name = "webCatalog"
        Me.webCatalog.Size = New System.Drawing.Size(758, 748)
        Me.webCatalog.TabIndex = 17
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl1, 2)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(3, 2)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1523, 9)
        Me.XtraScrollableControl1.TabIndex = 16
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.grpPublications)
        Me.XtraScrollableControl2.Controls.Add(Me.grpProjects)
        Me.XtraScrollableControl2.Controls.Add(Me.grpPatterns)
        Me.XtraScrollableControl2.Controls.Add(Me.grpNotions)
        Me.XtraScrollableControl2.Controls.Add(Me.grpFabrics)
        Me.XtraScrollableControl2.Controls.Add(Me.grpEquipment)
        Me.XtraScrollableControl2.Controls.Add(Me.grpEmbroidery)
        Me.XtraScrollableControl2.Controls.Add(Me.webPrint)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(767, 15)
        Me.XtraScrollableControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(759, 750)
        Me.XtraScrollableControl2.TabIndex = 18
        '
        'grpPublications
        '
        Me.grpPublications.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPublications.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpPublications.Appearance.Options.UseBackColor = True
        Me.grpPublications.Appearance.Options.UseFont = True
        Me.grpPublications.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPublications.AppearanceCaption.Options.UseFont = True
        Me.grpPublications.Controls.Add(Me.XtraScrollableControl9)
        Me.grpPublications.Location = New System.Drawing.Point(409, 528)
        Me.grpPublications.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpPublications.Name = "grpPublications"
        Me.grpPublications.Size = New System.Drawing.Size(356, 191)
        Me.grpPublications.TabIndex = 359
        Me.grpPublications.Text = "Select Publications to Show"
        Me.grpPublications.Visible = False
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.cboPUBShowFormat)
        Me.XtraScrollableControl9.Controls.Add(Me.Label14)
        Me.XtraScrollableControl9.Controls.Add(Me.cboPUBShowSubject)
        Me.XtraScrollableControl9.Controls.Add(Me.Label20)
        Me.XtraScrollableControl9.Controls.Add(Me.cboPUBShowPublisher)
        Me.XtraScrollableControl9.Controls.Add(Me.Label12)
        Me.XtraScrollableControl9.Controls.Add(Me.cboPUBShowCategory)
        Me.XtraScrollableControl9.Controls.Add(Me.Label13)
        Me.XtraScrollableControl9.Controls.Add(Me.cboPUBShowAuthors)
        Me.XtraScrollableControl9.Controls.Add(Me.Label15)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(352, 164)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'cboPUBShowFormat
        '
        Me.cboPUBShowFormat.EditValue = ""
        Me.cboPUBShowFormat.Location = New System.Drawing.Point(96, 121)
        Me.cboPUBShowFormat.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPUBShowFormat.Name = "cboPUBShowFormat"
        Me.cboPUBShowFormat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowFormat.Properties.Appearance.Options.UseFont = True
        Me.cboPUBShowFormat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowFormat.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPUBShowFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPUBShowFormat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPUBShowFormat.Size = New System.Drawing.Size(231, 22)
        Me.cboPUBShowFormat.TabIndex = 359
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(11, 124)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 16)
        Me.Label14.TabIndex = 358
        Me.Label14.Text = "Format:"
        '
        'cboPUBShowSubject
        '
        Me.cboPUBShowSubject.EditValue = ""
        Me.cboPUBShowSubject.Location = New System.Drawing.Point(96, 93)
        Me.cboPUBShowSubject.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPUBShowSubject.Name = "cboPUBShowSubject"
        Me.cboPUBShowSubject.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowSubject.Properties.Appearance.Options.UseFont = True
        Me.cboPUBShowSubject.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowSubject.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPUBShowSubject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPUBShowSubject.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPUBShowSubject.Size = New System.Drawing.Size(231, 22)
        Me.cboPUBShowSubject.TabIndex = 357
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(11, 96)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 16)
        Me.Label20.TabIndex = 356
        Me.Label20.Text = "Subject:"
        '
        'cboPUBShowPublisher
        '
        Me.cboPUBShowPublisher.EditValue = ""
        Me.cboPUBShowPublisher.Location = New System.Drawing.Point(97, 66)
        Me.cboPUBShowPublisher.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPUBShowPublisher.Name = "cboPUBShowPublisher"
        Me.cboPUBShowPublisher.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowPublisher.Properties.Appearance.Options.UseFont = True
        Me.cboPUBShowPublisher.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowPublisher.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPUBShowPublisher.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPUBShowPublisher.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPUBShowPublisher.Size = New System.Drawing.Size(231, 22)
        Me.cboPUBShowPublisher.TabIndex = 355
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 354
        Me.Label12.Text = "Publisher:"
        '
        'cboPUBShowCategory
        '
        Me.cboPUBShowCategory.EditValue = ""
        Me.cboPUBShowCategory.Location = New System.Drawing.Point(97, 10)
        Me.cboPUBShowCategory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPUBShowCategory.Name = "cboPUBShowCategory"
        Me.cboPUBShowCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowCategory.Properties.Appearance.Options.UseFont = True
        Me.cboPUBShowCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPUBShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPUBShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPUBShowCategory.Size = New System.Drawing.Size(231, 22)
        Me.cboPUBShowCategory.TabIndex = 353
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 16)
        Me.Label13.TabIndex = 352
        Me.Label13.Text = "Category:"
        '
        'cboPUBShowAuthors
        '
        Me.cboPUBShowAuthors.EditValue = ""
        Me.cboPUBShowAuthors.Location = New System.Drawing.Point(96, 37)
        Me.cboPUBShowAuthors.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPUBShowAuthors.Name = "cboPUBShowAuthors"
        Me.cboPUBShowAuthors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowAuthors.Properties.Appearance.Options.UseFont = True
        Me.cboPUBShowAuthors.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPUBShowAuthors.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPUBShowAuthors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPUBShowAuthors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPUBShowAuthors.Size = New System.Drawing.Size(231, 22)
        Me.cboPUBShowAuthors.TabIndex = 351
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(11, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 16)
        Me.Label15.TabIndex = 350
        Me.Label15.Text = "Author:"
        '
        'grpProjects
        '
        Me.grpProjects.Appearance.BackColor = System.Drawing.Color.White
        Me.grpProjects.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpProjects.Appearance.Options.UseBackColor = True
        Me.grpProjects.Appearance.Options.UseFont = True
        Me.grpProjects.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpProjects.AppearanceCaption.Options.UseFont = True
        Me.grpProjects.Controls.Add(Me.XtraScrollableControl8)
        Me.grpProjects.Location = New System.Drawing.Point(22, 517)
        Me.grpProjects.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpProjects.Name = "grpProjects"
        Me.grpProjects.Size = New System.Drawing.Size(356, 87)
        Me.grpProjects.TabIndex = 362
        Me.grpProjects.Text = "Select Projects to Show"
        Me.grpProjects.Visible = False
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.cboPRJShowType)
        Me.XtraScrollableControl8.Controls.Add(Me.Label11)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(352, 60)
        Me.XtraScrollableControl8.TabIndex = 0
        '
        'cboPRJShowType
        '
        Me.cboPRJShowType.EditValue = ""
        Me.cboPRJShowType.Location = New System.Drawing.Point(63, 16)
        Me.cboPRJShowType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPRJShowType.Name = "cboPRJShowType"
        Me.cboPRJShowType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPRJShowType.Properties.Appearance.Options.UseFont = True
        Me.cboPRJShowType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPRJShowType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPRJShowType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPRJShowType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPRJShowType.Size = New System.Drawing.Size(272, 22)
        Me.cboPRJShowType.TabIndex = 355
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 16)
        Me.Label11.TabIndex = 354
        Me.Label11.Text = "Type:"
        '
        'grpPatterns
        '
        Me.grpPatterns.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpPatterns.Appearance.Options.UseBackColor = True
        Me.grpPatterns.Appearance.Options.UseFont = True
        Me.grpPatterns.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPatterns.AppearanceCaption.Options.UseFont = True
        Me.grpPatterns.Controls.Add(Me.XtraScrollableControl7)
        Me.grpPatterns.Location = New System.Drawing.Point(406, 379)
        Me.grpPatterns.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpPatterns.Name = "grpPatterns"
        Me.grpPatterns.Size = New System.Drawing.Size(364, 144)
        Me.grpPatterns.TabIndex = 359
        Me.grpPatterns.Text = "Select Patterns to Show"
        Me.grpPatterns.Visible = False
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.cboPATShowBodyType)
        Me.XtraScrollableControl7.Controls.Add(Me.Label8)
        Me.XtraScrollableControl7.Controls.Add(Me.cboPATShowCategory)
        Me.XtraScrollableControl7.Controls.Add(Me.Label9)
        Me.XtraScrollableControl7.Controls.Add(Me.cboPATShowCompany)
        Me.XtraScrollableControl7.Controls.Add(Me.Label10)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(360, 117)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'cboPATShowBodyType
        '
        Me.cboPATShowBodyType.EditValue = ""
        Me.cboPATShowBodyType.Location = New System.Drawing.Point(103, 77)
        Me.cboPATShowBodyType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPATShowBodyType.Name = "cboPATShowBodyType"
        Me.cboPATShowBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPATShowBodyType.Properties.Appearance.Options.UseFont = True
        Me.cboPATShowBodyType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPATShowBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPATShowBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPATShowBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPATShowBodyType.Size = New System.Drawing.Size(231, 22)
        Me.cboPATShowBodyType.TabIndex = 355
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TabIndex = 354
        Me.Label8.Text = "Body Type:"
        '
        'cboPATShowCategory
        '
        Me.cboPATShowCategory.EditValue = ""
        Me.cboPATShowCategory.Location = New System.Drawing.Point(103, 44)
        Me.cboPATShowCategory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPATShowCategory.Name = "cboPATShowCategory"
        Me.cboPATShowCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPATShowCategory.Properties.Appearance.Options.UseFont = True
        Me.cboPATShowCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPATShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPATShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPATShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPATShowCategory.Size = New System.Drawing.Size(231, 22)
        Me.cboPATShowCategory.TabIndex = 353
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(9, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 16)
        Me.Label9.TabIndex = 352
        Me.Label9.Text = "Category:"
        '
        'cboPATShowCompany
        '
        Me.cboPATShowCompany.EditValue = ""
        Me.cboPATShowCompany.Location = New System.Drawing.Point(103, 10)
        Me.cboPATShowCompany.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPATShowCompany.Name = "cboPATShowCompany"
        Me.cboPATShowCompany.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPATShowCompany.Properties.Appearance.Options.UseFont = True
        Me.cboPATShowCompany.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboPATShowCompany.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboPATShowCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPATShowCompany.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPATShowCompany.Size = New System.Drawing.Size(231, 22)
        Me.cboPATShowCompany.TabIndex = 351
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 16)
        Me.Label10.TabIndex = 350
        Me.Label10.Text = "Company:"
        '
        'grpNotions
        '
        Me.grpNotions.Appearance.BackColor = System.Drawing.Color.White
        Me.grpNotions.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpNotions.Appearance.Options.UseBackColor = True
        Me.grpNotions.Appearance.Options.UseFont = True
        Me.grpNotions.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNotions.AppearanceCaption.Options.UseFont = True
        Me.grpNotions.Controls.Add(Me.XtraScrollableControl6)
        Me.grpNotions.Location = New System.Drawing.Point(22, 354)
        Me.grpNotions.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpNotions.Name = "grpNotions"
        Me.grpNotions.Size = New System.Drawing.Size(375, 145)
        Me.grpNotions.TabIndex = 361
        Me.grpNotions.Text = "Select Notions/Trims to Show"
        Me.grpNotions.Visible = False
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.cboNOTShowColorFamily)
        Me.XtraScrollableControl6.Controls.Add(Me.Label5)
        Me.XtraScrollableControl6.Controls.Add(Me.cboNOTShowType)
        Me.XtraScrollableControl6.Controls.Add(Me.Label6)
        Me.XtraScrollableControl6.Controls.Add(Me.cboNOTShowConstruction)
        Me.XtraScrollableControl6.Controls.Add(Me.Label7)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(371, 118)
        Me.XtraScrollableControl6.TabIndex = 0
        '
        'cboNOTShowColorFamily
        '
        Me.cboNOTShowColorFamily.EditValue = ""
        Me.cboNOTShowColorFamily.Location = New System.Drawing.Point(119, 84)
        Me.cboNOTShowColorFamily.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboNOTShowColorFamily.Name = "cboNOTShowColorFamily"
        Me.cboNOTShowColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNOTShowColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboNOTShowColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboNOTShowColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboNOTShowColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNOTShowColorFamily.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNOTShowColorFamily.Size = New System.Drawing.Size(238, 22)
        Me.cboNOTShowColorFamily.TabIndex = 355
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 16)
        Me.Label5.TabIndex = 354
        Me.Label5.Text = "Color Family:"
        '
        'cboNOTShowType
        '
        Me.cboNOTShowType.EditValue = ""
        Me.cboNOTShowType.Location = New System.Drawing.Point(119, 51)
        Me.cboNOTShowType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboNOTShowType.Name = "cboNOTShowType"
        Me.cboNOTShowType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNOTShowType.Properties.Appearance.Options.UseFont = True
        Me.cboNOTShowType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboNOTShowType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboNOTShowType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNOTShowType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNOTShowType.Size = New System.Drawing.Size(238, 22)
        Me.cboNOTShowType.TabIndex = 353
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 352
        Me.Label6.Text = "Type"
        '
        'cboNOTShowConstruction
        '
        Me.cboNOTShowConstruction.EditValue = ""
        Me.cboNOTShowConstruction.Location = New System.Drawing.Point(120, 15)
        Me.cboNOTShowConstruction.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboNOTShowConstruction.Name = "cboNOTShowConstruction"
        Me.cboNOTShowConstruction.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNOTShowConstruction.Properties.Appearance.Options.UseFont = True
        Me.cboNOTShowConstruction.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboNOTShowConstruction.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboNOTShowConstruction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNOTShowConstruction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNOTShowConstruction.Size = New System.Drawing.Size(238, 22)
        Me.cboNOTShowConstruction.TabIndex = 351
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 16)
        Me.Label7.TabIndex = 350
        Me.Label7.Text = "Construction:"
        '
        'grpFabrics
        '
        Me.grpFabrics.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpFabrics.Appearance.Options.UseFont = True
        Me.grpFabrics.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFabrics.AppearanceCaption.Options.UseFont = True
        Me.grpFabrics.Controls.Add(Me.XtraScrollableControl5)
        Me.grpFabrics.Location = New System.Drawing.Point(415, 253)
        Me.grpFabrics.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpFabrics.Name = "grpFabrics"
        Me.grpFabrics.Size = New System.Drawing.Size(374, 114)
        Me.grpFabrics.TabIndex = 360
        Me.grpFabrics.Text = "Select Fabrics to Show"
        Me.grpFabrics.Visible = False
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.cboFABShowColorFamily)
        Me.XtraScrollableControl5.Controls.Add(Me.Label3)
        Me.XtraScrollableControl5.Controls.Add(Me.cboFABShowConstruction)
        Me.XtraScrollableControl5.Controls.Add(Me.Label4)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(370, 87)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'cboFABShowColorFamily
        '
        Me.cboFABShowColorFamily.EditValue = ""
        Me.cboFABShowColorFamily.Location = New System.Drawing.Point(120, 49)
        Me.cboFABShowColorFamily.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboFABShowColorFamily.Name = "cboFABShowColorFamily"
        Me.cboFABShowColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFABShowColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboFABShowColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboFABShowColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboFABShowColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFABShowColorFamily.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFABShowColorFamily.Size = New System.Drawing.Size(239, 22)
        Me.cboFABShowColorFamily.TabIndex = 353
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 16)
        Me.Label3.TabIndex = 352
        Me.Label3.Text = "Color Family:"
        '
        'cboFABShowConstruction
        '
        Me.cboFABShowConstruction.EditValue = ""
        Me.cboFABShowConstruction.Location = New System.Drawing.Point(121, 14)
        Me.cboFABShowConstruction.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboFABShowConstruction.Name = "cboFABShowConstruction"
        Me.cboFABShowConstruction.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFABShowConstruction.Properties.Appearance.Options.UseFont = True
        Me.cboFABShowConstruction.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboFABShowConstruction.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboFABShowConstruction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFABShowConstruction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFABShowConstruction.Size = New System.Drawing.Size(239, 22)
        Me.cboFABShowConstruction.TabIndex = 351
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 16)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "Construction:"
        '
        'grpEquipment
        '
        Me.grpEquipment.Appearance.BackColor = System.Drawing.Color.White
        Me.grpEquipment.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpEquipment.Appearance.Options.UseBackColor = True
        Me.grpEquipment.Appearance.Options.UseFont = True
        Me.grpEquipment.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEquipment.AppearanceCaption.Options.UseFont = True
        Me.grpEquipment.Controls.Add(Me.XtraScrollableControl4)
        Me.grpEquipment.Location = New System.Drawing.Point(16, 254)
        Me.grpEquipment.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpEquipment.Name = "grpEquipment"
        Me.grpEquipment.Size = New System.Drawing.Size(377, 89)
        Me.grpEquipment.TabIndex = 359
        Me.grpEquipment.Text = "Select Equipment to Show"
        Me.grpEquipment.Visible = False
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.cboEQUShowType)
        Me.XtraScrollableControl4.Controls.Add(Me.Label2)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(373, 62)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'cboEQUShowType
        '
        Me.cboEQUShowType.EditValue = ""
        Me.cboEQUShowType.Location = New System.Drawing.Point(77, 20)
        Me.cboEQUShowType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEQUShowType.Name = "cboEQUShowType"
        Me.cboEQUShowType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboEQUShowType.Properties.Appearance.Options.UseFont = True
        Me.cboEQUShowType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboEQUShowType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboEQUShowType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEQUShowType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEQUShowType.Size = New System.Drawing.Size(269, 22)
        Me.cboEQUShowType.TabIndex = 353
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 352
        Me.Label2.Text = "Type"
        '
        'grpEmbroidery
        '
        Me.grpEmbroidery.Appearance.BackColor = System.Drawing.Color.White
        Me.grpEmbroidery.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grpEmbroidery.Appearance.Options.UseBackColor = True
        Me.grpEmbroidery.Appearance.Options.UseFont = True
        Me.grpEmbroidery.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEmbroidery.AppearanceCaption.Options.UseFont = True
        Me.grpEmbroidery.Controls.Add(Me.XtraScrollableControl3)
        Me.grpEmbroidery.Location = New System.Drawing.Point(408, 85)
        Me.grpEmbroidery.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpEmbroidery.Name = "grpEmbroidery"
        Me.grpEmbroidery.Size = New System.Drawing.Size(377, 145)
        Me.grpEmbroidery.TabIndex = 353
        Me.grpEmbroidery.Text = "Select Embroidery to Show"
        Me.grpEmbroidery.Visible = False
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.cboEMBShowColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.Label27)
        Me.XtraScrollableControl3.Controls.Add(Me.cboEMBShowCompany)
        Me.XtraScrollableControl3.Controls.Add(Me.Label1)
        Me.XtraScrollableControl3.Controls.Add(Me.cboEMBShowCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.Label25)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(373, 118)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'cboEMBShowColorFamily
        '
        Me.cboEMBShowColorFamily.EditValue = ""
        Me.cboEMBShowColorFamily.Location = New System.Drawing.Point(115, 78)
        Me.cboEMBShowColorFamily.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEMBShowColorFamily.Name = "cboEMBShowColorFamily"
        Me.cboEMBShowColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEMBShowColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboEMBShowColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboEMBShowColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboEMBShowColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEMBShowColorFamily.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEMBShowColorFamily.Size = New System.Drawing.Size(248, 22)
        Me.cboEMBShowColorFamily.TabIndex = 355
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(7, 79)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(92, 16)
        Me.Label27.TabIndex = 354
        Me.Label27.Text = "Color Family:"
        '
        'cboEMBShowCompany
        '
        Me.cboEMBShowCompany.EditValue = ""
        Me.cboEMBShowCompany.Location = New System.Drawing.Point(115, 44)
        Me.cboEMBShowCompany.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEMBShowCompany.Name = "cboEMBShowCompany"
        Me.cboEMBShowCompany.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEMBShowCompany.Properties.Appearance.Options.UseFont = True
        Me.cboEMBShowCompany.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboEMBShowCompany.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboEMBShowCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEMBShowCompany.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEMBShowCompany.Size = New System.Drawing.Size(249, 22)
        Me.cboEMBShowCompany.TabIndex = 353
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 352
        Me.Label1.Text = "Company:"
        '
        'cboEMBShowCategory
        '
        Me.cboEMBShowCategory.EditValue = ""
        Me.cboEMBShowCategory.Location = New System.Drawing.Point(113, 8)
        Me.cboEMBShowCategory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboEMBShowCategory.Name = "cboEMBShowCategory"
        Me.cboEMBShowCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEMBShowCategory.Properties.Appearance.Options.UseFont = True
        Me.cboEMBShowCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboEMBShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboEMBShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEMBShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEMBShowCategory.Size = New System.Drawing.Size(248, 22)
        Me.cboEMBShowCategory.TabIndex = 351
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(5, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 16)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "Category:"
        '
        'btnStashType
        '
        Me.btnStashType.Caption = "BarEditItem1"
        Me.btnStashType.Edit = Me.RepositoryItemComboBox1
        Me.btnStashType.EditValue = "All"
        Me.btnStashType.EditWidth = 88
        Me.btnStashType.Id = 18
        Me.btnStashType.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnStashType.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnStashType.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnStashType.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStashType.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnStashType.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnStashType.Name = "btnStashType"
        '
        'frmGallery
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1529, 816)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmGallery"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image Gallery"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.grpPublications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPublications.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.XtraScrollableControl9.PerformLayout()
        CType(Me.cboPUBShowFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPUBShowSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPUBShowPublisher.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPUBShowCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPUBShowAuthors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpProjects, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProjects.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        Me.XtraScrollableControl8.PerformLayout()
        CType(Me.cboPRJShowType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPatterns.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.cboPATShowBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPATShowCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPATShowCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNotions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotions.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.cboNOTShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNOTShowType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNOTShowConstruction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFabrics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFabrics.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.XtraScrollableControl5.PerformLayout()
        CType(Me.cboFABShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFABShowConstruction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpEquipment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEquipment.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.cboEQUShowType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpEmbroidery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmbroidery.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboEMBShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEMBShowCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEMBShowCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
