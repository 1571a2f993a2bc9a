<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelp))
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabCenter = New DevExpress.XtraTab.XtraTabPage()
        Me.webCenter = New System.Windows.Forms.WebBrowser()
        Me.tabHelpIndex = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.webIndex = New System.Windows.Forms.WebBrowser()
        Me.tvIndex = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnEUlA = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemSearchControl1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.btnPrintHandbook = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabCenter.SuspendLayout()
        Me.tabHelpIndex.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.Appearance.BackColor = System.Drawing.Color.White
        Me.tabAll.Appearance.Options.UseBackColor = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(5, 35)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(5)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabCenter
        Me.tabAll.Size = New System.Drawing.Size(1316, 675)
        Me.tabAll.TabIndex = 23
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabCenter, Me.tabHelpIndex})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabCenter
        '
        Me.tabCenter.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabCenter.Appearance.Header.Options.UseFont = True
        Me.tabCenter.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabCenter.Appearance.HeaderActive.Options.UseFont = True
        Me.tabCenter.Controls.Add(Me.webCenter)
        Me.tabCenter.ImageOptions.Image = CType(resources.GetObject("tabCenter.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCenter.Name = "tabCenter"
        Me.tabCenter.Size = New System.Drawing.Size(1314, 629)
        Me.tabCenter.Text = "Help Center"
        '
        'webCenter
        '
        Me.webCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCenter.IsWebBrowserContextMenuEnabled = False
        Me.webCenter.Location = New System.Drawing.Point(0, 0)
        Me.webCenter.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webCenter.Name = "webCenter"
        Me.webCenter.ScriptErrorsSuppressed = True
        Me.webCenter.Size = New System.Drawing.Size(1314, 629)
        Me.webCenter.TabIndex = 331
        '
        'tabHelpIndex
        '
        Me.tabHelpIndex.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabHelpIndex.Appearance.Header.Options.UseFont = True
        Me.tabHelpIndex.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabHelpIndex.Appearance.HeaderActive.Options.UseFont = True
        Me.tabHelpIndex.Controls.Add(Me.TableLayoutPanel4)
        Me.tabHelpIndex.ImageOptions.Image = CType(resources.GetObject("tabHelpIndex.ImageOptions.Image"), System.Drawing.Image)
        Me.tabHelpIndex.Name = "tabHelpIndex"
        Me.tabHelpIndex.Size = New System.Drawing.Size(1314, 629)
        Me.tabHelpIndex.Text = "Index"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 315.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.webIndex, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.tvIndex, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1314, 629)
        Me.TableLayoutPanel4.TabIndex = 332
        '
        'webIndex
        '
        Me.webIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webIndex.IsWebBrowserContextMenuEnabled = False
        Me.webIndex.Location = New System.Drawing.Point(318, 3)
        Me.webIndex.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webIndex.Name = "webIndex"
        Me.webIndex.ScriptErrorsSuppressed = True
        Me.webIndex.Size = New System.Drawing.Size(993, 623)
        Me.webIndex.TabIndex = 331
        '
        'tvIndex
        '
        Me.tvIndex.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvIndex.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvIndex.ImageIndex = 0
        Me.tvIndex.ImageList = Me.ImageList1
        Me.tvIndex.Location = New System.Drawing.Point(15, 15)
        Me.tvIndex.Margin = New System.Windows.Forms.Padding(15)
        Me.tvIndex.Name = "tvIndex"
        Me.tvIndex.SelectedImageIndex = 0
        Me.tvIndex.Size = New System.Drawing.Size(285, 599)
        Me.tvIndex.TabIndex = 330
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Color1.png")
        Me.ImageList1.Images.SetKeyName(1, "Color2.png")
        Me.ImageList1.Images.SetKeyName(2, "Color3.png")
        Me.ImageList1.Images.SetKeyName(3, "Color4.png")
        Me.ImageList1.Images.SetKeyName(4, "Color5.png")
        Me.ImageList1.Images.SetKeyName(5, "Color6.png")
        Me.ImageList1.Images.SetKeyName(6, "Video_16x16.png")
        Me.ImageList1.Images.SetKeyName(7, "Video_16x16.png")
        Me.ImageList1.Images.SetKeyName(8, "Wizard_16x16.png")
        Me.ImageList1.Images.SetKeyName(9, "ChartsShowLegend_16x16.png")
        Me.ImageList1.Images.SetKeyName(10, "Design_16x16.png")
        Me.ImageList1.Images.SetKeyName(11, "PreviewChart_16x16.png")
        Me.ImageList1.Images.SetKeyName(12, "ShowProduct_16x16.png")
        Me.ImageList1.Images.SetKeyName(13, "Wiki16.png")
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbDone, Me.lblScreen, Me.btnEUlA})
        Me.barTools.MaxItemId = 22
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemSearchControl1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEUlA, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Help"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnEUlA
        '
        Me.btnEUlA.Caption = "EULA"
        Me.btnEUlA.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnEUlA.Id = 21
        Me.btnEUlA.ImageOptions.Image = CType(resources.GetObject("btnEUlA.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEUlA.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEUlA.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEUlA.Name = "btnEUlA"
        '
        'tbDone
        '
        Me.tbDone.Caption = "Done"
        Me.tbDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbDone.Id = 6
        Me.tbDone.ImageOptions.Image = CType(resources.GetObject("tbDone.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDone.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDone.Name = "tbDone"
        Me.tbDone.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1326, 61)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 776)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1326, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 61)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 715)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1326, 61)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 715)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemSearchControl1
        '
        Me.RepositoryItemSearchControl1.AutoHeight = False
        Me.RepositoryItemSearchControl1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.RepositoryItemSearchControl1.Name = "RepositoryItemSearchControl1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabAll, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl5, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 61)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1326, 715)
        Me.TableLayoutPanel1.TabIndex = 28
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.lblSepHorz)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1320, 24)
        Me.XtraScrollableControl5.TabIndex = 24
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(0, 0)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1320, 2)
        Me.lblSepHorz.TabIndex = 24
        '
        'btnPrintHandbook
        '
        Me.btnPrintHandbook.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintHandbook.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintHandbook.Appearance.Options.UseBackColor = True
        Me.btnPrintHandbook.Appearance.Options.UseFont = True
        Me.btnPrintHandbook.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPrintHandbook.Enabled = False
        Me.btnPrintHandbook.ImageOptions.Image = CType(resources.GetObject("btnPrintHandbook.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintHandbook.Location = New System.Drawing.Point(190, 1)
        Me.btnPrintHandbook.Name = "btnPrintHandbook"
        Me.btnPrintHandbook.Size = New System.Drawing.Size(114, 48)
        Me.btnPrintHandbook.TabIndex = 0
        Me.btnPrintHandbook.Text = "Help Guide"
        '
        'frmHelp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1326, 776)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmHelp.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stitch-n-Stash v7 Help"
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabCenter.ResumeLayout(False)
        Me.tabHelpIndex.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnPrintHandbook As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabHelpIndex As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents tvIndex As TreeView
    Friend WithEvents webIndex As WebBrowser
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents RepositoryItemSearchControl1 As DevExpress.XtraEditors.Repository.RepositoryItemSearchControl
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tabCenter As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webCenter As WebBrowser
    Friend WithEvents btnEUlA As DevExpress.XtraBars.BarButtonItem
End Class
