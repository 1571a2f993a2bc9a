<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatternSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatternSettings))
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkSet24 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet23 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet22 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet20 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet18 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet19 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet17 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet16 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet14 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet8 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet7 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet6 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet15 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet21 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet12 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet13 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet10 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet9 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSet11 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkSet24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSet11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.imgList.Images.SetKeyName(0, "")
        Me.imgList.Images.SetKeyName(1, "")
        Me.imgList.Images.SetKeyName(2, "")
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(360, 392)
        Me.GroupControl1.TabIndex = 189
        Me.GroupControl1.Text = "Select items to print"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet24)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet23)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet22)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet20)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet18)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet19)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet17)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet16)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet14)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet1)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet8)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet7)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet6)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet5)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet15)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet21)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet12)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet13)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet4)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet3)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet10)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet2)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet9)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSet11)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(356, 365)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'chkSet24
        '
        Me.chkSet24.Location = New System.Drawing.Point(19, 184)
        Me.chkSet24.Name = "chkSet24"
        Me.chkSet24.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet24.Properties.Appearance.Options.UseFont = True
        Me.chkSet24.Properties.Caption = "Price"
        Me.chkSet24.Size = New System.Drawing.Size(124, 20)
        Me.chkSet24.TabIndex = 310
        '
        'chkSet23
        '
        Me.chkSet23.Location = New System.Drawing.Point(194, 264)
        Me.chkSet23.Name = "chkSet23"
        Me.chkSet23.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet23.Properties.Appearance.Options.UseFont = True
        Me.chkSet23.Properties.Caption = "Image 1"
        Me.chkSet23.Size = New System.Drawing.Size(124, 20)
        Me.chkSet23.TabIndex = 309
        '
        'chkSet22
        '
        Me.chkSet22.Location = New System.Drawing.Point(194, 214)
        Me.chkSet22.Name = "chkSet22"
        Me.chkSet22.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet22.Properties.Appearance.Options.UseFont = True
        Me.chkSet22.Properties.Caption = "Front Image"
        Me.chkSet22.Size = New System.Drawing.Size(124, 20)
        Me.chkSet22.TabIndex = 308
        '
        'chkSet20
        '
        Me.chkSet20.Location = New System.Drawing.Point(195, 110)
        Me.chkSet20.Name = "chkSet20"
        Me.chkSet20.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet20.Properties.Appearance.Options.UseFont = True
        Me.chkSet20.Properties.Caption = "Snaps"
        Me.chkSet20.Size = New System.Drawing.Size(124, 20)
        Me.chkSet20.TabIndex = 307
        '
        'chkSet18
        '
        Me.chkSet18.Location = New System.Drawing.Point(194, 289)
        Me.chkSet18.Name = "chkSet18"
        Me.chkSet18.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet18.Properties.Appearance.Options.UseFont = True
        Me.chkSet18.Properties.Caption = "Image 2"
        Me.chkSet18.Size = New System.Drawing.Size(124, 20)
        Me.chkSet18.TabIndex = 305
        '
        'chkSet19
        '
        Me.chkSet19.Location = New System.Drawing.Point(195, 85)
        Me.chkSet19.Name = "chkSet19"
        Me.chkSet19.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet19.Properties.Appearance.Options.UseFont = True
        Me.chkSet19.Properties.Caption = "Hooks"
        Me.chkSet19.Size = New System.Drawing.Size(124, 20)
        Me.chkSet19.TabIndex = 306
        '
        'chkSet17
        '
        Me.chkSet17.Location = New System.Drawing.Point(194, 60)
        Me.chkSet17.Name = "chkSet17"
        Me.chkSet17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet17.Properties.Appearance.Options.UseFont = True
        Me.chkSet17.Properties.Caption = "Buttons"
        Me.chkSet17.Size = New System.Drawing.Size(124, 20)
        Me.chkSet17.TabIndex = 304
        '
        'chkSet16
        '
        Me.chkSet16.Location = New System.Drawing.Point(19, 159)
        Me.chkSet16.Name = "chkSet16"
        Me.chkSet16.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet16.Properties.Appearance.Options.UseFont = True
        Me.chkSet16.Properties.Caption = "Source"
        Me.chkSet16.Size = New System.Drawing.Size(124, 20)
        Me.chkSet16.TabIndex = 303
        '
        'chkSet14
        '
        Me.chkSet14.Location = New System.Drawing.Point(194, 35)
        Me.chkSet14.Name = "chkSet14"
        Me.chkSet14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet14.Properties.Appearance.Options.UseFont = True
        Me.chkSet14.Properties.Caption = "Zippers"
        Me.chkSet14.Size = New System.Drawing.Size(124, 20)
        Me.chkSet14.TabIndex = 302
        '
        'chkSet1
        '
        Me.chkSet1.Location = New System.Drawing.Point(19, 10)
        Me.chkSet1.Name = "chkSet1"
        Me.chkSet1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet1.Properties.Appearance.Options.UseFont = True
        Me.chkSet1.Properties.Caption = "Number"
        Me.chkSet1.Size = New System.Drawing.Size(124, 20)
        Me.chkSet1.TabIndex = 301
        '
        'chkSet8
        '
        Me.chkSet8.Location = New System.Drawing.Point(19, 253)
        Me.chkSet8.Name = "chkSet8"
        Me.chkSet8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet8.Properties.Appearance.Options.UseFont = True
        Me.chkSet8.Properties.Caption = "Width 1"
        Me.chkSet8.Size = New System.Drawing.Size(124, 20)
        Me.chkSet8.TabIndex = 300
        '
        'chkSet7
        '
        Me.chkSet7.Location = New System.Drawing.Point(19, 228)
        Me.chkSet7.Name = "chkSet7"
        Me.chkSet7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet7.Properties.Appearance.Options.UseFont = True
        Me.chkSet7.Properties.Caption = "Fabrics"
        Me.chkSet7.Size = New System.Drawing.Size(124, 20)
        Me.chkSet7.TabIndex = 299
        '
        'chkSet6
        '
        Me.chkSet6.Location = New System.Drawing.Point(19, 134)
        Me.chkSet6.Name = "chkSet6"
        Me.chkSet6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet6.Properties.Appearance.Options.UseFont = True
        Me.chkSet6.Properties.Caption = "Size Range"
        Me.chkSet6.Size = New System.Drawing.Size(124, 20)
        Me.chkSet6.TabIndex = 298
        '
        'chkSet5
        '
        Me.chkSet5.Location = New System.Drawing.Point(19, 85)
        Me.chkSet5.Name = "chkSet5"
        Me.chkSet5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet5.Properties.Appearance.Options.UseFont = True
        Me.chkSet5.Properties.Caption = "Body Type"
        Me.chkSet5.Size = New System.Drawing.Size(124, 20)
        Me.chkSet5.TabIndex = 297
        '
        'chkSet15
        '
        Me.chkSet15.Location = New System.Drawing.Point(194, 239)
        Me.chkSet15.Name = "chkSet15"
        Me.chkSet15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet15.Properties.Appearance.Options.UseFont = True
        Me.chkSet15.Properties.Caption = "Back Image"
        Me.chkSet15.Size = New System.Drawing.Size(124, 20)
        Me.chkSet15.TabIndex = 296
        '
        'chkSet21
        '
        Me.chkSet21.Location = New System.Drawing.Point(194, 172)
        Me.chkSet21.Name = "chkSet21"
        Me.chkSet21.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet21.Properties.Appearance.Options.UseFont = True
        Me.chkSet21.Properties.Caption = "Notes"
        Me.chkSet21.Size = New System.Drawing.Size(124, 20)
        Me.chkSet21.TabIndex = 295
        '
        'chkSet12
        '
        Me.chkSet12.Location = New System.Drawing.Point(19, 328)
        Me.chkSet12.Name = "chkSet12"
        Me.chkSet12.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet12.Properties.Appearance.Options.UseFont = True
        Me.chkSet12.Properties.Caption = "Quantity 2"
        Me.chkSet12.Size = New System.Drawing.Size(124, 20)
        Me.chkSet12.TabIndex = 291
        '
        'chkSet13
        '
        Me.chkSet13.Location = New System.Drawing.Point(194, 10)
        Me.chkSet13.Name = "chkSet13"
        Me.chkSet13.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet13.Properties.Appearance.Options.UseFont = True
        Me.chkSet13.Properties.Caption = "Notions"
        Me.chkSet13.Size = New System.Drawing.Size(124, 20)
        Me.chkSet13.TabIndex = 290
        '
        'chkSet4
        '
        Me.chkSet4.Location = New System.Drawing.Point(19, 109)
        Me.chkSet4.Name = "chkSet4"
        Me.chkSet4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet4.Properties.Appearance.Options.UseFont = True
        Me.chkSet4.Properties.Caption = "Storage"
        Me.chkSet4.Size = New System.Drawing.Size(124, 20)
        Me.chkSet4.TabIndex = 286
        '
        'chkSet3
        '
        Me.chkSet3.Location = New System.Drawing.Point(19, 60)
        Me.chkSet3.Name = "chkSet3"
        Me.chkSet3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet3.Properties.Appearance.Options.UseFont = True
        Me.chkSet3.Properties.Caption = "Category"
        Me.chkSet3.Size = New System.Drawing.Size(124, 20)
        Me.chkSet3.TabIndex = 285
        '
        'chkSet10
        '
        Me.chkSet10.Location = New System.Drawing.Point(19, 303)
        Me.chkSet10.Name = "chkSet10"
        Me.chkSet10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet10.Properties.Appearance.Options.UseFont = True
        Me.chkSet10.Properties.Caption = "Width 2"
        Me.chkSet10.Size = New System.Drawing.Size(124, 20)
        Me.chkSet10.TabIndex = 283
        '
        'chkSet2
        '
        Me.chkSet2.Location = New System.Drawing.Point(19, 35)
        Me.chkSet2.Name = "chkSet2"
        Me.chkSet2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet2.Properties.Appearance.Options.UseFont = True
        Me.chkSet2.Properties.Caption = "Company"
        Me.chkSet2.Size = New System.Drawing.Size(124, 20)
        Me.chkSet2.TabIndex = 282
        '
        'chkSet9
        '
        Me.chkSet9.Location = New System.Drawing.Point(19, 278)
        Me.chkSet9.Name = "chkSet9"
        Me.chkSet9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet9.Properties.Appearance.Options.UseFont = True
        Me.chkSet9.Properties.Caption = "Quantity 1"
        Me.chkSet9.Size = New System.Drawing.Size(124, 20)
        Me.chkSet9.TabIndex = 282
        '
        'chkSet11
        '
        Me.chkSet11.Location = New System.Drawing.Point(194, 147)
        Me.chkSet11.Name = "chkSet11"
        Me.chkSet11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSet11.Properties.Appearance.Options.UseFont = True
        Me.chkSet11.Properties.Caption = "Description"
        Me.chkSet11.Size = New System.Drawing.Size(124, 20)
        Me.chkSet11.TabIndex = 282
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnCancel.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.AppearanceHovered.Options.UseFont = True
        Me.btnCancel.AppearanceHovered.Options.UseForeColor = True
        Me.btnCancel.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnCancel.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.AppearancePressed.Options.UseFont = True
        Me.btnCancel.AppearancePressed.Options.UseForeColor = True
        Me.btnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(206, 423)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 51)
        Me.btnCancel.TabIndex = 191
        Me.btnCancel.Tag = "1"
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSave.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.AppearanceHovered.Options.UseFont = True
        Me.btnSave.AppearanceHovered.Options.UseForeColor = True
        Me.btnSave.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.btnSave.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.AppearancePressed.Options.UseFont = True
        Me.btnSave.AppearancePressed.Options.UseForeColor = True
        Me.btnSave.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(86, 423)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(98, 51)
        Me.btnSave.TabIndex = 190
        Me.btnSave.Tag = "2"
        Me.btnSave.Text = "Save"
        '
        'frmPatternSettings
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 484)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatternSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pattern Settings"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.chkSet24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSet11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents imgList As ImageList
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkSet15 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet21 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet13 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet23 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet22 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet20 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet19 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet17 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet16 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet18 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSet24 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
End Class
