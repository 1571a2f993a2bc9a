' Drives the embroidery form's record workflow: it opens, saves, deletes and clears records, and
' it manages the picture slots, the colour swatches and the HTML report preview. Most state lives
' in the shared udtEmbroidery, udtColor and udtShow structures, which the form's handlers fill
' from the controls and the record routines then read. Opening depends on udtEmbroidery.Name
' already holding the key taken from a tree node's Tag. The form is cleared first and then
' reloaded, so the loaded values survive. The bIsLoading flag makes the change handlers do nothing
' while the form is being populated, and bEmbroiderySaved controls whether a single-record report
' may be produced.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.Export.Xl
Imports DevExpress.XtraExport
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Layout

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the record named by udtEmbroidery.Name into the form, then rebuilds and shows its HTML
    ''' preview; callers set Name from a tree node Tag first.
    ''' </summary>
    Private Sub OpenEmbroideryRecord()

        ' Without a selected name there is no key to load by, so nothing on the form is changed.
        If udtEmbroidery.Name = "" Then
            sMsg = "Please select a record to open."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        End If

        'clear record from form
        ClearEmbroideryRecord()

        'load record
        LoadEmbroideryRecord()

        ' ClearEmbroideryRecord blanks every udtEmbroidery field except Name, so
        ' LoadEmbroideryRecord can still find the record by that key; the values it filled in are
        ' copied to the controls here.
        chkEmbroideryActive.Checked = udtEmbroidery.Active
        txtName.Text = udtEmbroidery.Name
        txtArtist.Text = udtEmbroidery.Artist
        cboCategory.Text = udtEmbroidery.Category
        cboCompany.Text = udtEmbroidery.Company
        cboColorFamily.Text = udtEmbroidery.ColorFamily
        txtDimensions.Text = udtEmbroidery.Dimensions
        txtFormats.Text = udtEmbroidery.Formats
        txtStitchCount.Text = udtEmbroidery.StitchCount
        txtDescription.Text = udtEmbroidery.Description
        txtColors.Text = udtEmbroidery.Colors
        txtColorStops.Text = udtEmbroidery.ColorStops
        txtNotes.Text = udtEmbroidery.Notes
        cboVendors.Text = udtEmbroidery.Source

        'Open Colors
        If Not udtEmbroidery.ColorName = "" Then

            'load colors
            udtColor.Name = udtEmbroidery.ColorName
            ' The colour set is keyed by the record's ColorName; for example, with NumColors = 4
            ' only swatches 0 to 3 are painted, and swatches 4 to 9 stay white from the clear
            ' above.
            LoadColorRecord()
            For i = 0 To udtColor.NumColors - 1
                picColors(i).BackColor = udtColor.Color(i)
            Next i

        Else

            ' No colour set is linked, so all ten swatches are reset and udtColor is emptied,
            ' leaving no set from an earlier record active.
            For i = 0 To 9
                picColors(i).BackColor = Color.White
            Next i
            udtColor.Name = ""
            udtColor.NumColors = 0
        End If
        btnClearColors.Enabled = True
        btnColors.Enabled = True

        ' Stored image names are plain file names, resolved against the Embroidery image folder;
        ' if the file is missing, the picture box stays empty from the clear.
        If Not udtEmbroidery.Image1 = "" Then

            'set report and image file paths
            GetReportsFilePath("Embroidery", sReportPath, sImagePath)

            If My.Computer.FileSystem.FileExists(sImagePath & udtEmbroidery.Image1) Then
                ' Backslashes become forward slashes before the path is handed to PictureBox.Load;
                ' Zoom then fits the whole image into the box without distorting it.
                picPhoto1.Load((sImagePath & udtEmbroidery.Image1).Replace("\", "/"))

                picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
            End If

        End If
        ' The second image slot follows the same steps as the first, using its own stored file
        ' name.
        If Not udtEmbroidery.Image2 = "" Then

            'set report and image file paths
            GetReportsFilePath("Embroidery", sReportPath, sImagePath)

            If My.Computer.FileSystem.FileExists(sImagePath & udtEmbroidery.Image2) Then
                picPhoto2.Load((sImagePath & udtEmbroidery.Image2).Replace("\", "/"))

                picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
            End If

        End If

        ' A loaded record counts as saved, which lets btnPrint produce its report.
        bEmbroiderySaved = True

        'make sure html file is updated with correct record
        'show selected record in web control on tab 2
        'in html folder
        'get path for html file
        GetHTMLPath("Embroidery", sHTMLName)
        ' The old HTML file is removed before it is regenerated, so the browser cannot show the
        ' previous record's page if writing fails.
        If My.Computer.FileSystem.FileExists(sHTMLName) Then
            Kill(sHTMLName)
        End If
        PrintEmbroideryRecordHTML(sHTMLName)
        'show in web browser
        webPrint.Navigate(sHTMLName)

    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        SaveEmbroidery()

    End Sub
    ''' <summary>
    ''' Checks the evaluation limit, validates the name, category and company in that order, copies
    ''' the optional fields, and then updates or inserts the record by name.
    ''' </summary>
    Private Sub SaveEmbroidery()

        'if in retail mode, go ahead and save, otherwise limit to three records
        If gbRetailMode = False Then

            'limit number of records to 3
            If GetEmbroideryRecordCount() = 3 Then

                sMsg = "This program is running in evaluation mode.  You may not save more than three embroidery records."
                iResponse = CustomBox(sMsg, MsgBoxOk)

                Exit Sub
            End If
        End If

        '( always save these details )
        udtEmbroidery.Artist = ""
        ' Optional fields are reset first so that values from a previously opened record cannot
        ' carry over; the fields that look numeric default to "0" and text fields to "". Price is
        ' never read from a control, so it is always saved as "0". ColorFamily, ColorName and the
        ' image names are not reset here and keep whatever the handlers set.
        udtEmbroidery.Category = ""
        udtEmbroidery.Company = ""
        udtEmbroidery.Dimensions = "0"
        udtEmbroidery.Formats = "0"
        udtEmbroidery.StitchCount = "0"
        udtEmbroidery.Description = ""
        udtEmbroidery.ColorStops = ""
        udtEmbroidery.Colors = ""
        udtEmbroidery.Notes = ""
        udtEmbroidery.Source = ""
        udtEmbroidery.Price = "0"

        ' Each missing required field shows a message and moves focus to the control, and nothing
        ' is written to storage.
        If txtName.Text = "" Then
            sMsg = "Please enter an embroidery name."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            txtName.Focus()
        Else
            ' The name, category and company pass through ReplaceInvalidSearchChars and are
            ' written back, so the form shows exactly the value that is stored and searched on;
            ' the other fields are stored as typed.
            udtEmbroidery.Name = ReplaceInvalidSearchChars(txtName.Text)
            txtName.Text = udtEmbroidery.Name

            If cboCategory.Text = "" Then
                sMsg = "Please enter category type."
                iResponse = CustomBox(sMsg, MsgBoxOk)

                cboCategory.Focus()
            Else
                udtEmbroidery.Category = ReplaceInvalidSearchChars(cboCategory.Text)
                cboCategory.Text = udtEmbroidery.Category

                'company
                If cboCompany.Text = "" Then
                    sMsg = "Please enter a company."
                    iResponse = CustomBox(sMsg, MsgBoxOk)

                    cboCompany.Focus()
                    Exit Sub
                Else
                    udtEmbroidery.Company = ReplaceInvalidSearchChars(cboCompany.Text)
                    cboCompany.Text = udtEmbroidery.Company
                End If

                'check for other fields

                If Not txtArtist.Text = "" Then
                    udtEmbroidery.Artist = txtArtist.Text
                End If
                If Not cboVendors.Text = "" Then
                    udtEmbroidery.Source = cboVendors.Text
                End If
                If Not txtDimensions.Text = "" Then
                    udtEmbroidery.Dimensions = txtDimensions.Text
                End If
                If Not txtFormats.Text = "" Then
                    udtEmbroidery.Formats = txtFormats.Text
                End If
                If Not txtStitchCount.Text = "" Then
                    udtEmbroidery.StitchCount = txtStitchCount.Text
                End If
                If Not txtDescription.Text = "" Then
                    udtEmbroidery.Description = txtDescription.Text
                End If
                If Not txtColors.Text = "" Then
                    ' Only colours, colour stops and notes are trimmed before being stored.
                    udtEmbroidery.Colors = Trim(txtColors.Text)
                End If
                If Not txtColorStops.Text = "" Then
                    udtEmbroidery.ColorStops = Trim(txtColorStops.Text)
                End If
                If Not txtNotes.Text = "" Then
                    udtEmbroidery.Notes = Trim(txtNotes.Text)
                End If

                ' The name is the key: an existing name is overwritten in place, and any other
                ' name creates a new record.
                If CheckForEmbroideryRecord() Then
                    'Update Embroidery Record
                    UpdateEmbroideryRecord()
                Else
                    'Save New Embroidery Record
                    SaveEmbroideryRecord()
                End If

                ' The tree is rebuilt so that a new or renamed record appears, and the record is
                ' marked saved so reports are allowed.
                LoadEmbroideryListBox()

                bEmbroiderySaved = True

            End If
        End If

    End Sub
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        ' Opens the record last picked in the tree; a single click only stores the name.
        If Not udtEmbroidery.Name = "" Then
            OpenEmbroideryRecord()
        End If
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        ' Confirms with the user, then removes the stored record together with its report files
        ' and image files, which are all named from the record.
        sMsg = "This command CANNOT be undone.  Delete embroidery record " & udtEmbroidery.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse <> MsgYes Then Exit Sub

        'delete record from library
        LoadEmbroideryRecord()
        ' The record is loaded before deletion so that Image1 and Image2 hold the file names to
        ' remove afterwards.
        DeleteEmbroideryRecord()

        'get the art path - it has been revised for the user selection in a dialog
        GetReportsFilePath("Embroidery", sReportPath, sImagePath)
        ' Report files share the record name with .rtf, .pdf or .htm extensions in the report
        ' folder, and each is deleted only if present.
        If File.Exists(sReportPath & udtEmbroidery.Name & ".rtf") Then
            Kill(sReportPath & udtEmbroidery.Name & ".rtf")
        End If
        If File.Exists(sReportPath & udtEmbroidery.Name & ".pdf") Then
            Kill(sReportPath & udtEmbroidery.Name & ".pdf")
        End If
        If File.Exists(sReportPath & udtEmbroidery.Name & ".htm") Then
            Kill(sReportPath & udtEmbroidery.Name & ".htm")
        End If
        If File.Exists(sImagePath & udtEmbroidery.Image1) Then
            Kill(sImagePath & udtEmbroidery.Image1)
        End If
        If File.Exists(sImagePath & udtEmbroidery.Image2) Then
            Kill(sImagePath & udtEmbroidery.Image2)
        End If

        'clear entry form
        ClearEmbroideryRecord()

        'clear the web browser
        webPrint.Navigate("about:blank")

    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' The form is disposed before the settings are written; udtShow is separate state and
        ' stays usable afterwards.
        Me.Dispose()

        'save show settings
        'change show view if it has become active only so that the user sees it in the treeview
        If udtShow.ShowView = "Show Active Only" Then
            ' "Show Active Only" is widened to "Show All" before it is saved, so the next tree
            ' load does not hide records.
            udtShow.ShowView = "Show All"
        End If
        UpdateSettings()

        'Show Welcome Form
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub
    Private Sub tvEmbroidery_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEmbroidery.NodeMouseClick

        ' Handlers return early during form population so that filling the tree or the combos does
        ' not change the selection or the filters.
        If bIsLoading = True Then Exit Sub

        ' The node Tag holds the record key, so the tree can display different text from the
        ' stored name.
        udtEmbroidery.Name = ""

        'Stores the name as set in LoadPatternsListBox and not the text as it appears in the tree
        udtEmbroidery.Name = e.Node.Tag.ToString

    End Sub
    Private Sub tvEmbroidery_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvEmbroidery.NodeMouseDoubleClick

        If bIsLoading = True Then Exit Sub

        'Stores the name as set in LoadPatternsListBox and not the text as it appears in the tree
        'opens the selected record
        udtEmbroidery.Name = ""
        ' A double click both selects and opens the record, then re-applies the saved expand
        ' preference to the tree.
        udtEmbroidery.Name = e.Node.Tag.ToString

        If Not udtEmbroidery.Name = "" Then
            OpenEmbroideryRecord()
        End If

        If udtShow.TreeExpand = True Then
            tvEmbroidery.ExpandAll()
        End If

    End Sub
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If bIsLoading = True Then Exit Sub

        ' The expand preference is stored in udtShow.TreeExpand, which the double-click handler
        ' also reads.
        udtShow.TreeExpand = chkExpand.Checked
        Select Case udtShow.TreeExpand
            Case False
                tvEmbroidery.CollapseAll()
            Case True
                tvEmbroidery.ExpandAll()
        End Select

    End Sub
    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
    End Sub
    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click
        frmColors.ShowDialog()
    End Sub
    Private Sub btnClearColors_Click(sender As Object, e As EventArgs) Handles btnClearColors.Click

        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse <> MsgYes Then Exit Sub

        'clear embroidery color fields and reset picture boxes back to white
        txtColors.Text = ""
        ' Only the form's swatches and udtColor are cleared; udtEmbroidery.ColorName is left as it
        ' is. Each Color(i) is set to the default Color value.
        udtColor.NumColors = 0

        For i As Integer = 0 To 9
            picColors(i).BackColor = Color.White
            udtColor.Color(i) = Nothing
        Next i
    End Sub
    ''' <summary>
    ''' Blanks every control and every udtEmbroidery field except Name, which OpenEmbroideryRecord
    ''' still needs as the load key; it also unlinks the colour set and removes the preview HTML.
    ''' </summary>
    Private Sub ClearEmbroideryRecord()

        txtName.Text = ""
        txtArtist.Text = ""
        cboCategory.Text = ""
        cboCompany.Text = ""
        cboColorFamily.Text = ""
        txtDimensions.Text = ""
        txtFormats.Text = ""
        txtStitchCount.Text = ""
        txtDescription.Text = ""
        txtColors.Text = ""
        txtColorStops.Text = ""
        txtNotes.Text = ""
        cboVendors.Text = ""
        For i As Integer = 0 To 9
            picColors(i).BackColor = Color.White
        Next i

        'clear images
        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing

        'reset to blank values
        udtEmbroidery.Artist = ""
        udtEmbroidery.Category = ""
        udtEmbroidery.Company = ""
        udtEmbroidery.Dimensions = "0"
        udtEmbroidery.Formats = "0"
        udtEmbroidery.StitchCount = "0"
        udtEmbroidery.Description = ""
        udtEmbroidery.ColorStops = ""
        udtEmbroidery.Colors = ""
        udtEmbroidery.Notes = ""
        udtEmbroidery.Source = ""
        udtEmbroidery.Price = "0"
        udtEmbroidery.Image1 = ""
        udtEmbroidery.Image2 = ""

        udtColor.Name = ""
        udtEmbroidery.ColorName = ""

        'clear report
        GetHTMLPath("Embroidery", sHTMLName)
        If My.Computer.FileSystem.FileExists(sHTMLName) Then
            Kill(sHTMLName)
        End If
        'clear the web browser
        webPrint.Navigate("about:blank")

    End Sub
    ''' <summary>
    ''' Each filter combo stores its value in udtShow and rebuilds the tree, which filters on those
    ''' settings.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtShow.ShowView = cboShowView.Text
        LoadEmbroideryListBox()

    End Sub
    Private Sub cboShowCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCompany.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        ' The company filter is kept in udtShow.ShowCompany, which LoadEmbroideryListBox filters on.
        udtShow.ShowCompany = cboShowCompany.Text
        LoadEmbroideryListBox()

    End Sub
    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub
        udtShow.ShowCategory = cboShowCategory.Text
        LoadEmbroideryListBox()

    End Sub
    Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' These selection handlers keep udtEmbroidery in step with the combos between saves;
        ' SaveEmbroidery overwrites category and source again from the control text.
        udtEmbroidery.Category = cboCategory.Text

    End Sub
    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtEmbroidery.Source = cboVendors.Text

    End Sub
    Private Sub cboCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCompany.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The sanitised company is written back so the combo shows the stored form.
        udtEmbroidery.Company = ReplaceInvalidSearchChars(cboCompany.Text)

        cboCompany.Text = udtEmbroidery.Company

    End Sub
    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick

        ' A single-record report needs the record on disk, so it is only offered after an open or
        ' save has set bEmbroiderySaved.
        If Not bEmbroiderySaved Then
            sMsg = "Please load or save the embroidery record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        End If
        ' giReportType tells the report form which layout is in use: 0 is one record, 1 is all
        ' active records, and 2 is a blank form.
        giReportType = 0  '0= active pattern  1 = active pattern family 
        'Show Record on Preview Form
        GetReportsFilePath("Embroidery", sReportPath, sImagePath)
        GetHTMLPath("Embroidery", sHTMLName)
        If File.Exists(sHTMLName) Then
            Kill(sHTMLName)
        End If
        PrintEmbroideryRecordHTML(sHTMLName)
        'show the record on the web control
        If File.Exists(sHTMLName) Then
            webPrint.Navigate(sHTMLName)
        End If
        ' gsReportDocLoad receives the HTML path to display, and gsReportDocSave is the base path
        ' with no extension, here built from the record name.
        GetHTMLPath("Embroidery", gsReportDocLoad)
        gsReportDocSave = sReportPath & udtEmbroidery.Name
        'opens report form
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub
    ''' <summary>
    ''' Builds a report of all active records into the shared HTML file; unlike the single-record
    ''' report, it needs no loaded record.
    ''' </summary>
    Private Sub btnPrintAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrintAll.ItemClick

        giReportType = 1  '0= active pattern  1= active pattern family record
        GetReportsFilePath("Embroidery", sReportPath, sImagePath)
        GetHTMLPath("Embroidery", sHTMLName)
        PrintActiveEmbroideryRecordHTML(sHTMLName)
        GetHTMLPath("Embroidery", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Active Embroidery"
        'opens report form
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub
    ''' <summary>
    ''' Builds an empty record template, saved under the base name "Blank Embroidery".
    ''' </summary>
    Private Sub btnBlankReport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnBlankReport.ItemClick

        giReportType = 2  '0= active pattern  1= active pattern family
        GetReportsFilePath("Embroidery", sReportPath, sImagePath)
        GetHTMLPath("Embroidery", sHTMLName)
        PrintBlankEmbroideryRecordHTML(sHTMLName)
        GetHTMLPath("Embroidery", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Blank Embroidery"
        'opens report form
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub
    ''' <summary>
    ''' Both image buttons share this handler; the button Tag gives the slot number, 1 or 2.
    ''' </summary>
    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click

        Dim sImageFile As String = ""
        Dim sImageExt As String = ""
        Dim iNum As Integer

        iNum = CInt(CType(sender, SimpleButton).Tag)
        ' A name is required before an image is picked, and udtEmbroidery.Name is set from the raw
        ' text box here without sanitising.
        If txtName.Text = "" Then
            sMsg = "Please enter an embroidery name."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        Else
            udtEmbroidery.Name = txtName.Text
            With CD1
                .DefaultExt = ".png"
                ' "All Files" is listed first, so files are checked by IsFileExtensionValid after
                ' they are picked rather than by the filter.
                .Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
                .AddExtension = True
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    sImageFile = .FileName
                    sImageExt = GetFileExtension(sImageFile)
                    If IsFileExtensionValid(sImageFile) Then
                        ' OpenImage receives the slot number and fills that slot's picture box;
                        ' the matching zoom button is enabled only after a successful load.
                        OpenImage(sImageFile, sImageExt, iNum)  'opens the image in the pic box
                        Select Case iNum
                            Case 1
                                'enable zoom 
                                btnPicZoom1.Enabled = True
                            Case 2
                                btnPicZoom2.Enabled = True
                        End Select
                    Else
                        sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                    End If
                End If
            End With
        End If

    End Sub
    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click

        'clear the selected image either primary or secondary
        'get the selected image to load - from tag property
        Dim iNum As Integer = CInt(CType(sender, SimpleButton).Tag)
        Dim sImageFile As String = ""

        'get the art path - it has been revised for the user selection in a dialog
        GetReportsFilePath("Embroidery", sReportPath, sImagePath)

        Select Case iNum
            Case 1
                sImageFile = sImagePath & udtEmbroidery.Image1
                'clears the pic box
                picPhoto1.Image = Nothing

                'and kills the file if it exists
                If File.Exists(sImageFile) And Not FileInUse(sImageFile) Then
                    Kill(sImageFile)
                End If

                'clear record
                udtEmbroidery.Image1 = ""
                btnPicZoom1.Enabled = False

            Case 2
                sImageFile = sImagePath & udtEmbroidery.Image2
                'clears the pic box
                picPhoto2.Image = Nothing

                'and kills the file if it exists
                If File.Exists(sImageFile) And Not FileInUse(sImageFile) Then
                    Kill(sImageFile)
                End If

                'clear record
                udtEmbroidery.Image2 = ""
                btnPicZoom2.Enabled = False

        End Select

    End Sub
    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click

        'sender.tag contains the image number
        Dim iNum As Integer = CInt(CType(sender, SimpleButton).Tag)

        ' The slot number is passed to frmFullSize through the global giImageClicked.
        giImageClicked = iNum
        frmFullSize.Show()

    End Sub
    Private Sub btnAddCompany_Click(sender As Object, e As EventArgs) Handles btnAddCompany.Click

        If cboCompany.Text = "" Then
            sMsg = "Please enter a company."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        Else
            ' The sanitised company is added to the company list only if
            ' CheckForEmbroideryCompanyRecord finds it missing, so adding it again does nothing.
            udtEmbroidery.Company = ReplaceInvalidSearchChars(cboCompany.Text)

            cboCompany.Text = udtEmbroidery.Company

            'if record exists do not save
            If CheckForEmbroideryCompanyRecord() = True Then
                Exit Sub
            End If

            'Save the Record
            SaveEmbroideryCompanyRecord()
        End If

    End Sub
    Private Sub btnDeleteCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click

        If cboCompany.Text = "" Then
            sMsg = "Please select a company."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        End If

        ' The prompt names udtEmbroidery.Company, which is the value last stored by the company
        ' handlers.
        sMsg = "This command CANNOT be undone.  Delete company " & udtEmbroidery.Company & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse <> MsgYes Then Exit Sub

        DeleteEmbroideryCompanyRecord()

    End Sub
    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click

        If cboCategory.Text = "" Then
            sMsg = "Please enter a category."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        Else
            ' Categories follow the same add-once rule as companies.
            udtEmbroidery.Category = ReplaceInvalidSearchChars(cboCategory.Text)

            cboCategory.Text = udtEmbroidery.Category

            'if record exists do not save
            If CheckForEmbroideryCategoryRecord() = True Then
                Exit Sub
            End If

            'save record
            SaveEmbroideryCategoryRecord()
        End If

    End Sub
    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click

        If cboCategory.Text = "" Then
            sMsg = "Please select a category."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        End If

        ' The prompt shows udtEmbroidery.Category as last stored, and deletion happens only after
        ' a Yes answer.
        sMsg = "This command CANNOT be undone.  Delete category " & udtEmbroidery.Category & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse <> MsgYes Then Exit Sub

        DeleteEmbroideryCategoryRecord()

    End Sub
    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        ' The colour-family filter is stored in udtShow and applied when the tree is rebuilt.
        udtShow.ShowColorFamily = cboShowColorFamily.Text
        LoadEmbroideryListBox()

    End Sub
    Private Sub cboColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColorFamily.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        udtEmbroidery.ColorFamily = cboColorFamily.Text

    End Sub
    Private Sub btnAddColorFamily_Click(sender As Object, e As EventArgs) Handles btnAddColorFamily.Click

        If cboColorFamily.Text = "" Then
            sMsg = "Please enter a color family."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        Else
            ' A colour family is sanitised and added only if it does not already exist.
            udtEmbroidery.ColorFamily = ReplaceInvalidSearchChars(cboColorFamily.Text)

            cboColorFamily.Text = udtEmbroidery.ColorFamily

            'if record exists do not save
            If CheckForEmbroideryColorFamilyRecord() = True Then
                Exit Sub
            End If

            'save record
            SaveEmbroideryColorFamilyRecord()
        End If

    End Sub

End Class
