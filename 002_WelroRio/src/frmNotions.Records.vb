' Runs the notions screen: the user filters and browses a tree of notion records, edits one record
' in the form fields, saves it to the database, and can open, delete or print records. The shared
' structure udtNotion carries the current record between the controls and the module routines that
' load, save and delete it, while udtShow holds the list filters and tree-expansion preference,
' and udtColor holds the swatch colours. The bIsLoading flag stops change handlers from reacting
' while the form fills itself, and bNotionSaved gates the single-record report until a record has
' been opened or saved.
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports WelroRio.modUtilities
Imports WelroRio.modNotions
Imports WelroRio.modColorPalettes
Imports WelroRio.modFilePaths
Imports WelroRio.modGlobals
Imports WelroRio.modGenerateHTML
Imports WelroRio.modStructures
Imports WelroRio.modVendorsDB
Imports WelroRio.modControlArrays
Imports WelroRio.modSettings
Imports WelroRio.modFabrics
Partial Public Class frmNotions
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Initialization and Closing"

    Private Sub frmNotions_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' Setting combo text below would otherwise fire the SelectedIndexChanged handlers,
            ' which rebuild the list or overwrite udtNotion; every handler checks this flag first.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadNotionsArrays()

            ' Report type 0 is the single-record report, matching what btnPrint sets.
            giReportType = 0

            ' Only these two view strings exist; btnDone compares against "Show Active Only"
            ' literally, so the text must stay identical.
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")

            ' Each filter combo and its udtShow field get the same default before the list is
            ' loaded below, so the displayed filter and the stored filter agree.
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"
            cboShowNConstruction.Text = "All"
            udtShow.ShowConstruction = "All"
            cboShowColorFamily.Text = "All"
            udtShow.ShowColorFamily = "All"
            cboShowNType.Text = "All"
            udtShow.ShowType = "All"

            LoadNotionsListBox()
            LoadVendorsComboBox()
            LoadNotionsConstruction()
            LoadNotionsTypesCombo()
            LoadNotionsColorFamilyCombo()

            'Load program settings information
            LoadNotionsSettings()

            'Load combo boxes on screen
            LoadUnitsCombo()

            'Set expand check box
            chkExpand.Checked = udtShow.TreeExpand

            ' Because chkExpand's handler ignores changes while bIsLoading is True, the stored
            ' expand preference has to be applied to the tree here directly.
            Select Case udtShow.TreeExpand
                Case False
                    tvNotions.CollapseAll()
                Case True
                    tvNotions.ExpandAll()
            End Select

            ' A freshly cleared record defaults to active.
            udtNotion.Active = True

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)

        Finally

            ' Cleared in Finally so a failed load cannot leave every change handler permanently
            ' disabled.
            bIsLoading = False

        End Try

    End Sub
    ''' <summary>
    ''' Also fires when OpenNotionRecord sets the check box, which simply writes the loaded value
    ''' back into udtNotion.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotionActive.CheckedChanged

        If Not bIsLoading Then
            udtNotion.Active = chkNotionActive.Checked
        End If

    End Sub

#End Region

#Region "Primary Toolbar Commands"

    ''' <summary>
    ''' Resets the screen and the record fields; bNotionSaved becomes False so Report is refused
    ''' until the new record is saved.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick

        sMsg = "This command CANNOT be undone.  Clear the screen?"

        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse = MsgYes Then
            Call ClearNotionRecord()
            bNotionSaved = False
        End If

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick

        Call SaveNotion()

    End Sub
    ''' <summary>
    ''' udtNotion.Name is filled by a single click on a tree node, so this does nothing until a node
    ''' has been clicked.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick

        If udtNotion.Name <> "" Then
            Call OpenNotionRecord()
        End If

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.ItemClick

        sMsg = "This command CANNOT be undone.  Delete notion record " & udtNotion.Name & "?"

        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse = MsgYes Then

            ' Runs before the delete, so whatever it loads into udtNotion is available to the file
            ' cleanup below.
            Call LoadNotionsRecord()
            Call DeleteNotionsRecord()
            ' Fills sReportPath and sImagePath, the folders the generated reports and photos are
            ' read from below.
            Call GetReportsFilePath("Notion", sReportPath, sImagePath)

            ' Reports are stored under the record name with .rtf, .pdf and .htm extensions; each
            ' one is removed only if it exists, so missing files are skipped.
            If File.Exists(sReportPath & udtNotion.Name & ".rtf") Then
                Kill(sReportPath & udtNotion.Name & ".rtf")
            End If

            If File.Exists(sReportPath & udtNotion.Name & ".pdf") Then
                Kill(sReportPath & udtNotion.Name & ".pdf")
            End If

            If File.Exists(sReportPath & udtNotion.Name & ".htm") Then
                Kill(sReportPath & udtNotion.Name & ".htm")
            End If

            ' When Image1 is empty the tested path is just the image folder, and File.Exists
            ' returns False for a folder, so nothing is deleted.
            If File.Exists(sImagePath & udtNotion.Image1) Then
                Kill(sImagePath & udtNotion.Image1)
            End If

            If File.Exists(sImagePath & udtNotion.Image2) Then
                Kill(sImagePath & udtNotion.Image2)
            End If
            Call ClearNotionRecord()
            ' Blanks the preview so the deleted record's page is no longer shown.
            webPrint.Navigate("about:blank")
        End If

    End Sub
    ''' <summary>
    ''' Clears the form, loads the record named in udtNotion.Name, copies it into the controls,
    ''' restores colour swatches and photos, then regenerates and shows the HTML preview.
    ''' </summary>
    Private Sub OpenNotionRecord()

        If udtNotion.Name = "" Then
            sMsg = "Please select a record to load."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        'Clear screen before loading... 
        Call ClearNotionRecord()

        'Load record information
        Call LoadNotionsRecord()

        ' These assignments run with bIsLoading False, so change handlers may fire and write the
        ' same values back; cboType's handler also passes the text through
        ' ReplaceInvalidSearchChars.
        chkNotionActive.Checked = udtNotion.Active
        txtName.Text = udtNotion.Name
        txtStorage.Text = udtNotion.Storage
        cboConstruction.Text = udtNotion.Construction
        cboType.Text = udtNotion.Type
        cboColorFamily.Text = udtNotion.ColorFamily
        txtWidth.Text = udtNotion.Width
        txtWeight.Text = udtNotion.Weight
        txtSize.Text = udtNotion.Size
        txtLength.Text = udtNotion.Length
        txtDescription.Text = udtNotion.Description
        txtColors.Text = udtNotion.Colors
        txtFibers.Text = udtNotion.Fibers
        txtCare.Text = udtNotion.Care
        cboVendors.Text = udtNotion.Source
        cboUnits.Text = udtNotion.Units
        txtPrice.Text = udtNotion.Price
        txtQtyBought.Text = udtNotion.Quantity
        txtQtyLeft.Text = udtNotion.QuantityLeft
        dtPicker1.EditValue = udtNotion.DatePurchased

        ' A named colour record paints only its first NumColors swatches; with NumColors = 3,
        ' picColors(0) to picColors(2) are set and the other seven stay white from
        ' ClearNotionRecord.
        If udtNotion.ColorName <> "" Then
            udtColor.Name = udtNotion.ColorName
            Call LoadColorRecord()
            For i As Integer = 0 To (udtColor.NumColors - 1)
                picColors(i).BackColor = udtColor.Color(i)
            Next
        Else
            ' Ten swatches, indexes 0 to 9, are reset when the record has no colour record.
            For i As Integer = 0 To 9
                picColors(i).BackColor = Color.White
            Next
            udtColor.Name = ""
            udtColor.NumColors = 0
        End If
        btnClearColors.Enabled = True
        btnColors.Enabled = True

        ' Backslashes are turned into forward slashes before PictureBox.Load, and a missing file
        ' just leaves the picture empty.
        If udtNotion.Image1 <> "" Then 'load notion photo#1
            Call GetReportsFilePath("Notion", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtNotion.Image1) Then
                picPhoto1.Load((sImagePath & udtNotion.Image1).Replace("\", "/"))
                picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If

        If udtNotion.Image2 <> "" Then 'load notion photo#2

            Call GetReportsFilePath("Notion", sReportPath, sImagePath)

            If My.Computer.FileSystem.FileExists(sImagePath & udtNotion.Image2) Then
                picPhoto2.Load((sImagePath & udtNotion.Image2).Replace("\", "/"))
                picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If

        'You have to save color information before you change the html file
        bNotionSaved = True
        ' The old preview is deleted so PrintNotionRecordHTML writes a fresh file, which the
        ' browser control then displays.
        Call GetHTMLPath("Notion", sHTMLName)
        If My.Computer.FileSystem.FileExists(sHTMLName) Then
            Kill(sHTMLName)
        End If

        Call PrintNotionRecordHTML(sHTMLName)
        webPrint.Navigate(sHTMLName)

    End Sub

    ''' <summary>
    ''' Validates the required fields, copies the screen into udtNotion, then updates an existing
    ''' record or inserts a new one and refreshes the tree.
    ''' </summary>
    Private Sub SaveNotion()

        ' Outside retail mode any save, including an update to an existing record, is refused once
        ' exactly three records exist.
        If Not gbRetailMode Then
            'Running in evaluation mode
            If GetNotionsRecordCount() = 3 Then
                sMsg = "This program is running in evaluation mode.  You may not save more than three notions records."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If

        'Clear default values before reading screen entries
        udtNotion.Storage = ""
        ' Optional numeric-style fields default to "0" and text fields to "", so a blank box is
        ' stored as "0" rather than an empty string.
        udtNotion.Construction = ""
        udtNotion.Type = ""
        udtNotion.Width = "0"
        udtNotion.Weight = "0"
        udtNotion.Size = "0"
        udtNotion.Length = "0"
        udtNotion.Description = ""
        udtNotion.Fibers = ""
        udtNotion.Colors = ""
        udtNotion.Care = ""
        udtNotion.Source = ""
        udtNotion.Price = "0"
        udtNotion.Quantity = "0"
        udtNotion.Units = ""
        udtNotion.QuantityLeft = "0"

        ' Required fields are checked in order Name, Construction, Type; the first empty one gets
        ' focus and the save stops, with udtNotion already reset to defaults.
        If txtName.Text = "" Then
            sMsg = "Please enter notion name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            txtName.Focus()
            Exit Sub
        End If

        ' Name, Construction and Type pass through ReplaceInvalidSearchChars; the free-text fields
        ' below are only trimmed.
        udtNotion.Name = ReplaceInvalidSearchChars(txtName.Text)

        If cboConstruction.Text = "" Then
            sMsg = "Please enter construction type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboConstruction.Focus()
            Exit Sub
        End If

        udtNotion.Construction = ReplaceInvalidSearchChars(cboConstruction.Text)

        If cboType.Text = "" Then
            sMsg = "Please enter notion type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboType.Focus()
            Exit Sub
        End If

        udtNotion.Type = ReplaceInvalidSearchChars(cboType.Text)

        If txtStorage.Text <> "" Then udtNotion.Storage = Trim(txtStorage.Text)

        ' Width, weight, size, length, price and quantities are stored as typed, with no numeric
        ' check.
        If txtWidth.Text <> "" Then udtNotion.Width = txtWidth.Text
        If txtWeight.Text <> "" Then udtNotion.Weight = txtWeight.Text
        If txtSize.Text <> "" Then udtNotion.Size = txtSize.Text
        If txtLength.Text <> "" Then udtNotion.Length = txtLength.Text
        If txtDescription.Text <> "" Then udtNotion.Description = Trim(txtDescription.Text)
        If txtColors.Text <> "" Then udtNotion.Colors = Trim(txtColors.Text)
        If txtFibers.Text <> "" Then udtNotion.Fibers = Trim(txtFibers.Text)
        If txtCare.Text <> "" Then udtNotion.Care = Trim(txtCare.Text)
        If txtPrice.Text <> "" Then udtNotion.Price = txtPrice.Text
        If txtQtyBought.Text <> "" Then udtNotion.Quantity = txtQtyBought.Text
        If txtQtyLeft.Text <> "" Then udtNotion.QuantityLeft = txtQtyLeft.Text
        If cboUnits.Text <> "" Then udtNotion.Units = cboUnits.Text
        If cboVendors.Text <> "" Then udtNotion.Source = cboVendors.Text
        udtNotion.DatePurchased = CStr(dtPicker1.EditValue)

        ' Updates when a record with this data already exists, otherwise inserts, so saving twice
        ' does not create a duplicate.
        If CheckForNotionsRecord() Then
            UpdateNotionsRecord()
        Else
            SaveNotionsRecord()
        End If
        Call LoadNotionsListBox()
        ' Marks the record as saved, which allows the single-record Report.
        bNotionSaved = True
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
    ''' <summary>
    ''' Code after Dispose still runs because it only touches module state and other forms.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick

        Me.Dispose()

        ' "Show Active Only" is put back to "Show All" before the settings are stored, so that
        ' view filter is never persisted.
        If udtShow.ShowView = "Show Active Only" Then
            udtShow.ShowView = "Show All"
        End If

        Call UpdateSettings()

        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

#End Region

#Region "Notions Treeview"

    ''' <summary>
    ''' The node Tag holds the record name; a single click only selects it, and the Open button
    ''' loads it later.
    ''' </summary>
    Private Sub tvNotions_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvNotions.NodeMouseClick
        If Not bIsLoading Then
            udtNotion.Name = ""
            udtNotion.Name = e.Node.Tag.ToString
        End If
    End Sub
    ''' <summary>
    ''' A double click selects and opens in one step, then re-expands the tree when the expand
    ''' preference is on.
    ''' </summary>
    Private Sub tvNotions_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvNotions.NodeMouseDoubleClick

        If Not bIsLoading Then
            udtNotion.Name = ""
            udtNotion.Name = e.Node.Tag.ToString
            If udtNotion.Name <> "" Then
                OpenNotionRecord()
            End If
            If udtShow.TreeExpand = True Then tvNotions.ExpandAll()
        End If
    End Sub
#End Region

#Region "Combo Box Selections"
    ''' <summary>
    ''' Stores the preference in udtShow and applies it to the tree immediately.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpand.CheckedChanged
        If Not bIsLoading Then
            udtShow.TreeExpand = chkExpand.Checked

            Select Case udtShow.TreeExpand

                Case False
                    tvNotions.CollapseAll()

                Case True
                    tvNotions.ExpandAll()

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Both editors open modally, so this form waits until they close.
    ''' </summary>
    Private Sub btnVendors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVendors.Click

        frmVendors.ShowDialog()

    End Sub
    Private Sub btnColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColors.Click

        frmColors.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears only the colours text, the swatches and udtColor's ten slots and count; the record is
    ''' unchanged until it is saved.
    ''' </summary>
    Private Sub btnClearColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearColors.Click

        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse = MsgYes Then

            'Clear color display
            txtColors.Text = ""
            udtColor.NumColors = 0

            For i As Integer = 0 To 9
                picColors(i).BackColor = Color.White
                udtColor.Color(i) = Nothing
            Next

        End If

    End Sub
    ''' <summary>
    ''' Resets every control and the udtNotion fields to the same defaults SaveNotion uses, sets the
    ''' date to today, and deletes the preview file; udtNotion.Name and Active are left unchanged.
    ''' </summary>
    Private Sub ClearNotionRecord()

        txtName.Text = ""
        txtStorage.Text = ""
        cboConstruction.Text = ""
        cboType.Text = ""
        cboColorFamily.Text = ""
        txtWidth.Text = ""
        txtWeight.Text = ""
        txtSize.Text = ""
        txtLength.Text = ""
        txtDescription.Text = ""
        txtColors.Text = ""
        txtFibers.Text = ""
        txtCare.Text = ""
        cboVendors.Text = ""
        txtPrice.Text = ""
        txtQtyBought.Text = ""
        txtQtyLeft.Text = ""
        cboUnits.Text = ""
        dtPicker1.DateTime = Today

        For i As Integer = 0 To 9
            picColors(i).BackColor = Color.White
        Next

        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing

        udtNotion.Storage = ""
        udtNotion.Construction = ""
        udtNotion.Type = ""
        udtNotion.Width = "0"
        udtNotion.Weight = "0"
        udtNotion.Size = "0"
        udtNotion.Length = "0"
        udtNotion.Description = ""
        udtNotion.Fibers = ""
        udtNotion.Colors = ""
        udtNotion.Care = ""
        udtNotion.Source = ""
        udtNotion.Price = "0"
        udtNotion.Quantity = "0"
        udtNotion.Units = ""
        udtNotion.QuantityLeft = "0"
        udtNotion.Image1 = ""
        udtNotion.Image2 = ""

        udtColor.Name = ""
        udtNotion.ColorName = ""

        Call GetHTMLPath("Notion", sHTMLName)
        If My.Computer.FileSystem.FileExists(sHTMLName) Then
            Kill(sHTMLName)
        End If

        webPrint.Navigate("about:blank")

    End Sub
    ''' <summary>
    ''' Each filter handler stores its choice in udtShow and rebuilds the tree with the new filter.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowView.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowView = cboShowView.Text
            Call LoadNotionsListBox()
        End If
    End Sub
    Private Sub cboShowNConstruction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowNConstruction.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowConstruction = cboShowNConstruction.Text
            Call LoadNotionsListBox()
        End If
    End Sub
    Private Sub cboShowNType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowNType.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowType = cboShowNType.Text
            Call LoadNotionsListBox()
        End If
    End Sub
    ''' <summary>
    ''' Keeps udtNotion in step with user edits between saves.
    ''' </summary>
    Private Sub cboConstruction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboConstruction.SelectedIndexChanged
        If Not bIsLoading Then
            udtNotion.Construction = cboConstruction.Text
        End If
    End Sub
    Private Sub cboVendors_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboVendors.SelectedIndexChanged
        If Not bIsLoading Then
            udtNotion.Source = cboVendors.Text
        End If
    End Sub

    ''' <summary>
    ''' Colour family filter, handled like the other filters.
    ''' </summary>
    Private Sub cboShowColorFamily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShowColorFamily.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowColorFamily = cboShowColorFamily.Text
            Call LoadNotionsListBox()
        End If
    End Sub
    ''' <summary>
    ''' Keeps udtNotion.ColorFamily current, which the delete confirmation message below relies on.
    ''' </summary>
    Private Sub cboColorFamily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColorFamily.SelectedIndexChanged
        If Not bIsLoading Then
            udtNotion.ColorFamily = cboColorFamily.Text
        End If
    End Sub
    ''' <summary>
    ''' The cleaned name is written back to the combo so the user sees the form that is stored, and
    ''' it is saved only when no such family exists, so duplicates are skipped.
    ''' </summary>
    Private Sub btnAddColorFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddColorFamily.Click

        If cboColorFamily.Text = "" Then

            sMsg = "Please enter a color family."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub

        End If

        udtNotion.ColorFamily = ReplaceInvalidSearchChars(cboColorFamily.Text)
        cboColorFamily.Text = udtNotion.ColorFamily

        If Not CheckForNotionsColorFamilyRecord() Then
            SaveNotionsColorFamilyRecord()
        End If

    End Sub
    ''' <summary>
    ''' The confirmation shows udtNotion.ColorFamily, which the cboColorFamily handler keeps in step
    ''' with the combo text.
    ''' </summary>
    Private Sub btnDeleteColorFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteColorFamily.Click

        If cboColorFamily.Text = "" Then
            sMsg = "Please select a color family."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        sMsg = "This command CANNOT be undone.  Delete color family " & udtNotion.ColorFamily & "?"

        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse = MsgYes Then
            DeleteNotionsColorFamilyRecord()
        End If
    End Sub
    ''' <summary>
    ''' Units and purchase date edits are mirrored into udtNotion as they happen.
    ''' </summary>
    Private Sub cboUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnits.SelectedIndexChanged
        If Not bIsLoading Then
            udtNotion.Units = cboUnits.Text
        End If
    End Sub
    Private Sub dtPicker1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtPicker1.EditValueChanged
        If Not bIsLoading Then
            udtNotion.DatePurchased = CStr(dtPicker1.EditValue)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Cleans the chosen type and writes the result back into the combo, so the box shows exactly
    ''' what will be stored.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        If Not bIsLoading Then
            udtNotion.Type = ReplaceInvalidSearchChars(cboType.Text)
            cboType.Text = udtNotion.Type
        End If
    End Sub

#Region "Report Generation"

    ''' <summary>
    ''' Refused until the record has been opened or saved, because the report is built from
    ''' udtNotion's current data.
    ''' </summary>
    Private Sub btnPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick

        If Not bNotionSaved Then
            sMsg = "Please load or save the notion record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        giReportType = 0
        Call GetReportsFilePath("Notion", sReportPath, sImagePath)
        ' The preview HTML is regenerated and also becomes the document the report form loads
        ' (gsReportDocLoad).
        Call GetHTMLPath("Notion", sHTMLName)
        If File.Exists(sHTMLName) Then
            Kill(sHTMLName)
        End If

        Call PrintNotionRecordHTML(sHTMLName)
        If File.Exists(sHTMLName) Then
            webPrint.Navigate(sHTMLName)
        End If
        Call GetHTMLPath("Notion", gsReportDocLoad)
        ' The save target is the report folder plus the record name with no extension.
        gsReportDocSave = sReportPath & udtNotion.Name

        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub
    ''' <summary>
    ''' Report type 1 lists active records and needs no loaded record, so there is no saved-record
    ''' check.
    ''' </summary>
    Private Sub btnPrintAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintAll.ItemClick

        giReportType = 1
        Call GetReportsFilePath("Notion", sReportPath, sImagePath)
        Call GetHTMLPath("Notion", sHTMLName)

        Call PrintActiveNotionRecordHTML(sHTMLName)
        Call GetHTMLPath("Notion", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Active Notions"

        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub
    ''' <summary>
    ''' Report type 2 produces an empty form saved as "Blank Notions" in the report folder.
    ''' </summary>
    Private Sub btnBlankReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBlankReport.ItemClick

        giReportType = 2

        Call GetReportsFilePath("Notion", sReportPath, sImagePath)
        Call GetHTMLPath("Notion", sHTMLName)

        Call PrintBlankNotionRecordHTML(sHTMLName)
        Call GetHTMLPath("Notion", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Blank Notions"

        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub
#End Region

    ''' <summary>
    ''' Cleans the typed type, shows the cleaned text, and saves it only when that type is not
    ''' already stored.
    ''' </summary>
    Private Sub btnAddNType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click

        If cboType.Text = "" Then

            sMsg = "Please enter a notion type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub

        End If

        udtNotion.Type = ReplaceInvalidSearchChars(cboType.Text)
        cboType.Text = udtNotion.Type

        If Not CheckForNotionsTypeRecord() Then
            SaveNotionsTypeRecord()
        End If

    End Sub


End Class
