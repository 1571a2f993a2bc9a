Imports DevExpress.LookAndFeel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublicationViews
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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmPublicationViews))
        imgList = New ImageList(components)
        btnCancel = New DevExpress.XtraEditors.SimpleButton()
        btnSelect = New DevExpress.XtraEditors.SimpleButton()
        Label3 = New Label()
        GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        cboShowFormat = New DevExpress.XtraEditors.ComboBoxEdit()
        Label14 = New Label()
        cboShowSubject = New DevExpress.XtraEditors.ComboBoxEdit()
        Label20 = New Label()
        cboShowPublisher = New DevExpress.XtraEditors.ComboBoxEdit()
        Label27 = New Label()
        cboShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Label1 = New Label()
        cboShowAuthors = New DevExpress.XtraEditors.ComboBoxEdit()
        Label25 = New Label()
        CType(GroupControl3, ComponentModel.ISupportInitialize).BeginInit()
        GroupControl3.SuspendLayout()
        XtraScrollableControl1.SuspendLayout()
        CType(cboShowFormat.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowSubject.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowPublisher.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowCategory.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(cboShowAuthors.Properties, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' imgList
        ' 
        imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), ImageListStreamer)
        imgList.TransparentColor = Color.FromArgb(CByte(255), CByte(0), CByte(255))
        imgList.Images.SetKeyName(0, "")
        imgList.Images.SetKeyName(1, "")
        imgList.Images.SetKeyName(2, "")
        ' 
        ' btnCancel
        ' 
        btnCancel.Appearance.BackColor = Color.Transparent
        btnCancel.Appearance.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnCancel.Appearance.Options.UseBackColor = True
        btnCancel.Appearance.Options.UseFont = True
        btnCancel.AppearanceHovered.Font = New Font("Verdana", 11F)
        btnCancel.AppearanceHovered.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btnCancel.AppearanceHovered.Options.UseFont = True
        btnCancel.AppearanceHovered.Options.UseForeColor = True
        btnCancel.AppearancePressed.Font = New Font("Verdana", 11F)
        btnCancel.AppearancePressed.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btnCancel.AppearancePressed.Options.UseFont = True
        btnCancel.AppearancePressed.Options.UseForeColor = True
        btnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), Image)
        btnCancel.Location = New Point(252, 277)
        btnCancel.Margin = New Padding(3, 4, 3, 4)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(134, 48)
        btnCancel.TabIndex = 350
        btnCancel.Tag = "1"
        btnCancel.Text = "Cancel"
        ' 
        ' btnSelect
        ' 
        btnSelect.Appearance.BackColor = Color.Transparent
        btnSelect.Appearance.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnSelect.Appearance.Options.UseBackColor = True
        btnSelect.Appearance.Options.UseFont = True
        btnSelect.AppearanceHovered.Font = New Font("Verdana", 11F)
        btnSelect.AppearanceHovered.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btnSelect.AppearanceHovered.Options.UseFont = True
        btnSelect.AppearanceHovered.Options.UseForeColor = True
        btnSelect.AppearancePressed.Font = New Font("Verdana", 11F)
        btnSelect.AppearancePressed.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btnSelect.AppearancePressed.Options.UseFont = True
        btnSelect.AppearancePressed.Options.UseForeColor = True
        btnSelect.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnSelect.ImageOptions.Image = CType(resources.GetObject("btnSelect.ImageOptions.Image"), Image)
        btnSelect.Location = New Point(94, 277)
        btnSelect.Margin = New Padding(3, 4, 3, 4)
        btnSelect.Name = "btnSelect"
        btnSelect.Size = New Size(134, 48)
        btnSelect.TabIndex = 349
        btnSelect.Tag = "2"
        btnSelect.Text = "Select"
        ' 
        ' Label3
        ' 
        Label3.BackColor = Color.Gainsboro
        Label3.Cursor = Cursors.Default
        Label3.Font = New Font("Arial", 8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = SystemColors.ControlText
        Label3.Location = New Point(21, 261)
        Label3.Name = "Label3"
        Label3.RightToLeft = RightToLeft.No
        Label3.Size = New Size(420, 2)
        Label3.TabIndex = 348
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
        GroupControl3.Location = New Point(35, 12)
        GroupControl3.Margin = New Padding(4, 3, 4, 3)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New Size(406, 235)
        GroupControl3.TabIndex = 351
        GroupControl3.Text = "Select Publications to Show"
        ' 
        ' XtraScrollableControl1
        ' 
        XtraScrollableControl1.Appearance.BackColor = Color.White
        XtraScrollableControl1.Appearance.Options.UseBackColor = True
        XtraScrollableControl1.Controls.Add(cboShowFormat)
        XtraScrollableControl1.Controls.Add(Label14)
        XtraScrollableControl1.Controls.Add(cboShowSubject)
        XtraScrollableControl1.Controls.Add(Label20)
        XtraScrollableControl1.Controls.Add(cboShowPublisher)
        XtraScrollableControl1.Controls.Add(Label27)
        XtraScrollableControl1.Controls.Add(cboShowCategory)
        XtraScrollableControl1.Controls.Add(Label1)
        XtraScrollableControl1.Controls.Add(cboShowAuthors)
        XtraScrollableControl1.Controls.Add(Label25)
        XtraScrollableControl1.Dock = DockStyle.Fill
        XtraScrollableControl1.Location = New Point(2, 31)
        XtraScrollableControl1.Margin = New Padding(4, 3, 4, 3)
        XtraScrollableControl1.Name = "XtraScrollableControl1"
        XtraScrollableControl1.Size = New Size(402, 202)
        XtraScrollableControl1.TabIndex = 0
        ' 
        ' cboShowFormat
        ' 
        cboShowFormat.EditValue = ""
        cboShowFormat.Location = New Point(112, 149)
        cboShowFormat.Margin = New Padding(4, 3, 4, 3)
        cboShowFormat.Name = "cboShowFormat"
        cboShowFormat.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboShowFormat.Properties.Appearance.Options.UseFont = True
        cboShowFormat.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowFormat.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowFormat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowFormat.Size = New Size(270, 24)
        cboShowFormat.TabIndex = 359
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Font("Verdana", 9.75F)
        Label14.ForeColor = Color.Black
        Label14.Location = New Point(13, 152)
        Label14.Margin = New Padding(4, 0, 4, 0)
        Label14.Name = "Label14"
        Label14.Size = New Size(78, 20)
        Label14.TabIndex = 358
        Label14.Text = "Format:"
        ' 
        ' cboShowSubject
        ' 
        cboShowSubject.EditValue = ""
        cboShowSubject.Location = New Point(112, 115)
        cboShowSubject.Margin = New Padding(4, 3, 4, 3)
        cboShowSubject.Name = "cboShowSubject"
        cboShowSubject.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboShowSubject.Properties.Appearance.Options.UseFont = True
        cboShowSubject.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowSubject.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowSubject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowSubject.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowSubject.Size = New Size(270, 24)
        cboShowSubject.TabIndex = 357
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Font = New Font("Verdana", 9.75F)
        Label20.ForeColor = Color.Black
        Label20.Location = New Point(13, 118)
        Label20.Margin = New Padding(4, 0, 4, 0)
        Label20.Name = "Label20"
        Label20.Size = New Size(83, 20)
        Label20.TabIndex = 356
        Label20.Text = "Subject:"
        ' 
        ' cboShowPublisher
        ' 
        cboShowPublisher.EditValue = ""
        cboShowPublisher.Location = New Point(113, 81)
        cboShowPublisher.Margin = New Padding(4, 3, 4, 3)
        cboShowPublisher.Name = "cboShowPublisher"
        cboShowPublisher.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboShowPublisher.Properties.Appearance.Options.UseFont = True
        cboShowPublisher.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowPublisher.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowPublisher.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowPublisher.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowPublisher.Size = New Size(270, 24)
        cboShowPublisher.TabIndex = 355
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Verdana", 9.75F)
        Label27.ForeColor = Color.Black
        Label27.Location = New Point(14, 84)
        Label27.Margin = New Padding(4, 0, 4, 0)
        Label27.Name = "Label27"
        Label27.Size = New Size(96, 20)
        Label27.TabIndex = 354
        Label27.Text = "Publisher:"
        ' 
        ' cboShowCategory
        ' 
        cboShowCategory.EditValue = ""
        cboShowCategory.Location = New Point(113, 12)
        cboShowCategory.Margin = New Padding(4, 3, 4, 3)
        cboShowCategory.Name = "cboShowCategory"
        cboShowCategory.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboShowCategory.Properties.Appearance.Options.UseFont = True
        cboShowCategory.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowCategory.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowCategory.Size = New Size(270, 24)
        cboShowCategory.TabIndex = 353
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Verdana", 9.75F)
        Label1.ForeColor = Color.Black
        Label1.Location = New Point(14, 15)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(94, 20)
        Label1.TabIndex = 352
        Label1.Text = "Category:"
        ' 
        ' cboShowAuthors
        ' 
        cboShowAuthors.EditValue = ""
        cboShowAuthors.Location = New Point(112, 46)
        cboShowAuthors.Margin = New Padding(4, 3, 4, 3)
        cboShowAuthors.Name = "cboShowAuthors"
        cboShowAuthors.Properties.Appearance.Font = New Font("Verdana", 9.75F)
        cboShowAuthors.Properties.Appearance.Options.UseFont = True
        cboShowAuthors.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75F)
        cboShowAuthors.Properties.AppearanceDropDown.Options.UseFont = True
        cboShowAuthors.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboShowAuthors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboShowAuthors.Size = New Size(270, 24)
        cboShowAuthors.TabIndex = 351
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Verdana", 9.75F)
        Label25.ForeColor = Color.Black
        Label25.Location = New Point(13, 49)
        Label25.Margin = New Padding(4, 0, 4, 0)
        Label25.Name = "Label25"
        Label25.Size = New Size(75, 20)
        Label25.TabIndex = 350
        Label25.Text = "Author:"
        ' 
        ' frmPublicationViews
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        AutoScaleDimensions = New SizeF(7F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(486, 334)
        Controls.Add(GroupControl3)
        Controls.Add(btnCancel)
        Controls.Add(btnSelect)
        Controls.Add(Label3)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Margin = New Padding(3, 4, 3, 4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmPublicationViews"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Stitch-n-Stash©"
        CType(GroupControl3, ComponentModel.ISupportInitialize).EndInit()
        GroupControl3.ResumeLayout(False)
        XtraScrollableControl1.ResumeLayout(False)
        XtraScrollableControl1.PerformLayout()
        CType(cboShowFormat.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowSubject.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowPublisher.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowCategory.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cboShowAuthors.Properties, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Public WithEvents imgList As ImageList
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSelect As DevExpress.XtraEditors.SimpleButton
    Public WithEvents Label3 As Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboShowFormat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label14 As Label
    Friend WithEvents cboShowSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label20 As Label
    Friend WithEvents cboShowPublisher As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As Label
    Friend WithEvents cboShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents cboShowAuthors As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label25 As Label
End Class
