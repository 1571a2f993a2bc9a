' Handles the publication form's events. The filter combo boxes update udtShow and reload the book
' list, and the record combo boxes copy their text into udtBook. Buttons build reports, manage
' four picture slots, edit the lookup lists and move notes text through the clipboard. Each
' SelectedIndexChanged handler first checks bIsLoading, so changes made while it is True touch
' neither udtShow nor udtBook. The report buttons set giReportType, write the HTML file and fill
' gsReportDocLoad and gsReportDocSave before frmReport is shown. Each picture action uses one
' handler for all four slots and takes the slot from the button's Tag.
Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Global Variables"

#End Region

#Region "Controls"

#End Region

#Region "Combo Box Click Events"

    Private Sub cboShowPublisher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowPublisher.SelectedIndexChanged
        ' Filter combos change udtShow and rebuild the list at once; while bIsLoading is True the
        ' change is ignored and the list is not reloaded.
        If bIsLoading = False Then
            udtShow.ShowPublisher = cboShowPublisher.Text
            LoadBooksListBox()
        End If
    End Sub

    Private Sub cboShowSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowSubject.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowSubject = cboShowSubject.Text
            LoadBooksListBox()
        End If
    End Sub

    Private Sub cboShowFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowFormat.SelectedIndexChanged
        If bIsLoading = False Then
            udtShow.ShowFormats = cboShowFormat.Text
            LoadBooksListBox()
        End If
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged
        If bIsLoading = False Then
            ' Record combos only copy their text into udtBook; nothing is saved or reloaded here.
            udtBook.Category = cboCategory.Text
        End If
    End Sub

    Private Sub cboAuthor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAuthor.SelectedIndexChanged
        If bIsLoading = False Then
            udtBook.Authors = cboAuthor.Text
        End If
    End Sub

    Private Sub cboPublisher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPublisher.SelectedIndexChanged
        If bIsLoading = False Then
            udtBook.Publisher = cboPublisher.Text
        End If
    End Sub

    Private Sub cboSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubject.SelectedIndexChanged
        If bIsLoading = False Then
            udtBook.Subject = cboSubject.Text
        End If
    End Sub

    Private Sub cboFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormat.SelectedIndexChanged
        If bIsLoading = False Then
            udtBook.Format = cboFormat.Text
        End If
    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If bIsLoading = False Then
            udtBook.Source = cboVendors.Text
        End If
    End Sub

#End Region

#Region "Cursor and Button Click Events"

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' A single report needs a record that has been loaded or saved, as tracked by bBookSaved;
        ' otherwise the user is told and no path or global is changed.
        If bBookSaved = False Then
            sMsg = "Please load or save the publication record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        giReportType = 0 'single report

        ' GetReportsFilePath fills sReportPath and sImagePath, and it must run before
        ' gsReportDocSave is built from sReportPath below.
        Call GetReportsFilePath("Book", sReportPath, sImagePath)
        Call GetHTMLPath("Book", sHTMLName)

        ' The old HTML file is removed first, so the existence check after PrintBookRecordHTML
        ' passes only if a new file was written.
        If IO.File.Exists(sHTMLName) = True Then
            Kill(sHTMLName)
        End If

        Call PrintBookRecordHTML(sHTMLName)

        ' Navigation happens only when the file exists; if no file was written, the browser keeps
        ' showing its previous page.
        If IO.File.Exists(sHTMLName) = True Then
            modControlArrays.webPrint.Navigate(sHTMLName)
        End If

        ' gsReportDocLoad gets the same HTML path again, and the save name joins the reports
        ' folder with the record name, so a folder of Reports\ and a name of Atlas gives
        ' Reports\Atlas.
        Call GetHTMLPath("Book", gsReportDocLoad)
        gsReportDocSave = sReportPath & udtBook.Name

        ' giReportType and both report paths are all set before this point, so they are in place
        ' when frmReport is shown.
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnPrintAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintAll.ItemClick
        ' Unlike the single report, this does not check bBookSaved and does not delete an earlier
        ' HTML file before writing.
        giReportType = 1 'full report

        Call GetReportsFilePath("Book", sReportPath, sImagePath)
        Call GetHTMLPath("Book", sHTMLName)
        Call PrintActiveBookRecordHTML(sHTMLName)
        Call GetHTMLPath("Book", gsReportDocLoad)
        ' The save name is fixed rather than taken from udtBook.Name.
        gsReportDocSave = sReportPath & "Active Publication"

        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnBlankReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBlankReport.ItemClick
        giReportType = 2 'blank report

        Call GetReportsFilePath("Book", sReportPath, sImagePath)
        Call GetHTMLPath("Book", sHTMLName)
        Call PrintBlankBookRecordHTML(sHTMLName)
        Call GetHTMLPath("Book", gsReportDocLoad)
        ' The blank report has its own save name, apart from the full report.
        gsReportDocSave = sReportPath & "Blank Publication"

        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click, btnPicOpen3.Click, btnPicOpen4.Click
        Dim sImageName As String = ""
        Dim sImageType As String = ""
        ' All four open buttons share this handler, and each button's Tag holds its slot number; a
        ' Tag that is not numeric makes CInt throw.
        Dim iPicNum As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        'Receives picture box number to update and MUST have a name in txtTitle to create directory
        'pass back image name and type for processing

        If txtTitle1.Text = "" Then
            sMsg = "Please enter a publication name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' udtBook.Name is set from the title before the dialog opens, so it stays changed even
            ' if the user cancels.
            udtBook.Name = txtTitle1.Text
        End If

        ' All Files is listed first and is the default filter, so any file can be picked; the
        ' extension check below rejects non-images after the choice.
        CD1.DefaultExt = ".png"
        CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        CD1.AddExtension = True
        CD1.FileName = ""

        If CD1.ShowDialog() = DialogResult.OK Then
            sImageName = CD1.FileName  'filename includes full path to file
            sImageType = GetFileExtension(sImageName)

            ' The validity check receives the full file name, while the separately extracted
            ' sImageType goes to OpenImage together with the slot number.
            If IsFileExtensionValid(sImageName) = True Then
                OpenImage(sImageName, sImageType, iPicNum)

                ' Only the chosen slot's zoom button is enabled; a Tag outside 1 to 4 enables
                ' none.
                Select Case iPicNum

                    Case 1
                        btnPicZoom1.Enabled = True
                    Case 2
                        btnPicZoom2.Enabled = True
                    Case 3
                        btnPicZoom3.Enabled = True
                    Case 4
                        btnPicZoom4.Enabled = True

                End Select
            Else
                sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click, btnPicClear3.Click, btnPicClear4.Click
        Dim iPicNum As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        Dim sName As String = ""

        ' sImagePath is refreshed first, because the file to delete is that folder joined with the
        ' stored image name.
        Call GetReportsFilePath("Book", sReportPath, sImagePath)

        Select Case iPicNum

            Case 1
                ' The box releases its image before the delete, and the file is removed only if it
                ' exists and FileInUse reports it free. And evaluates both sides, so FileInUse
                ' runs even for a missing file. If Image1 is empty, sName is just the folder,
                ' File.Exists is False for a folder, and nothing is deleted.
                sName = sImagePath & udtBook.Image1
                picPhoto1.Image = Nothing
                If IO.File.Exists(sName) = True And FileInUse(sName) = False Then Kill(sName)
                ' The stored name is cleared even when the file could not be deleted, so the
                ' record no longer refers to it.
                udtBook.Image1 = ""
                btnPicZoom1.Enabled = False

            Case 2
                sName = sImagePath & udtBook.Image2
                picPhoto2.Image = Nothing
                If IO.File.Exists(sName) = True And FileInUse(sName) = False Then Kill(sName)
                udtBook.Image2 = ""
                btnPicZoom2.Enabled = False

            Case 3
                sName = sImagePath & udtBook.Image3
                picPhoto3.Image = Nothing
                If IO.File.Exists(sName) = True And FileInUse(sName) = False Then Kill(sName)
                udtBook.Image3 = ""
                btnPicZoom3.Enabled = False

            Case 4
                sName = sImagePath & udtBook.Image4
                picPhoto4.Image = Nothing
                If IO.File.Exists(sName) = True And FileInUse(sName) = False Then Kill(sName)
                udtBook.Image4 = ""
                btnPicZoom4.Enabled = False

        End Select
    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click, btnPicZoom3.Click, btnPicZoom4.Click
        Dim iPicNum As Integer = CInt(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag)

        ' giImageClicked is set before the modal form opens, and ShowDialog blocks until that form
        ' closes.
        giImageClicked = iPicNum
        frmFullSize.ShowDialog()
    End Sub

    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click
        If cboCategory.Text = "" Then
            sMsg = "Please enter a category."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' The text is cleaned by ReplaceInvalidSearchChars and written back so the combo shows
            ' the stored form; a new record is saved only when CheckForBookCategoryRecord returns
            ' False, so adding an existing value does nothing more.
            udtBook.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            cboCategory.Text = udtBook.Category
        End If

        If CheckForBookCategoryRecord() = False Then
            SaveBookCategoryRecord()
        End If
    End Sub

    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click
        If cboCategory.Text = "" Then
            sMsg = "Please select a Category."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' The prompt names udtBook.Category, which holds whatever the combo last copied into
            ' the record, not necessarily the text now typed.
            sMsg = "This command CANNOT be undone.  Delete Category " & udtBook.Category & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            ' Only a Yes answer deletes; any other response leaves the list unchanged.
            If iResponse = MsgYes Then
                DeleteBookCategoryRecord()
            End If
        End If
    End Sub

    Private Sub btnAddAuthor_Click(sender As Object, e As EventArgs) Handles btnAddAuthor.Click
        If cboAuthor.Text = "" Then
            sMsg = "Please enter an author."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Same steps as for categories: clean the text, show it back, and save only if
            ' CheckForBookAuthorRecord finds no record.
            udtBook.Authors = ReplaceInvalidSearchChars(cboAuthor.Text)
            cboAuthor.Text = udtBook.Authors
        End If

        If CheckForBookAuthorRecord() = False Then
            SaveBookAuthorRecord()
        End If
    End Sub

    Private Sub btnDeleteAuthor_Click(sender As Object, e As EventArgs) Handles btnDeleteAuthor.Click
        If cboAuthor.Text = "" Then
            sMsg = "Please select an author."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' The name in the prompt comes from udtBook.Authors, as last set by the combo.
            sMsg = "This command CANNOT be undone.  Delete company " & udtBook.Authors & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeleteBookAuthorRecord()
            End If
        End If
    End Sub

    Private Sub btnAddPublisher_Click(sender As Object, e As EventArgs) Handles btnAddPublisher.Click
        If cboPublisher.Text = "" Then
            sMsg = "Please enter a publisher."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Same steps as for categories, checked with CheckForBookPublisherRecord.
            udtBook.Publisher = ReplaceInvalidSearchChars(cboPublisher.Text)
            cboPublisher.Text = udtBook.Publisher
        End If

        If CheckForBookPublisherRecord() = False Then
            SaveBookPublisherRecord()
        End If
    End Sub

    Private Sub btnDeletePublisher_Click(sender As Object, e As EventArgs) Handles btnDeletePublisher.Click
        If cboPublisher.Text = "" Then
            sMsg = "Please select a publisher."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            sMsg = "This command CANNOT be undone.  Delete publisher " & udtBook.Publisher & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeleteBookPublisherRecord()
            End If
        End If
    End Sub

    Private Sub btnAddSubject_Click(sender As Object, e As EventArgs) Handles btnAddSubject.Click
        If cboSubject.Text = "" Then
            sMsg = "Please enter a subject."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Same steps as for categories, checked with CheckForBookSubjectsRecord.
            udtBook.Subject = ReplaceInvalidSearchChars(cboSubject.Text)
            cboSubject.Text = udtBook.Subject
        End If

        If CheckForBookSubjectsRecord() = False Then
            SaveBookSubjectsRecord()
        End If
    End Sub

    Private Sub btnDeleteSubject_Click(sender As Object, e As EventArgs) Handles btnDeleteSubject.Click
        If cboSubject.Text = "" Then
            sMsg = "Please select a subject."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            sMsg = "This command CANNOT be undone.  Delete subject " & udtBook.Subject & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeleteBookSubjectsRecord()
            End If
        End If
    End Sub

    Private Sub btnAddFormat_Click(sender As Object, e As EventArgs) Handles btnAddFormat.Click
        If cboFormat.Text = "" Then
            sMsg = "Please enter a format."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Same steps as for categories, checked with CheckForBookFormatRecord.
            udtBook.Format = ReplaceInvalidSearchChars(cboFormat.Text)
            cboFormat.Text = udtBook.Format
        End If

        If CheckForBookFormatRecord() = False Then
            SaveBookFormatRecord()
        End If
    End Sub

    Private Sub btnDeleteFormat_Click(sender As Object, e As EventArgs) Handles btnDeleteFormat.Click
        If cboFormat.Text = "" Then
            sMsg = "Please select a format."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            sMsg = "This command CANNOT be undone.  Delete format " & udtBook.Format & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeleteBookFormatRecord()
            End If
        End If
    End Sub

#End Region

#Region "Notes Buttons"

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click
        ' Replaces all notes with the clipboard's plain text instead of inserting it at the
        ' cursor; when the clipboard holds no text, GetText returns an empty string and the notes
        ' are emptied.
        rtfNotes.Text = Clipboard.GetText
    End Sub

    Private Sub btnClearNotes_Click(sender As Object, e As EventArgs) Handles btnClearNotes.Click
        rtfNotes.Text = ""
    End Sub

    Private Sub btnCopyNotes_Click(sender As Object, e As EventArgs) Handles btnCopyNotes.Click
        ' Copies plain text only, so formatting in the rich text box is not carried to the
        ' clipboard.
        Clipboard.SetText(rtfNotes.Text)
    End Sub

#End Region

#Region "Tab Page Changed"

    Private Sub tabMain_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' Opening the page at index 1 rebuilds the single-record HTML the way the Print button
        ' does, so the preview follows the current udtBook. Unlike that button, it does not check
        ' bBookSaved and navigates without checking that the file exists.
        If e.Page Is tabMain.TabPages(1) Then
            'print page
            Call GetHTMLPath("Book", sHTMLName)
            If IO.File.Exists(sHTMLName) = True Then
                Kill(sHTMLName)
            End If

            Call PrintBookRecordHTML(sHTMLName)

            webPrint.Navigate(sHTMLName)
        End If
    End Sub

#End Region

End Class
