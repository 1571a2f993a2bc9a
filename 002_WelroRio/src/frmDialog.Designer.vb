<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDialog))
        Label1 = New Label()
        btn3 = New DevExpress.XtraEditors.SimpleButton()
        btn2 = New DevExpress.XtraEditors.SimpleButton()
        btn1 = New DevExpress.XtraEditors.SimpleButton()
        btn0 = New DevExpress.XtraEditors.SimpleButton()
        lblInfo = New TextBox()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Gainsboro
        Label1.Cursor = Cursors.Default
        Label1.Font = New Font("Arial", 8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = SystemColors.ControlText
        Label1.Location = New Point(6, 296)
        Label1.Name = "Label1"
        Label1.RightToLeft = RightToLeft.No
        Label1.Size = New Size(450, 2)
        Label1.TabIndex = 13
        ' 
        ' btn3
        ' 
        btn3.Appearance.Font = New Font("Verdana", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn3.Appearance.Options.UseFont = True
        btn3.AppearanceHovered.Font = New Font("Verdana", 11.25F)
        btn3.AppearanceHovered.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn3.AppearanceHovered.Options.UseFont = True
        btn3.AppearanceHovered.Options.UseForeColor = True
        btn3.AppearancePressed.Font = New Font("Verdana", 11.25F)
        btn3.AppearancePressed.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn3.AppearancePressed.Options.UseFont = True
        btn3.AppearancePressed.Options.UseForeColor = True
        btn3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        btn3.ImageOptions.Image = CType(resources.GetObject("btn3.ImageOptions.Image"), Image)
        btn3.Location = New Point(41, 320)
        btn3.Name = "btn3"
        btn3.Size = New Size(95, 38)
        btn3.TabIndex = 16
        btn3.Tag = "3"
        btn3.Text = "Cancel"
        ' 
        ' btn2
        ' 
        btn2.Appearance.Font = New Font("Verdana", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn2.Appearance.Options.UseFont = True
        btn2.AppearanceHovered.Font = New Font("Verdana", 11.25F)
        btn2.AppearanceHovered.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn2.AppearanceHovered.Options.UseFont = True
        btn2.AppearanceHovered.Options.UseForeColor = True
        btn2.AppearancePressed.Font = New Font("Verdana", 11.25F)
        btn2.AppearancePressed.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn2.AppearancePressed.Options.UseFont = True
        btn2.AppearancePressed.Options.UseForeColor = True
        btn2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        btn2.ImageOptions.Image = CType(resources.GetObject("btn2.ImageOptions.Image"), Image)
        btn2.Location = New Point(150, 320)
        btn2.Name = "btn2"
        btn2.Size = New Size(85, 38)
        btn2.TabIndex = 16
        btn2.Tag = "2"
        btn2.Text = "Yes"
        ' 
        ' btn1
        ' 
        btn1.Appearance.Font = New Font("Verdana", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn1.Appearance.Options.UseFont = True
        btn1.AppearanceHovered.Font = New Font("Verdana", 11.25F)
        btn1.AppearanceHovered.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn1.AppearanceHovered.Options.UseFont = True
        btn1.AppearanceHovered.Options.UseForeColor = True
        btn1.AppearancePressed.Font = New Font("Verdana", 11.25F)
        btn1.AppearancePressed.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn1.AppearancePressed.Options.UseFont = True
        btn1.AppearancePressed.Options.UseForeColor = True
        btn1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        btn1.ImageOptions.Image = CType(resources.GetObject("btn1.ImageOptions.Image"), Image)
        btn1.Location = New Point(249, 320)
        btn1.Name = "btn1"
        btn1.Size = New Size(85, 38)
        btn1.TabIndex = 16
        btn1.Tag = "1"
        btn1.Text = "No"
        ' 
        ' btn0
        ' 
        btn0.Appearance.Font = New Font("Verdana", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn0.Appearance.Options.UseFont = True
        btn0.AppearanceHovered.Font = New Font("Verdana", 11.25F)
        btn0.AppearanceHovered.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn0.AppearanceHovered.Options.UseFont = True
        btn0.AppearanceHovered.Options.UseForeColor = True
        btn0.AppearancePressed.Font = New Font("Verdana", 11.25F)
        btn0.AppearancePressed.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        btn0.AppearancePressed.Options.UseFont = True
        btn0.AppearancePressed.Options.UseForeColor = True
        btn0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        btn0.ImageOptions.Image = CType(resources.GetObject("btn0.ImageOptions.Image"), Image)
        btn0.Location = New Point(352, 320)
        btn0.Name = "btn0"
        btn0.Size = New Size(85, 38)
        btn0.TabIndex = 16
        btn0.Tag = "0"
        btn0.Text = "OK"
        ' 
        ' lblInfo
        ' 
        lblInfo.BackColor = Color.White
        lblInfo.BorderStyle = BorderStyle.None
        lblInfo.Font = New Font("Verdana", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblInfo.Location = New Point(18, 10)
        lblInfo.Multiline = True
        lblInfo.Name = "lblInfo"
        lblInfo.ReadOnly = True
        lblInfo.Size = New Size(425, 265)
        lblInfo.TabIndex = 17
        ' 
        ' frmDialog
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        Appearance.Options.UseFont = True
        AutoScaleMode = AutoScaleMode.None
        ClientSize = New Size(477, 407)
        Controls.Add(lblInfo)
        Controls.Add(btn0)
        Controls.Add(btn1)
        Controls.Add(btn2)
        Controls.Add(btn3)
        Controls.Add(Label1)
        Font = New Font("Verdana", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmDialog"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Stitch-n-Stash v3"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Public WithEvents Label1 As Label
    Friend WithEvents btn3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblInfo As TextBox
End Class
