' Edits pattern records through a form whose controls mirror the shared udtPattern record, and
' shows the saved records in a tree that the udtShow view, company, category and body-type filters
' narrow down. Clicking a tree node only stores its tag in udtPattern.Name, and opening then
' clears the form, loads that record, fills the controls and photos, and rebuilds the HTML preview
' shown in webPrint. Saving copies the controls back into udtPattern, then updates or inserts
' depending on whether the record already exists, and refreshes the tree. The bIsLoading flag
' stops the change handlers from writing back while the form is being set up programmatically.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit

Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmPatterns_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Raised first so that the Text and Checked assignments below do not fire the filter
            ' and checkbox handlers, which would otherwise overwrite udtShow or rebuild the tree
            ' before setup is complete.
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The pattern arrays are loaded before the tree and the combos are filled.
            LoadPatternArrays()

            giReportType = 0

            ' Load view combo
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            cboShowView.Text = "Show All"
            ' Each show combo's text and its matching udtShow field are set together, because the
            ' handlers that normally keep them in step are suppressed while bIsLoading is True.
            udtShow.ShowView = "Show All"

            ' Set show comboboxes to "all"
            cboShowCompany.Text = "All"
            udtShow.ShowCompany = "All"
            cboShowCategory.Text = "All"
            udtShow.ShowCategory = "All"
            cboShowBodyType.Text = "All"
            udtShow.ShowBodyType = "All"

            ' The tree is built from the udtShow filters just set, so it starts unfiltered with
            ' every view set to All.
            LoadPatternsListBox()
            LoadVendorsComboBox()
            LoadPatternCompaniesCombo()
            LoadPatternCategoriesCombo()
            LoadPatternBodyTypesCombo()

            LoadPatternSettings()

            ' chkExpand_CheckedChanged is skipped while loading, so the expand or collapse is
            ' applied here directly from the setting LoadPatternSettings restored.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case False
                    tvPatterns.CollapseAll()
                Case True
                    tvPatterns.ExpandAll()
            End Select

            ' A fresh session starts with the pattern marked active, so a record entered from
            ' scratch is saved as active unless the checkbox is cleared.
            udtPattern.Active = True

        Catch ex As Exception

            Dim CurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(CurrentMethod, ex)

        Finally

            ' In Finally so the guard is cleared even after GeneralError, leaving the handlers
            ' working for user input.
            bIsLoading = False

        End Try

    End Sub

    ' ======================================================================================================================
    '   ACTIVE
    ' ======================================================================================================================
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkPatternActive.CheckedChanged
        ' Ignores the change made when OpenPatternRecord sets the checkbox from a loaded record.
        ' That value already came from udtPattern.
        If Not bIsLoading Then
            udtPattern.Active = chkPatternActive.Checked
        End If
    End Sub

    ' ======================================================================================================================
    '   NEW
    ' ======================================================================================================================
    Private Sub btnNew_Click(ByVal sender As System.Object,
                             ByVal e As System.EventArgs) Handles btnNew.ItemClick

        ' Only the form and the working record are blanked. The stored record is untouched until
        ' Save is used.
        sMsg = "This command CANNOT be undone.  Clear the pattern record?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse <> MsgYes Then Exit Sub
        Call ClearPatternRecord()
        ' Marks the cleared form as not yet saved.
        bPatternSaved = False

    End Sub

    ' ======================================================================================================================
    '   OPEN
    ' ======================================================================================================================
    Private Sub OpenPatternRecord()

        ' Name is set by a tree click or double-click. It is blank until a node has been chosen.
        If udtPattern.Name = "" Then

            sMsg = "Please select a pattern record to load."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub

        End If

        ' Clearing first empties the photo boxes and disables the zoom buttons, so a photo slot
        ' that the new record leaves empty, or whose file is missing, does not keep the previous
        ' record's picture.
        Call ClearPatternRecord()

        ' After this call the controls are filled from udtPattern field by field.
        Call LoadPatternRecord()

        chkPatternActive.Checked = udtPattern.Active

        txtName.Text = udtPattern.Name
        txtNumber.Text = udtPattern.Num
        cboCompany.Text = udtPattern.Company
        cboCategory.Text = udtPattern.Category
        cboBodyType.Text = udtPattern.BodyType
        txtSizeRange.Text = udtPattern.SizeRange
        txtStorage.Text = udtPattern.Storage
        cboVendors.Text = udtPattern.Source
        txtFabrics.Text = udtPattern.Fabrics
        txtWidth1.Text = udtPattern.Width1
        txtQty1.Text = udtPattern.Qty1
        txtWidth2.Text = udtPattern.Width2
        txtQty2.Text = udtPattern.Qty2
        txtNotions.Text = udtPattern.Notions
        txtZippers.Text = udtPattern.Zippers
        txtButtons.Text = udtPattern.Buttons
        txtHooks.Text = udtPattern.Hooks
        txtSnaps.Text = udtPattern.Snaps
        txtPrice.Text = udtPattern.Price
        txtDescription.Text = udtPattern.Description

        ' Load notes
        rtfNotes.Text = udtPattern.Notes

        ' Load photo 1
        If udtPattern.Image1 <> "" Then
            ' Fills sReportPath and sImagePath. The image field holds only a file name, which is
            ' appended to sImagePath.
            Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
            ' A missing image file is skipped silently, leaving the box empty and its zoom button
            ' disabled from the clear above.
            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image1) Then
                ' Backslashes become forward slashes before loading, so a folder "Images\" and
                ' file "a.jpg" load as "Images/a.jpg".
                picPhoto1.Load((sImagePath & udtPattern.Image1).Replace("\", "/"))
                picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom1.Enabled = True
            End If
        End If

        ' Load photo 2
        If udtPattern.Image2 <> "" Then
            ' Same steps as photo 1 for the second slot. The path is fetched again per slot.
            Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image2) Then
                picPhoto2.Load((sImagePath & udtPattern.Image2).Replace("\", "/"))
                picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom2.Enabled = True
            End If
        End If


        ' Load photo 3
        If udtPattern.Image3 <> "" Then
            ' Same steps as photo 1 for the third slot.
            Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image3) Then
                picPhoto3.Load((sImagePath & udtPattern.Image3).Replace("\", "/"))
                picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom3.Enabled = True
            End If
        End If

        ' Load photo 4
        If udtPattern.Image4 <> "" Then
            ' Same steps as photo 1 for the fourth slot.
            Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image4) Then
                picPhoto4.Load((sImagePath & udtPattern.Image4).Replace("\", "/"))
                picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom4.Enabled = True
            End If
        End If

        ' The record matches what is stored, so it counts as saved.
        bPatternSaved = True

        Call GetHTMLPath("Pattern", sHTMLName)
        ' Any earlier preview file is removed so the browser shows only the freshly printed
        ' record.
        If My.Computer.FileSystem.FileExists(sHTMLName) Then Kill(sHTMLName)
        Call PrintPatternRecordHTML(sHTMLName)
        ' The shared browser control displays the HTML just written for this record.
        Call modControlArrays.webPrint.Navigate(sHTMLName)

    End Sub

    ' ======================================================================================================================
    '   SAVE
    ' ======================================================================================================================
    Private Sub btnSave_Click(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles btnSave.ItemClick

        SavePattern()

    End Sub

    Private Sub SavePattern()

        If Not gbRetailMode Then
            ' Without retail mode, saving stops once the count is exactly three. This applies to
            ' updates of an existing record as well as to new ones.
            If GetPatternsRecordCount() = 3 Then
                sMsg = "This program is running in evaluation mode.  You may not save more than three pattern records."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If

        ' Optional fields are reset to defaults first, so any box left blank below is saved as an
        ' empty string, or "0" for widths and quantities, rather than a value left over from an
        ' earlier record. Image fields and Active are not reset and keep their current values.
        udtPattern.Num = ""
        udtPattern.Company = ""
        udtPattern.Category = ""
        udtPattern.BodyType = ""
        udtPattern.Storage = ""
        udtPattern.SizeRange = ""
        udtPattern.Source = ""
        udtPattern.Fabrics = ""
        udtPattern.Width1 = "0"
        udtPattern.Width2 = "0"
        udtPattern.Qty1 = "0"
        udtPattern.Qty2 = "0"
        udtPattern.Notions = ""
        udtPattern.Zippers = ""
        udtPattern.Buttons = ""
        udtPattern.Hooks = ""
        udtPattern.Snaps = ""
        udtPattern.Price = ""
        udtPattern.Description = ""
        udtPattern.Notes = ""

        ' The required fields are checked in order: name, company, category, body type. The first
        ' blank one shows a message, takes focus and ends the save before anything is written.
        If txtName.Text = "" Then
            sMsg = "Please enter pattern name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            txtName.Focus()
            Exit Sub
        Else
            ' The four required fields pass through ReplaceInvalidSearchChars. The optional fields
            ' below are stored either trimmed or exactly as typed.
            udtPattern.Name = ReplaceInvalidSearchChars(txtName.Text)
        End If
        If cboCompany.Text = "" Then
            sMsg = "Please enter a company."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboCompany.Focus()
            Exit Sub
        Else
            udtPattern.Company = ReplaceInvalidSearchChars(cboCompany.Text)
        End If
        If cboCategory.Text = "" Then
            sMsg = "Please enter a category."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboCategory.Focus()
            Exit Sub
        Else
            udtPattern.Category = ReplaceInvalidSearchChars(cboCategory.Text)
        End If
        If cboBodyType.Text = "" Then
            sMsg = "Please enter a body type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboBodyType.Focus()
            Exit Sub
        Else
            udtPattern.BodyType = ReplaceInvalidSearchChars(cboBodyType.Text)
        End If

        ' Each optional field overwrites its default only when its box has text.
        If txtNumber.Text <> "" Then udtPattern.Num = txtNumber.Text
        If txtStorage.Text <> "" Then udtPattern.Storage = Trim(txtStorage.Text)
        If txtSizeRange.Text <> "" Then udtPattern.SizeRange = Trim(txtSizeRange.Text)
        If cboVendors.Text <> "" Then udtPattern.Source = cboVendors.Text
        If txtFabrics.Text <> "" Then udtPattern.Fabrics = Trim(txtFabrics.Text)
        If txtWidth1.Text <> "" Then udtPattern.Width1 = txtWidth1.Text
        If txtQty1.Text <> "" Then udtPattern.Qty1 = txtQty1.Text
        If txtWidth2.Text <> "" Then udtPattern.Width2 = txtWidth2.Text
        If txtQty2.Text <> "" Then udtPattern.Qty2 = txtQty2.Text
        If txtNotions.Text <> "" Then udtPattern.Notions = Trim(txtNotions.Text)
        If txtZippers.Text <> "" Then udtPattern.Zippers = txtZippers.Text
        If txtButtons.Text <> "" Then udtPattern.Buttons = txtButtons.Text
        If txtHooks.Text <> "" Then udtPattern.Hooks = txtHooks.Text
        If txtSnaps.Text <> "" Then udtPattern.Snaps = txtSnaps.Text
        If txtPrice.Text <> "" Then udtPattern.Price = txtPrice.Text
        If txtDescription.Text <> "" Then udtPattern.Description = Trim(txtDescription.Text)
        If rtfNotes.Text <> "" Then udtPattern.Notes = rtfNotes.Text

        ' An existing record with this name is updated. Otherwise a new record is inserted.
        If CheckForPatternRecord() Then
            UpdatePatternRecord()
        Else
            SavePatternRecord()
        End If

        ' The tree is rebuilt so a new or renamed record appears under the current filters.
        Call LoadPatternsListBox()

        bPatternSaved = True

    End Sub

    ' ======================================================================================================================
    '   OPEN
    ' ======================================================================================================================
    Private Sub btnOpen_Click(ByVal sender As Object,
                             ByVal e As System.EventArgs) Handles btnOpen.ItemClick

        ' Exits silently when no node has been chosen, so the message inside OpenPatternRecord is
        ' not shown from this button.
        If udtPattern.Name = "" Then Exit Sub
        Call OpenPatternRecord()

    End Sub

    ' ======================================================================================================================
    '   DELETE
    ' ======================================================================================================================
    Private Sub btnDelete_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles btnDelete.ItemClick

        ' Confirms using the name of the node last selected in the tree.
        sMsg = "This command CANNOT be undone.  Delete Pattern record " & udtPattern.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse <> MsgYes Then Exit Sub

        ' The record is loaded before it is deleted so its image file names are in udtPattern for
        ' the file cleanup below.
        Call LoadPatternRecord()
        Call DeletePatternRecord()

        ' Delete report, PDF, HTML, RTF and image files
        Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
        ' Report files are named after the pattern with .rtf, .pdf and .htm extensions in the
        ' report folder. Each is removed only if it exists.
        If IO.File.Exists(sReportPath & udtPattern.Name & ".rtf") Then Kill(sReportPath & udtPattern.Name & ".rtf")
        If IO.File.Exists(sReportPath & udtPattern.Name & ".pdf") Then Kill(sReportPath & udtPattern.Name & ".pdf")
        If IO.File.Exists(sReportPath & udtPattern.Name & ".htm") Then Kill(sReportPath & udtPattern.Name & ".htm")
        ' With an empty image field the path is just the image folder. File.Exists returns False
        ' for a directory, so nothing is deleted for that slot.
        If IO.File.Exists(sImagePath & udtPattern.Image1) Then Kill(sImagePath & udtPattern.Image1)
        If IO.File.Exists(sImagePath & udtPattern.Image2) Then Kill(sImagePath & udtPattern.Image2)
        If IO.File.Exists(sImagePath & udtPattern.Image3) Then Kill(sImagePath & udtPattern.Image3)
        If IO.File.Exists(sImagePath & udtPattern.Image4) Then Kill(sImagePath & udtPattern.Image4)
        ' Blanks the form and image fields once the files are gone.
        Call ClearPatternRecord()

        ' The preview is blanked because the record it showed no longer exists.
        modControlArrays.webPrint.Navigate("about:blank")

    End Sub

    ' ======================================================================================================================
    '   HELP
    ' ======================================================================================================================
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()

    End Sub

    ' ======================================================================================================================
    '   DONE
    ' ======================================================================================================================

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' The form is disposed first. The settings and welcome-screen steps that follow use only
        ' shared state and other forms.
        Me.Dispose()
        ' The active-only view is set back to Show All before UpdateSettings is called, so
        ' UpdateSettings sees Show All instead of the active-only filter.
        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"
        UpdateSettings()
        ' The welcome form is shown again inside the main MDI window.
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

    ' ======================================================================================================================
    '   TREE VIEW METHODS
    ' ======================================================================================================================
    Private Sub tvPatterns_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseClick

        ' A single click only selects. The node's Tag supplies the pattern name used later by
        ' Open, Delete and the Delete prompt.
        If bIsLoading Then Exit Sub
        udtPattern.Name = ""
        udtPattern.Name = e.Node.Tag.ToString()

    End Sub

    Private Sub tvPatterns_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseDoubleClick

        ' A double-click selects and opens the record in one step.
        If bIsLoading Then Exit Sub
        udtPattern.Name = ""
        udtPattern.Name = e.Node.Tag.ToString()
        If udtPattern.Name <> "" Then OpenPatternRecord()
        ' A double-click can toggle a tree node's expansion, so the full expansion is applied
        ' again when the setting asks for it.
        If udtShow.TreeExpand Then tvPatterns.ExpandAll()

    End Sub

    ''' <summary>
    ''' Stores the choice in udtShow so it is restored on the next load, and applies it to the tree
    ''' at once.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading Then Exit Sub
        udtShow.TreeExpand = chkExpand.Checked
        Select Case udtShow.TreeExpand
            Case False
                tvPatterns.CollapseAll()
            Case True
                tvPatterns.ExpandAll()
        End Select

    End Sub

    ' ======================================================================================================================
    '   VENDORS
    ' ======================================================================================================================
    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click

        ' Vendors are edited in a modal dialog, so this form waits until that dialog closes.
        frmVendors.ShowDialog()

    End Sub

    ' ======================================================================================================================
    '   MISCELLANEOUS ROUTINES
    ' ======================================================================================================================
    Private Sub ClearPatternRecord()

        ' Every edit box and the notes are blanked, along with the matching udtPattern fields and
        ' all four image names. udtPattern.Name is not reset here.
        txtName.Text = ""
        txtNumber.Text = ""
        cboCompany.Text = ""
        cboCategory.Text = ""
        cboBodyType.Text = ""
        txtStorage.Text = ""
        txtSizeRange.Text = ""
        cboVendors.Text = ""
        txtPrice.Text = ""
        txtFabrics.Text = ""
        txtWidth1.Text = ""
        txtQty1.Text = ""
        txtWidth2.Text = ""
        txtQty2.Text = ""
        txtNotions.Text = ""
        txtZippers.Text = ""
        txtButtons.Text = ""
        txtHooks.Text = ""
        txtSnaps.Text = ""
        txtDescription.Text = ""
        rtfNotes.Text = ""

        udtPattern.Num = ""
        udtPattern.Company = ""
        udtPattern.Category = ""
        udtPattern.BodyType = ""
        udtPattern.Storage = ""
        udtPattern.Source = ""
        udtPattern.Fabrics = ""
        ' Widths and quantities default to "0", matching the defaults used by SavePattern.
        udtPattern.Width1 = "0"
        udtPattern.Width2 = "0"
        udtPattern.Qty1 = "0"
        udtPattern.Qty2 = "0"
        udtPattern.Notions = ""
        udtPattern.Zippers = ""
        udtPattern.Buttons = ""
        udtPattern.Hooks = ""
        udtPattern.Snaps = ""
        udtPattern.Description = ""
        udtPattern.Notes = ""
        udtPattern.Image1 = ""
        udtPattern.Image2 = ""
        udtPattern.Image3 = ""
        udtPattern.Image4 = ""

        ' Disable Pic Zoom buttons
        btnPicZoom1.Enabled = False
        btnPicZoom2.Enabled = False
        btnPicZoom3.Enabled = False
        btnPicZoom4.Enabled = False

        ' Clear photos
        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing
        picPhoto3.Image = Nothing
        picPhoto4.Image = Nothing

        ' delete HTML
        Call GetHTMLPath("Pattern", sHTMLName)
        If My.Computer.FileSystem.FileExists(sHTMLName) Then Kill(sHTMLName)
        modControlArrays.webPrint.Navigate("about:blank")

    End Sub

    ''' <summary>
    ''' Each filter combo stores its text in the matching udtShow field and rebuilds the tree,
    ''' except while the form is loading.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtShow.ShowView = cboShowView.Text
        LoadPatternsListBox()

    End Sub

    ''' <summary>
    ''' Changing the company filter rebuilds the tree with the new company.
    ''' </summary>
    Private Sub cboShowCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCompany.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtShow.ShowCompany = cboShowCompany.Text
        LoadPatternsListBox()

    End Sub

    ''' <summary>
    ''' Changing the category filter rebuilds the tree with the new category.
    ''' </summary>
    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtShow.ShowCategory = cboShowCategory.Text
        LoadPatternsListBox()

    End Sub

    ''' <summary>
    ''' Same guard as the other filters, written as a block.
    ''' </summary>
    Private Sub cboShowBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowBodyType.SelectedIndexChanged

        If bIsLoading Then
            Exit Sub
        End If
        udtShow.ShowBodyType = cboShowBodyType.Text
        LoadPatternsListBox()

    End Sub

    ''' <summary>
    ''' Keeps udtPattern in step with the edit combo. SavePattern still rereads the combo's text, so
    ''' a value typed rather than picked is also saved.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtPattern.Category = cboCategory.Text

    End Sub

    ''' <summary>
    ''' Keeps udtPattern.Company in step with the company combo. SavePattern rereads and cleans it.
    ''' </summary>
    Private Sub cboCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCompany.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtPattern.Company = cboCompany.Text

    End Sub

    ''' <summary>
    ''' The vendor combo feeds udtPattern.Source. SavePattern copies it without trimming.
    ''' </summary>
    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged

        If bIsLoading Then Exit Sub
        udtPattern.Source = cboVendors.Text

    End Sub

End Class
