<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicense))
        Me.chkAgree = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTelephone = New FocusedTextBox.FocusedTextBox()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.btnHelpOnline = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUnlockOnline = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExitOnline = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLicensePW = New FocusedTextBox.FocusedTextBox()
        Me.txtLicenseID = New FocusedTextBox.FocusedTextBox()
        Me.btnHelpPhone = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.btnUnlockPhone = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPhone = New DevExpress.XtraEditors.SimpleButton()
        Me.txtPLicensePW = New FocusedTextBox.FocusedTextBox()
        Me.btnExitPhone = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEmail = New DevExpress.XtraEditors.SimpleButton()
        Me.txtPLicenseID = New FocusedTextBox.FocusedTextBox()
        Me.txtRegKey1 = New FocusedTextBox.FocusedTextBox()
        Me.lblComputerID = New FocusedTextBox.FocusedTextBox()
        Me.lblSystemID = New FocusedTextBox.FocusedTextBox()
        Me.linkEULA = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl10 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.fraOnline = New DevExpress.XtraEditors.GroupControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.lblManual = New DevExpress.XtraEditors.LabelControl()
        Me.lblProductKey = New DevExpress.XtraEditors.LabelControl()
        Me.fraPhone = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.chkAgree.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl10.SuspendLayout()
        CType(Me.fraOnline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOnline.SuspendLayout()
        CType(Me.fraPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPhone.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAgree
        '
        Me.chkAgree.Location = New System.Drawing.Point(79, 146)
        Me.chkAgree.Name = "chkAgree"
        Me.chkAgree.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgree.Properties.Appearance.Options.UseFont = True
        Me.chkAgree.Properties.Caption = "I agree to the terms as stated in the EULA"
        Me.chkAgree.Size = New System.Drawing.Size(372, 20)
        Me.chkAgree.TabIndex = 156
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(148, 103)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(37, 14)
        Me.LabelControl3.TabIndex = 88
        Me.LabelControl3.Text = "eMail:"
        '
        'txtEmail
        '
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(245, 102)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.MaxLength = 55
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = False
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(235, 22)
        Me.txtEmail.TabIndex = 5
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(113, 73)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(71, 14)
        Me.LabelControl2.TabIndex = 88
        Me.LabelControl2.Text = "Telephone:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(46, 42)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(133, 14)
        Me.LabelControl1.TabIndex = 88
        Me.LabelControl1.Text = "First AND Last Name:"
        '
        'txtTelephone
        '
        Me.txtTelephone.CharacterOnly = False
        Me.txtTelephone.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTelephone.EnterKey = False
        Me.txtTelephone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtTelephone.Location = New System.Drawing.Point(245, 72)
        Me.txtTelephone.Mandatory = False
        Me.txtTelephone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTelephone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTelephone.MaxLength = 50
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.NumericOnly = False
        Me.txtTelephone.ReplaceApostrophe = False
        Me.txtTelephone.ReplaceChar = False
        Me.txtTelephone.SelectAllText = False
        Me.txtTelephone.Size = New System.Drawing.Size(235, 22)
        Me.txtTelephone.TabIndex = 4
        '
        'txtName
        '
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtName.Location = New System.Drawing.Point(245, 41)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = True
        Me.txtName.ReplaceChar = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(235, 22)
        Me.txtName.TabIndex = 1
        '
        'btnHelpOnline
        '
        Me.btnHelpOnline.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpOnline.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpOnline.Appearance.Options.UseBackColor = True
        Me.btnHelpOnline.Appearance.Options.UseFont = True
        Me.btnHelpOnline.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpOnline.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnHelpOnline.AppearanceHovered.Options.UseFont = True
        Me.btnHelpOnline.AppearanceHovered.Options.UseForeColor = True
        Me.btnHelpOnline.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpOnline.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnHelpOnline.AppearancePressed.Options.UseFont = True
        Me.btnHelpOnline.AppearancePressed.Options.UseForeColor = True
        Me.btnHelpOnline.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHelpOnline.ImageOptions.Image = CType(resources.GetObject("btnHelpOnline.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelpOnline.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnHelpOnline.Location = New System.Drawing.Point(248, 188)
        Me.btnHelpOnline.Name = "btnHelpOnline"
        Me.btnHelpOnline.Size = New System.Drawing.Size(75, 75)
        Me.btnHelpOnline.TabIndex = 174
        Me.btnHelpOnline.Tag = "1"
        Me.btnHelpOnline.Text = "Help"
        '
        'btnUnlockOnline
        '
        Me.btnUnlockOnline.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnUnlockOnline.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockOnline.Appearance.Options.UseBackColor = True
        Me.btnUnlockOnline.Appearance.Options.UseFont = True
        Me.btnUnlockOnline.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockOnline.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnUnlockOnline.AppearanceHovered.Options.UseFont = True
        Me.btnUnlockOnline.AppearanceHovered.Options.UseForeColor = True
        Me.btnUnlockOnline.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockOnline.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnUnlockOnline.AppearancePressed.Options.UseFont = True
        Me.btnUnlockOnline.AppearancePressed.Options.UseForeColor = True
        Me.btnUnlockOnline.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUnlockOnline.Enabled = False
        Me.btnUnlockOnline.ImageOptions.Image = CType(resources.GetObject("btnUnlockOnline.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnlockOnline.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnUnlockOnline.Location = New System.Drawing.Point(110, 188)
        Me.btnUnlockOnline.Name = "btnUnlockOnline"
        Me.btnUnlockOnline.Size = New System.Drawing.Size(114, 75)
        Me.btnUnlockOnline.TabIndex = 173
        Me.btnUnlockOnline.Tag = "1"
        Me.btnUnlockOnline.Text = "Activate"
        '
        'btnExitOnline
        '
        Me.btnExitOnline.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnExitOnline.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitOnline.Appearance.Options.UseBackColor = True
        Me.btnExitOnline.Appearance.Options.UseFont = True
        Me.btnExitOnline.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitOnline.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExitOnline.AppearanceHovered.Options.UseFont = True
        Me.btnExitOnline.AppearanceHovered.Options.UseForeColor = True
        Me.btnExitOnline.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitOnline.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnExitOnline.AppearancePressed.Options.UseFont = True
        Me.btnExitOnline.AppearancePressed.Options.UseForeColor = True
        Me.btnExitOnline.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExitOnline.ImageOptions.Image = CType(resources.GetObject("btnExitOnline.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExitOnline.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnExitOnline.Location = New System.Drawing.Point(354, 188)
        Me.btnExitOnline.Name = "btnExitOnline"
        Me.btnExitOnline.Size = New System.Drawing.Size(75, 75)
        Me.btnExitOnline.TabIndex = 170
        Me.btnExitOnline.Tag = "1"
        Me.btnExitOnline.Text = "Exit"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(87, 83)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(80, 14)
        Me.LabelControl9.TabIndex = 88
        Me.LabelControl9.Text = "Product Key:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(279, 83)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 14)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "-"
        '
        'txtLicensePW
        '
        Me.txtLicensePW.CharacterOnly = False
        Me.txtLicensePW.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtLicensePW.EnterKey = False
        Me.txtLicensePW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtLicensePW.Location = New System.Drawing.Point(296, 80)
        Me.txtLicensePW.Mandatory = False
        Me.txtLicensePW.MandatoryColor = System.Drawing.Color.Empty
        Me.txtLicensePW.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLicensePW.MaxLength = 15
        Me.txtLicensePW.Name = "txtLicensePW"
        Me.txtLicensePW.NumericOnly = False
        Me.txtLicensePW.ReplaceApostrophe = False
        Me.txtLicensePW.ReplaceChar = False
        Me.txtLicensePW.SelectAllText = False
        Me.txtLicensePW.Size = New System.Drawing.Size(130, 22)
        Me.txtLicensePW.TabIndex = 7
        '
        'txtLicenseID
        '
        Me.txtLicenseID.CharacterOnly = False
        Me.txtLicenseID.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtLicenseID.EnterKey = False
        Me.txtLicenseID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtLicenseID.Location = New System.Drawing.Point(206, 80)
        Me.txtLicenseID.Mandatory = False
        Me.txtLicenseID.MandatoryColor = System.Drawing.Color.Empty
        Me.txtLicenseID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtLicenseID.MaxLength = 5
        Me.txtLicenseID.Name = "txtLicenseID"
        Me.txtLicenseID.NumericOnly = True
        Me.txtLicenseID.ReplaceApostrophe = False
        Me.txtLicenseID.ReplaceChar = False
        Me.txtLicenseID.SelectAllText = False
        Me.txtLicenseID.Size = New System.Drawing.Size(73, 22)
        Me.txtLicenseID.TabIndex = 6
        '
        'btnHelpPhone
        '
        Me.btnHelpPhone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpPhone.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpPhone.Appearance.Options.UseBackColor = True
        Me.btnHelpPhone.Appearance.Options.UseFont = True
        Me.btnHelpPhone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpPhone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnHelpPhone.AppearanceHovered.Options.UseFont = True
        Me.btnHelpPhone.AppearanceHovered.Options.UseForeColor = True
        Me.btnHelpPhone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpPhone.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnHelpPhone.AppearancePressed.Options.UseFont = True
        Me.btnHelpPhone.AppearancePressed.Options.UseForeColor = True
        Me.btnHelpPhone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHelpPhone.ImageOptions.Image = CType(resources.GetObject("btnHelpPhone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelpPhone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnHelpPhone.Location = New System.Drawing.Point(326, 226)
        Me.btnHelpPhone.Name = "btnHelpPhone"
        Me.btnHelpPhone.Size = New System.Drawing.Size(75, 75)
        Me.btnHelpPhone.TabIndex = 175
        Me.btnHelpPhone.Tag = "1"
        Me.btnHelpPhone.Text = "Help"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(103, 101)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(85, 14)
        Me.LabelControl7.TabIndex = 88
        Me.LabelControl7.Text = "Computer ID:"
        '
        'btnUnlockPhone
        '
        Me.btnUnlockPhone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnUnlockPhone.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockPhone.Appearance.Options.UseBackColor = True
        Me.btnUnlockPhone.Appearance.Options.UseFont = True
        Me.btnUnlockPhone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockPhone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnUnlockPhone.AppearanceHovered.Options.UseFont = True
        Me.btnUnlockPhone.AppearanceHovered.Options.UseForeColor = True
        Me.btnUnlockPhone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnlockPhone.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnUnlockPhone.AppearancePressed.Options.UseFont = True
        Me.btnUnlockPhone.AppearancePressed.Options.UseForeColor = True
        Me.btnUnlockPhone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUnlockPhone.Enabled = False
        Me.btnUnlockPhone.ImageOptions.Image = CType(resources.GetObject("btnUnlockPhone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnlockPhone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnUnlockPhone.Location = New System.Drawing.Point(228, 226)
        Me.btnUnlockPhone.Name = "btnUnlockPhone"
        Me.btnUnlockPhone.Size = New System.Drawing.Size(91, 75)
        Me.btnUnlockPhone.TabIndex = 172
        Me.btnUnlockPhone.Tag = "2"
        Me.btnUnlockPhone.Text = "Activate"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(117, 74)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(69, 14)
        Me.LabelControl6.TabIndex = 88
        Me.LabelControl6.Text = "System ID:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(300, 140)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 14)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "-"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(87, 169)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(103, 14)
        Me.LabelControl5.TabIndex = 88
        Me.LabelControl5.Text = "Activation Code:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(105, 140)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(80, 14)
        Me.LabelControl4.TabIndex = 88
        Me.LabelControl4.Text = "Product Key:"
        '
        'btnPhone
        '
        Me.btnPhone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPhone.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPhone.Appearance.Options.UseBackColor = True
        Me.btnPhone.Appearance.Options.UseFont = True
        Me.btnPhone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPhone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPhone.AppearanceHovered.Options.UseFont = True
        Me.btnPhone.AppearanceHovered.Options.UseForeColor = True
        Me.btnPhone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPhone.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnPhone.AppearancePressed.Options.UseFont = True
        Me.btnPhone.AppearancePressed.Options.UseForeColor = True
        Me.btnPhone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPhone.ImageOptions.Image = CType(resources.GetObject("btnPhone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPhone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnPhone.Location = New System.Drawing.Point(29, 226)
        Me.btnPhone.Name = "btnPhone"
        Me.btnPhone.Size = New System.Drawing.Size(109, 75)
        Me.btnPhone.TabIndex = 171
        Me.btnPhone.Text = "Telephone"
        '
        'txtPLicensePW
        '
        Me.txtPLicensePW.CharacterOnly = False
        Me.txtPLicensePW.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtPLicensePW.EnterKey = False
        Me.txtPLicensePW.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtPLicensePW.Location = New System.Drawing.Point(315, 137)
        Me.txtPLicensePW.Mandatory = False
        Me.txtPLicensePW.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPLicensePW.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPLicensePW.MaxLength = 15
        Me.txtPLicensePW.Name = "txtPLicensePW"
        Me.txtPLicensePW.NumericOnly = False
        Me.txtPLicensePW.ReplaceApostrophe = False
        Me.txtPLicensePW.ReplaceChar = False
        Me.txtPLicensePW.SelectAllText = False
        Me.txtPLicensePW.Size = New System.Drawing.Size(112, 21)
        Me.txtPLicensePW.TabIndex = 6
        '
        'btnExitPhone
        '
        Me.btnExitPhone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnExitPhone.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitPhone.Appearance.Options.UseBackColor = True
        Me.btnExitPhone.Appearance.Options.UseFont = True
        Me.btnExitPhone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitPhone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExitPhone.AppearanceHovered.Options.UseFont = True
        Me.btnExitPhone.AppearanceHovered.Options.UseForeColor = True
        Me.btnExitPhone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExitPhone.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnExitPhone.AppearancePressed.Options.UseFont = True
        Me.btnExitPhone.AppearancePressed.Options.UseForeColor = True
        Me.btnExitPhone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExitPhone.ImageOptions.Image = CType(resources.GetObject("btnExitPhone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExitPhone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnExitPhone.Location = New System.Drawing.Point(414, 226)
        Me.btnExitPhone.Name = "btnExitPhone"
        Me.btnExitPhone.Size = New System.Drawing.Size(75, 75)
        Me.btnExitPhone.TabIndex = 168
        Me.btnExitPhone.Tag = "2"
        Me.btnExitPhone.Text = "Exit"
        '
        'btnEmail
        '
        Me.btnEmail.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEmail.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.Appearance.Options.UseBackColor = True
        Me.btnEmail.Appearance.Options.UseFont = True
        Me.btnEmail.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEmail.AppearanceHovered.Options.UseFont = True
        Me.btnEmail.AppearanceHovered.Options.UseForeColor = True
        Me.btnEmail.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.AppearancePressed.ForeColor = System.Drawing.Color.Gray
        Me.btnEmail.AppearancePressed.Options.UseFont = True
        Me.btnEmail.AppearancePressed.Options.UseForeColor = True
        Me.btnEmail.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEmail.ImageOptions.Image = CType(resources.GetObject("btnEmail.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEmail.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnEmail.Location = New System.Drawing.Point(144, 226)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(75, 75)
        Me.btnEmail.TabIndex = 169
        Me.btnEmail.Text = "Email"
        '
        'txtPLicenseID
        '
        Me.txtPLicenseID.CharacterOnly = False
        Me.txtPLicenseID.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtPLicenseID.EnterKey = False
        Me.txtPLicenseID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtPLicenseID.Location = New System.Drawing.Point(238, 137)
        Me.txtPLicenseID.Mandatory = False
        Me.txtPLicenseID.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPLicenseID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPLicenseID.MaxLength = 5
        Me.txtPLicenseID.Name = "txtPLicenseID"
        Me.txtPLicenseID.NumericOnly = True
        Me.txtPLicenseID.ReplaceApostrophe = False
        Me.txtPLicenseID.ReplaceChar = True
        Me.txtPLicenseID.SelectAllText = False
        Me.txtPLicenseID.Size = New System.Drawing.Size(60, 21)
        Me.txtPLicenseID.TabIndex = 6
        '
        'txtRegKey1
        '
        Me.txtRegKey1.CharacterOnly = False
        Me.txtRegKey1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtRegKey1.EnterKey = False
        Me.txtRegKey1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtRegKey1.Location = New System.Drawing.Point(238, 164)
        Me.txtRegKey1.Mandatory = False
        Me.txtRegKey1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRegKey1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtRegKey1.Name = "txtRegKey1"
        Me.txtRegKey1.NumericOnly = True
        Me.txtRegKey1.ReplaceApostrophe = False
        Me.txtRegKey1.ReplaceChar = True
        Me.txtRegKey1.SelectAllText = False
        Me.txtRegKey1.Size = New System.Drawing.Size(189, 21)
        Me.txtRegKey1.TabIndex = 7
        '
        'lblComputerID
        '
        Me.lblComputerID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblComputerID.CharacterOnly = False
        Me.lblComputerID.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblComputerID.EnterKey = False
        Me.lblComputerID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblComputerID.Location = New System.Drawing.Point(240, 100)
        Me.lblComputerID.Mandatory = False
        Me.lblComputerID.MandatoryColor = System.Drawing.Color.Empty
        Me.lblComputerID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblComputerID.Name = "lblComputerID"
        Me.lblComputerID.NumericOnly = False
        Me.lblComputerID.ReadOnly = True
        Me.lblComputerID.ReplaceApostrophe = False
        Me.lblComputerID.ReplaceChar = True
        Me.lblComputerID.SelectAllText = False
        Me.lblComputerID.Size = New System.Drawing.Size(187, 21)
        Me.lblComputerID.TabIndex = 100
        Me.lblComputerID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSystemID
        '
        Me.lblSystemID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSystemID.CharacterOnly = False
        Me.lblSystemID.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSystemID.EnterKey = False
        Me.lblSystemID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblSystemID.Location = New System.Drawing.Point(240, 73)
        Me.lblSystemID.Mandatory = False
        Me.lblSystemID.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSystemID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblSystemID.Name = "lblSystemID"
        Me.lblSystemID.NumericOnly = False
        Me.lblSystemID.ReadOnly = True
        Me.lblSystemID.ReplaceApostrophe = False
        Me.lblSystemID.ReplaceChar = True
        Me.lblSystemID.SelectAllText = False
        Me.lblSystemID.Size = New System.Drawing.Size(187, 21)
        Me.lblSystemID.TabIndex = 98
        Me.lblSystemID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'linkEULA
        '
        Me.linkEULA.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkEULA.Appearance.Options.UseFont = True
        Me.linkEULA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkEULA.Location = New System.Drawing.Point(86, 185)
        Me.linkEULA.Name = "linkEULA"
        Me.linkEULA.Size = New System.Drawing.Size(252, 18)
        Me.linkEULA.TabIndex = 89
        Me.linkEULA.Text = "View End User License Agreement"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl10)
        Me.GroupControl1.Location = New System.Drawing.Point(15, 7)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(525, 260)
        Me.GroupControl1.TabIndex = 370
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.chkAgree)
        Me.XtraScrollableControl10.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl10.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl10.Controls.Add(Me.txtName)
        Me.XtraScrollableControl10.Controls.Add(Me.txtEmail)
        Me.XtraScrollableControl10.Controls.Add(Me.txtTelephone)
        Me.XtraScrollableControl10.Controls.Add(Me.linkEULA)
        Me.XtraScrollableControl10.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl10.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(521, 236)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.2!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(16, 1)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(240, 17)
        Me.LabelControl8.TabIndex = 371
        Me.LabelControl8.Text = "Enter Registration Information"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.2!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(35, 27)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(240, 17)
        Me.LabelControl10.TabIndex = 371
        Me.LabelControl10.Text = "Activate by Telephone or Email"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(17, 25)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(116, 17)
        Me.LabelControl11.TabIndex = 371
        Me.LabelControl11.Text = "Activate Online"
        '
        'fraOnline
        '
        Me.fraOnline.Controls.Add(Me.lblSepHorz)
        Me.fraOnline.Controls.Add(Me.lblManual)
        Me.fraOnline.Controls.Add(Me.lblProductKey)
        Me.fraOnline.Controls.Add(Me.btnHelpOnline)
        Me.fraOnline.Controls.Add(Me.LabelControl11)
        Me.fraOnline.Controls.Add(Me.LabelControl9)
        Me.fraOnline.Controls.Add(Me.btnUnlockOnline)
        Me.fraOnline.Controls.Add(Me.Label2)
        Me.fraOnline.Controls.Add(Me.txtLicenseID)
        Me.fraOnline.Controls.Add(Me.txtLicensePW)
        Me.fraOnline.Controls.Add(Me.btnExitOnline)
        Me.fraOnline.Location = New System.Drawing.Point(15, 274)
        Me.fraOnline.Name = "fraOnline"
        Me.fraOnline.Size = New System.Drawing.Size(525, 352)
        Me.fraOnline.TabIndex = 372
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblSepHorz.Location = New System.Drawing.Point(86, 166)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(367, 2)
        Me.lblSepHorz.TabIndex = 376
        '
        'lblManual
        '
        Me.lblManual.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManual.Appearance.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblManual.Appearance.Options.UseFont = True
        Me.lblManual.Appearance.Options.UseForeColor = True
        Me.lblManual.Location = New System.Drawing.Point(48, 299)
        Me.lblManual.Name = "lblManual"
        Me.lblManual.Size = New System.Drawing.Size(342, 14)
        Me.lblManual.TabIndex = 375
        Me.lblManual.Text = "Click here ONLY if you are unable to activate online"
        '
        'lblProductKey
        '
        Me.lblProductKey.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductKey.Appearance.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblProductKey.Appearance.Options.UseFont = True
        Me.lblProductKey.Appearance.Options.UseForeColor = True
        Me.lblProductKey.Location = New System.Drawing.Point(156, 123)
        Me.lblProductKey.Name = "lblProductKey"
        Me.lblProductKey.Size = New System.Drawing.Size(172, 14)
        Me.lblProductKey.TabIndex = 375
        Me.lblProductKey.Text = "Where is my product key?"
        '
        'fraPhone
        '
        Me.fraPhone.Controls.Add(Me.LabelControl12)
        Me.fraPhone.Controls.Add(Me.LabelControl10)
        Me.fraPhone.Controls.Add(Me.LabelControl6)
        Me.fraPhone.Controls.Add(Me.btnHelpPhone)
        Me.fraPhone.Controls.Add(Me.btnEmail)
        Me.fraPhone.Controls.Add(Me.btnPhone)
        Me.fraPhone.Controls.Add(Me.lblComputerID)
        Me.fraPhone.Controls.Add(Me.LabelControl7)
        Me.fraPhone.Controls.Add(Me.txtRegKey1)
        Me.fraPhone.Controls.Add(Me.btnExitPhone)
        Me.fraPhone.Controls.Add(Me.txtPLicensePW)
        Me.fraPhone.Controls.Add(Me.LabelControl5)
        Me.fraPhone.Controls.Add(Me.lblSystemID)
        Me.fraPhone.Controls.Add(Me.btnUnlockPhone)
        Me.fraPhone.Controls.Add(Me.txtPLicenseID)
        Me.fraPhone.Controls.Add(Me.Label4)
        Me.fraPhone.Controls.Add(Me.LabelControl4)
        Me.fraPhone.Location = New System.Drawing.Point(15, 274)
        Me.fraPhone.Name = "fraPhone"
        Me.fraPhone.Size = New System.Drawing.Size(525, 334)
        Me.fraPhone.TabIndex = 373
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl12.Location = New System.Drawing.Point(72, 206)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(367, 2)
        Me.LabelControl12.TabIndex = 376
        '
        'frmLicense
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(554, 649)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.fraOnline)
        Me.Controls.Add(Me.fraPhone)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Activation"
        CType(Me.chkAgree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        Me.XtraScrollableControl10.PerformLayout()
        CType(Me.fraOnline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOnline.ResumeLayout(False)
        Me.fraOnline.PerformLayout()
        CType(Me.fraPhone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPhone.ResumeLayout(False)
        Me.fraPhone.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtLicenseID As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtRegKey1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblComputerID As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSystemID As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtLicensePW As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtPLicensePW As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtPLicenseID As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTelephone As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkAgree As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnExitPhone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExitOnline As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPhone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUnlockOnline As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUnlockPhone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelpOnline As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelpPhone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents linkEULA As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraOnline As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fraPhone As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblManual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblProductKey As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
End Class
