Partial Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmbroidery))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Help = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPrint = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBlankReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.tvEmbroidery = New System.Windows.Forms.TreeView()
        Me.chkEmbroideryActive = New DevExpress.XtraEditors.CheckEdit()
        Me.fraVertical = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.picColor9 = New System.Windows.Forms.PictureBox()
        Me.picColor4 = New System.Windows.Forms.PictureBox()
        Me.picColor7 = New System.Windows.Forms.PictureBox()
        Me.picColor2 = New System.Windows.Forms.PictureBox()
        Me.btnColors = New DevExpress.XtraEditors.SimpleButton()
        Me.picColor8 = New System.Windows.Forms.PictureBox()
        Me.btnClearColors = New DevExpress.XtraEditors.SimpleButton()
        Me.picColor3 = New System.Windows.Forms.PictureBox()
        Me.picColor6 = New System.Windows.Forms.PictureBox()
        Me.picColor5 = New System.Windows.Forms.PictureBox()
        Me.picColor1 = New System.Windows.Forms.PictureBox()
        Me.picColor0 = New System.Windows.Forms.PictureBox()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnDeleteColorFamily = New DevExpress.XtraEditors.SimpleButton()
        Me.cboVendors = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnAddColorFamily = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteCategory = New DevExpress.XtraEditors.SimpleButton()
        Me.cboColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnAddCategory = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnDeleteCompany = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddCompany = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnVendors = New DevExpress.XtraEditors.SimpleButton()
        Me.cboCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDescription = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtStitchCount = New FocusedTextBox.FocusedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtFormats = New FocusedTextBox.FocusedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDimensions = New FocusedTextBox.FocusedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtColorStops = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtColors = New FocusedTextBox.FocusedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.txtArtist = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabFront = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto1 = New System.Windows.Forms.PictureBox()
        Me.btnPicClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.tabBack = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.btnPicClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicZoom2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPicOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.picPhoto2 = New System.Windows.Forms.PictureBox()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboShowCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEmbroideryActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVertical.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabFront.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBack.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cboShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl9.SuspendLayout()
        Me.SuspendLayout()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnOpen, Me.btnNew, Me.btnDelete, Me.btnSave, Me.btnHelp, Me.btnDone, Me.btnPrint, Me.mnuPrint, Me.btnPrintAll, Me.btnBlankReport})
        Me.BarManager1.MaxItemId = 20
        '
        'Help
        '
        Me.Help.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Help.BarAppearance.Normal.Options.UseFont = True
        Me.Help.BarName = "Tools"
        Me.Help.DockCol = 0
        Me.Help.DockRow = 0
        Me.Help.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Help.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Help.OptionsBar.AllowQuickCustomization = False
        Me.Help.OptionsBar.DrawDragBorder = False
        Me.Help.OptionsBar.UseWholeRow = True
        Me.Help.Text = "Tools"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.Id = 1
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.Id = 0
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 3
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.Id = 2
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        '
        'mnuPrint
        '
        Me.mnuPrint.Caption = "Print"
        Me.mnuPrint.Id = 13
        Me.mnuPrint.ImageOptions.Image = CType(resources.GetObject("mnuPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBlankReport)})
        Me.mnuPrint.Name = "mnuPrint"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Selected Embroidery"
        Me.btnPrint.Id = 9
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        '
        'btnPrintAll
        '
        Me.btnPrintAll.Caption = "Selected Views"
        Me.btnPrintAll.Id = 17
        Me.btnPrintAll.ImageOptions.Image = CType(resources.GetObject("btnPrintAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintAll.Name = "btnPrintAll"
        '
        'btnBlankReport
        '
        Me.btnBlankReport.Caption = "Print Blank Report"
        Me.btnBlankReport.Id = 18
        Me.btnBlankReport.ImageOptions.Image = CType(resources.GetObject("btnBlankReport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBlankReport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBlankReport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBlankReport.Name = "btnBlankReport"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 6
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.Id = 7
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(1386, 50)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 939)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1386, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 50)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 889)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1386, 50)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 889)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "action_delete.gif")
        Me.ImageList1.Images.SetKeyName(1, "action_check.gif")
        Me.ImageList1.Images.SetKeyName(2, "Color1.png")
        Me.ImageList1.Images.SetKeyName(3, "Color2.png")
        Me.ImageList1.Images.SetKeyName(4, "Color3.png")
        Me.ImageList1.Images.SetKeyName(5, "Color4.png")
        '
        'chkExpand
        '
        Me.chkExpand.EditValue = True
        Me.chkExpand.Location = New System.Drawing.Point(261, 4)
        Me.chkExpand.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Show Details"
        Me.chkExpand.Size = New System.Drawing.Size(156, 24)
        Me.chkExpand.TabIndex = 292
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'tvEmbroidery
        '
        Me.tvEmbroidery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvEmbroidery.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvEmbroidery.ImageIndex = 0
        Me.tvEmbroidery.ImageList = Me.ImageList1
        Me.tvEmbroidery.Location = New System.Drawing.Point(0, 0)
        Me.tvEmbroidery.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tvEmbroidery.Name = "tvEmbroidery"
        Me.tvEmbroidery.SelectedImageIndex = 0
        Me.tvEmbroidery.Size = New System.Drawing.Size(434, 558)
        Me.tvEmbroidery.TabIndex = 328
        '
        'chkEmbroideryActive
        '
        Me.chkEmbroideryActive.EditValue = True
        Me.chkEmbroideryActive.Location = New System.Drawing.Point(14, 10)
        Me.chkEmbroideryActive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkEmbroideryActive.Name = "chkEmbroideryActive"
        Me.chkEmbroideryActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmbroideryActive.Properties.Appearance.Options.UseFont = True
        Me.chkEmbroideryActive.Properties.Caption = "Embroidery is Active"
        Me.chkEmbroideryActive.Size = New System.Drawing.Size(205, 24)
        Me.chkEmbroideryActive.TabIndex = 102
        '
        'fraVertical
        '
        Me.fraVertical.Appearance.BackColor = System.Drawing.Color.White
        Me.fraVertical.Appearance.Options.UseBackColor = True
        Me.fraVertical.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraVertical.AppearanceCaption.Options.UseFont = True
        Me.fraVertical.Controls.Add(Me.XtraScrollableControl12)
        Me.fraVertical.Location = New System.Drawing.Point(968, 483)
        Me.fraVertical.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.fraVertical.Name = "fraVertical"
        Me.fraVertical.Size = New System.Drawing.Size(355, 141)
        Me.fraVertical.TabIndex = 340
        Me.fraVertical.Text = "Colors"
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.picColor9)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor4)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor7)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor2)
        Me.XtraScrollableControl12.Controls.Add(Me.btnColors)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor8)
        Me.XtraScrollableControl12.Controls.Add(Me.btnClearColors)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor3)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor6)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor5)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor1)
        Me.XtraScrollableControl12.Controls.Add(Me.picColor0)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 28)
        Me.XtraScrollableControl12.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(351, 111)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'picColor9
        '
        Me.picColor9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor9.Location = New System.Drawing.Point(266, 77)
        Me.picColor9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor9.Name = "picColor9"
        Me.picColor9.Size = New System.Drawing.Size(50, 16)
        Me.picColor9.TabIndex = 294
        Me.picColor9.TabStop = False
        '
        'picColor4
        '
        Me.picColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor4.Location = New System.Drawing.Point(266, 47)
        Me.picColor4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor4.Name = "picColor4"
        Me.picColor4.Size = New System.Drawing.Size(50, 16)
        Me.picColor4.TabIndex = 294
        Me.picColor4.TabStop = False
        '
        'picColor7
        '
        Me.picColor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor7.Location = New System.Drawing.Point(150, 77)
        Me.picColor7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor7.Name = "picColor7"
        Me.picColor7.Size = New System.Drawing.Size(50, 16)
        Me.picColor7.TabIndex = 294
        Me.picColor7.TabStop = False
        '
        'picColor2
        '
        Me.picColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor2.Location = New System.Drawing.Point(150, 47)
        Me.picColor2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor2.Name = "picColor2"
        Me.picColor2.Size = New System.Drawing.Size(50, 16)
        Me.picColor2.TabIndex = 294
        Me.picColor2.TabStop = False
        '
        'btnColors
        '
        Me.btnColors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnColors.Appearance.Options.UseFont = True
        Me.btnColors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnColors.ImageOptions.Image = CType(resources.GetObject("btnColors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnColors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnColors.Location = New System.Drawing.Point(242, 3)
        Me.btnColors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnColors.Name = "btnColors"
        Me.btnColors.Size = New System.Drawing.Size(28, 28)
        Me.btnColors.TabIndex = 358
        Me.btnColors.ToolTip = "Color Palettes"
        '
        'picColor8
        '
        Me.picColor8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor8.Location = New System.Drawing.Point(208, 77)
        Me.picColor8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor8.Name = "picColor8"
        Me.picColor8.Size = New System.Drawing.Size(50, 16)
        Me.picColor8.TabIndex = 293
        Me.picColor8.TabStop = False
        '
        'btnClearColors
        '
        Me.btnClearColors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnClearColors.Appearance.Options.UseFont = True
        Me.btnClearColors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnClearColors.ImageOptions.Image = CType(resources.GetObject("btnClearColors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearColors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnClearColors.Location = New System.Drawing.Point(288, 3)
        Me.btnClearColors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClearColors.Name = "btnClearColors"
        Me.btnClearColors.Size = New System.Drawing.Size(28, 28)
        Me.btnClearColors.TabIndex = 355
        Me.btnClearColors.ToolTip = "Clear Colors"
        '
        'picColor3
        '
        Me.picColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor3.Location = New System.Drawing.Point(208, 47)
        Me.picColor3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor3.Name = "picColor3"
        Me.picColor3.Size = New System.Drawing.Size(50, 16)
        Me.picColor3.TabIndex = 293
        Me.picColor3.TabStop = False
        '
        'picColor6
        '
        Me.picColor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor6.Location = New System.Drawing.Point(92, 77)
        Me.picColor6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor6.Name = "picColor6"
        Me.picColor6.Size = New System.Drawing.Size(50, 16)
        Me.picColor6.TabIndex = 293
        Me.picColor6.TabStop = False
        '
        'picColor5
        '
        Me.picColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor5.Location = New System.Drawing.Point(34, 77)
        Me.picColor5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor5.Name = "picColor5"
        Me.picColor5.Size = New System.Drawing.Size(50, 16)
        Me.picColor5.TabIndex = 292
        Me.picColor5.TabStop = False
        '
        'picColor1
        '
        Me.picColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor1.Location = New System.Drawing.Point(92, 47)
        Me.picColor1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor1.Name = "picColor1"
        Me.picColor1.Size = New System.Drawing.Size(50, 16)
        Me.picColor1.TabIndex = 293
        Me.picColor1.TabStop = False
        '
        'picColor0
        '
        Me.picColor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor0.Location = New System.Drawing.Point(34, 47)
        Me.picColor0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picColor0.Name = "picColor0"
        Me.picColor0.Size = New System.Drawing.Size(50, 16)
        Me.picColor0.TabIndex = 292
        Me.picColor0.TabStop = False
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl2.Location = New System.Drawing.Point(466, 19)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(480, 768)
        Me.GroupControl2.TabIndex = 338
        Me.GroupControl2.Text = "Embroidery Details"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.cboVendors)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.cboColorFamily)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.Label9)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDeleteCompany)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAddCompany)
        Me.XtraScrollableControl3.Controls.Add(Me.txtNotes)
        Me.XtraScrollableControl3.Controls.Add(Me.Label3)
        Me.XtraScrollableControl3.Controls.Add(Me.Label14)
        Me.XtraScrollableControl3.Controls.Add(Me.Label23)
        Me.XtraScrollableControl3.Controls.Add(Me.Label5)
        Me.XtraScrollableControl3.Controls.Add(Me.Label11)
        Me.XtraScrollableControl3.Controls.Add(Me.chkEmbroideryActive)
        Me.XtraScrollableControl3.Controls.Add(Me.btnVendors)
        Me.XtraScrollableControl3.Controls.Add(Me.cboCompany)
        Me.XtraScrollableControl3.Controls.Add(Me.Label7)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDescription)
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.txtStitchCount)
        Me.XtraScrollableControl3.Controls.Add(Me.Label17)
        Me.XtraScrollableControl3.Controls.Add(Me.txtFormats)
        Me.XtraScrollableControl3.Controls.Add(Me.Label16)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDimensions)
        Me.XtraScrollableControl3.Controls.Add(Me.Label15)
        Me.XtraScrollableControl3.Controls.Add(Me.txtColorStops)
        Me.XtraScrollableControl3.Controls.Add(Me.Label12)
        Me.XtraScrollableControl3.Controls.Add(Me.txtColors)
        Me.XtraScrollableControl3.Controls.Add(Me.Label10)
        Me.XtraScrollableControl3.Controls.Add(Me.cboCategory)
        Me.XtraScrollableControl3.Controls.Add(Me.txtName)
        Me.XtraScrollableControl3.Controls.Add(Me.txtArtist)
        Me.XtraScrollableControl3.Controls.Add(Me.Label13)
        Me.XtraScrollableControl3.Controls.Add(Me.Label2)
        Me.XtraScrollableControl3.Controls.Add(Me.Label4)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 28)
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(476, 738)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'btnDeleteColorFamily
        '
        Me.btnDeleteColorFamily.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteColorFamily.Appearance.Options.UseFont = True
        Me.btnDeleteColorFamily.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteColorFamily.ImageOptions.Image = CType(resources.GetObject("btnDeleteColorFamily.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteColorFamily.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnDeleteColorFamily.Location = New System.Drawing.Point(414, 144)
        Me.btnDeleteColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteColorFamily.Name = "btnDeleteColorFamily"
        Me.btnDeleteColorFamily.Size = New System.Drawing.Size(28, 28)
        Me.btnDeleteColorFamily.TabIndex = 359
        Me.btnDeleteColorFamily.ToolTip = "Delete Color Family"
        '
        'cboVendors
        '
        Me.cboVendors.Location = New System.Drawing.Point(117, 218)
        Me.cboVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboVendors.Name = "cboVendors"
        Me.cboVendors.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboVendors.Properties.Appearance.Options.UseFont = True
        Me.cboVendors.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboVendors.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboVendors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboVendors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboVendors.Size = New System.Drawing.Size(254, 24)
        Me.cboVendors.TabIndex = 4
        '
        'btnAddColorFamily
        '
        Me.btnAddColorFamily.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddColorFamily.Appearance.Options.UseFont = True
        Me.btnAddColorFamily.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddColorFamily.ImageOptions.Image = CType(resources.GetObject("btnAddColorFamily.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddColorFamily.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnAddColorFamily.Location = New System.Drawing.Point(378, 144)
        Me.btnAddColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddColorFamily.Name = "btnAddColorFamily"
        Me.btnAddColorFamily.Size = New System.Drawing.Size(28, 28)
        Me.btnAddColorFamily.TabIndex = 358
        Me.btnAddColorFamily.ToolTip = "Add Color Family"
        '
        'btnDeleteCategory
        '
        Me.btnDeleteCategory.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteCategory.Appearance.Options.UseFont = True
        Me.btnDeleteCategory.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteCategory.ImageOptions.Image = CType(resources.GetObject("btnDeleteCategory.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteCategory.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnDeleteCategory.Location = New System.Drawing.Point(414, 70)
        Me.btnDeleteCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteCategory.Name = "btnDeleteCategory"
        Me.btnDeleteCategory.Size = New System.Drawing.Size(28, 28)
        Me.btnDeleteCategory.TabIndex = 357
        Me.btnDeleteCategory.ToolTip = "Delete Category"
        '
        'cboColorFamily
        '
        Me.cboColorFamily.Location = New System.Drawing.Point(117, 147)
        Me.cboColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboColorFamily.Name = "cboColorFamily"
        Me.cboColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColorFamily.Size = New System.Drawing.Size(254, 24)
        Me.cboColorFamily.TabIndex = 356
        '
        'btnAddCategory
        '
        Me.btnAddCategory.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddCategory.Appearance.Options.UseFont = True
        Me.btnAddCategory.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddCategory.ImageOptions.Image = CType(resources.GetObject("btnAddCategory.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddCategory.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnAddCategory.Location = New System.Drawing.Point(378, 70)
        Me.btnAddCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddCategory.Name = "btnAddCategory"
        Me.btnAddCategory.Size = New System.Drawing.Size(28, 28)
        Me.btnAddCategory.TabIndex = 356
        Me.btnAddCategory.ToolTip = "Add Category"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 149)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 20)
        Me.Label9.TabIndex = 357
        Me.Label9.Text = "Color Family*:"
        '
        'btnDeleteCompany
        '
        Me.btnDeleteCompany.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnDeleteCompany.Appearance.Options.UseFont = True
        Me.btnDeleteCompany.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDeleteCompany.ImageOptions.Image = CType(resources.GetObject("btnDeleteCompany.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteCompany.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnDeleteCompany.Location = New System.Drawing.Point(414, 109)
        Me.btnDeleteCompany.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDeleteCompany.Name = "btnDeleteCompany"
        Me.btnDeleteCompany.Size = New System.Drawing.Size(28, 28)
        Me.btnDeleteCompany.TabIndex = 355
        Me.btnDeleteCompany.ToolTip = "Delete Company"
        '
        'btnAddCompany
        '
        Me.btnAddCompany.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnAddCompany.Appearance.Options.UseFont = True
        Me.btnAddCompany.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnAddCompany.ImageOptions.Image = CType(resources.GetObject("btnAddCompany.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddCompany.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnAddCompany.Location = New System.Drawing.Point(378, 109)
        Me.btnAddCompany.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddCompany.Name = "btnAddCompany"
        Me.btnAddCompany.Size = New System.Drawing.Size(28, 28)
        Me.btnAddCompany.TabIndex = 354
        Me.btnAddCompany.ToolTip = "Add Company"
        '
        'txtNotes
        '
        Me.txtNotes.CharacterOnly = False
        Me.txtNotes.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNotes.EnterKey = False
        Me.txtNotes.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtNotes.Location = New System.Drawing.Point(111, 654)
        Me.txtNotes.Mandatory = False
        Me.txtNotes.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.NumericOnly = False
        Me.txtNotes.ReplaceApostrophe = True
        Me.txtNotes.ReplaceChar = False
        Me.txtNotes.Size = New System.Drawing.Size(275, 70)
        Me.txtNotes.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 654)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 20)
        Me.Label3.TabIndex = 353
        Me.Label3.Text = "Notes:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(27, 255)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(350, 2)
        Me.Label14.TabIndex = 347
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(10, 221)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 20)
        Me.Label23.TabIndex = 334
        Me.Label23.Text = "Source:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(27, 544)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(350, 2)
        Me.Label5.TabIndex = 347
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gainsboro
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(27, 358)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(350, 2)
        Me.Label11.TabIndex = 347
        '
        'btnVendors
        '
        Me.btnVendors.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnVendors.Appearance.Options.UseFont = True
        Me.btnVendors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnVendors.ImageOptions.Image = CType(resources.GetObject("btnVendors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnVendors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnVendors.Location = New System.Drawing.Point(378, 215)
        Me.btnVendors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnVendors.Name = "btnVendors"
        Me.btnVendors.Size = New System.Drawing.Size(28, 28)
        Me.btnVendors.TabIndex = 346
        Me.btnVendors.ToolTip = "Show Vendors Screen"
        '
        'cboCompany
        '
        Me.cboCompany.Location = New System.Drawing.Point(117, 112)
        Me.cboCompany.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCompany.Properties.Appearance.Options.UseFont = True
        Me.cboCompany.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCompany.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCompany.Size = New System.Drawing.Size(254, 24)
        Me.cboCompany.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 115)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 20)
        Me.Label7.TabIndex = 345
        Me.Label7.Text = "Company*:"
        '
        'txtDescription
        '
        Me.txtDescription.CharacterOnly = False
        Me.txtDescription.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDescription.EnterKey = False
        Me.txtDescription.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtDescription.Location = New System.Drawing.Point(111, 565)
        Me.txtDescription.Mandatory = False
        Me.txtDescription.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.NumericOnly = False
        Me.txtDescription.ReplaceApostrophe = True
        Me.txtDescription.ReplaceChar = False
        Me.txtDescription.Size = New System.Drawing.Size(275, 71)
        Me.txtDescription.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 565)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 20)
        Me.Label6.TabIndex = 307
        Me.Label6.Text = "Description:"
        '
        'txtStitchCount
        '
        Me.txtStitchCount.CharacterOnly = False
        Me.txtStitchCount.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtStitchCount.EnterKey = False
        Me.txtStitchCount.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtStitchCount.Location = New System.Drawing.Point(303, 277)
        Me.txtStitchCount.Mandatory = False
        Me.txtStitchCount.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStitchCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtStitchCount.Name = "txtStitchCount"
        Me.txtStitchCount.NumericOnly = False
        Me.txtStitchCount.ReplaceApostrophe = True
        Me.txtStitchCount.ReplaceChar = False
        Me.txtStitchCount.Size = New System.Drawing.Size(83, 27)
        Me.txtStitchCount.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(200, 281)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(125, 20)
        Me.Label17.TabIndex = 323
        Me.Label17.Text = "Stitch Count:"
        '
        'txtFormats
        '
        Me.txtFormats.CharacterOnly = False
        Me.txtFormats.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFormats.EnterKey = False
        Me.txtFormats.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtFormats.Location = New System.Drawing.Point(98, 310)
        Me.txtFormats.Mandatory = False
        Me.txtFormats.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFormats.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFormats.Multiline = True
        Me.txtFormats.Name = "txtFormats"
        Me.txtFormats.NumericOnly = False
        Me.txtFormats.ReplaceApostrophe = True
        Me.txtFormats.ReplaceChar = False
        Me.txtFormats.Size = New System.Drawing.Size(288, 35)
        Me.txtFormats.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(10, 313)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 20)
        Me.Label16.TabIndex = 321
        Me.Label16.Text = "Formats:"
        '
        'txtDimensions
        '
        Me.txtDimensions.CharacterOnly = False
        Me.txtDimensions.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDimensions.EnterKey = False
        Me.txtDimensions.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtDimensions.Location = New System.Drawing.Point(98, 277)
        Me.txtDimensions.Mandatory = False
        Me.txtDimensions.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDimensions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDimensions.Name = "txtDimensions"
        Me.txtDimensions.NumericOnly = False
        Me.txtDimensions.ReplaceApostrophe = True
        Me.txtDimensions.ReplaceChar = False
        Me.txtDimensions.Size = New System.Drawing.Size(98, 27)
        Me.txtDimensions.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(10, 281)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(117, 20)
        Me.Label15.TabIndex = 319
        Me.Label15.Text = "Dimensions:"
        '
        'txtColorStops
        '
        Me.txtColorStops.CharacterOnly = False
        Me.txtColorStops.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtColorStops.EnterKey = False
        Me.txtColorStops.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtColorStops.Location = New System.Drawing.Point(13, 480)
        Me.txtColorStops.Mandatory = False
        Me.txtColorStops.MandatoryColor = System.Drawing.Color.Empty
        Me.txtColorStops.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtColorStops.Multiline = True
        Me.txtColorStops.Name = "txtColorStops"
        Me.txtColorStops.NumericOnly = False
        Me.txtColorStops.ReplaceApostrophe = True
        Me.txtColorStops.ReplaceChar = False
        Me.txtColorStops.Size = New System.Drawing.Size(373, 49)
        Me.txtColorStops.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(10, 456)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 20)
        Me.Label12.TabIndex = 317
        Me.Label12.Text = "Color Stops:"
        '
        'txtColors
        '
        Me.txtColors.CharacterOnly = False
        Me.txtColors.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtColors.EnterKey = False
        Me.txtColors.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtColors.Location = New System.Drawing.Point(15, 395)
        Me.txtColors.Mandatory = False
        Me.txtColors.MandatoryColor = System.Drawing.Color.Empty
        Me.txtColors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtColors.Multiline = True
        Me.txtColors.Name = "txtColors"
        Me.txtColors.NumericOnly = False
        Me.txtColors.ReplaceApostrophe = True
        Me.txtColors.ReplaceChar = False
        Me.txtColors.Size = New System.Drawing.Size(371, 44)
        Me.txtColors.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(10, 373)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.Label10.TabIndex = 315
        Me.Label10.Text = "Colors:"
        '
        'cboCategory
        '
        Me.cboCategory.Location = New System.Drawing.Point(117, 74)
        Me.cboCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCategory.Properties.Appearance.Options.UseFont = True
        Me.cboCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCategory.Size = New System.Drawing.Size(254, 24)
        Me.cboCategory.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtName.Location = New System.Drawing.Point(117, 39)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = True
        Me.txtName.ReplaceChar = True
        Me.txtName.Size = New System.Drawing.Size(254, 27)
        Me.txtName.TabIndex = 0
        '
        'txtArtist
        '
        Me.txtArtist.CharacterOnly = False
        Me.txtArtist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtArtist.EnterKey = False
        Me.txtArtist.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtArtist.Location = New System.Drawing.Point(117, 181)
        Me.txtArtist.Mandatory = False
        Me.txtArtist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtArtist.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtArtist.Name = "txtArtist"
        Me.txtArtist.NumericOnly = False
        Me.txtArtist.ReplaceApostrophe = True
        Me.txtArtist.ReplaceChar = False
        Me.txtArtist.Size = New System.Drawing.Size(254, 27)
        Me.txtArtist.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(10, 42)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 20)
        Me.Label13.TabIndex = 309
        Me.Label13.Text = "Name*:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 184)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 305
        Me.Label2.Text = "Artist:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 77)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 20)
        Me.Label4.TabIndex = 304
        Me.Label4.Text = "Category*:"
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(967, 19)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabFront
        Me.tabAll.Size = New System.Drawing.Size(356, 448)
        Me.tabAll.TabIndex = 149
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabFront, Me.tabBack})
        '
        'tabFront
        '
        Me.tabFront.Controls.Add(Me.XtraScrollableControl2)
        Me.tabFront.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabFront.Name = "tabFront"
        Me.tabFront.Size = New System.Drawing.Size(354, 412)
        Me.tabFront.Text = "Image 1"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl8)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(354, 412)
        Me.XtraScrollableControl2.TabIndex = 330
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.picPhoto1)
        Me.GroupControl8.Controls.Add(Me.btnPicClear1)
        Me.GroupControl8.Controls.Add(Me.btnPicZoom1)
        Me.GroupControl8.Controls.Add(Me.btnPicOpen1)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(354, 412)
        Me.GroupControl8.TabIndex = 15
        '
        'picPhoto1
        '
        Me.picPhoto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(17, 69)
        Me.picPhoto1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(320, 325)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 1
        Me.picPhoto1.TabStop = False
        '
        'btnPicClear1
        '
        Me.btnPicClear1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear1.Appearance.Options.UseFont = True
        Me.btnPicClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear1.ImageOptions.Image = CType(resources.GetObject("btnPicClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPicClear1.Location = New System.Drawing.Point(260, 21)
        Me.btnPicClear1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear1.Name = "btnPicClear1"
        Me.btnPicClear1.Size = New System.Drawing.Size(28, 28)
        Me.btnPicClear1.TabIndex = 357
        Me.btnPicClear1.Tag = "1"
        Me.btnPicClear1.ToolTip = "Clear"
        '
        'btnPicZoom1
        '
        Me.btnPicZoom1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicZoom1.Appearance.Options.UseFont = True
        Me.btnPicZoom1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicZoom1.ImageOptions.Image = CType(resources.GetObject("btnPicZoom1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicZoom1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPicZoom1.Location = New System.Drawing.Point(297, 21)
        Me.btnPicZoom1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom1.Name = "btnPicZoom1"
        Me.btnPicZoom1.Size = New System.Drawing.Size(28, 28)
        Me.btnPicZoom1.TabIndex = 356
        Me.btnPicZoom1.Tag = "1"
        Me.btnPicZoom1.ToolTip = "Zoom"
        '
        'btnPicOpen1
        '
        Me.btnPicOpen1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicOpen1.Appearance.Options.UseFont = True
        Me.btnPicOpen1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicOpen1.ImageOptions.Image = CType(resources.GetObject("btnPicOpen1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPicOpen1.Location = New System.Drawing.Point(222, 21)
        Me.btnPicOpen1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen1.Name = "btnPicOpen1"
        Me.btnPicOpen1.Size = New System.Drawing.Size(28, 28)
        Me.btnPicOpen1.TabIndex = 360
        Me.btnPicOpen1.Tag = "1"
        Me.btnPicOpen1.ToolTip = "Open"
        '
        'tabBack
        '
        Me.tabBack.Controls.Add(Me.XtraScrollableControl4)
        Me.tabBack.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabBack.Name = "tabBack"
        Me.tabBack.Size = New System.Drawing.Size(354, 412)
        Me.tabBack.Text = "Image 2"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.GroupControl6)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(354, 412)
        Me.XtraScrollableControl4.TabIndex = 331
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.btnPicClear2)
        Me.GroupControl6.Controls.Add(Me.btnPicZoom2)
        Me.GroupControl6.Controls.Add(Me.btnPicOpen2)
        Me.GroupControl6.Controls.Add(Me.picPhoto2)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(354, 412)
        Me.GroupControl6.TabIndex = 16
        '
        'btnPicClear2
        '
        Me.btnPicClear2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicClear2.Appearance.Options.UseFont = True
        Me.btnPicClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicClear2.ImageOptions.Image = CType(resources.GetObject("btnPicClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPicClear2.Location = New System.Drawing.Point(260, 21)
        Me.btnPicClear2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicClear2.Name = "btnPicClear2"
        Me.btnPicClear2.Size = New System.Drawing.Size(28, 28)
        Me.btnPicClear2.TabIndex = 362
        Me.btnPicClear2.Tag = "2"
        Me.btnPicClear2.ToolTip = "Clear"
        '
        'btnPicZoom2
        '
        Me.btnPicZoom2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicZoom2.Appearance.Options.UseFont = True
        Me.btnPicZoom2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicZoom2.ImageOptions.Image = CType(resources.GetObject("btnPicZoom2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicZoom2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPicZoom2.Location = New System.Drawing.Point(297, 21)
        Me.btnPicZoom2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicZoom2.Name = "btnPicZoom2"
        Me.btnPicZoom2.Size = New System.Drawing.Size(28, 28)
        Me.btnPicZoom2.TabIndex = 361
        Me.btnPicZoom2.Tag = "2"
        Me.btnPicZoom2.ToolTip = "Zoom"
        '
        'btnPicOpen2
        '
        Me.btnPicOpen2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.btnPicOpen2.Appearance.Options.UseFont = True
        Me.btnPicOpen2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPicOpen2.ImageOptions.Image = CType(resources.GetObject("btnPicOpen2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPicOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnPicOpen2.Location = New System.Drawing.Point(222, 21)
        Me.btnPicOpen2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPicOpen2.Name = "btnPicOpen2"
        Me.btnPicOpen2.Size = New System.Drawing.Size(28, 28)
        Me.btnPicOpen2.TabIndex = 363
        Me.btnPicOpen2.Tag = "2"
        Me.btnPicOpen2.ToolTip = "Open"
        '
        'picPhoto2
        '
        Me.picPhoto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto2.Location = New System.Drawing.Point(17, 69)
        Me.picPhoto2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(320, 325)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 86
        Me.picPhoto2.TabStop = False
        '
        'lblChart
        '
        Me.lblChart.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChart.Appearance.Options.UseFont = True
        Me.lblChart.Location = New System.Drawing.Point(11, 7)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(74, 13)
        Me.lblChart.TabIndex = 2
        Me.lblChart.Text = "Chart Name:"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl3.Location = New System.Drawing.Point(13, 19)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(438, 159)
        Me.GroupControl3.TabIndex = 342
        Me.GroupControl3.Text = "Select Embroidery to Show"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowColorFamily)
        Me.XtraScrollableControl1.Controls.Add(Me.Label27)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowCompany)
        Me.XtraScrollableControl1.Controls.Add(Me.Label1)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowCategory)
        Me.XtraScrollableControl1.Controls.Add(Me.Label25)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowView)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 28)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(434, 129)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'cboShowColorFamily
        '
        Me.cboShowColorFamily.EditValue = ""
        Me.cboShowColorFamily.Location = New System.Drawing.Point(123, 94)
        Me.cboShowColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowColorFamily.Name = "cboShowColorFamily"
        Me.cboShowColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowColorFamily.Properties.Appearance.Options.UseFont = True
        Me.cboShowColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowColorFamily.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowColorFamily.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowColorFamily.Size = New System.Drawing.Size(289, 24)
        Me.cboShowColorFamily.TabIndex = 355
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(6, 95)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(123, 20)
        Me.Label27.TabIndex = 354
        Me.Label27.Text = "Color Family:"
        '
        'cboShowCompany
        '
        Me.cboShowCompany.EditValue = ""
        Me.cboShowCompany.Location = New System.Drawing.Point(123, 64)
        Me.cboShowCompany.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowCompany.Name = "cboShowCompany"
        Me.cboShowCompany.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowCompany.Properties.Appearance.Options.UseFont = True
        Me.cboShowCompany.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowCompany.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowCompany.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowCompany.Size = New System.Drawing.Size(290, 24)
        Me.cboShowCompany.TabIndex = 353
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 67)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 352
        Me.Label1.Text = "Company:"
        '
        'cboShowCategory
        '
        Me.cboShowCategory.EditValue = ""
        Me.cboShowCategory.Location = New System.Drawing.Point(123, 36)
        Me.cboShowCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowCategory.Name = "cboShowCategory"
        Me.cboShowCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowCategory.Properties.Appearance.Options.UseFont = True
        Me.cboShowCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowCategory.Size = New System.Drawing.Size(289, 24)
        Me.cboShowCategory.TabIndex = 351
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(6, 39)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(94, 20)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "Category:"
        '
        'cboShowView
        '
        Me.cboShowView.EditValue = ""
        Me.cboShowView.Location = New System.Drawing.Point(123, 9)
        Me.cboShowView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowView.Name = "cboShowView"
        Me.cboShowView.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowView.Properties.Appearance.Options.UseFont = True
        Me.cboShowView.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowView.Size = New System.Drawing.Size(290, 24)
        Me.cboShowView.TabIndex = 349
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 10)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 20)
        Me.Label8.TabIndex = 348
        Me.Label8.Text = "View:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Location = New System.Drawing.Point(13, 199)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(438, 588)
        Me.GroupControl1.TabIndex = 341
        Me.GroupControl1.Text = "Embroidery"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.tvEmbroidery)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 28)
        Me.XtraScrollableControl5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(434, 558)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl3)
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl7.Controls.Add(Me.fraVertical)
        Me.XtraScrollableControl7.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(1384, 853)
        Me.XtraScrollableControl7.TabIndex = 60
        '
        'tabMain
        '
        Me.tabMain.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Appearance.Options.UseFont = True
        Me.tabMain.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.AppearancePage.Header.Options.UseFont = True
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 50)
        Me.tabMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabDetails
        Me.tabMain.Size = New System.Drawing.Size(1386, 889)
        Me.tabMain.TabIndex = 374
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDetails, Me.tabSummary})
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.XtraScrollableControl7)
        Me.tabDetails.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(1384, 853)
        Me.tabDetails.Text = "Details"
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl9)
        Me.tabSummary.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1368, 826)
        Me.tabSummary.Text = "Summary"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.webPrint)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(1368, 826)
        Me.XtraScrollableControl9.TabIndex = 331
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(11, 12)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(900, 860)
        Me.webPrint.TabIndex = 351
        '
        'CD1
        '
        Me.CD1.FileName = "OpenFileDialog1"
        '
        'frmEmbroidery
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1386, 939)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmbroidery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Embroidery"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEmbroideryActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVertical.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboVendors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabFront.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBack.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cboShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
