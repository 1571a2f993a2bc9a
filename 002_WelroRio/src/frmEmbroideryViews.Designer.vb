<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmbroideryViews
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmbroideryViews))
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSelect = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowColorFamily = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboShowCompany = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboShowCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cboShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer),CType(CType(0,Byte),Integer),CType(CType(255,Byte),Integer))
        Me.imgList.Images.SetKeyName(0, "")
        Me.imgList.Images.SetKeyName(1, "")
        Me.imgList.Images.SetKeyName(2, "")
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Verdana", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnCancel.Appearance.Options.UseBackColor = true
        Me.btnCancel.Appearance.Options.UseFont = true
        Me.btnCancel.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11!)
        Me.btnCancel.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer))
        Me.btnCancel.AppearanceHovered.Options.UseFont = true
        Me.btnCancel.AppearanceHovered.Options.UseForeColor = true
        Me.btnCancel.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11!)
        Me.btnCancel.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer))
        Me.btnCancel.AppearancePressed.Options.UseFont = true
        Me.btnCancel.AppearancePressed.Options.UseForeColor = true
        Me.btnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"),System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(247, 240)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(134, 48)
        Me.btnCancel.TabIndex = 350
        Me.btnCancel.Tag = "1"
        Me.btnCancel.Text = "Cancel"
        '
        'btnSelect
        '
        Me.btnSelect.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSelect.Appearance.Font = New System.Drawing.Font("Verdana", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSelect.Appearance.Options.UseBackColor = true
        Me.btnSelect.Appearance.Options.UseFont = true
        Me.btnSelect.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11!)
        Me.btnSelect.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer))
        Me.btnSelect.AppearanceHovered.Options.UseFont = true
        Me.btnSelect.AppearanceHovered.Options.UseForeColor = true
        Me.btnSelect.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11!)
        Me.btnSelect.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer),CType(CType(64,Byte),Integer))
        Me.btnSelect.AppearancePressed.Options.UseFont = true
        Me.btnSelect.AppearancePressed.Options.UseForeColor = true
        Me.btnSelect.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSelect.ImageOptions.Image = CType(resources.GetObject("btnSelect.ImageOptions.Image"),System.Drawing.Image)
        Me.btnSelect.Location = New System.Drawing.Point(89, 240)
        Me.btnSelect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(134, 48)
        Me.btnSelect.TabIndex = 349
        Me.btnSelect.Tag = "2"
        Me.btnSelect.Text = "Select"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(420, 2)
        Me.Label3.TabIndex = 348
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl3.Appearance.Options.UseBackColor = true
        Me.GroupControl3.Appearance.Options.UseFont = true
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = true
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl3.Location = New System.Drawing.Point(13, 12)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(440, 179)
        Me.GroupControl3.TabIndex = 343
        Me.GroupControl3.Text = "Select Embroidery to Show"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = true
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowColorFamily)
        Me.XtraScrollableControl1.Controls.Add(Me.Label27)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowCompany)
        Me.XtraScrollableControl1.Controls.Add(Me.Label1)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowCategory)
        Me.XtraScrollableControl1.Controls.Add(Me.Label25)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 31)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(436, 146)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'cboShowColorFamily
        '
        Me.cboShowColorFamily.EditValue = ""
        Me.cboShowColorFamily.Location = New System.Drawing.Point(134, 96)
        Me.cboShowColorFamily.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowColorFamily.Name = "cboShowColorFamily"
        Me.cboShowColorFamily.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboShowColorFamily.Properties.Appearance.Options.UseFont = true
        Me.cboShowColorFamily.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowColorFamily.Properties.AppearanceDropDown.Options.UseFont = true
        Me.cboShowColorFamily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cboShowColorFamily.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowColorFamily.Size = New System.Drawing.Size(289, 24)
        Me.cboShowColorFamily.TabIndex = 355
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(8, 97)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(123, 20)
        Me.Label27.TabIndex = 354
        Me.Label27.Text = "Color Family:"
        '
        'cboShowCompany
        '
        Me.cboShowCompany.EditValue = ""
        Me.cboShowCompany.Location = New System.Drawing.Point(134, 54)
        Me.cboShowCompany.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowCompany.Name = "cboShowCompany"
        Me.cboShowCompany.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboShowCompany.Properties.Appearance.Options.UseFont = true
        Me.cboShowCompany.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowCompany.Properties.AppearanceDropDown.Options.UseFont = true
        Me.cboShowCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cboShowCompany.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowCompany.Size = New System.Drawing.Size(287, 24)
        Me.cboShowCompany.TabIndex = 353
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 57)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 352
        Me.Label1.Text = "Company:"
        '
        'cboShowCategory
        '
        Me.cboShowCategory.EditValue = ""
        Me.cboShowCategory.Location = New System.Drawing.Point(132, 10)
        Me.cboShowCategory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboShowCategory.Name = "cboShowCategory"
        Me.cboShowCategory.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboShowCategory.Properties.Appearance.Options.UseFont = true
        Me.cboShowCategory.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboShowCategory.Properties.AppearanceDropDown.Options.UseFont = true
        Me.cboShowCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cboShowCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowCategory.Size = New System.Drawing.Size(289, 24)
        Me.cboShowCategory.TabIndex = 351
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(6, 13)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(94, 20)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "Category:"
        '
        'frmEmbroideryViews
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = true
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 313)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmEmbroideryViews"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stitch-n-Stash©"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(false)
        Me.XtraScrollableControl1.ResumeLayout(false)
        Me.XtraScrollableControl1.PerformLayout
        CType(Me.cboShowColorFamily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub
    Public WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSelect As DevExpress.XtraEditors.SimpleButton
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
End Class
