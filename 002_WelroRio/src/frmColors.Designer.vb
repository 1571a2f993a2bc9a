<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColors
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColors))
        Me.fraVertical = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtName9 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode9 = New FocusedTextBox.FocusedTextBox()
        Me.txtName8 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode8 = New FocusedTextBox.FocusedTextBox()
        Me.txtName7 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode7 = New FocusedTextBox.FocusedTextBox()
        Me.txtName6 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode6 = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtName5 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode5 = New FocusedTextBox.FocusedTextBox()
        Me.txtName4 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode4 = New FocusedTextBox.FocusedTextBox()
        Me.txtName3 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode3 = New FocusedTextBox.FocusedTextBox()
        Me.txtName2 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode2 = New FocusedTextBox.FocusedTextBox()
        Me.txtName1 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode1 = New FocusedTextBox.FocusedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName0 = New FocusedTextBox.FocusedTextBox()
        Me.txtCode0 = New FocusedTextBox.FocusedTextBox()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboColor9 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor4 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor8 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor3 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor7 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor2 = New DevExpress.XtraEditors.ColorEdit()
        Me.txtNumColors = New FocusedTextBox.FocusedTextBox()
        Me.cboColor6 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor1 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboColor5 = New DevExpress.XtraEditors.ColorEdit()
        Me.cboColor0 = New DevExpress.XtraEditors.ColorEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btn = New DevExpress.XtraBars.BarButtonItem()
        Me.lstPalettes = New DevExpress.XtraEditors.ImageListBoxControl()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVertical.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.cboColor9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPalettes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraVertical
        '
        Me.fraVertical.Appearance.BackColor = System.Drawing.Color.White
        Me.fraVertical.Appearance.Options.UseBackColor = True
        Me.fraVertical.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraVertical.AppearanceCaption.Options.UseFont = True
        Me.fraVertical.Controls.Add(Me.XtraScrollableControl12)
        Me.fraVertical.Location = New System.Drawing.Point(238, 82)
        Me.fraVertical.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fraVertical.Name = "fraVertical"
        Me.fraVertical.Size = New System.Drawing.Size(562, 425)
        Me.fraVertical.TabIndex = 341
        Me.fraVertical.Text = "Colors"
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.txtName9)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode9)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName8)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode8)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName7)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode7)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName6)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode6)
        Me.XtraScrollableControl12.Controls.Add(Me.Label6)
        Me.XtraScrollableControl12.Controls.Add(Me.Label7)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName5)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode5)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName4)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode4)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName3)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode3)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName2)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode2)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName1)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode1)
        Me.XtraScrollableControl12.Controls.Add(Me.Label4)
        Me.XtraScrollableControl12.Controls.Add(Me.Label3)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName0)
        Me.XtraScrollableControl12.Controls.Add(Me.txtCode0)
        Me.XtraScrollableControl12.Controls.Add(Me.txtName)
        Me.XtraScrollableControl12.Controls.Add(Me.Label2)
        Me.XtraScrollableControl12.Controls.Add(Me.Label1)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor9)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor4)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor8)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor3)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor7)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor2)
        Me.XtraScrollableControl12.Controls.Add(Me.txtNumColors)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor6)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor1)
        Me.XtraScrollableControl12.Controls.Add(Me.Label5)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor5)
        Me.XtraScrollableControl12.Controls.Add(Me.cboColor0)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 28)
        Me.XtraScrollableControl12.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(558, 395)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'txtName9
        '
        Me.txtName9.CharacterOnly = False
        Me.txtName9.Enabled = False
        Me.txtName9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName9.EnterKey = False
        Me.txtName9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName9.Location = New System.Drawing.Point(447, 325)
        Me.txtName9.Mandatory = False
        Me.txtName9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName9.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName9.Name = "txtName9"
        Me.txtName9.NumericOnly = False
        Me.txtName9.ReplaceApostrophe = False
        Me.txtName9.ReplaceChar = True
        Me.txtName9.Size = New System.Drawing.Size(79, 27)
        Me.txtName9.TabIndex = 21
        '
        'txtCode9
        '
        Me.txtCode9.CharacterOnly = False
        Me.txtCode9.Enabled = False
        Me.txtCode9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode9.EnterKey = False
        Me.txtCode9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode9.Location = New System.Drawing.Point(447, 292)
        Me.txtCode9.Mandatory = False
        Me.txtCode9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode9.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode9.Name = "txtCode9"
        Me.txtCode9.NumericOnly = True
        Me.txtCode9.ReplaceApostrophe = False
        Me.txtCode9.ReplaceChar = True
        Me.txtCode9.Size = New System.Drawing.Size(79, 27)
        Me.txtCode9.TabIndex = 20
        '
        'txtName8
        '
        Me.txtName8.CharacterOnly = False
        Me.txtName8.Enabled = False
        Me.txtName8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName8.EnterKey = False
        Me.txtName8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName8.Location = New System.Drawing.Point(358, 325)
        Me.txtName8.Mandatory = False
        Me.txtName8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName8.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName8.Name = "txtName8"
        Me.txtName8.NumericOnly = False
        Me.txtName8.ReplaceApostrophe = False
        Me.txtName8.ReplaceChar = True
        Me.txtName8.Size = New System.Drawing.Size(79, 27)
        Me.txtName8.TabIndex = 19
        '
        'txtCode8
        '
        Me.txtCode8.CharacterOnly = False
        Me.txtCode8.Enabled = False
        Me.txtCode8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode8.EnterKey = False
        Me.txtCode8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode8.Location = New System.Drawing.Point(358, 292)
        Me.txtCode8.Mandatory = False
        Me.txtCode8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode8.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode8.Name = "txtCode8"
        Me.txtCode8.NumericOnly = True
        Me.txtCode8.ReplaceApostrophe = False
        Me.txtCode8.ReplaceChar = True
        Me.txtCode8.Size = New System.Drawing.Size(79, 27)
        Me.txtCode8.TabIndex = 18
        '
        'txtName7
        '
        Me.txtName7.CharacterOnly = False
        Me.txtName7.Enabled = False
        Me.txtName7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName7.EnterKey = False
        Me.txtName7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName7.Location = New System.Drawing.Point(270, 325)
        Me.txtName7.Mandatory = False
        Me.txtName7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName7.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName7.Name = "txtName7"
        Me.txtName7.NumericOnly = False
        Me.txtName7.ReplaceApostrophe = False
        Me.txtName7.ReplaceChar = True
        Me.txtName7.Size = New System.Drawing.Size(79, 27)
        Me.txtName7.TabIndex = 17
        '
        'txtCode7
        '
        Me.txtCode7.CharacterOnly = False
        Me.txtCode7.Enabled = False
        Me.txtCode7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode7.EnterKey = False
        Me.txtCode7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode7.Location = New System.Drawing.Point(270, 292)
        Me.txtCode7.Mandatory = False
        Me.txtCode7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode7.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode7.Name = "txtCode7"
        Me.txtCode7.NumericOnly = True
        Me.txtCode7.ReplaceApostrophe = False
        Me.txtCode7.ReplaceChar = True
        Me.txtCode7.Size = New System.Drawing.Size(79, 27)
        Me.txtCode7.TabIndex = 16
        '
        'txtName6
        '
        Me.txtName6.CharacterOnly = False
        Me.txtName6.Enabled = False
        Me.txtName6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName6.EnterKey = False
        Me.txtName6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName6.Location = New System.Drawing.Point(181, 325)
        Me.txtName6.Mandatory = False
        Me.txtName6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName6.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName6.Name = "txtName6"
        Me.txtName6.NumericOnly = False
        Me.txtName6.ReplaceApostrophe = False
        Me.txtName6.ReplaceChar = True
        Me.txtName6.Size = New System.Drawing.Size(79, 27)
        Me.txtName6.TabIndex = 15
        '
        'txtCode6
        '
        Me.txtCode6.CharacterOnly = False
        Me.txtCode6.Enabled = False
        Me.txtCode6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode6.EnterKey = False
        Me.txtCode6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode6.Location = New System.Drawing.Point(181, 292)
        Me.txtCode6.Mandatory = False
        Me.txtCode6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode6.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode6.Name = "txtCode6"
        Me.txtCode6.NumericOnly = True
        Me.txtCode6.ReplaceApostrophe = False
        Me.txtCode6.ReplaceChar = True
        Me.txtCode6.Size = New System.Drawing.Size(79, 27)
        Me.txtCode6.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(21, 329)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 20)
        Me.Label6.TabIndex = 365
        Me.Label6.Text = "Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(21, 295)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.TabIndex = 364
        Me.Label7.Text = "Code:"
        '
        'txtName5
        '
        Me.txtName5.CharacterOnly = False
        Me.txtName5.Enabled = False
        Me.txtName5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName5.EnterKey = False
        Me.txtName5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName5.Location = New System.Drawing.Point(92, 325)
        Me.txtName5.Mandatory = False
        Me.txtName5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName5.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName5.Name = "txtName5"
        Me.txtName5.NumericOnly = False
        Me.txtName5.ReplaceApostrophe = False
        Me.txtName5.ReplaceChar = True
        Me.txtName5.Size = New System.Drawing.Size(79, 27)
        Me.txtName5.TabIndex = 13
        '
        'txtCode5
        '
        Me.txtCode5.CharacterOnly = False
        Me.txtCode5.Enabled = False
        Me.txtCode5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode5.EnterKey = False
        Me.txtCode5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode5.Location = New System.Drawing.Point(92, 292)
        Me.txtCode5.Mandatory = False
        Me.txtCode5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode5.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode5.Name = "txtCode5"
        Me.txtCode5.NumericOnly = True
        Me.txtCode5.ReplaceApostrophe = False
        Me.txtCode5.ReplaceChar = True
        Me.txtCode5.Size = New System.Drawing.Size(79, 27)
        Me.txtCode5.TabIndex = 12
        '
        'txtName4
        '
        Me.txtName4.CharacterOnly = False
        Me.txtName4.Enabled = False
        Me.txtName4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName4.EnterKey = False
        Me.txtName4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName4.Location = New System.Drawing.Point(447, 194)
        Me.txtName4.Mandatory = False
        Me.txtName4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName4.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName4.Name = "txtName4"
        Me.txtName4.NumericOnly = False
        Me.txtName4.ReplaceApostrophe = False
        Me.txtName4.ReplaceChar = True
        Me.txtName4.Size = New System.Drawing.Size(79, 27)
        Me.txtName4.TabIndex = 11
        '
        'txtCode4
        '
        Me.txtCode4.CharacterOnly = False
        Me.txtCode4.Enabled = False
        Me.txtCode4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode4.EnterKey = False
        Me.txtCode4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode4.Location = New System.Drawing.Point(447, 161)
        Me.txtCode4.Mandatory = False
        Me.txtCode4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode4.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode4.Name = "txtCode4"
        Me.txtCode4.NumericOnly = True
        Me.txtCode4.ReplaceApostrophe = False
        Me.txtCode4.ReplaceChar = True
        Me.txtCode4.Size = New System.Drawing.Size(79, 27)
        Me.txtCode4.TabIndex = 10
        '
        'txtName3
        '
        Me.txtName3.CharacterOnly = False
        Me.txtName3.Enabled = False
        Me.txtName3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName3.EnterKey = False
        Me.txtName3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName3.Location = New System.Drawing.Point(358, 194)
        Me.txtName3.Mandatory = False
        Me.txtName3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName3.Name = "txtName3"
        Me.txtName3.NumericOnly = False
        Me.txtName3.ReplaceApostrophe = False
        Me.txtName3.ReplaceChar = True
        Me.txtName3.Size = New System.Drawing.Size(79, 27)
        Me.txtName3.TabIndex = 9
        '
        'txtCode3
        '
        Me.txtCode3.CharacterOnly = False
        Me.txtCode3.Enabled = False
        Me.txtCode3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode3.EnterKey = False
        Me.txtCode3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode3.Location = New System.Drawing.Point(358, 161)
        Me.txtCode3.Mandatory = False
        Me.txtCode3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode3.Name = "txtCode3"
        Me.txtCode3.NumericOnly = True
        Me.txtCode3.ReplaceApostrophe = False
        Me.txtCode3.ReplaceChar = True
        Me.txtCode3.Size = New System.Drawing.Size(79, 27)
        Me.txtCode3.TabIndex = 8
        '
        'txtName2
        '
        Me.txtName2.CharacterOnly = False
        Me.txtName2.Enabled = False
        Me.txtName2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName2.EnterKey = False
        Me.txtName2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(270, 194)
        Me.txtName2.Mandatory = False
        Me.txtName2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.NumericOnly = False
        Me.txtName2.ReplaceApostrophe = False
        Me.txtName2.ReplaceChar = True
        Me.txtName2.Size = New System.Drawing.Size(79, 27)
        Me.txtName2.TabIndex = 7
        '
        'txtCode2
        '
        Me.txtCode2.CharacterOnly = False
        Me.txtCode2.Enabled = False
        Me.txtCode2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode2.EnterKey = False
        Me.txtCode2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode2.Location = New System.Drawing.Point(270, 161)
        Me.txtCode2.Mandatory = False
        Me.txtCode2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.NumericOnly = True
        Me.txtCode2.ReplaceApostrophe = False
        Me.txtCode2.ReplaceChar = True
        Me.txtCode2.Size = New System.Drawing.Size(79, 27)
        Me.txtCode2.TabIndex = 6
        '
        'txtName1
        '
        Me.txtName1.CharacterOnly = False
        Me.txtName1.Enabled = False
        Me.txtName1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName1.EnterKey = False
        Me.txtName1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(181, 194)
        Me.txtName1.Mandatory = False
        Me.txtName1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.NumericOnly = False
        Me.txtName1.ReplaceApostrophe = False
        Me.txtName1.ReplaceChar = True
        Me.txtName1.Size = New System.Drawing.Size(79, 27)
        Me.txtName1.TabIndex = 5
        '
        'txtCode1
        '
        Me.txtCode1.CharacterOnly = False
        Me.txtCode1.Enabled = False
        Me.txtCode1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode1.EnterKey = False
        Me.txtCode1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode1.Location = New System.Drawing.Point(181, 161)
        Me.txtCode1.Mandatory = False
        Me.txtCode1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.NumericOnly = True
        Me.txtCode1.ReplaceApostrophe = False
        Me.txtCode1.ReplaceChar = True
        Me.txtCode1.Size = New System.Drawing.Size(79, 27)
        Me.txtCode1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(21, 198)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 20)
        Me.Label4.TabIndex = 353
        Me.Label4.Text = "Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(21, 165)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 352
        Me.Label3.Text = "Code:"
        '
        'txtName0
        '
        Me.txtName0.CharacterOnly = False
        Me.txtName0.Enabled = False
        Me.txtName0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName0.EnterKey = False
        Me.txtName0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName0.Location = New System.Drawing.Point(92, 194)
        Me.txtName0.Mandatory = False
        Me.txtName0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName0.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName0.Name = "txtName0"
        Me.txtName0.NumericOnly = False
        Me.txtName0.ReplaceApostrophe = False
        Me.txtName0.ReplaceChar = True
        Me.txtName0.Size = New System.Drawing.Size(79, 27)
        Me.txtName0.TabIndex = 3
        '
        'txtCode0
        '
        Me.txtCode0.CharacterOnly = False
        Me.txtCode0.Enabled = False
        Me.txtCode0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCode0.EnterKey = False
        Me.txtCode0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode0.Location = New System.Drawing.Point(92, 161)
        Me.txtCode0.Mandatory = False
        Me.txtCode0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode0.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtCode0.Name = "txtCode0"
        Me.txtCode0.NumericOnly = True
        Me.txtCode0.ReplaceApostrophe = False
        Me.txtCode0.ReplaceChar = True
        Me.txtCode0.Size = New System.Drawing.Size(79, 27)
        Me.txtCode0.TabIndex = 2
        '
        'txtName
        '
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(213, 54)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = True
        Me.txtName.Size = New System.Drawing.Size(300, 27)
        Me.txtName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(21, 58)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 20)
        Me.Label2.TabIndex = 349
        Me.Label2.Text = "Color Palette Name:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(35, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(467, 2)
        Me.Label1.TabIndex = 348
        '
        'cboColor9
        '
        Me.cboColor9.EditValue = System.Drawing.Color.Transparent
        Me.cboColor9.Enabled = False
        Me.cboColor9.Location = New System.Drawing.Point(447, 247)
        Me.cboColor9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor9.Name = "cboColor9"
        Me.cboColor9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor9.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor9.Properties.Appearance.Options.UseFont = True
        Me.cboColor9.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor9.Properties.ShowCustomColors = False
        Me.cboColor9.Properties.ShowSystemColors = False
        Me.cboColor9.Size = New System.Drawing.Size(79, 24)
        Me.cboColor9.TabIndex = 291
        Me.cboColor9.Tag = "9"
        '
        'cboColor4
        '
        Me.cboColor4.EditValue = System.Drawing.Color.Transparent
        Me.cboColor4.Enabled = False
        Me.cboColor4.Location = New System.Drawing.Point(447, 123)
        Me.cboColor4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor4.Name = "cboColor4"
        Me.cboColor4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor4.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor4.Properties.Appearance.Options.UseFont = True
        Me.cboColor4.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor4.Properties.ShowCustomColors = False
        Me.cboColor4.Properties.ShowSystemColors = False
        Me.cboColor4.Size = New System.Drawing.Size(79, 24)
        Me.cboColor4.TabIndex = 291
        Me.cboColor4.Tag = "4"
        '
        'cboColor8
        '
        Me.cboColor8.EditValue = System.Drawing.Color.Transparent
        Me.cboColor8.Enabled = False
        Me.cboColor8.Location = New System.Drawing.Point(358, 247)
        Me.cboColor8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor8.Name = "cboColor8"
        Me.cboColor8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor8.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor8.Properties.Appearance.Options.UseFont = True
        Me.cboColor8.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor8.Properties.ShowCustomColors = False
        Me.cboColor8.Properties.ShowSystemColors = False
        Me.cboColor8.Size = New System.Drawing.Size(79, 24)
        Me.cboColor8.TabIndex = 291
        Me.cboColor8.Tag = "8"
        '
        'cboColor3
        '
        Me.cboColor3.EditValue = System.Drawing.Color.Transparent
        Me.cboColor3.Enabled = False
        Me.cboColor3.Location = New System.Drawing.Point(358, 123)
        Me.cboColor3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor3.Name = "cboColor3"
        Me.cboColor3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor3.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor3.Properties.Appearance.Options.UseFont = True
        Me.cboColor3.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor3.Properties.ShowCustomColors = False
        Me.cboColor3.Properties.ShowSystemColors = False
        Me.cboColor3.Size = New System.Drawing.Size(79, 24)
        Me.cboColor3.TabIndex = 291
        Me.cboColor3.Tag = "3"
        '
        'cboColor7
        '
        Me.cboColor7.EditValue = System.Drawing.Color.Transparent
        Me.cboColor7.Enabled = False
        Me.cboColor7.Location = New System.Drawing.Point(270, 247)
        Me.cboColor7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor7.Name = "cboColor7"
        Me.cboColor7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor7.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor7.Properties.Appearance.Options.UseFont = True
        Me.cboColor7.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor7.Properties.ShowCustomColors = False
        Me.cboColor7.Properties.ShowSystemColors = False
        Me.cboColor7.Size = New System.Drawing.Size(79, 24)
        Me.cboColor7.TabIndex = 291
        Me.cboColor7.Tag = "7"
        '
        'cboColor2
        '
        Me.cboColor2.EditValue = System.Drawing.Color.Transparent
        Me.cboColor2.Enabled = False
        Me.cboColor2.Location = New System.Drawing.Point(270, 123)
        Me.cboColor2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor2.Name = "cboColor2"
        Me.cboColor2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor2.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor2.Properties.Appearance.Options.UseFont = True
        Me.cboColor2.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor2.Properties.ShowCustomColors = False
        Me.cboColor2.Properties.ShowSystemColors = False
        Me.cboColor2.Size = New System.Drawing.Size(79, 24)
        Me.cboColor2.TabIndex = 291
        Me.cboColor2.Tag = "2"
        '
        'txtNumColors
        '
        Me.txtNumColors.CharacterOnly = False
        Me.txtNumColors.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNumColors.EnterKey = False
        Me.txtNumColors.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumColors.Location = New System.Drawing.Point(213, 19)
        Me.txtNumColors.Mandatory = False
        Me.txtNumColors.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNumColors.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txtNumColors.Name = "txtNumColors"
        Me.txtNumColors.NumericOnly = True
        Me.txtNumColors.ReplaceApostrophe = False
        Me.txtNumColors.ReplaceChar = True
        Me.txtNumColors.Size = New System.Drawing.Size(82, 27)
        Me.txtNumColors.TabIndex = 1
        Me.txtNumColors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboColor6
        '
        Me.cboColor6.EditValue = System.Drawing.Color.Transparent
        Me.cboColor6.Enabled = False
        Me.cboColor6.Location = New System.Drawing.Point(181, 247)
        Me.cboColor6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor6.Name = "cboColor6"
        Me.cboColor6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor6.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor6.Properties.Appearance.Options.UseFont = True
        Me.cboColor6.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor6.Properties.ShowCustomColors = False
        Me.cboColor6.Properties.ShowSystemColors = False
        Me.cboColor6.Size = New System.Drawing.Size(79, 24)
        Me.cboColor6.TabIndex = 291
        Me.cboColor6.Tag = "6"
        '
        'cboColor1
        '
        Me.cboColor1.EditValue = System.Drawing.Color.Transparent
        Me.cboColor1.Enabled = False
        Me.cboColor1.Location = New System.Drawing.Point(181, 123)
        Me.cboColor1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor1.Name = "cboColor1"
        Me.cboColor1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor1.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor1.Properties.Appearance.Options.UseFont = True
        Me.cboColor1.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor1.Properties.ShowCustomColors = False
        Me.cboColor1.Properties.ShowSystemColors = False
        Me.cboColor1.Size = New System.Drawing.Size(79, 24)
        Me.cboColor1.TabIndex = 291
        Me.cboColor1.Tag = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(21, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 20)
        Me.Label5.TabIndex = 305
        Me.Label5.Text = "Number of Colors:"
        '
        'cboColor5
        '
        Me.cboColor5.EditValue = System.Drawing.Color.Transparent
        Me.cboColor5.Enabled = False
        Me.cboColor5.Location = New System.Drawing.Point(92, 247)
        Me.cboColor5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor5.Name = "cboColor5"
        Me.cboColor5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor5.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor5.Properties.Appearance.Options.UseFont = True
        Me.cboColor5.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor5.Properties.ShowCustomColors = False
        Me.cboColor5.Properties.ShowSystemColors = False
        Me.cboColor5.Size = New System.Drawing.Size(79, 24)
        Me.cboColor5.TabIndex = 291
        Me.cboColor5.Tag = "5"
        '
        'cboColor0
        '
        Me.cboColor0.EditValue = System.Drawing.Color.Transparent
        Me.cboColor0.Enabled = False
        Me.cboColor0.Location = New System.Drawing.Point(92, 123)
        Me.cboColor0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboColor0.Name = "cboColor0"
        Me.cboColor0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboColor0.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.cboColor0.Properties.Appearance.Options.UseFont = True
        Me.cboColor0.Properties.Appearance.Options.UseForeColor = True
        Me.cboColor0.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboColor0.Properties.ShowCustomColors = False
        Me.cboColor0.Properties.ShowSystemColors = False
        Me.cboColor0.Size = New System.Drawing.Size(79, 24)
        Me.cboColor0.TabIndex = 291
        Me.cboColor0.Tag = "0"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1"))})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btn, Me.btnHelp, Me.btnDone, Me.btnCancel})
        Me.BarManager1.MaxItemId = 13
        '
        'Bar1
        '
        Me.Bar1.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar1.BarAppearance.Normal.Options.UseFont = True
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCancel, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnNew.Id = 2
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnOpen.Id = 3
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnSave.Id = 4
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnDelete.Id = 5
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnHelp.Id = 9
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btnDone.Id = 11
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel"
        Me.btnCancel.Id = 12
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCancel.Name = "btnCancel"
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
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(829, 50)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 542)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(829, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 50)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 492)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(829, 50)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 492)
        '
        'btn
        '
        Me.btn.Caption = "Print"
        Me.btn.CategoryGuid = New System.Guid("454969bb-6f99-4bcb-99c3-296350a5fde1")
        Me.btn.Id = 6
        Me.btn.ImageOptions.Image = CType(resources.GetObject("btn.ImageOptions.Image"), System.Drawing.Image)
        Me.btn.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn.ItemAppearance.Normal.Options.UseFont = True
        Me.btn.Name = "btn"
        '
        'lstPalettes
        '
        Me.lstPalettes.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPalettes.Appearance.Options.UseFont = True
        Me.lstPalettes.Location = New System.Drawing.Point(14, 82)
        Me.lstPalettes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lstPalettes.Name = "lstPalettes"
        Me.lstPalettes.Size = New System.Drawing.Size(204, 425)
        Me.lstPalettes.TabIndex = 347
        '
        'frmColors
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 542)
        Me.Controls.Add(Me.lstPalettes)
        Me.Controls.Add(Me.fraVertical)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColors"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Color Palettes"
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVertical.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        Me.XtraScrollableControl12.PerformLayout()
        CType(Me.cboColor9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPalettes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fraVertical As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboColor9 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor8 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor7 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtNumColors As FocusedTextBox.FocusedTextBox
    Friend WithEvents cboColor6 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboColor5 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboColor0 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstPalettes As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents txtCode0 As FocusedTextBox.FocusedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtName5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCode1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
#End Region
End Class
