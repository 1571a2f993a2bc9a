Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatterns))
        BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(components)
        ImageList1 = New ImageList(components)
        cboCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Label9 = New Label()
        chkExpand = New DevExpress.XtraEditors.CheckEdit()
        tvPatterns = New TreeView()
        chkPatternActive = New DevExpress.XtraEditors.CheckEdit()
        XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        btnDeleteType = New DevExpress.XtraEditors.SimpleButton()
        btnAddType = New DevExpress.XtraEditors.SimpleButton()
        btnDeleteCategory = New DevExpress.XtraEditors.SimpleButton()
        btnAddCategory = New DevExpress.XtraEditors.SimpleButton()
        btnDeleteCompany = New DevExpress.XtraEditors.SimpleButton()
        btnAddCompany = New DevExpress.XtraEditors.SimpleButton()
        btnVendors = New DevExpress.XtraEditors.SimpleButton()
        txtPrice = New FocusedTextBox.FocusedTextBox()
        Label20 = New Label()
        txtSnaps = New FocusedTextBox.FocusedTextBox()
        Label6 = New Label()
        txtButtons = New FocusedTextBox.FocusedTextBox()
        txtHooks = New FocusedTextBox.FocusedTextBox()
        txtDescription = New FocusedTextBox.FocusedTextBox()
        txtZippers = New FocusedTextBox.FocusedTextBox()
        txtSizeRange = New FocusedTextBox.FocusedTextBox()
        Label29 = New Label()
        txtNumber = New FocusedTextBox.FocusedTextBox()
        Label28 = New Label()
        cboVendors = New DevExpress.XtraEditors.ComboBoxEdit()
        Label30 = New Label()
        Label12 = New Label()
        Label5 = New Label()
        txtNotions = New FocusedTextBox.FocusedTextBox()
        Label3 = New Label()
        Label21 = New Label()
        Label14 = New Label()
        Label11 = New Label()
        Label23 = New Label()
        cboBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Label7 = New Label()
        Label19 = New Label()
        txtQty2 = New FocusedTextBox.FocusedTextBox()
        Label18 = New Label()
        txtQty1 = New FocusedTextBox.FocusedTextBox()
        Label17 = New Label()
        txtWidth2 = New FocusedTextBox.FocusedTextBox()
        Label16 = New Label()
        txtWidth1 = New FocusedTextBox.FocusedTextBox()
        Label15 = New Label()
        txtFabrics = New FocusedTextBox.FocusedTextBox()
        Label10 = New Label()
        cboCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        txtName = New FocusedTextBox.FocusedTextBox()
        txtStorage = New FocusedTextBox.FocusedTextBox()
        Label13 = New Label()
        Label2 = New Label()
        Label4 = New Label()
        tabAll = New DevExpress.XtraTab.XtraTabControl()
        tabFront = New DevExpress.XtraTab.XtraTabPage()
        XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        btnPicClear1 = New DevExpress.XtraEditors.SimpleButton()
        btnPicZoom1 = New DevExpress.XtraEditors.SimpleButton()
        btnPicOpen1 = New DevExpress.XtraEditors.SimpleButton()
        picPhoto1 = New PictureBox()
        tabBack = New DevExpress.XtraTab.XtraTabPage()
        XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        btnPicClear2 = New DevExpress.XtraEditors.SimpleButton()
        btnPicZoom2 = New DevExpress.XtraEditors.SimpleButton()
        btnPicOpen2 = New DevExpress.XtraEditors.SimpleButton()
        picPhoto2 = New PictureBox()
        tabImage1 = New DevExpress.XtraTab.XtraTabPage()
        GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        btnPicClear3 = New DevExpress.XtraEditors.SimpleButton()
        btnPicZoom3 = New DevExpress.XtraEditors.SimpleButton()
        btnPicOpen3 = New DevExpress.XtraEditors.SimpleButton()
        picPhoto3 = New PictureBox()
        tabImage2 = New DevExpress.XtraTab.XtraTabPage()
        GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        btnPicClear4 = New DevExpress.XtraEditors.SimpleButton()
        btnPicZoom4 = New DevExpress.XtraEditors.SimpleButton()
        btnPicOpen4 = New DevExpress.XtraEditors.SimpleButton()
        picPhoto4 = New PictureBox()
        lblChart = New DevExpress.XtraEditors.LabelControl()
        GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Label27 = New Label()
        cboShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Label1 = New Label()
        cboShowCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        Label25 = New Label()
        cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Label8 = New Label()
        GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        tabDetails = New DevExpress.XtraTab.XtraTabPage()
        XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        tabNotes = New DevExpress.XtraTab.XtraTabPage()
        XtraScrollableControl8 = New DevExpress.XtraEditors.XtraScrollableControl()
        XtraScrollableControl9 = New DevExpress.XtraEditors.XtraScrollableControl()
        btnClearNotes = New DevExpress.XtraEditors.SimpleButton()
        btnPaste = New DevExpress.XtraEditors.SimpleButton()
        btnCopyNotes = New DevExpress.XtraEditors.SimpleButton()
        rtfNotes = New RichTextBox()
        cboConstruction = New DevExpress.XtraEditors.ComboBoxEdit()
        XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        BarManager1 = New DevExpress.XtraBars.BarManager(components)
        Help = New DevExpress.XtraBars.Bar()
        btnNew = New DevExpress.XtraBars.BarButtonItem()
        btnOpen = New DevExpress.XtraBars.BarButtonItem()
        btnSave = New DevExpress.XtraBars.BarButtonItem()
        btnDelete = New DevExpress.XtraBars.BarButtonItem()
        mnuPrint = New DevExpress.XtraBars.BarSubItem()
        btnPrint = New DevExpress.XtraBars.BarButtonItem()
        btnPrintAll = New DevExpress.XtraBars.BarButtonItem()
        btnBlankReport = New DevExpress.XtraBars.BarButtonItem()
        btnHelp = New DevExpress.XtraBars.BarButtonItem()
        btnDone = New DevExpress.XtraBars.BarButtonItem()
        barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        tabMain = New DevExpress.XtraTab.XtraTabControl()
        XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        tabSummary = New DevExpress.XtraTab.XtraTabPage()
        XtraScrollableControl10 = New DevExpress.XtraEditors.XtraScrollableControl()
        webPrint = New WebBrowser()
        CD1 = New OpenFileDialog()
        CType(BarAndDockingController1, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboCategory.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkExpand.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(chkPatternActive.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraScrollableControl3.SuspendLayout()
        CType(cboVendors.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboBodyType.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboCompany.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(tabAll, ComponentModel.ISupportInitialize).BeginInit()
        tabAll.SuspendLayout()
        tabFront.SuspendLayout()
        XtraScrollableControl2.SuspendLayout()
        CType(GroupControl8, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl8.SuspendLayout()
        CType(picPhoto1, ComponentModel.ISupportInitialize).BeginInit()
        tabBack.SuspendLayout()
        XtraScrollableControl4.SuspendLayout()
        CType(GroupControl6, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl6.SuspendLayout()
        CType(picPhoto2, ComponentModel.ISupportInitialize).BeginInit()
        tabImage1.SuspendLayout()
        CType(GroupControl4, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl4.SuspendLayout()
        CType(picPhoto3, ComponentModel.ISupportInitialize).BeginInit()
        tabImage2.SuspendLayout()
        CType(GroupControl5, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl5.SuspendLayout()
        CType(picPhoto4, ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl3, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl3.SuspendLayout()
        XtraScrollableControl1.SuspendLayout()
        CType(cboShowBodyType.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowCategory.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowCompany.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowView.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl1, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl1.SuspendLayout()
        XtraScrollableControl5.SuspendLayout()
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabControl1.SuspendLayout()
        tabDetails.SuspendLayout()
        XtraScrollableControl7.SuspendLayout()
        CType(GroupControl9, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl9.SuspendLayout()
        tabNotes.SuspendLayout()
        XtraScrollableControl8.SuspendLayout()
        XtraScrollableControl9.SuspendLayout()
        CType(cboConstruction.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraScrollableControl6.SuspendLayout()
        CType(BarManager1, ComponentModel.ISupportInitialize).BeginInit()
        CType(tabMain, ComponentModel.ISupportInitialize).BeginInit()
        tabMain.SuspendLayout()
        XtraTabPage1.SuspendLayout()
        tabSummary.SuspendLayout()
        XtraScrollableControl10.SuspendLayout()
        SuspendLayout()
        ' 
        ' BarAndDockingController1
        ' 
        BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        ' 
        ' ImageList1
        ' 
        ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), ImageListStreamer)
        ImageList1.TransparentColor = Color.White
        ImageList1.Images.SetKeyName(0, "action_delete.gif")
        ImageList1.Images.SetKeyName(1, "action_check.gif")
        ImageList1.Images.SetKeyName(2, "Color1.png")
        ImageList1.Images.SetKeyName(3, "Color2.png")
        ImageList1.Images.SetKeyName(4, "Color3.png")
        ImageList1.Images.SetKeyName(5, "Color4.png")
        ' 
        ' cboCategory
        ' 
        cboCategory.Location = New Point(115, 142)
        cboCategory.Margin = New Padding(4, 3, 4, 3)
        cboCategory.Name = "cboCategory"
        cboCategory.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboCategory.Properties.Appearance.Options.UseFont = True
        cboCategory.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboCategory.Properties.AppearanceDropDown.Options.UseFont = True
        cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboCategory.Size = New Size(237, 24)
        cboCategory.TabIndex = 3
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Verdana", 9.75F)
        Label9.ForeColor = Color.Black
        Label9.Location = New Point(8, 145)
        Label9.Margin = New Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(105, 20)
        Label9.TabIndex = 339
        Label9.Text = "Category*:"
        ' 
        ' chkExpand
        ' 
        chkExpand.EditValue = True
        chkExpand.Location = New Point(241, 5)
        chkExpand.Margin = New Padding(4, 3, 4, 3)
        chkExpand.Name = "chkExpand"
        chkExpand.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        chkExpand.Properties.Appearance.Options.UseFont = True
        chkExpand.Properties.Caption = "Show Details"
        chkExpand.Size = New Size(155, 24)
        chkExpand.TabIndex = 292
        chkExpand.TabStop = False
        chkExpand.Tag = "6"
        ' 
        ' tvPatterns
        ' 
        tvPatterns.Dock = DockStyle.Fill
        tvPatterns.Font = New Font("Verdana", 9.75F)
        tvPatterns.ImageIndex = 0
        tvPatterns.ImageList = ImageList1
        tvPatterns.Location = New Point(0, 0)
        tvPatterns.Margin = New Padding(4, 3, 4, 3)
        tvPatterns.Name = "tvPatterns"
        tvPatterns.SelectedImageIndex = 0
        tvPatterns.Size = New Size(398, 558)
        tvPatterns.TabIndex = 328
        ' 
        ' chkPatternActive
        ' 
        chkPatternActive.EditValue = True
        chkPatternActive.Location = New Point(11, 4)
        chkPatternActive.Margin = New Padding(4, 3, 4, 3)
        chkPatternActive.Name = "chkPatternActive"
        chkPatternActive.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        chkPatternActive.Properties.Appearance.Options.UseFont = True
        chkPatternActive.Properties.Caption = "Pattern is Active"
        chkPatternActive.Size = New Size(169, 24)
        chkPatternActive.TabIndex = 102
        ' 
        ' XtraScrollableControl3
        ' 
        XtraScrollableControl3.Appearance.BackColor = Color.White
        XtraScrollableControl3.Appearance.Options.UseBackColor = True
        XtraScrollableControl3.Controls.Add(btnDeleteType)
        XtraScrollableControl3.Controls.Add(btnAddType)
        XtraScrollableControl3.Controls.Add(btnDeleteCategory)
        XtraScrollableControl3.Controls.Add(btnAddCategory)
        XtraScrollableControl3.Controls.Add(btnDeleteCompany)
        XtraScrollableControl3.Controls.Add(btnAddCompany)
        XtraScrollableControl3.Controls.Add(btnVendors)
        XtraScrollableControl3.Controls.Add(txtPrice)
        XtraScrollableControl3.Controls.Add(Label20)
        XtraScrollableControl3.Controls.Add(txtSnaps)
        XtraScrollableControl3.Controls.Add(Label6)
        XtraScrollableControl3.Controls.Add(txtButtons)
        XtraScrollableControl3.Controls.Add(txtHooks)
        XtraScrollableControl3.Controls.Add(txtDescription)
        XtraScrollableControl3.Controls.Add(txtZippers)
        XtraScrollableControl3.Controls.Add(txtSizeRange)
        XtraScrollableControl3.Controls.Add(Label29)
        XtraScrollableControl3.Controls.Add(txtNumber)
        XtraScrollableControl3.Controls.Add(Label28)
        XtraScrollableControl3.Controls.Add(cboVendors)
        XtraScrollableControl3.Controls.Add(Label30)
        XtraScrollableControl3.Controls.Add(Label12)
        XtraScrollableControl3.Controls.Add(Label5)
        XtraScrollableControl3.Controls.Add(txtNotions)
        XtraScrollableControl3.Controls.Add(Label3)
        XtraScrollableControl3.Controls.Add(Label21)
        XtraScrollableControl3.Controls.Add(Label14)
        XtraScrollableControl3.Controls.Add(Label11)
        XtraScrollableControl3.Controls.Add(chkPatternActive)
        XtraScrollableControl3.Controls.Add(Label23)
        XtraScrollableControl3.Controls.Add(cboBodyType)
        XtraScrollableControl3.Controls.Add(Label7)
        XtraScrollableControl3.Controls.Add(cboCategory)
        XtraScrollableControl3.Controls.Add(Label9)
        XtraScrollableControl3.Controls.Add(Label19)
        XtraScrollableControl3.Controls.Add(txtQty2)
        XtraScrollableControl3.Controls.Add(Label18)
        XtraScrollableControl3.Controls.Add(txtQty1)
        XtraScrollableControl3.Controls.Add(Label17)
        XtraScrollableControl3.Controls.Add(txtWidth2)
        XtraScrollableControl3.Controls.Add(Label16)
        XtraScrollableControl3.Controls.Add(txtWidth1)
        XtraScrollableControl3.Controls.Add(Label15)
        XtraScrollableControl3.Controls.Add(txtFabrics)
        XtraScrollableControl3.Controls.Add(Label10)
        XtraScrollableControl3.Controls.Add(cboCompany)
        XtraScrollableControl3.Controls.Add(txtName)
        XtraScrollableControl3.Controls.Add(txtStorage)
        XtraScrollableControl3.Controls.Add(Label13)
        XtraScrollableControl3.Controls.Add(Label2)
        XtraScrollableControl3.Controls.Add(Label4)
        XtraScrollableControl3.Dock = DockStyle.Fill
        XtraScrollableControl3.Location = New Point(2, 28)
        XtraScrollableControl3.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl3.Name = "XtraScrollableControl3"
        XtraScrollableControl3.Size = New Size(432, 693)
        XtraScrollableControl3.TabIndex = 0
        ' 
        ' btnDeleteType
        ' 
        btnDeleteType.Appearance.Font = New Font("Verdana", 8.25F)
        btnDeleteType.Appearance.Options.UseFont = True
        btnDeleteType.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnDeleteType.ImageOptions.Image = CType(resources.GetObject("btnDeleteType.ImageOptions.Image"), Image)
        btnDeleteType.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnDeleteType.Location = New Point(396, 177)
        btnDeleteType.Margin = New Padding(4, 3, 4, 3)
        btnDeleteType.Name = "btnDeleteType"
        btnDeleteType.Size = New Size(28, 28)
        btnDeleteType.TabIndex = 380
        btnDeleteType.ToolTip = "Delete Color Family"
        ' 
        ' btnAddType
        ' 
        btnAddType.Appearance.Font = New Font("Verdana", 8.25F)
        btnAddType.Appearance.Options.UseFont = True
        btnAddType.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnAddType.ImageOptions.Image = CType(resources.GetObject("btnAddType.ImageOptions.Image"), Image)
        btnAddType.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnAddType.Location = New Point(360, 175)
        btnAddType.Margin = New Padding(4, 3, 4, 3)
        btnAddType.Name = "btnAddType"
        btnAddType.Size = New Size(28, 28)
        btnAddType.TabIndex = 379
        btnAddType.ToolTip = "Add Color Family"
        ' 
        ' btnDeleteCategory
        ' 
        btnDeleteCategory.Appearance.Font = New Font("Verdana", 8.25F)
        btnDeleteCategory.Appearance.Options.UseFont = True
        btnDeleteCategory.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnDeleteCategory.ImageOptions.Image = CType(resources.GetObject("btnDeleteCategory.ImageOptions.Image"), Image)
        btnDeleteCategory.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnDeleteCategory.Location = New Point(396, 139)
        btnDeleteCategory.Margin = New Padding(4, 3, 4, 3)
        btnDeleteCategory.Name = "btnDeleteCategory"
        btnDeleteCategory.Size = New Size(28, 28)
        btnDeleteCategory.TabIndex = 378
        btnDeleteCategory.ToolTip = "Delete Category"
        ' 
        ' btnAddCategory
        ' 
        btnAddCategory.Appearance.Font = New Font("Verdana", 8.25F)
        btnAddCategory.Appearance.Options.UseFont = True
        btnAddCategory.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnAddCategory.ImageOptions.Image = CType(resources.GetObject("btnAddCategory.ImageOptions.Image"), Image)
        btnAddCategory.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnAddCategory.Location = New Point(360, 137)
        btnAddCategory.Margin = New Padding(4, 3, 4, 3)
        btnAddCategory.Name = "btnAddCategory"
        btnAddCategory.Size = New Size(28, 28)
        btnAddCategory.TabIndex = 377
        btnAddCategory.ToolTip = "Add Category"
        ' 
        ' btnDeleteCompany
        ' 
        btnDeleteCompany.Appearance.Font = New Font("Verdana", 8.25F)
        btnDeleteCompany.Appearance.Options.UseFont = True
        btnDeleteCompany.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnDeleteCompany.ImageOptions.Image = CType(resources.GetObject("btnDeleteCompany.ImageOptions.Image"), Image)
        btnDeleteCompany.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnDeleteCompany.Location = New Point(396, 104)
        btnDeleteCompany.Margin = New Padding(4, 3, 4, 3)
        btnDeleteCompany.Name = "btnDeleteCompany"
        btnDeleteCompany.Size = New Size(28, 28)
        btnDeleteCompany.TabIndex = 376
        btnDeleteCompany.ToolTip = "Delete Company"
        ' 
        ' btnAddCompany
        ' 
        btnAddCompany.Appearance.Font = New Font("Verdana", 8.25F)
        btnAddCompany.Appearance.Options.UseFont = True
        btnAddCompany.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnAddCompany.ImageOptions.Image = CType(resources.GetObject("btnAddCompany.ImageOptions.Image"), Image)
        btnAddCompany.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnAddCompany.Location = New Point(360, 102)
        btnAddCompany.Margin = New Padding(4, 3, 4, 3)
        btnAddCompany.Name = "btnAddCompany"
        btnAddCompany.Size = New Size(28, 28)
        btnAddCompany.TabIndex = 375
        btnAddCompany.ToolTip = "Add Company"
        ' 
        ' btnVendors
        ' 
        btnVendors.Appearance.Font = New Font("Verdana", 8.25F)
        btnVendors.Appearance.Options.UseFont = True
        btnVendors.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnVendors.ImageOptions.Image = CType(resources.GetObject("btnVendors.ImageOptions.Image"), Image)
        btnVendors.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnVendors.Location = New Point(360, 283)
        btnVendors.Margin = New Padding(4, 3, 4, 3)
        btnVendors.Name = "btnVendors"
        btnVendors.Size = New Size(28, 28)
        btnVendors.TabIndex = 374
        btnVendors.ToolTip = "Show Vendors Screen"
        ' 
        ' txtPrice
        ' 
        txtPrice.CharacterOnly = False
        txtPrice.EnterFocusColor = Color.LemonChiffon
        txtPrice.EnterKey = False
        txtPrice.Font = New Font("Verdana", 9.75F)
        txtPrice.Location = New Point(292, 250)
        txtPrice.Mandatory = False
        txtPrice.MandatoryColor = Color.Empty
        txtPrice.Margin = New Padding(4, 3, 4, 3)
        txtPrice.Name = "txtPrice"
        txtPrice.NumericOnly = False
        txtPrice.ReplaceApostrophe = True
        txtPrice.ReplaceChar = False
        txtPrice.Size = New Size(60, 27)
        txtPrice.TabIndex = 372
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Font = New Font("Verdana", 9.75F)
        Label20.ForeColor = Color.Black
        Label20.Location = New Point(244, 253)
        Label20.Margin = New Padding(4, 0, 4, 0)
        Label20.Name = "Label20"
        Label20.Size = New Size(58, 20)
        Label20.TabIndex = 373
        Label20.Text = "Price:"
        ' 
        ' txtSnaps
        ' 
        txtSnaps.CharacterOnly = False
        txtSnaps.EnterFocusColor = Color.LemonChiffon
        txtSnaps.EnterKey = False
        txtSnaps.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtSnaps.Location = New Point(317, 547)
        txtSnaps.Mandatory = False
        txtSnaps.MandatoryColor = Color.Empty
        txtSnaps.Margin = New Padding(4, 3, 4, 3)
        txtSnaps.Name = "txtSnaps"
        txtSnaps.NumericOnly = False
        txtSnaps.ReplaceApostrophe = True
        txtSnaps.ReplaceChar = False
        txtSnaps.Size = New Size(56, 24)
        txtSnaps.TabIndex = 17
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Verdana", 9.75F)
        Label6.ForeColor = Color.Black
        Label6.Location = New Point(12, 598)
        Label6.Margin = New Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New Size(114, 20)
        Label6.TabIndex = 307
        Label6.Text = "Description:"
        ' 
        ' txtButtons
        ' 
        txtButtons.CharacterOnly = False
        txtButtons.EnterFocusColor = Color.LemonChiffon
        txtButtons.EnterKey = False
        txtButtons.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtButtons.Location = New Point(317, 493)
        txtButtons.Mandatory = False
        txtButtons.MandatoryColor = Color.Empty
        txtButtons.Margin = New Padding(4, 3, 4, 3)
        txtButtons.Name = "txtButtons"
        txtButtons.NumericOnly = False
        txtButtons.ReplaceApostrophe = True
        txtButtons.ReplaceChar = False
        txtButtons.Size = New Size(56, 24)
        txtButtons.TabIndex = 15
        ' 
        ' txtHooks
        ' 
        txtHooks.CharacterOnly = False
        txtHooks.EnterFocusColor = Color.LemonChiffon
        txtHooks.EnterKey = False
        txtHooks.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtHooks.Location = New Point(317, 520)
        txtHooks.Mandatory = False
        txtHooks.MandatoryColor = Color.Empty
        txtHooks.Margin = New Padding(4, 3, 4, 3)
        txtHooks.Name = "txtHooks"
        txtHooks.NumericOnly = False
        txtHooks.ReplaceApostrophe = True
        txtHooks.ReplaceChar = False
        txtHooks.Size = New Size(56, 24)
        txtHooks.TabIndex = 16
        ' 
        ' txtDescription
        ' 
        txtDescription.CharacterOnly = False
        txtDescription.EnterFocusColor = Color.LemonChiffon
        txtDescription.EnterKey = False
        txtDescription.Font = New Font("Verdana", 9.75F)
        txtDescription.Location = New Point(15, 624)
        txtDescription.Mandatory = False
        txtDescription.MandatoryColor = Color.Empty
        txtDescription.Margin = New Padding(4, 3, 4, 3)
        txtDescription.Multiline = True
        txtDescription.Name = "txtDescription"
        txtDescription.NumericOnly = False
        txtDescription.ReplaceApostrophe = True
        txtDescription.ReplaceChar = False
        txtDescription.Size = New Size(354, 63)
        txtDescription.TabIndex = 18
        ' 
        ' txtZippers
        ' 
        txtZippers.CharacterOnly = False
        txtZippers.EnterFocusColor = Color.LemonChiffon
        txtZippers.EnterKey = False
        txtZippers.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtZippers.Location = New Point(317, 466)
        txtZippers.Mandatory = False
        txtZippers.MandatoryColor = Color.Empty
        txtZippers.Margin = New Padding(4, 3, 4, 3)
        txtZippers.Name = "txtZippers"
        txtZippers.NumericOnly = False
        txtZippers.ReplaceApostrophe = True
        txtZippers.ReplaceChar = False
        txtZippers.Size = New Size(56, 24)
        txtZippers.TabIndex = 14
        ' 
        ' txtSizeRange
        ' 
        txtSizeRange.CharacterOnly = False
        txtSizeRange.EnterFocusColor = Color.LemonChiffon
        txtSizeRange.EnterKey = False
        txtSizeRange.Font = New Font("Verdana", 9.75F)
        txtSizeRange.Location = New Point(115, 249)
        txtSizeRange.Mandatory = False
        txtSizeRange.MandatoryColor = Color.Empty
        txtSizeRange.Margin = New Padding(4, 3, 4, 3)
        txtSizeRange.Name = "txtSizeRange"
        txtSizeRange.NumericOnly = False
        txtSizeRange.ReplaceApostrophe = True
        txtSizeRange.ReplaceChar = False
        txtSizeRange.Size = New Size(121, 27)
        txtSizeRange.TabIndex = 6
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Font = New Font("Verdana", 9.75F)
        Label29.ForeColor = Color.Black
        Label29.Location = New Point(6, 252)
        Label29.Margin = New Padding(4, 0, 4, 0)
        Label29.Name = "Label29"
        Label29.Size = New Size(113, 20)
        Label29.TabIndex = 361
        Label29.Text = "Size Range:"
        ' 
        ' txtNumber
        ' 
        txtNumber.CharacterOnly = False
        txtNumber.EnterFocusColor = Color.LemonChiffon
        txtNumber.EnterKey = False
        txtNumber.Font = New Font("Verdana", 9.75F)
        txtNumber.Location = New Point(115, 70)
        txtNumber.Mandatory = False
        txtNumber.MandatoryColor = Color.Empty
        txtNumber.Margin = New Padding(4, 3, 4, 3)
        txtNumber.Name = "txtNumber"
        txtNumber.NumericOnly = False
        txtNumber.ReplaceApostrophe = True
        txtNumber.ReplaceChar = False
        txtNumber.Size = New Size(237, 27)
        txtNumber.TabIndex = 1
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Font = New Font("Verdana", 9.75F)
        Label28.ForeColor = Color.Black
        Label28.Location = New Point(6, 73)
        Label28.Margin = New Padding(4, 0, 4, 0)
        Label28.Name = "Label28"
        Label28.Size = New Size(86, 20)
        Label28.TabIndex = 359
        Label28.Text = "Number:"
        ' 
        ' cboVendors
        ' 
        cboVendors.Location = New Point(114, 286)
        cboVendors.Margin = New Padding(4, 3, 4, 3)
        cboVendors.Name = "cboVendors"
        cboVendors.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboVendors.Properties.Appearance.Options.UseFont = True
        cboVendors.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboVendors.Properties.AppearanceDropDown.Options.UseFont = True
        cboVendors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboVendors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboVendors.Size = New Size(238, 24)
        cboVendors.TabIndex = 7
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Font = New Font("Verdana", 9.75F)
        Label30.ForeColor = Color.Black
        Label30.Location = New Point(246, 550)
        Label30.Margin = New Padding(4, 0, 4, 0)
        Label30.Name = "Label30"
        Label30.Size = New Size(70, 20)
        Label30.TabIndex = 356
        Label30.Text = "Snaps:"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("Verdana", 9.75F)
        Label12.ForeColor = Color.Black
        Label12.Location = New Point(246, 523)
        Label12.Margin = New Padding(4, 0, 4, 0)
        Label12.Name = "Label12"
        Label12.Size = New Size(69, 20)
        Label12.TabIndex = 356
        Label12.Text = "Hooks:"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Verdana", 9.75F)
        Label5.ForeColor = Color.Black
        Label5.Location = New Point(246, 496)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(84, 20)
        Label5.TabIndex = 356
        Label5.Text = "Buttons:"
        ' 
        ' txtNotions
        ' 
        txtNotions.CharacterOnly = False
        txtNotions.EnterFocusColor = Color.LemonChiffon
        txtNotions.EnterKey = False
        txtNotions.Font = New Font("Verdana", 9.75F)
        txtNotions.Location = New Point(15, 494)
        txtNotions.Mandatory = False
        txtNotions.MandatoryColor = Color.Empty
        txtNotions.Margin = New Padding(4, 3, 4, 3)
        txtNotions.Multiline = True
        txtNotions.Name = "txtNotions"
        txtNotions.NumericOnly = False
        txtNotions.ReplaceApostrophe = True
        txtNotions.ReplaceChar = False
        txtNotions.Size = New Size(222, 72)
        txtNotions.TabIndex = 13
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Verdana", 9.75F)
        Label3.ForeColor = Color.Black
        Label3.Location = New Point(12, 469)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(82, 20)
        Label3.TabIndex = 353
        Label3.Text = "Notions:"
        ' 
        ' Label21
        ' 
        Label21.BackColor = Color.Gainsboro
        Label21.Cursor = Cursors.Default
        Label21.Font = New Font("Verdana", 9.75F)
        Label21.ForeColor = SystemColors.ControlText
        Label21.Location = New Point(17, 580)
        Label21.Margin = New Padding(4, 0, 4, 0)
        Label21.Name = "Label21"
        Label21.RightToLeft = RightToLeft.No
        Label21.Size = New Size(350, 2)
        Label21.TabIndex = 347
        ' 
        ' Label14
        ' 
        Label14.BackColor = Color.Gainsboro
        Label14.Cursor = Cursors.Default
        Label14.Font = New Font("Verdana", 9.75F)
        Label14.ForeColor = SystemColors.ControlText
        Label14.Location = New Point(17, 322)
        Label14.Margin = New Padding(4, 0, 4, 0)
        Label14.Name = "Label14"
        Label14.RightToLeft = RightToLeft.No
        Label14.Size = New Size(350, 2)
        Label14.TabIndex = 347
        ' 
        ' Label11
        ' 
        Label11.BackColor = Color.Gainsboro
        Label11.Cursor = Cursors.Default
        Label11.Font = New Font("Verdana", 9.75F)
        Label11.ForeColor = SystemColors.ControlText
        Label11.Location = New Point(12, 453)
        Label11.Margin = New Padding(4, 0, 4, 0)
        Label11.Name = "Label11"
        Label11.RightToLeft = RightToLeft.No
        Label11.Size = New Size(350, 2)
        Label11.TabIndex = 347
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Verdana", 9.75F)
        Label23.ForeColor = Color.Black
        Label23.Location = New Point(8, 289)
        Label23.Margin = New Padding(4, 0, 4, 0)
        Label23.Name = "Label23"
        Label23.Size = New Size(76, 20)
        Label23.TabIndex = 334
        Label23.Text = "Source:"
        ' 
        ' cboBodyType
        ' 
        cboBodyType.Location = New Point(115, 178)
        cboBodyType.Margin = New Padding(4, 3, 4, 3)
        cboBodyType.Name = "cboBodyType"
        cboBodyType.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboBodyType.Properties.Appearance.Options.UseFont = True
        cboBodyType.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        cboBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboBodyType.Size = New Size(237, 24)
        cboBodyType.TabIndex = 4
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Verdana", 9.75F)
        Label7.ForeColor = Color.Black
        Label7.Location = New Point(8, 181)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(116, 20)
        Label7.TabIndex = 345
        Label7.Text = "Body Type*:"
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Font = New Font("Verdana", 9.75F)
        Label19.ForeColor = Color.Black
        Label19.Location = New Point(245, 390)
        Label19.Margin = New Padding(4, 0, 4, 0)
        Label19.Name = "Label19"
        Label19.Size = New Size(68, 20)
        Label19.TabIndex = 327
        Label19.Text = "Width:"
        ' 
        ' txtQty2
        ' 
        txtQty2.CharacterOnly = False
        txtQty2.EnterFocusColor = Color.LemonChiffon
        txtQty2.EnterKey = False
        txtQty2.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtQty2.Location = New Point(317, 414)
        txtQty2.Mandatory = False
        txtQty2.MandatoryColor = Color.Empty
        txtQty2.Margin = New Padding(4, 3, 4, 3)
        txtQty2.Name = "txtQty2"
        txtQty2.NumericOnly = True
        txtQty2.ReplaceApostrophe = True
        txtQty2.ReplaceChar = False
        txtQty2.Size = New Size(56, 24)
        txtQty2.TabIndex = 12
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Font = New Font("Verdana", 9.75F)
        Label18.ForeColor = Color.Black
        Label18.Location = New Point(246, 469)
        Label18.Margin = New Padding(4, 0, 4, 0)
        Label18.Name = "Label18"
        Label18.Size = New Size(82, 20)
        Label18.TabIndex = 325
        Label18.Text = "Zippers:"
        ' 
        ' txtQty1
        ' 
        txtQty1.CharacterOnly = False
        txtQty1.EnterFocusColor = Color.LemonChiffon
        txtQty1.EnterKey = False
        txtQty1.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtQty1.Location = New Point(317, 360)
        txtQty1.Mandatory = False
        txtQty1.MandatoryColor = Color.Empty
        txtQty1.Margin = New Padding(4, 3, 4, 3)
        txtQty1.Name = "txtQty1"
        txtQty1.NumericOnly = True
        txtQty1.ReplaceApostrophe = True
        txtQty1.ReplaceChar = False
        txtQty1.Size = New Size(56, 24)
        txtQty1.TabIndex = 10
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Font = New Font("Verdana", 9.75F)
        Label17.ForeColor = Color.Black
        Label17.Location = New Point(245, 363)
        Label17.Margin = New Padding(4, 0, 4, 0)
        Label17.Name = "Label17"
        Label17.Size = New Size(91, 20)
        Label17.TabIndex = 323
        Label17.Text = "Quantity:"
        ' 
        ' txtWidth2
        ' 
        txtWidth2.CharacterOnly = False
        txtWidth2.EnterFocusColor = Color.LemonChiffon
        txtWidth2.EnterKey = False
        txtWidth2.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtWidth2.Location = New Point(317, 387)
        txtWidth2.Mandatory = False
        txtWidth2.MandatoryColor = Color.Empty
        txtWidth2.Margin = New Padding(4, 3, 4, 3)
        txtWidth2.Name = "txtWidth2"
        txtWidth2.NumericOnly = True
        txtWidth2.ReplaceApostrophe = True
        txtWidth2.ReplaceChar = False
        txtWidth2.Size = New Size(56, 24)
        txtWidth2.TabIndex = 11
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Font = New Font("Verdana", 9.75F)
        Label16.ForeColor = Color.Black
        Label16.Location = New Point(246, 417)
        Label16.Margin = New Padding(4, 0, 4, 0)
        Label16.Name = "Label16"
        Label16.Size = New Size(91, 20)
        Label16.TabIndex = 321
        Label16.Text = "Quantity:"
        ' 
        ' txtWidth1
        ' 
        txtWidth1.CharacterOnly = False
        txtWidth1.EnterFocusColor = Color.LemonChiffon
        txtWidth1.EnterKey = False
        txtWidth1.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtWidth1.Location = New Point(317, 333)
        txtWidth1.Mandatory = False
        txtWidth1.MandatoryColor = Color.Empty
        txtWidth1.Margin = New Padding(4, 3, 4, 3)
        txtWidth1.Name = "txtWidth1"
        txtWidth1.NumericOnly = True
        txtWidth1.ReplaceApostrophe = True
        txtWidth1.ReplaceChar = False
        txtWidth1.Size = New Size(56, 24)
        txtWidth1.TabIndex = 9
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Font = New Font("Verdana", 9.75F)
        Label15.ForeColor = Color.Black
        Label15.Location = New Point(245, 336)
        Label15.Margin = New Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Size = New Size(68, 20)
        Label15.TabIndex = 319
        Label15.Text = "Width:"
        ' 
        ' txtFabrics
        ' 
        txtFabrics.CharacterOnly = False
        txtFabrics.EnterFocusColor = Color.LemonChiffon
        txtFabrics.EnterKey = False
        txtFabrics.Font = New Font("Verdana", 9.75F)
        txtFabrics.Location = New Point(15, 358)
        txtFabrics.Mandatory = False
        txtFabrics.MandatoryColor = Color.Empty
        txtFabrics.Margin = New Padding(4, 3, 4, 3)
        txtFabrics.Multiline = True
        txtFabrics.Name = "txtFabrics"
        txtFabrics.NumericOnly = False
        txtFabrics.ReplaceApostrophe = True
        txtFabrics.ReplaceChar = False
        txtFabrics.Size = New Size(223, 77)
        txtFabrics.TabIndex = 8
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Verdana", 9.75F)
        Label10.ForeColor = Color.Black
        Label10.Location = New Point(12, 333)
        Label10.Margin = New Padding(4, 0, 4, 0)
        Label10.Name = "Label10"
        Label10.Size = New Size(77, 20)
        Label10.TabIndex = 315
        Label10.Text = "Fabrics:"
        ' 
        ' cboCompany
        ' 
        cboCompany.Location = New Point(115, 106)
        cboCompany.Margin = New Padding(4, 3, 4, 3)
        cboCompany.Name = "cboCompany"
        cboCompany.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboCompany.Properties.Appearance.Options.UseFont = True
        cboCompany.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboCompany.Properties.AppearanceDropDown.Options.UseFont = True
        cboCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboCompany.Size = New Size(237, 24)
        cboCompany.TabIndex = 2
        ' 
        ' txtName
        ' 
        txtName.CharacterOnly = False
        txtName.EnterFocusColor = Color.LemonChiffon
        txtName.EnterKey = False
        txtName.Font = New Font("Verdana", 9.75F)
        txtName.Location = New Point(115, 35)
        txtName.Mandatory = False
        txtName.MandatoryColor = Color.Empty
        txtName.Margin = New Padding(4, 3, 4, 3)
        txtName.Name = "txtName"
        txtName.NumericOnly = False
        txtName.ReplaceApostrophe = True
        txtName.ReplaceChar = True
        txtName.Size = New Size(237, 27)
        txtName.TabIndex = 0
        ' 
        ' txtStorage
        ' 
        txtStorage.CharacterOnly = False
        txtStorage.EnterFocusColor = Color.LemonChiffon
        txtStorage.EnterKey = False
        txtStorage.Font = New Font("Verdana", 9.75F)
        txtStorage.Location = New Point(115, 214)
        txtStorage.Mandatory = False
        txtStorage.MandatoryColor = Color.Empty
        txtStorage.Margin = New Padding(4, 3, 4, 3)
        txtStorage.Name = "txtStorage"
        txtStorage.NumericOnly = False
        txtStorage.ReplaceApostrophe = True
        txtStorage.ReplaceChar = False
        txtStorage.Size = New Size(237, 27)
        txtStorage.TabIndex = 5
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Font = New Font("Verdana", 9.75F)
        Label13.ForeColor = Color.Black
        Label13.Location = New Point(8, 38)
        Label13.Margin = New Padding(4, 0, 4, 0)
        Label13.Name = "Label13"
        Label13.Size = New Size(78, 20)
        Label13.TabIndex = 309
        Label13.Text = "Name*:"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Verdana", 9.75F)
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(6, 217)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(84, 20)
        Label2.TabIndex = 305
        Label2.Text = "Storage:"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Verdana", 9.75F)
        Label4.ForeColor = Color.Black
        Label4.Location = New Point(8, 109)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(109, 20)
        Label4.TabIndex = 304
        Label4.Text = "Company*:"
        ' 
        ' tabAll
        ' 
        tabAll.Appearance.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        tabAll.Appearance.Options.UseFont = True
        tabAll.AppearancePage.Header.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        tabAll.AppearancePage.Header.Options.UseFont = True
        tabAll.Location = New Point(894, 33)
        tabAll.Margin = New Padding(4, 3, 4, 3)
        tabAll.Name = "tabAll"
        tabAll.SelectedTabPage = tabFront
        tabAll.Size = New Size(476, 759)
        tabAll.TabIndex = 149
        tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {tabFront, tabBack, tabImage1, tabImage2})
        ' 
        ' tabFront
        ' 
        tabFront.Controls.Add(XtraScrollableControl2)
        tabFront.Margin = New Padding(4, 3, 4, 3)
        tabFront.Name = "tabFront"
        tabFront.Size = New Size(474, 723)
        tabFront.Text = "Front Image"
        ' 
        ' XtraScrollableControl2
        ' 
        XtraScrollableControl2.Appearance.BackColor = Color.White
        XtraScrollableControl2.Appearance.Options.UseBackColor = True
        XtraScrollableControl2.Controls.Add(GroupControl8)
        XtraScrollableControl2.Dock = DockStyle.Fill
        XtraScrollableControl2.Location = New Point(0, 0)
        XtraScrollableControl2.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl2.Name = "XtraScrollableControl2"
        XtraScrollableControl2.Size = New Size(474, 723)
        XtraScrollableControl2.TabIndex = 330
        ' 
        ' GroupControl8
        ' 
        GroupControl8.Appearance.BackColor = Color.White
        GroupControl8.Appearance.Options.UseBackColor = True
        GroupControl8.AppearanceCaption.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl8.AppearanceCaption.Options.UseFont = True
        GroupControl8.Controls.Add(btnPicClear1)
        GroupControl8.Controls.Add(btnPicZoom1)
        GroupControl8.Controls.Add(btnPicOpen1)
        GroupControl8.Controls.Add(picPhoto1)
        GroupControl8.Dock = DockStyle.Fill
        GroupControl8.Location = New Point(0, 0)
        GroupControl8.Margin = New Padding(4, 3, 4, 3)
        GroupControl8.Name = "GroupControl8"
        GroupControl8.Size = New Size(474, 723)
        GroupControl8.TabIndex = 15
        ' 
        ' btnPicClear1
        ' 
        btnPicClear1.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicClear1.Appearance.Options.UseFont = True
        btnPicClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicClear1.ImageOptions.Image = CType(resources.GetObject("btnPicClear1.ImageOptions.Image"), Image)
        btnPicClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicClear1.Location = New Point(354, 18)
        btnPicClear1.Margin = New Padding(4, 3, 4, 3)
        btnPicClear1.Name = "btnPicClear1"
        btnPicClear1.Size = New Size(28, 28)
        btnPicClear1.TabIndex = 362
        btnPicClear1.Tag = "1"
        btnPicClear1.ToolTip = "Clear"
        ' 
        ' btnPicZoom1
        ' 
        btnPicZoom1.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicZoom1.Appearance.Options.UseFont = True
        btnPicZoom1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicZoom1.ImageOptions.Image = CType(resources.GetObject("btnPicZoom1.ImageOptions.Image"), Image)
        btnPicZoom1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicZoom1.Location = New Point(391, 18)
        btnPicZoom1.Margin = New Padding(4, 3, 4, 3)
        btnPicZoom1.Name = "btnPicZoom1"
        btnPicZoom1.Size = New Size(28, 28)
        btnPicZoom1.TabIndex = 361
        btnPicZoom1.Tag = "1"
        btnPicZoom1.ToolTip = "Zoom"
        ' 
        ' btnPicOpen1
        ' 
        btnPicOpen1.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicOpen1.Appearance.Options.UseFont = True
        btnPicOpen1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicOpen1.ImageOptions.Image = CType(resources.GetObject("btnPicOpen1.ImageOptions.Image"), Image)
        btnPicOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicOpen1.Location = New Point(316, 18)
        btnPicOpen1.Margin = New Padding(4, 3, 4, 3)
        btnPicOpen1.Name = "btnPicOpen1"
        btnPicOpen1.Size = New Size(28, 28)
        btnPicOpen1.TabIndex = 363
        btnPicOpen1.Tag = "1"
        btnPicOpen1.ToolTip = "Open"
        ' 
        ' picPhoto1
        ' 
        picPhoto1.ImeMode = ImeMode.NoControl
        picPhoto1.Location = New Point(10, 64)
        picPhoto1.Margin = New Padding(4, 3, 4, 3)
        picPhoto1.Name = "picPhoto1"
        picPhoto1.Size = New Size(422, 648)
        picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
        picPhoto1.TabIndex = 1
        picPhoto1.TabStop = False
        ' 
        ' tabBack
        ' 
        tabBack.Controls.Add(XtraScrollableControl4)
        tabBack.Margin = New Padding(4, 3, 4, 3)
        tabBack.Name = "tabBack"
        tabBack.Size = New Size(474, 723)
        tabBack.Text = "Back Image"
        ' 
        ' XtraScrollableControl4
        ' 
        XtraScrollableControl4.Appearance.BackColor = Color.White
        XtraScrollableControl4.Appearance.Options.UseBackColor = True
        XtraScrollableControl4.Controls.Add(GroupControl6)
        XtraScrollableControl4.Dock = DockStyle.Fill
        XtraScrollableControl4.Location = New Point(0, 0)
        XtraScrollableControl4.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl4.Name = "XtraScrollableControl4"
        XtraScrollableControl4.Size = New Size(474, 723)
        XtraScrollableControl4.TabIndex = 331
        ' 
        ' GroupControl6
        ' 
        GroupControl6.Appearance.BackColor = Color.White
        GroupControl6.Appearance.Options.UseBackColor = True
        GroupControl6.AppearanceCaption.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl6.AppearanceCaption.Options.UseFont = True
        GroupControl6.Controls.Add(btnPicClear2)
        GroupControl6.Controls.Add(btnPicZoom2)
        GroupControl6.Controls.Add(btnPicOpen2)
        GroupControl6.Controls.Add(picPhoto2)
        GroupControl6.Dock = DockStyle.Fill
        GroupControl6.Location = New Point(0, 0)
        GroupControl6.Margin = New Padding(4, 3, 4, 3)
        GroupControl6.Name = "GroupControl6"
        GroupControl6.Size = New Size(474, 723)
        GroupControl6.TabIndex = 16
        ' 
        ' btnPicClear2
        ' 
        btnPicClear2.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicClear2.Appearance.Options.UseFont = True
        btnPicClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicClear2.ImageOptions.Image = CType(resources.GetObject("btnPicClear2.ImageOptions.Image"), Image)
        btnPicClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicClear2.Location = New Point(354, 18)
        btnPicClear2.Margin = New Padding(4, 3, 4, 3)
        btnPicClear2.Name = "btnPicClear2"
        btnPicClear2.Size = New Size(28, 28)
        btnPicClear2.TabIndex = 362
        btnPicClear2.Tag = "2"
        btnPicClear2.ToolTip = "Clear"
        ' 
        ' btnPicZoom2
        ' 
        btnPicZoom2.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicZoom2.Appearance.Options.UseFont = True
        btnPicZoom2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicZoom2.ImageOptions.Image = CType(resources.GetObject("btnPicZoom2.ImageOptions.Image"), Image)
        btnPicZoom2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicZoom2.Location = New Point(391, 18)
        btnPicZoom2.Margin = New Padding(4, 3, 4, 3)
        btnPicZoom2.Name = "btnPicZoom2"
        btnPicZoom2.Size = New Size(28, 28)
        btnPicZoom2.TabIndex = 361
        btnPicZoom2.Tag = "2"
        btnPicZoom2.ToolTip = "Zoom"
        ' 
        ' btnPicOpen2
        ' 
        btnPicOpen2.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicOpen2.Appearance.Options.UseFont = True
        btnPicOpen2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicOpen2.ImageOptions.Image = CType(resources.GetObject("btnPicOpen2.ImageOptions.Image"), Image)
        btnPicOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicOpen2.Location = New Point(316, 18)
        btnPicOpen2.Margin = New Padding(4, 3, 4, 3)
        btnPicOpen2.Name = "btnPicOpen2"
        btnPicOpen2.Size = New Size(28, 28)
        btnPicOpen2.TabIndex = 363
        btnPicOpen2.Tag = "2"
        btnPicOpen2.ToolTip = "Open"
        ' 
        ' picPhoto2
        ' 
        picPhoto2.ImeMode = ImeMode.NoControl
        picPhoto2.Location = New Point(10, 64)
        picPhoto2.Margin = New Padding(4, 3, 4, 3)
        picPhoto2.Name = "picPhoto2"
        picPhoto2.Size = New Size(422, 648)
        picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
        picPhoto2.TabIndex = 86
        picPhoto2.TabStop = False
        ' 
        ' tabImage1
        ' 
        tabImage1.Controls.Add(GroupControl4)
        tabImage1.Name = "tabImage1"
        tabImage1.Size = New Size(474, 723)
        tabImage1.Text = "Image"
        ' 
        ' GroupControl4
        ' 
        GroupControl4.Appearance.BackColor = Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(btnPicClear3)
        GroupControl4.Controls.Add(btnPicZoom3)
        GroupControl4.Controls.Add(btnPicOpen3)
        GroupControl4.Controls.Add(picPhoto3)
        GroupControl4.Dock = DockStyle.Fill
        GroupControl4.Location = New Point(0, 0)
        GroupControl4.Margin = New Padding(4, 3, 4, 3)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New Size(474, 723)
        GroupControl4.TabIndex = 16
        ' 
        ' btnPicClear3
        ' 
        btnPicClear3.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicClear3.Appearance.Options.UseFont = True
        btnPicClear3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicClear3.ImageOptions.Image = CType(resources.GetObject("btnPicClear3.ImageOptions.Image"), Image)
        btnPicClear3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicClear3.Location = New Point(354, 18)
        btnPicClear3.Margin = New Padding(4, 3, 4, 3)
        btnPicClear3.Name = "btnPicClear3"
        btnPicClear3.Size = New Size(28, 28)
        btnPicClear3.TabIndex = 362
        btnPicClear3.Tag = "3"
        btnPicClear3.ToolTip = "Clear"
        ' 
        ' btnPicZoom3
        ' 
        btnPicZoom3.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicZoom3.Appearance.Options.UseFont = True
        btnPicZoom3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicZoom3.ImageOptions.Image = CType(resources.GetObject("btnPicZoom3.ImageOptions.Image"), Image)
        btnPicZoom3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicZoom3.Location = New Point(391, 18)
        btnPicZoom3.Margin = New Padding(4, 3, 4, 3)
        btnPicZoom3.Name = "btnPicZoom3"
        btnPicZoom3.Size = New Size(28, 28)
        btnPicZoom3.TabIndex = 361
        btnPicZoom3.Tag = "3"
        btnPicZoom3.ToolTip = "Zoom"
        ' 
        ' btnPicOpen3
        ' 
        btnPicOpen3.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicOpen3.Appearance.Options.UseFont = True
        btnPicOpen3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicOpen3.ImageOptions.Image = CType(resources.GetObject("btnPicOpen3.ImageOptions.Image"), Image)
        btnPicOpen3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicOpen3.Location = New Point(316, 18)
        btnPicOpen3.Margin = New Padding(4, 3, 4, 3)
        btnPicOpen3.Name = "btnPicOpen3"
        btnPicOpen3.Size = New Size(28, 28)
        btnPicOpen3.TabIndex = 363
        btnPicOpen3.Tag = "3"
        btnPicOpen3.ToolTip = "Open"
        ' 
        ' picPhoto3
        ' 
        picPhoto3.ImeMode = ImeMode.NoControl
        picPhoto3.Location = New Point(10, 64)
        picPhoto3.Margin = New Padding(4, 3, 4, 3)
        picPhoto3.Name = "picPhoto3"
        picPhoto3.Size = New Size(422, 648)
        picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
        picPhoto3.TabIndex = 1
        picPhoto3.TabStop = False
        ' 
        ' tabImage2
        ' 
        tabImage2.Controls.Add(GroupControl5)
        tabImage2.Name = "tabImage2"
        tabImage2.Size = New Size(474, 723)
        tabImage2.Text = "Image"
        ' 
        ' GroupControl5
        ' 
        GroupControl5.Appearance.BackColor = Color.White
        GroupControl5.Appearance.Options.UseBackColor = True
        GroupControl5.AppearanceCaption.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl5.AppearanceCaption.Options.UseFont = True
        GroupControl5.Controls.Add(btnPicClear4)
        GroupControl5.Controls.Add(btnPicZoom4)
        GroupControl5.Controls.Add(btnPicOpen4)
        GroupControl5.Controls.Add(picPhoto4)
        GroupControl5.Dock = DockStyle.Fill
        GroupControl5.Location = New Point(0, 0)
        GroupControl5.Margin = New Padding(4, 3, 4, 3)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New Size(474, 723)
        GroupControl5.TabIndex = 16
        ' 
        ' btnPicClear4
        ' 
        btnPicClear4.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicClear4.Appearance.Options.UseFont = True
        btnPicClear4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicClear4.ImageOptions.Image = CType(resources.GetObject("btnPicClear4.ImageOptions.Image"), Image)
        btnPicClear4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicClear4.Location = New Point(354, 18)
        btnPicClear4.Margin = New Padding(4, 3, 4, 3)
        btnPicClear4.Name = "btnPicClear4"
        btnPicClear4.Size = New Size(28, 28)
        btnPicClear4.TabIndex = 362
        btnPicClear4.Tag = "4"
        btnPicClear4.ToolTip = "Clear"
        ' 
        ' btnPicZoom4
        ' 
        btnPicZoom4.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicZoom4.Appearance.Options.UseFont = True
        btnPicZoom4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicZoom4.ImageOptions.Image = CType(resources.GetObject("btnPicZoom4.ImageOptions.Image"), Image)
        btnPicZoom4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicZoom4.Location = New Point(391, 18)
        btnPicZoom4.Margin = New Padding(4, 3, 4, 3)
        btnPicZoom4.Name = "btnPicZoom4"
        btnPicZoom4.Size = New Size(28, 28)
        btnPicZoom4.TabIndex = 361
        btnPicZoom4.Tag = "4"
        btnPicZoom4.ToolTip = "Zoom"
        ' 
        ' btnPicOpen4
        ' 
        btnPicOpen4.Appearance.Font = New Font("Verdana", 8.25F)
        btnPicOpen4.Appearance.Options.UseFont = True
        btnPicOpen4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPicOpen4.ImageOptions.Image = CType(resources.GetObject("btnPicOpen4.ImageOptions.Image"), Image)
        btnPicOpen4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPicOpen4.Location = New Point(316, 18)
        btnPicOpen4.Margin = New Padding(4, 3, 4, 3)
        btnPicOpen4.Name = "btnPicOpen4"
        btnPicOpen4.Size = New Size(28, 28)
        btnPicOpen4.TabIndex = 363
        btnPicOpen4.Tag = "4"
        btnPicOpen4.ToolTip = "Open"
        ' 
        ' picPhoto4
        ' 
        picPhoto4.ImeMode = ImeMode.NoControl
        picPhoto4.Location = New Point(10, 64)
        picPhoto4.Margin = New Padding(4, 3, 4, 3)
        picPhoto4.Name = "picPhoto4"
        picPhoto4.Size = New Size(422, 648)
        picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
        picPhoto4.TabIndex = 1
        picPhoto4.TabStop = False
        ' 
        ' lblChart
        ' 
        lblChart.Appearance.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblChart.Appearance.Options.UseFont = True
        lblChart.Location = New Point(11, 7)
        lblChart.Name = "lblChart"
        lblChart.Size = New Size(74, 13)
        lblChart.TabIndex = 2
        lblChart.Text = "Chart Name:"
        ' 
        ' GroupControl3
        ' 
        GroupControl3.Appearance.BackColor = Color.White
        GroupControl3.Appearance.Font = New Font("Verdana", 8.25F)
        GroupControl3.Appearance.Options.UseBackColor = True
        GroupControl3.Appearance.Options.UseFont = True
        GroupControl3.AppearanceCaption.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl3.AppearanceCaption.Options.UseFont = True
        GroupControl3.Controls.Add(XtraScrollableControl1)
        GroupControl3.Location = New Point(13, 22)
        GroupControl3.Margin = New Padding(4, 3, 4, 3)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New Size(402, 167)
        GroupControl3.TabIndex = 342
        GroupControl3.Text = "Select Patterns to Show"
        ' 
        ' XtraScrollableControl1
        ' 
        XtraScrollableControl1.Appearance.BackColor = Color.White
        XtraScrollableControl1.Appearance.Options.UseBackColor = True
        XtraScrollableControl1.Controls.Add(cboShowBodyType)
        XtraScrollableControl1.Controls.Add(Label27)
        XtraScrollableControl1.Controls.Add(cboShowCategory)
        XtraScrollableControl1.Controls.Add(Label1)
        XtraScrollableControl1.Controls.Add(cboShowCompany)
        XtraScrollableControl1.Controls.Add(Label25)
        XtraScrollableControl1.Controls.Add(cboShowView)
        XtraScrollableControl1.Controls.Add(Label8)
        XtraScrollableControl1.Dock = DockStyle.Fill
        XtraScrollableControl1.Location = New Point(2, 28)
        XtraScrollableControl1.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl1.Name = "XtraScrollableControl1"
        XtraScrollableControl1.Size = New Size(398, 137)
        XtraScrollableControl1.TabIndex = 0
        ' 
        ' cboShowBodyType
        ' 
        cboShowBodyType.EditValue = ""
        cboShowBodyType.Location = New Point(120, 95)
        cboShowBodyType.Margin = New Padding(4, 3, 4, 3)
        cboShowBodyType.Name = "cboShowBodyType"
        cboShowBodyType.Properties.Appearance.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboShowBodyType.Properties.Appearance.Options.UseFont = True
        cboShowBodyType.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowBodyType.Size = New Size(269, 24)
        cboShowBodyType.TabIndex = 355
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label27.ForeColor = Color.Black
        Label27.Location = New Point(11, 96)
        Label27.Margin = New Padding(4, 0, 4, 0)
        Label27.Name = "Label27"
        Label27.Size = New Size(105, 20)
        Label27.TabIndex = 354
        Label27.Text = "Body Type:"
        ' 
        ' cboShowCategory
        ' 
        cboShowCategory.EditValue = ""
        cboShowCategory.Location = New Point(120, 66)
        cboShowCategory.Margin = New Padding(4, 3, 4, 3)
        cboShowCategory.Name = "cboShowCategory"
        cboShowCategory.Properties.Appearance.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboShowCategory.Properties.Appearance.Options.UseFont = True
        cboShowCategory.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowCategory.Size = New Size(269, 24)
        cboShowCategory.TabIndex = 353
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.Black
        Label1.Location = New Point(11, 67)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(94, 20)
        Label1.TabIndex = 352
        Label1.Text = "Category:"
        ' 
        ' cboShowCompany
        ' 
        cboShowCompany.EditValue = ""
        cboShowCompany.Location = New Point(120, 37)
        cboShowCompany.Margin = New Padding(4, 3, 4, 3)
        cboShowCompany.Name = "cboShowCompany"
        cboShowCompany.Properties.Appearance.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboShowCompany.Properties.Appearance.Options.UseFont = True
        cboShowCompany.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowCompany.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowCompany.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowCompany.Size = New Size(269, 24)
        cboShowCompany.TabIndex = 351
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label25.ForeColor = Color.Black
        Label25.Location = New Point(11, 38)
        Label25.Margin = New Padding(4, 0, 4, 0)
        Label25.Name = "Label25"
        Label25.Size = New Size(98, 20)
        Label25.TabIndex = 350
        Label25.Text = "Company:"
        ' 
        ' cboShowView
        ' 
        cboShowView.EditValue = ""
        cboShowView.Location = New Point(120, 7)
        cboShowView.Margin = New Padding(4, 3, 4, 3)
        cboShowView.Name = "cboShowView"
        cboShowView.Properties.Appearance.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboShowView.Properties.Appearance.Options.UseFont = True
        cboShowView.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowView.Size = New Size(269, 24)
        cboShowView.TabIndex = 349
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Verdana", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.Black
        Label8.Location = New Point(10, 8)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(58, 20)
        Label8.TabIndex = 348
        Label8.Text = "View:"
        ' 
        ' GroupControl1
        ' 
        GroupControl1.Appearance.BackColor = Color.White
        GroupControl1.Appearance.Font = New Font("Verdana", 8.25F)
        GroupControl1.Appearance.Options.UseBackColor = True
        GroupControl1.Appearance.Options.UseFont = True
        GroupControl1.AppearanceCaption.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl1.AppearanceCaption.Options.UseFont = True
        GroupControl1.Controls.Add(XtraScrollableControl5)
        GroupControl1.Controls.Add(chkExpand)
        GroupControl1.Location = New Point(13, 204)
        GroupControl1.Margin = New Padding(4, 3, 4, 3)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New Size(402, 588)
        GroupControl1.TabIndex = 341
        GroupControl1.Text = "Patterns"
        ' 
        ' XtraScrollableControl5
        ' 
        XtraScrollableControl5.Appearance.BackColor = Color.White
        XtraScrollableControl5.Appearance.Options.UseBackColor = True
        XtraScrollableControl5.Controls.Add(tvPatterns)
        XtraScrollableControl5.Dock = DockStyle.Fill
        XtraScrollableControl5.Location = New Point(2, 28)
        XtraScrollableControl5.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl5.Name = "XtraScrollableControl5"
        XtraScrollableControl5.Size = New Size(398, 558)
        XtraScrollableControl5.TabIndex = 0
        ' 
        ' XtraTabControl1
        ' 
        XtraTabControl1.Appearance.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        XtraTabControl1.Appearance.Options.UseFont = True
        XtraTabControl1.AppearancePage.Header.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        XtraTabControl1.Location = New Point(434, 33)
        XtraTabControl1.Margin = New Padding(4, 3, 4, 3)
        XtraTabControl1.Name = "XtraTabControl1"
        XtraTabControl1.SelectedTabPage = tabDetails
        XtraTabControl1.Size = New Size(438, 759)
        XtraTabControl1.TabIndex = 344
        XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {tabDetails, tabNotes})
        ' 
        ' tabDetails
        ' 
        tabDetails.Controls.Add(XtraScrollableControl7)
        tabDetails.Margin = New Padding(4, 3, 4, 3)
        tabDetails.Name = "tabDetails"
        tabDetails.Size = New Size(436, 723)
        tabDetails.Text = "Details"
        ' 
        ' XtraScrollableControl7
        ' 
        XtraScrollableControl7.Appearance.BackColor = Color.White
        XtraScrollableControl7.Appearance.Options.UseBackColor = True
        XtraScrollableControl7.Controls.Add(GroupControl9)
        XtraScrollableControl7.Dock = DockStyle.Fill
        XtraScrollableControl7.Location = New Point(0, 0)
        XtraScrollableControl7.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl7.Name = "XtraScrollableControl7"
        XtraScrollableControl7.Size = New Size(436, 723)
        XtraScrollableControl7.TabIndex = 330
        ' 
        ' GroupControl9
        ' 
        GroupControl9.Appearance.BackColor = Color.White
        GroupControl9.Appearance.Options.UseBackColor = True
        GroupControl9.AppearanceCaption.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupControl9.AppearanceCaption.Options.UseFont = True
        GroupControl9.Controls.Add(XtraScrollableControl3)
        GroupControl9.Dock = DockStyle.Fill
        GroupControl9.Location = New Point(0, 0)
        GroupControl9.Margin = New Padding(4, 3, 4, 3)
        GroupControl9.Name = "GroupControl9"
        GroupControl9.Size = New Size(436, 723)
        GroupControl9.TabIndex = 15
        ' 
        ' tabNotes
        ' 
        tabNotes.Controls.Add(XtraScrollableControl8)
        tabNotes.Margin = New Padding(4, 3, 4, 3)
        tabNotes.Name = "tabNotes"
        tabNotes.Size = New Size(436, 723)
        tabNotes.Text = "Notes"
        ' 
        ' XtraScrollableControl8
        ' 
        XtraScrollableControl8.Appearance.BackColor = Color.White
        XtraScrollableControl8.Appearance.Options.UseBackColor = True
        XtraScrollableControl8.Controls.Add(XtraScrollableControl9)
        XtraScrollableControl8.Dock = DockStyle.Fill
        XtraScrollableControl8.Location = New Point(0, 0)
        XtraScrollableControl8.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl8.Name = "XtraScrollableControl8"
        XtraScrollableControl8.Size = New Size(436, 723)
        XtraScrollableControl8.TabIndex = 331
        ' 
        ' XtraScrollableControl9
        ' 
        XtraScrollableControl9.Controls.Add(btnClearNotes)
        XtraScrollableControl9.Controls.Add(btnPaste)
        XtraScrollableControl9.Controls.Add(btnCopyNotes)
        XtraScrollableControl9.Controls.Add(rtfNotes)
        XtraScrollableControl9.Dock = DockStyle.Fill
        XtraScrollableControl9.Location = New Point(0, 0)
        XtraScrollableControl9.Name = "XtraScrollableControl9"
        XtraScrollableControl9.Size = New Size(436, 723)
        XtraScrollableControl9.TabIndex = 0
        ' 
        ' btnClearNotes
        ' 
        btnClearNotes.Appearance.Font = New Font("Verdana", 8.25F)
        btnClearNotes.Appearance.Options.UseFont = True
        btnClearNotes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnClearNotes.ImageOptions.Image = CType(resources.GetObject("btnClearNotes.ImageOptions.Image"), Image)
        btnClearNotes.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnClearNotes.Location = New Point(362, 12)
        btnClearNotes.Margin = New Padding(4, 3, 4, 3)
        btnClearNotes.Name = "btnClearNotes"
        btnClearNotes.Size = New Size(35, 35)
        btnClearNotes.TabIndex = 365
        btnClearNotes.ToolTip = "Clear"
        ' 
        ' btnPaste
        ' 
        btnPaste.Appearance.Font = New Font("Verdana", 8.25F)
        btnPaste.Appearance.Options.UseFont = True
        btnPaste.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnPaste.ImageOptions.Image = CType(resources.GetObject("btnPaste.ImageOptions.Image"), Image)
        btnPaste.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnPaste.Location = New Point(316, 12)
        btnPaste.Margin = New Padding(4, 3, 4, 3)
        btnPaste.Name = "btnPaste"
        btnPaste.Size = New Size(35, 35)
        btnPaste.TabIndex = 364
        btnPaste.ToolTip = "Paste"
        ' 
        ' btnCopyNotes
        ' 
        btnCopyNotes.Appearance.Font = New Font("Verdana", 8.25F)
        btnCopyNotes.Appearance.Options.UseFont = True
        btnCopyNotes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        btnCopyNotes.ImageOptions.Image = CType(resources.GetObject("btnCopyNotes.ImageOptions.Image"), Image)
        btnCopyNotes.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        btnCopyNotes.Location = New Point(271, 12)
        btnCopyNotes.Margin = New Padding(4, 3, 4, 3)
        btnCopyNotes.Name = "btnCopyNotes"
        btnCopyNotes.Size = New Size(35, 35)
        btnCopyNotes.TabIndex = 366
        btnCopyNotes.ToolTip = "Copy"
        ' 
        ' rtfNotes
        ' 
        rtfNotes.BackColor = Color.White
        rtfNotes.Font = New Font("Verdana", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        rtfNotes.Location = New Point(13, 62)
        rtfNotes.Name = "rtfNotes"
        rtfNotes.Size = New Size(405, 646)
        rtfNotes.TabIndex = 112
        rtfNotes.Text = ""
        ' 
        ' cboConstruction
        ' 
        cboConstruction.Location = New Point(85, 83)
        cboConstruction.Margin = New Padding(4, 3, 4, 3)
        cboConstruction.Name = "cboConstruction"
        cboConstruction.Properties.Appearance.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboConstruction.Properties.Appearance.Options.UseFont = True
        cboConstruction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboConstruction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboConstruction.Size = New Size(237, 24)
        cboConstruction.TabIndex = 312
        ' 
        ' XtraScrollableControl6
        ' 
        XtraScrollableControl6.Controls.Add(GroupControl3)
        XtraScrollableControl6.Controls.Add(tabAll)
        XtraScrollableControl6.Controls.Add(GroupControl1)
        XtraScrollableControl6.Controls.Add(XtraTabControl1)
        XtraScrollableControl6.Dock = DockStyle.Fill
        XtraScrollableControl6.Location = New Point(0, 0)
        XtraScrollableControl6.Name = "XtraScrollableControl6"
        XtraScrollableControl6.Size = New Size(2025, 989)
        XtraScrollableControl6.TabIndex = 345
        ' 
        ' BarManager1
        ' 
        BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Help})
        BarManager1.Controller = BarAndDockingController1
        BarManager1.DockControls.Add(barDockControlTop)
        BarManager1.DockControls.Add(barDockControlBottom)
        BarManager1.DockControls.Add(barDockControlLeft)
        BarManager1.DockControls.Add(barDockControlRight)
        BarManager1.Form = Me
        BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {btnOpen, btnNew, btnDelete, btnSave, btnHelp, btnDone, btnPrint, mnuPrint, btnPrintAll, btnBlankReport})
        BarManager1.MaxItemId = 20
        ' 
        ' Help
        ' 
        Help.BarAppearance.Normal.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Help.BarAppearance.Normal.Options.UseFont = True
        Help.BarName = "Tools"
        Help.DockCol = 0
        Help.DockRow = 0
        Help.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Help.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnNew, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, mnuPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Help.OptionsBar.AllowQuickCustomization = False
        Help.OptionsBar.DrawDragBorder = False
        Help.OptionsBar.UseWholeRow = True
        Help.Text = "Tools"
        ' 
        ' btnNew
        ' 
        btnNew.Caption = "New"
        btnNew.Id = 1
        btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), Image)
        btnNew.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnNew.ItemAppearance.Normal.Options.UseFont = True
        btnNew.Name = "btnNew"
        ' 
        ' btnOpen
        ' 
        btnOpen.Caption = "Open"
        btnOpen.Id = 0
        btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), Image)
        btnOpen.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnOpen.ItemAppearance.Normal.Options.UseFont = True
        btnOpen.Name = "btnOpen"
        ' 
        ' btnSave
        ' 
        btnSave.Caption = "Save"
        btnSave.Id = 3
        btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), Image)
        btnSave.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnSave.ItemAppearance.Normal.Options.UseFont = True
        btnSave.Name = "btnSave"
        ' 
        ' btnDelete
        ' 
        btnDelete.Caption = "Delete"
        btnDelete.Id = 2
        btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), Image)
        btnDelete.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnDelete.ItemAppearance.Normal.Options.UseFont = True
        btnDelete.Name = "btnDelete"
        ' 
        ' mnuPrint
        ' 
        mnuPrint.Caption = "Print"
        mnuPrint.Id = 13
        mnuPrint.ImageOptions.Image = CType(resources.GetObject("mnuPrint.ImageOptions.Image"), Image)
        mnuPrint.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        mnuPrint.ItemAppearance.Normal.Options.UseFont = True
        mnuPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(btnPrint), New DevExpress.XtraBars.LinkPersistInfo(btnPrintAll), New DevExpress.XtraBars.LinkPersistInfo(btnBlankReport)})
        mnuPrint.Name = "mnuPrint"
        ' 
        ' btnPrint
        ' 
        btnPrint.Caption = "Selected Pattern"
        btnPrint.Id = 9
        btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), Image)
        btnPrint.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnPrint.ItemAppearance.Normal.Options.UseFont = True
        btnPrint.Name = "btnPrint"
        ' 
        ' btnPrintAll
        ' 
        btnPrintAll.Caption = "Selected Views"
        btnPrintAll.Id = 17
        btnPrintAll.ImageOptions.Image = CType(resources.GetObject("btnPrintAll.ImageOptions.Image"), Image)
        btnPrintAll.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnPrintAll.ItemAppearance.Normal.Options.UseFont = True
        btnPrintAll.Name = "btnPrintAll"
        ' 
        ' btnBlankReport
        ' 
        btnBlankReport.Caption = "Print Blank Report"
        btnBlankReport.Id = 18
        btnBlankReport.ImageOptions.Image = CType(resources.GetObject("btnBlankReport.ImageOptions.Image"), Image)
        btnBlankReport.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnBlankReport.ItemAppearance.Normal.Options.UseFont = True
        btnBlankReport.Name = "btnBlankReport"
        ' 
        ' btnHelp
        ' 
        btnHelp.Caption = "Help"
        btnHelp.Id = 6
        btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), Image)
        btnHelp.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnHelp.ItemAppearance.Normal.Options.UseFont = True
        btnHelp.Name = "btnHelp"
        ' 
        ' btnDone
        ' 
        btnDone.Caption = "Done"
        btnDone.Id = 7
        btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), Image)
        btnDone.ItemAppearance.Normal.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnDone.ItemAppearance.Normal.Options.UseFont = True
        btnDone.Name = "btnDone"
        ' 
        ' barDockControlTop
        ' 
        barDockControlTop.CausesValidation = False
        barDockControlTop.Dock = DockStyle.Top
        barDockControlTop.Location = New Point(0, 0)
        barDockControlTop.Manager = BarManager1
        barDockControlTop.Margin = New Padding(4, 3, 4, 3)
        barDockControlTop.Size = New Size(2027, 50)
        ' 
        ' barDockControlBottom
        ' 
        barDockControlBottom.CausesValidation = False
        barDockControlBottom.Dock = DockStyle.Bottom
        barDockControlBottom.Location = New Point(0, 1075)
        barDockControlBottom.Manager = BarManager1
        barDockControlBottom.Margin = New Padding(4, 3, 4, 3)
        barDockControlBottom.Size = New Size(2027, 0)
        ' 
        ' barDockControlLeft
        ' 
        barDockControlLeft.CausesValidation = False
        barDockControlLeft.Dock = DockStyle.Left
        barDockControlLeft.Location = New Point(0, 50)
        barDockControlLeft.Manager = BarManager1
        barDockControlLeft.Margin = New Padding(4, 3, 4, 3)
        barDockControlLeft.Size = New Size(0, 1025)
        ' 
        ' barDockControlRight
        ' 
        barDockControlRight.CausesValidation = False
        barDockControlRight.Dock = DockStyle.Right
        barDockControlRight.Location = New Point(2027, 50)
        barDockControlRight.Manager = BarManager1
        barDockControlRight.Margin = New Padding(4, 3, 4, 3)
        barDockControlRight.Size = New Size(0, 1025)
        ' 
        ' tabMain
        ' 
        tabMain.Appearance.Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        tabMain.Appearance.Options.UseFont = True
        tabMain.AppearancePage.Header.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        tabMain.AppearancePage.Header.Options.UseFont = True
        tabMain.Dock = DockStyle.Fill
        tabMain.Location = New Point(0, 50)
        tabMain.Margin = New Padding(4, 3, 4, 3)
        tabMain.Name = "tabMain"
        tabMain.SelectedTabPage = XtraTabPage1
        tabMain.Size = New Size(2027, 1025)
        tabMain.TabIndex = 375
        tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {XtraTabPage1, tabSummary})
        ' 
        ' XtraTabPage1
        ' 
        XtraTabPage1.Controls.Add(XtraScrollableControl6)
        XtraTabPage1.Margin = New Padding(4, 3, 4, 3)
        XtraTabPage1.Name = "XtraTabPage1"
        XtraTabPage1.Size = New Size(2025, 989)
        XtraTabPage1.Text = "Details"
        ' 
        ' tabSummary
        ' 
        tabSummary.Controls.Add(XtraScrollableControl10)
        tabSummary.Margin = New Padding(4, 3, 4, 3)
        tabSummary.Name = "tabSummary"
        tabSummary.Size = New Size(2025, 989)
        tabSummary.Text = "Summary"
        ' 
        ' XtraScrollableControl10
        ' 
        XtraScrollableControl10.Appearance.BackColor = Color.White
        XtraScrollableControl10.Appearance.Options.UseBackColor = True
        XtraScrollableControl10.Controls.Add(webPrint)
        XtraScrollableControl10.Dock = DockStyle.Fill
        XtraScrollableControl10.Location = New Point(0, 0)
        XtraScrollableControl10.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl10.Name = "XtraScrollableControl10"
        XtraScrollableControl10.Size = New Size(2025, 989)
        XtraScrollableControl10.TabIndex = 331
        ' 
        ' webPrint
        ' 
        webPrint.Location = New Point(11, 3)
        webPrint.MinimumSize = New Size(20, 20)
        webPrint.Name = "webPrint"
        webPrint.Size = New Size(900, 787)
        webPrint.TabIndex = 351
        ' 
        ' CD1
        ' 
        CD1.FileName = "OpenFileDialog1"
        ' 
        ' frmPatterns
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        Appearance.Options.UseFont = True
        AutoScaleDimensions = New SizeF(9F, 17F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(2027, 1075)
        ControlBox = False
        Controls.Add(tabMain)
        Controls.Add(barDockControlLeft)
        Controls.Add(barDockControlRight)
        Controls.Add(barDockControlBottom)
        Controls.Add(barDockControlTop)
        Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Margin = New Padding(4, 3, 4, 3)
        MinimizeBox = False
        Name = "frmPatterns"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Patterns"
        WindowState = FormWindowState.Maximized
        CType(BarAndDockingController1, ComponentModel.ISupportInitialize).EndInit()
        CType(cboCategory.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkExpand.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkPatternActive.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraScrollableControl3.ResumeLayout(False)
        XtraScrollableControl3.PerformLayout()
        CType(cboVendors.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboBodyType.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboCompany.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(tabAll, ComponentModel.ISupportInitialize).EndInit()
        tabAll.ResumeLayout(False)
        tabFront.ResumeLayout(False)
        XtraScrollableControl2.ResumeLayout(False)
        CType(GroupControl8, ComponentModel.ISupportInitialize).EndInit()
        GroupControl8.ResumeLayout(False)
        CType(picPhoto1, ComponentModel.ISupportInitialize).EndInit()
        tabBack.ResumeLayout(False)
        XtraScrollableControl4.ResumeLayout(False)
        CType(GroupControl6, ComponentModel.ISupportInitialize).EndInit()
        GroupControl6.ResumeLayout(False)
        CType(picPhoto2, ComponentModel.ISupportInitialize).EndInit()
        tabImage1.ResumeLayout(False)
        CType(GroupControl4, ComponentModel.ISupportInitialize).EndInit()
        GroupControl4.ResumeLayout(False)
        CType(picPhoto3, ComponentModel.ISupportInitialize).EndInit()
        tabImage2.ResumeLayout(False)
        CType(GroupControl5, ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        CType(picPhoto4, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl3, ComponentModel.ISupportInitialize).EndInit()
        GroupControl3.ResumeLayout(False)
        XtraScrollableControl1.ResumeLayout(False)
        XtraScrollableControl1.PerformLayout()
        CType(cboShowBodyType.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowCategory.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowCompany.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowView.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl1, ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        XtraScrollableControl5.ResumeLayout(False)
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).EndInit()
        XtraTabControl1.ResumeLayout(False)
        tabDetails.ResumeLayout(False)
        XtraScrollableControl7.ResumeLayout(False)
        CType(GroupControl9, ComponentModel.ISupportInitialize).EndInit()
        GroupControl9.ResumeLayout(False)
        tabNotes.ResumeLayout(False)
        XtraScrollableControl8.ResumeLayout(False)
        XtraScrollableControl9.ResumeLayout(False)
        CType(cboConstruction.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraScrollableControl6.ResumeLayout(False)
        CType(BarManager1, ComponentModel.ISupportInitialize).EndInit()
        CType(tabMain, ComponentModel.ISupportInitialize).EndInit()
        tabMain.ResumeLayout(False)
        XtraTabPage1.ResumeLayout(False)
        tabSummary.ResumeLayout(False)
        XtraScrollableControl10.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()

    End Sub

End Class
