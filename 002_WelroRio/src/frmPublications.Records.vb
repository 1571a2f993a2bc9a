' Lets the user browse, open, edit, save and delete one publication record at a time on this form.
' The load handler applies the skin, sets every filter to "All", fills the tree and lookup combos
' and applies the saved tree-expand state. State is shared through module-level structures:
' udtBook holds the current record, udtShow holds the filters and the tree-expand flag, and
' bIsLoading stops change handlers from acting while controls are being set up. A tree click puts
' a title in udtBook.Name; opening then copies the stored record into the controls, photos and an
' HTML summary. Saving validates the required fields in a fixed order, cleans the text and either
' updates or inserts the record, while deleting removes the record and the report and image files
' named after it.
Imports System
Imports System.IO
Imports System.Drawing

Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors

Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' bIsLoading is raised first so that assigning combo texts and checkbox states here does not
    ''' run the change handlers, which would otherwise write into udtBook or udtShow or reload the
    ''' list early. The Finally block lowers it even when a step fails.
    ''' </summary>
    Private Sub frmPublications_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadPublicationArrays()

            giReportType = 0

            ' These two fixed entries are compared as literal strings elsewhere, for example "Show
            ' Active Only" in btnDone_Click, so the text must match exactly.
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            cboShowView.text = "Show All"
            udtShow.ShowView = "Show All"

            ' Each filter is set to "All" in both the combo and udtShow, so the two agree before
            ' the list is first filled.
            cboShowCategory.Text = "All"
            udtShow.ShowCategory = "All"

            cboShowAuthors.Text = "All"
            udtShow.ShowAuthor = "All"

            cboShowPublisher.Text = "All"
            udtShow.ShowPublisher = "All"

            cboShowSubject.Text = "All"
            udtShow.ShowSubject = "All"

            cboShowFormat.Text = "All"
            udtShow.ShowFormats = "All"

            ' load the Books listbox
            LoadBooksListBox()

            ' load the Book Vendors combobox
            LoadVendorsComboBox()

            ' load the Book Categories combobox
            LoadBookCategoriesCombo()

            ' load the Book Authors combobox
            LoadBookAuthorsCombo()

            ' load the Book Publishers combobox
            LoadBookPublishersCombo()

            ' load the Book Subjects combobox
            LoadBookSubjectsCombo()

            ' load the Book Formats combobox
            LoadBookFormatsCombo()

            'load the Book settings
            LoadBookSettings()

            ' Setting chkExpand here does not change the tree because its handler is suppressed by
            ' bIsLoading, so the expand or collapse is applied directly. The value read is the one
            ' left in udtShow after LoadBookSettings.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case False
                    tvPublications.CollapseAll()
                Case True
                    tvPublications.ExpandAll()
            End Select

            ' default new book to active
            udtBook.Active = True

        Catch ex As Exception
            ' The procedure name is taken by reflection so GeneralError can report where the
            ' failure happened. The exception is not rethrown, so the form still opens with
            ' whatever had loaded by then.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkPublicationActive.CheckedChanged

        ' The guard keeps the initial checkbox state from overwriting udtBook.Active during load.
        ' When OpenBookRecord sets Checked later, this handler writes the same loaded value
        ' straight back.
        If Not bIsLoading Then udtBook.Active = chkPublicationActive.Checked

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick

        sMsg = "This command CANNOT be undone.  Clear the publication record?"

        ' Only after confirmation are the controls and record fields cleared. bBookSaved is then
        ' marked False because the form no longer matches a stored record.
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ClearBookRecord()
            bBookSaved = False
        End If

    End Sub

    ''' <summary>
    ''' Expects udtBook.Name to have been set by a tree click. ClearBookRecord runs first so photos
    ''' and fields from the previous record do not linger when the new one leaves them empty. It
    ''' keeps Name, which LoadBookRecord needs to fill udtBook before the values are copied into the
    ''' controls below.
    ''' </summary>
    Private Sub OpenBookRecord()

        If udtBook.Name = "" Then
            sMsg = "Please select a publication record to load."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else

            ' clear the record
            ClearBookRecord()

            ' load the publication record
            LoadBookRecord()

            chkPublicationActive.Checked = udtBook.Active
            txtTitle1.Text = udtBook.Name
            txtTitle2.Text = udtBook.Name2
            cboCategory.Text = udtBook.Category
            cboAuthor.Text = udtBook.Authors
            cboPublisher.Text = udtBook.Publisher
            cboSubject.Text = udtBook.Subject
            cboFormat.Text = udtBook.Format
            txtDate.Text = udtBook.PubDate
            txtCost.Text = udtBook.Cost
            txtISBN.Text = udtBook.ISBN
            txtLoaned.Text = udtBook.Loaned
            txtStorage.Text = udtBook.Storage
            cboVendors.Text = udtBook.Source
            txtDescription.Text = udtBook.Description
            rtfNotes.Text = udtBook.Notes

            ' load the photos
            If udtBook.Image1 <> "" Then
                ' GetReportsFilePath fills sReportPath and sImagePath, and image names are joined
                ' to the image folder. Backslashes become forward slashes before PictureBox.Load;
                ' for example, "C:\Data\Img\" & "a.jpg" becomes "C:/Data/Img/a.jpg". If the file
                ' is missing, the picture stays empty and the zoom button stays disabled from the
                ' clear.
                GetReportsFilePath("Book", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image1) Then
                    picPhoto1.Load((sImagePath & udtBook.Image1).Replace("\", "/"))
                    picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom1.Enabled = True
                End If
            End If

            ' Slots 2 to 4 repeat the same steps independently, so a missing earlier image does
            ' not stop later ones from loading.
            If udtBook.Image2 <> "" Then
                GetReportsFilePath("Book", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image2) Then
                    picPhoto2.Load((sImagePath & udtBook.Image2).Replace("\", "/"))
                    picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom2.Enabled = True
                End If
            End If

            If udtBook.Image3 <> "" Then
                GetReportsFilePath("Book", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image3) Then
                    picPhoto3.Load((sImagePath & udtBook.Image3).Replace("\", "/"))
                    picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom3.Enabled = True
                End If
            End If

            If udtBook.Image4 <> "" Then
                GetReportsFilePath("Book", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image4) Then
                    picPhoto4.Load((sImagePath & udtBook.Image4).Replace("\", "/"))
                    picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
                    btnPicZoom4.Enabled = True
                End If
            End If

            ' The form now shows exactly what is stored, so it counts as saved.
            bBookSaved = True

            ' show the summary
            GetHTMLPath("Book", sHTMLName)
            ' The old summary file is removed first so PrintBookRecordHTML writes a fresh one,
            ' which the shared browser control then displays.
            If My.Computer.FileSystem.FileExists(sHTMLName) Then Kill(sHTMLName)
            PrintBookRecordHTML(sHTMLName)
            modControlArrays.webPrint.Navigate(sHTMLName)

        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        SavePublication()

    End Sub

    Private Sub SavePublication()

        ' evaluation mode limit
        If Not gbRetailMode Then
            ' In evaluation mode the check runs before any validation or the update-or-insert
            ' choice. Once the count reaches three, even edits to an existing record are refused.
            If GetBookRecordCount() = 3 Then
                sMsg = "This program is running in evaluation mode.  You may not save more than three publication records."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If

        ' The text fields are blanked first so that empty optional controls are stored as ""
        ' rather than keeping values from the previously opened record. Image1 to Image4 and
        ' Active are not reset, so they keep whatever the open record or the checkbox set.
        udtBook.Name = ""
        udtBook.Name2 = ""
        udtBook.Category = ""
        udtBook.Authors = ""
        udtBook.Publisher = ""
        udtBook.Subject = ""
        udtBook.Format = ""
        udtBook.PubDate = ""
        udtBook.Cost = ""
        udtBook.Loaned = ""
        udtBook.ISBN = ""
        udtBook.Storage = ""
        udtBook.Source = ""
        udtBook.Description = ""
        udtBook.Notes = ""

        ' Required fields are checked in the order title, category, publisher, author, subject,
        ' format. The first empty one shows a message, takes focus and ends the save; fields
        ' checked before it have already been copied into udtBook, but nothing is written.
        If txtTitle1.Text = "" Then
            sMsg = "Please enter a publication title."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            txtTitle1.Focus()
        Else
            ' The cleaned title is written back to the textbox so the user sees the exact name
            ' that ends up in udtBook.Name. That name is what tree tags carry and what delete uses
            ' to build file names.
            udtBook.Name = ReplaceInvalidSearchChars(txtTitle1.Text)
            txtTitle1.Text = udtBook.Name

            If cboCategory.Text = "" Then
                sMsg = "Please enter a category."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                cboCategory.Focus()
            Else
                udtBook.Category = ReplaceInvalidSearchChars(cboCategory.Text)

                If cboPublisher.Text = "" Then
                    sMsg = "Please enter a publisher."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    cboPublisher.Focus()
                Else
                    udtBook.Publisher = ReplaceInvalidSearchChars(cboPublisher.Text)

                    If cboAuthor.Text = "" Then
                        sMsg = "Please enter an author."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        cboAuthor.Focus()
                    Else
                        udtBook.Authors = ReplaceInvalidSearchChars(cboAuthor.Text)

                        If cboSubject.Text = "" Then
                            sMsg = "Please enter a subject."
                            iResponse = CustomBox(sMsg, MsgBoxOk)
                            cboSubject.Focus()
                        Else
                            udtBook.Subject = ReplaceInvalidSearchChars(cboSubject.Text)

                            If cboFormat.Text = "" Then
                                sMsg = "Please enter a format."
                                iResponse = CustomBox(sMsg, MsgBoxOk)
                                cboFormat.Focus()
                            Else
                                udtBook.Format = ReplaceInvalidSearchChars(cboFormat.Text)

                                ' Optional fields have only apostrophes replaced, with
                                ' sReplaceChar; empty ones keep the "" set above.
                                If txtTitle2.Text <> "" Then udtBook.Name2 = ReplaceBadChar(txtTitle2.Text, sApostrophe, sReplaceChar)
                                If txtDate.Text <> "" Then udtBook.PubDate = ReplaceBadChar(txtDate.Text, sApostrophe, sReplaceChar)
                                If txtCost.Text <> "" Then udtBook.Cost = ReplaceBadChar(txtCost.Text, sApostrophe, sReplaceChar)
                                If txtISBN.Text <> "" Then udtBook.ISBN = ReplaceBadChar(txtISBN.Text, sApostrophe, sReplaceChar)
                                If txtLoaned.Text <> "" Then udtBook.Loaned = ReplaceBadChar(txtLoaned.Text, sApostrophe, sReplaceChar)
                                If txtStorage.Text <> "" Then udtBook.Storage = ReplaceBadChar(txtStorage.Text, sApostrophe, sReplaceChar)
                                If cboVendors.Text <> "" Then udtBook.Source = ReplaceBadChar(cboVendors.Text, sApostrophe, sReplaceChar)
                                If txtDescription.Text <> "" Then udtBook.Description = ReplaceBadChar(txtDescription.Text, sApostrophe, sReplaceChar)
                                If rtfNotes.Text <> "" Then udtBook.Notes = ReplaceBadChar(rtfNotes.Text, sApostrophe, sReplaceChar)

                                ' save or update the publication record
                                If CheckForBookRecord() Then
                                    ' CheckForBookRecord chooses between updating an existing
                                    ' record and inserting a new one. The list is reloaded either
                                    ' way so a new title appears in the tree.
                                    UpdateBookRecord()
                                Else
                                    SaveBookRecord()
                                End If

                                LoadBooksListBox()
                                bBookSaved = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Nothing happens until a tree click has stored a node's Tag in udtBook.Name.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        ' open the publication record
        If Not udtBook.Name = "" Then OpenBookRecord()

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick

        sMsg = "This command CANNOT be undone.  Delete publication record " & udtBook.Name & "?"

        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then

            ' delete the publication record
            LoadBookRecord()
            DeleteBookRecord()

            ' delete any associated files
            GetReportsFilePath("Book", sReportPath, sImagePath)

            ' Report files are named after the title, so a title saved under one name and later
            ' changed leaves its older files in place.
            If File.Exists(sReportPath & udtBook.Name & ".rtf") Then Kill(sReportPath & udtBook.Name & ".rtf")
            If File.Exists(sReportPath & udtBook.Name & ".pdf") Then Kill(sReportPath & udtBook.Name & ".pdf")
            If File.Exists(sReportPath & udtBook.Name & ".htm") Then Kill(sReportPath & udtBook.Name & ".htm")

            ' When an image field is empty the path is just the folder, and File.Exists returns
            ' False for a directory, so nothing is removed. After the clear below, udtBook.Name
            ' still holds the deleted title.
            If File.Exists(sImagePath & udtBook.Image1) Then Kill(sImagePath & udtBook.Image1)
            If File.Exists(sImagePath & udtBook.Image2) Then Kill(sImagePath & udtBook.Image2)
            If File.Exists(sImagePath & udtBook.Image3) Then Kill(sImagePath & udtBook.Image3)
            If File.Exists(sImagePath & udtBook.Image4) Then Kill(sImagePath & udtBook.Image4)

            ' clear the record
            ClearBookRecord()

            ' clear the browser
            modControlArrays.webPrint.Navigate("about:blank")

        End If

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' The form is disposed before the settings are written. The active-only view is reset to
        ' "Show All" in udtShow before UpdateSettings runs, so that view is not carried forward.
        Me.Dispose()

        ' update settings
        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"

        UpdateSettings()

        ' show Welcome form
        frmWelcome.MdiParent = frmMain
        ' The welcome form is reopened as an MDI child of frmMain.
        frmWelcome.Show()

    End Sub

    ''' <summary>
    ''' A single click only records the node's Tag as the selected title; the record is loaded by
    ''' btnOpen or a double click.
    ''' </summary>
    Private Sub tvPublications_NodeMouseClick(sender As Object, e As Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPublications.NodeMouseClick

        If Not bIsLoading Then

            ' set publication record to open
            udtBook.Name = ""
            udtBook.Name = e.Node.Tag.ToString

        End If

    End Sub

    ''' <summary>
    ''' A double click selects and opens in one step, then re-expands the tree when
    ''' udtShow.TreeExpand is set.
    ''' </summary>
    Private Sub tvPublications_NodeMouseDoubleClick(sender As Object, e As Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPublications.NodeMouseDoubleClick

        If Not bIsLoading Then

            ' open publication record
            udtBook.Name = ""
            udtBook.Name = e.Node.Tag.ToString
            If Not udtBook.Name = "" Then OpenBookRecord()

            If udtShow.TreeExpand Then tvPublications.ExpandAll()

        End If

    End Sub

    ''' <summary>
    ''' Keeps udtShow.TreeExpand, which the load and double-click handlers also read, in step with
    ''' the checkbox, and applies it to the tree at once.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged

        If Not bIsLoading Then

            udtShow.TreeExpand = chkExpand.Checked
            Select Case udtShow.TreeExpand
                Case False
                    tvPublications.CollapseAll()
                Case True
                    tvPublications.ExpandAll()
            End Select

        End If

    End Sub

    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click

        ' The vendors dialog is modal, so this form waits until it closes.
        frmVendors.ShowDialog()

    End Sub

    ''' <summary>
    ''' Resets the controls, photos and zoom buttons, and every udtBook field except Name and
    ''' Active. OpenBookRecord depends on Name surviving because LoadBookRecord reads the record it
    ''' names. It also deletes the summary HTML file and blanks the browser.
    ''' </summary>
    Private Sub ClearBookRecord()

        ' clear the controls
        txtTitle1.Text = ""
        txtTitle2.Text = ""
        cboCategory.Text = ""
        cboAuthor.Text = ""
        cboPublisher.Text = ""
        cboSubject.Text = ""
        cboFormat.Text = ""
        txtDate.Text = ""
        txtCost.Text = ""
        txtISBN.Text = ""
        txtLoaned.Text = ""
        txtStorage.Text = ""
        cboVendors.Text = ""
        txtDescription.Text = ""
        rtfNotes.Text = ""

        btnPicZoom1.Enabled = False
        btnPicZoom2.Enabled = False
        btnPicZoom3.Enabled = False
        btnPicZoom4.Enabled = False

        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing
        picPhoto3.Image = Nothing
        picPhoto4.Image = Nothing

        ' clear the structure
        udtBook.Name2 = ""
        udtBook.Category = ""
        udtBook.Authors = ""
        udtBook.Publisher = ""
        udtBook.Subject = ""
        udtBook.Format = ""
        udtBook.PubDate = ""
        udtBook.Cost = ""
        udtBook.Loaned = ""
        udtBook.ISBN = ""
        udtBook.Storage = ""
        udtBook.Source = ""
        udtBook.Description = ""
        udtBook.Notes = ""
        udtBook.Image1 = ""
        udtBook.Image2 = ""
        udtBook.Image3 = ""
        udtBook.Image4 = ""

        ' clear the summary
        GetHTMLPath("Book", sHTMLName)
        If My.Computer.FileSystem.FileExists(sHTMLName) Then Kill(sHTMLName)
        modControlArrays.webPrint.Navigate("about:blank")

    End Sub

    ''' <summary>
    ''' Each filter handler stores the combo text in udtShow and rebuilds the list. The bIsLoading
    ''' guard stops the load handler's initial "All" assignments from triggering reloads before the
    ''' combos and list are filled.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged

        If Not bIsLoading Then

            udtShow.ShowView = cboShowView.Text
            LoadBooksListBox()

        End If

    End Sub

    ''' <summary>
    ''' The author filter follows the same pattern, storing its text in udtShow.ShowAuthor.
    ''' </summary>
    Private Sub cboShowAuthors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowAuthors.SelectedIndexChanged

        If Not bIsLoading Then

            udtShow.ShowAuthor = cboShowAuthors.Text
            LoadBooksListBox()

        End If

    End Sub

    ''' <summary>
    ''' The category filter follows the same pattern, storing its text in udtShow.ShowCategory.
    ''' </summary>
    Private Sub cboShowCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowCategory.SelectedIndexChanged

        If Not bIsLoading Then

            udtShow.ShowCategory = cboShowCategory.Text
            LoadBooksListBox()

        End If

    End Sub

End Class
