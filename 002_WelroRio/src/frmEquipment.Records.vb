Imports DevExpress.XtraTab
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraDialogs

Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validates the form, copies it into udtEquipment, then updates or inserts the record and
    ''' reloads the tree. Name and type are required; an empty one stops the save with a prompt.
    ''' </summary>
    Private Sub SaveEquipment()

        'Check for evaluation limitations
        If gbRetailMode = False Then
            ' Once three records exist, even an edit to one of them is refused, because this check
            ' runs before the test for an existing record.
            If GetEquipmentRecordCount() = 3 Then

                sMsg = "This program is running in evaluation mode.  You may not save more than three equipment records."
                iResponse = CustomBox(sMsg, MsgBoxOk)

                Exit Sub
            End If
        End If

        'so we save only fields with data
        'first we have to set them to nothing
        'to remove old data
        udtEquipment.Name = ""
        ' Every field is blanked first, so a box left empty does not carry over a value from the
        ' record opened before. Numeric fields are kept as strings, with "0" standing for empty.
        udtEquipment.Storage = ""
        udtEquipment.Type = ""
        udtEquipment.Mfg = ""
        udtEquipment.Model = ""
        udtEquipment.Serial = ""
        udtEquipment.Warranty = ""
        udtEquipment.Description = ""
        udtEquipment.Dimensions = ""
        udtEquipment.Accessories = ""
        udtEquipment.Notes = ""
        udtEquipment.Price = "0"
        udtEquipment.Quantity = "0"
        udtEquipment.QtyLeft = "0"

        'Do not save equipment record if name is missing
        'name is required, and type is required
        If txtName.Text = "" Then

            ' By this point Name and the other fields are already blanked, so Open does nothing
            ' until a tree node is clicked again.
            sMsg = "Please enter equipment name."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            txtName.Focus()
            Exit Sub
        End If

        ' Name is also the tree tag and the base name of this record's report files.
        udtEquipment.Name = ReplaceInvalidSearchChars(txtName.Text)

        If cboType.Text = "" Then

            sMsg = "Please enter equipment type."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            cboType.Focus()

            Exit Sub
        End If

        udtEquipment.Type = ReplaceInvalidSearchChars(cboType.Text)

        'storage is not required, so only save if there is data
        If txtStorage.Text <> "" Then
            ' Storage, Description, Accessories and Dimensions are trimmed; the other text fields
            ' are stored as typed.
            udtEquipment.Storage = Trim(txtStorage.Text)
        End If

        If txtMfg.Text <> "" Then
            udtEquipment.Mfg = txtMfg.Text
        End If

        If txtModel.Text <> "" Then
            udtEquipment.Model = txtModel.Text
        End If

        If txtSerialNum.Text <> "" Then
            udtEquipment.Serial = txtSerialNum.Text
        End If

        If txtWarranty.Text <> "" Then
            udtEquipment.Warranty = txtWarranty.Text
        End If

        If txtDescription.Text <> "" Then
            udtEquipment.Description = Trim(txtDescription.Text)
        End If

        If txtAccessories.Text <> "" Then
            udtEquipment.Accessories = Trim(txtAccessories.Text)
        End If

        If txtDimensions.Text <> "" Then
            udtEquipment.Dimensions = Trim(txtDimensions.Text)
        End If

        If rtfNotes.Text <> "" Then
            udtEquipment.Notes = rtfNotes.Text
        End If

        If txtPrice.Text <> "" Then
            udtEquipment.Price = txtPrice.Text
        End If

        If txtQtyBought.Text <> "" Then
            udtEquipment.Quantity = txtQtyBought.Text
        End If

        If txtQtyLeft.Text <> "" Then
            udtEquipment.QtyLeft = txtQtyLeft.Text
        End If

        ' The purchase date is always stored, because the picker is reset to today rather than
        ' left empty.
        udtEquipment.DatePurchased = dtPicker1.EditValue

        If CheckForEquipmentRecord() = True Then
            UpdateEquipmentRecord()
        Else
            SaveEquipmentRecord()
        End If

        'and load combobox
        LoadEquipmentListBox()

        ' btnPrint refuses a single-record report until this flag is set.
        bEquipmentSaved = True

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        ' Name is set by clicking a tree node; without one there is nothing to open.
        If udtEquipment.Name <> "" Then

            OpenEquipmentRecord()

        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        'Delete selected record
        'Confirm
        sMsg = "This command CANNOT be undone.  Delete Equipment record " & udtEquipment.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        ' Only a response of 2 proceeds; any other answer leaves the record in place.
        If iResponse <> MsgYes Then
            'Abort
            Exit Sub
        End If

        'Proceed
        LoadEquipmentRecord()
        DeleteEquipmentRecord()

        'keep image names, clearing the record blanks them
        Dim sImage1 As String = udtEquipment.Image1
        Dim sImage2 As String = udtEquipment.Image2

        'And remove from form
        ClearEquipmentRecord()

        'Delete any report files for that record, and any images saved
        GetReportsFilePath("Equipment", sReportPath, sImagePath)

        'Delete rtf file
        If File.Exists(sReportPath & udtEquipment.Name & ".rtf") Then
            ' ClearEquipmentRecord blanks every field except Name, so these file names still match
            ' the deleted record's reports.
            Kill(sReportPath & udtEquipment.Name & ".rtf")
        End If

        'Delete pdf file
        If File.Exists(sReportPath & udtEquipment.Name & ".pdf") Then
            Kill(sReportPath & udtEquipment.Name & ".pdf")
        End If

        'Delete htm file
        If File.Exists(sReportPath & udtEquipment.Name & ".htm") Then
            Kill(sReportPath & udtEquipment.Name & ".htm")
        End If

        'delete associated image files
        If File.Exists(sImagePath & sImage1) Then
            ' If Image1 is empty, the path is just the image folder. File.Exists is false for a
            ' folder, so nothing is deleted.
            Kill(sImagePath & sImage1)
        End If

        If File.Exists(sImagePath & sImage2) Then
            Kill(sImagePath & sImage2)
        End If

        modControlArrays.webPrint.Navigate("about:blank")


    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' Only module-level settings and other forms are used after Dispose.
        Dispose()

        'update program settings for list
        If udtShow.ShowView = "Show Active Only" Then
            ' A filtered view is not kept, so the next opening of this form lists every record.
            udtShow.ShowView = "Show All"
        End If

        UpdateSettings()

        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

    Private Sub tvEquipment_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEquipment.NodeMouseClick

        ' bIsLoading is set while the lists are being filled, so the handlers ignore the events
        ' that filling raises.
        If bIsLoading = False Then
            udtEquipment.Name = ""
            ' Every node must carry the record name in Tag; ToString on a missing Tag raises an
            ' exception.
            udtEquipment.Name = e.Node.Tag.ToString
        End If


    End Sub

    Private Sub tvEquipment_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEquipment.NodeMouseDoubleClick

        If bIsLoading = False Then
            udtEquipment.Name = ""
            udtEquipment.Name = e.Node.Tag.ToString

            If udtEquipment.Name <> "" Then

                OpenEquipmentRecord()

            End If

            ' After a record opens, the tree is expanded again when the saved setting asks for it.
            If udtShow.TreeExpand = True Then
                tvEquipment.ExpandAll()
            End If
        End If

    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        If bIsLoading = False Then

            udtShow.TreeExpand = chkExpand.Checked

            If udtShow.TreeExpand = False Then
                tvEquipment.CollapseAll()
            ElseIf udtShow.TreeExpand = True Then
                tvEquipment.ExpandAll()
            End If
        End If

    End Sub

    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
        ' frmVendors points the shared webPrint at its own browser, which Done disposes.
        LoadEquipmentArrays()
    End Sub

    Private Sub btnColors_Click(sender As Object, e As EventArgs)
        frmColors.ShowDialog()
    End Sub

    ''' <summary>
    ''' Blanks the form, the record fields and the preview file. Name is left as is for the caller.
    ''' </summary>
    Private Sub ClearEquipmentRecord()
        'clear record from screen
        txtName.Text = ""
        txtStorage.Text = ""
        cboType.Text = ""
        txtMfg.Text = ""
        txtModel.Text = ""
        txtSerialNum.Text = ""
        txtWarranty.Text = ""
        txtDescription.Text = ""
        txtAccessories.Text = ""
        txtDimensions.Text = ""
        rtfNotes.Text = ""
        cboVendors.Text = ""
        txtPrice.Text = ""
        txtQtyBought.Text = ""
        txtQtyLeft.Text = ""
        dtPicker1.DateTime = Today
        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing

        'and nullify user types
        udtEquipment.Storage = ""
        udtEquipment.Type = ""
        udtEquipment.Mfg = ""
        udtEquipment.Model = ""
        udtEquipment.Serial = ""
        udtEquipment.Warranty = ""
        udtEquipment.Description = ""
        udtEquipment.Dimensions = ""
        udtEquipment.Accessories = ""
        udtEquipment.Notes = ""
        udtEquipment.Source = ""
        udtEquipment.Price = "0"
        udtEquipment.Quantity = "0"
        udtEquipment.QtyLeft = "0"
        udtEquipment.Image1 = ""
        udtEquipment.Image2 = ""

        'and delete html file in use
        GetHTMLPath("Equipment", sHTMLName)
        ' The preview file belongs to no record, so it is removed with the cleared form.
        If My.Computer.FileSystem.FileExists(sHTMLName) = True Then
            Kill(sHTMLName)
        End If

        'blank report in web viewer
        modControlArrays.webPrint.Navigate("about:blank")

    End Sub

    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If Not bIsLoading Then

            udtShow.ShowView = cboShowView.Text
            LoadEquipmentListBox()

        End If

    End Sub

    Private Sub cboShowType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowType.SelectedIndexChanged

        If Not bIsLoading Then
            udtShow.ShowType = cboShowType.Text
            LoadEquipmentListBox()
        End If

    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If Not bIsLoading Then
            udtEquipment.Source = cboVendors.Text
        End If
    End Sub

    Private Sub dtPicker1_EditValueChanged(sender As Object, e As EventArgs) Handles dtPicker1.EditValueChanged
        If Not bIsLoading Then
            udtEquipment.DatePurchased = dtPicker1.EditValue
        End If
    End Sub

    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        If Not bIsLoading Then
            udtEquipment.Type = ReplaceInvalidSearchChars(cboType.Text)
            ' The sanitised text is written back, so the box shows exactly what will be stored.
            cboType.Text = udtEquipment.Type
        End If
    End Sub


    ''' <summary>
    ''' Builds the single-record HTML, shows it in the preview, then opens frmReport on the same
    ''' file.
    ''' </summary>
    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick

        If bEquipmentSaved = False Then

            sMsg = "Please load or save the Equipment record and then choose Report."

            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        End If

        'set report type to single record print preview
        giReportType = 0

        'create files
        GetReportsFilePath("Equipment", sReportPath, sImagePath)

        GetHTMLPath("Equipment", sHTMLName)

        'delete html file if it exists
        If File.Exists(sHTMLName) = True Then
            Kill(sHTMLName)
        End If

        'Generate html code - passing path and file name to print
        PrintEquipmentRecordHTML(sHTMLName)

        'Then load it into the webbrowser control
        If File.Exists(sHTMLName) Then
            modControlArrays.webPrint.Navigate(sHTMLName)
        End If


        'Generate the report
        GetHTMLPath("Equipment", gsReportDocLoad)
        ' This is a base name without an extension. With a record named Loom it ends in "\Loom",
        ' matching the Loom.rtf, Loom.pdf and Loom.htm files that btnDelete_Click removes.
        gsReportDocSave = sReportPath & udtEquipment.Name
        frmReport.MdiParent = frmMain
        frmReport.Show()


    End Sub

    ''' <summary>
    ''' Unlike the single-record report, this one needs no saved record and does not delete the old
    ''' HTML file first.
    ''' </summary>
    Private Sub btnPrintAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrintAll.ItemClick
        'Generate list of all ACTIVE equipment

        'set report type to print preview
        giReportType = 1

        'create files
        GetReportsFilePath("Equipment", sReportPath, sImagePath)

        GetHTMLPath("Equipment", sHTMLName)

        PrintActiveEquipmentRecordHTML(sHTMLName)

        'Generate the report
        GetHTMLPath("Equipment", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Active Equipment"
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub

    ''' <summary>
    ''' This is saved under its own name, apart from the all-active report.
    ''' </summary>
    Private Sub btnBlankReport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnBlankReport.ItemClick

        'Generate BLANK equpment report
        giReportType = 2

        'create files
        GetReportsFilePath("Equipment", sReportPath, sImagePath)

        GetHTMLPath("Equipment", sHTMLName)

        PrintBlankEquipmentRecordHTML(sHTMLName)

        'Generate the report
        GetHTMLPath("Equipment", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Blank Equipment"
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub

    Private Sub btnAddType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click

        'type is required
        If cboType.Text = "" Then

            sMsg = "Please enter equipment type."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        Else
            udtEquipment.Type = ReplaceInvalidSearchChars(cboType.Text)
            cboType.Text = udtEquipment.Type

            ' A type that already exists is skipped without a message, so no duplicates are added.
            If CheckForEquipmentTypeRecord() = False Then
                SaveEquipmentTypeRecord()
            End If
        End If


    End Sub

    Private Sub btnDeleteType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click

        If cboType.Text = "" Then
            sMsg = "Please select equipment type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        'Delete selected type.
        'Confirm
        sMsg = "This command CANNOT be undone.  Delete equipment type " & udtEquipment.Type & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse <> MsgYes Then
            'Abort
            Exit Sub
        End If

        'Proceed
        DeleteEquipmentTypeRecord()

    End Sub

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click
        Dim sFilePath As String = ""
        Dim sFileExt As String = ""
        Dim iPictureNum As Integer

        ' Each button's Tag holds its photo slot, 1 or 2. One handler serves both buttons.
        iPictureNum = CInt(DirectCast(sender, SimpleButton).Tag)

        'pic names are autogenerated, so pic info is necessary before a pic is selected
        If txtName.Text = "" Then
            sMsg = "Please enter equipment name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' This is taken as typed, without the ReplaceInvalidSearchChars step that
            ' SaveEquipment applies.
            udtEquipment.Name = txtName.Text
        End If

        'Add filter
        CD1.DefaultExt = ".png"
        ' All Files is listed first and selected by default, so IsFileExtensionValid below is what
        ' rejects non-image files.
        CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        CD1.AddExtension = True
        CD1.FileName = ""

        'Then display open dialog to select image file
        If CD1.ShowDialog() = DialogResult.OK Then

            'get new file name from dialog
            sFilePath = CD1.FileName

            'get file extension from source file
            sFileExt = GetFileExtension(sFilePath)

            'Only proceed if file extension is a valid design image file
            If IsFileExtensionValid(sFilePath) = True Then

                'Resize and save 
                OpenImage(sFilePath, sFileExt, iPictureNum)

                'Enable gallery buttons
                Select Case iPictureNum
                    Case 1
                        btnPicZoom1.Enabled = True
                    Case 2
                        btnPicZoom2.Enabled = True
                End Select

            Else
                sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub

            End If

        End If

    End Sub

    ''' <summary>
    ''' One handler serves both clear buttons; the slot number comes from Tag.
    ''' </summary>
    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click
        Dim iPictureNum As Integer
        Dim sImageFile As String = ""

        iPictureNum = CInt(DirectCast(sender, SimpleButton).Tag)

        'Clears PictureBox, deletes photo file if not in use
        GetReportsFilePath("Equipment", sReportPath, sImagePath)

        Select Case iPictureNum
            Case 1
                'Assemble image file path
                sImageFile = sImagePath & udtEquipment.Image1

                'clear photo box
                picPhoto1.Image = Nothing

                ' Only a file that exists and is not open elsewhere is removed. The record field
                ' is cleared either way.
                If File.Exists(sImageFile) And FileInUse(sImageFile) = False Then
                    Kill(sImageFile)
                End If

                udtEquipment.Image1 = ""

                'clear path indicates no image, so disable buttons
                btnPicZoom1.Enabled = False

            Case 2
                'Assemble image file path
                sImageFile = sImagePath & udtEquipment.Image2

                'clear photo box
                picPhoto2.Image = Nothing

                If File.Exists(sImageFile) And FileInUse(sImageFile) = False Then
                    Kill(sImageFile)
                End If

                udtEquipment.Image2 = ""

                'clear path indicates no image, so disable buttons
                btnPicZoom2.Enabled = False
        End Select

    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click
        Dim iPicNum As Integer

        iPicNum = CInt(DirectCast(sender, SimpleButton).Tag)

        'Set giImageClicked to 1 for first picture clicked, 2 for second picture clicked
        giImageClicked = iPicNum

        'And open Full Size image form
        frmFullSize.Show()
    End Sub


    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        ' This replaces the whole notes text rather than inserting at the cursor.
        rtfNotes.Text = Clipboard.GetText
    End Sub

    Private Sub btnClearNotes_Click(sender As Object, e As EventArgs) Handles btnClearNotes.Click
        rtfNotes.Text = ""
    End Sub

    Private Sub btnCopyNotes_Click(sender As Object, e As EventArgs) Handles btnCopyNotes.Click
        Clipboard.SetText(rtfNotes.Text)
    End Sub

    Private Sub tabMain_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged

        ' The preview is rebuilt from scratch on every visit to the second tab.
        If e.Page Is tabMain.TabPages(1) Then

            'generate html code - passing path and file name to print
            GetHTMLPath("Equipment", sHTMLName)

            'delete html files if they exist
            If File.Exists(sHTMLName) = True Then
                Kill(sHTMLName)
            End If

            PrintEquipmentRecordHTML(sHTMLName)

            'Then load it into the webbrowser control
            webPrint.Navigate(sHTMLName)

        End If

    End Sub

End Class
