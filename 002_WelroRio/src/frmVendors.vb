' Lets the user view, add, update and delete vendor records and report on them. The current vendor
' is held in the shared udtVendor structure. The list handlers set udtVendor.Name, the record
' routines are then called, and GetVendorRecord copies the loaded fields into the text boxes.
' Saving copies the text boxes back into udtVendor, writes an HTML view of the vendor and shows it
' in the webPrint browser. The bIsLoading flag makes event handlers do nothing while the form
' fills its controls, and bVendorSaved decides whether the single-vendor report may run.
Imports System.IO
Public Class frmVendors
    Dim sCustomerName As String = ""
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Starts True so that any handler fired before Load finishes returns at once.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sHTMLName As String = ""
    ''' <summary>
    ''' True only after a record has been opened, double-clicked or updated, so that the controls
    ''' match a stored vendor; btnExport refuses to run while it is False.
    ''' </summary>
    Dim bVendorSaved As Boolean = False
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    Dim sTextToReplace As String = "'"
    Dim sReplacedText As String = "'"

    Private Sub frmVendors_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            'set the loading flag and initialize variables
            bIsLoading = True

            dtDateEntered.Value = Today

            udtVendor.VendorActive = True
            udtShow.ShowAllVendors = True

            'set the skin for the form
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            modControlArrays.LoadSourceArrays()
            LoadVendorsListBox()

            ' Clearing the selection here does not change udtVendor.Name, because the
            ' SelectedIndexChanged handler exits while bIsLoading is still True.
            lstVendors.SelectedIndex = -1

            chkShowAllVendors.Checked = udtShow.ShowAllVendors

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            ' Resetting the flag in Finally matters: if loading threw and the flag stayed True,
            ' every handler that checks it would stay disabled.
            bIsLoading = False

        End Try
    End Sub

    ''' <summary>
    ''' The caller must set udtVendor.Name first. LoadVendorRecord fills udtVendor, and its fields
    ''' are then copied one by one into the controls.
    ''' </summary>
    Private Sub GetVendorRecord()
        'fills in vendor record

        'load vendor record
        LoadVendorRecord()

        txtVendorName.Text = udtVendor.Name
        txtContactName.Text = udtVendor.ContactName
        txtAddress1.Text = udtVendor.Address1
        txtAddress2.Text = udtVendor.Address2
        txtCity.Text = udtVendor.City
        txtZip.Text = udtVendor.Zip
        txtState.Text = udtVendor.State
        txtCountry.Text = udtVendor.Country
        txtTelephone.Text = udtVendor.Telephone
        txtFax.Text = udtVendor.Fax
        txtEmail.Text = udtVendor.Email
        txtURL.Text = udtVendor.URL
        txtNotes.Text = udtVendor.Notes
        dtDateEntered.Text = udtVendor.DateEntered
        chkVendorActive.Checked = udtVendor.VendorActive

    End Sub

    ''' <summary>
    ''' Empties udtVendor.Name along with every other field, so callers that load a record
    ''' afterwards set the name again after this call. VendorActive goes back to True and the date
    ''' goes to today.
    ''' </summary>
    Private Sub ClearSourceRecord()
        'clears source text and classes

        'clear controls
        txtContactName.Text = ""
        txtVendorName.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtZip.Text = ""
        txtState.Text = ""
        txtCountry.Text = ""
        txtTelephone.Text = ""
        txtFax.Text = ""
        txtEmail.Text = ""
        txtURL.Text = ""
        txtNotes.Text = ""

        dtDateEntered.Text = Today.ToShortDateString()

        'clear classes
        udtVendor.DateEntered = ""
        udtVendor.Name = ""
        udtVendor.ContactName = ""
        udtVendor.Address1 = ""
        udtVendor.Address2 = ""
        udtVendor.City = ""
        udtVendor.Zip = ""
        udtVendor.State = ""
        udtVendor.Country = ""
        udtVendor.Telephone = ""
        udtVendor.Fax = ""
        udtVendor.Email = ""
        udtVendor.URL = ""
        udtVendor.Notes = ""
        udtVendor.VendorActive = True

    End Sub

    Private Sub frmVendors_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'allow "Enter" to be used instead of the Tab key
        If e.KeyCode = Keys.Enter Then
            'make sure the active control is a textbox
            If TypeOf ActiveControl Is TextBox Then
                ' Stops the Enter key from also being handled as a normal keypress by the text
                ' box, so it acts only as a tab.
                e.SuppressKeyPress = True

                'move forward
                If e.Shift = False Then
                    ' Enter moves to the next control in tab order; Shift+Enter moves to the
                    ' previous one.
                    ProcessTabKey(True)
                    Exit Sub

                    'move backwards
                Else
                    ProcessTabKey(False)
                    Exit Sub

                End If
            End If
        End If
    End Sub

    Private Sub chkVendorActive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkVendorActive.CheckedChanged
        If bIsLoading = True Then Exit Sub

        udtVendor.VendorActive = chkVendorActive.Checked

    End Sub

    Private Sub lstVendors_DoubleClick(sender As Object, e As System.EventArgs) Handles lstVendors.DoubleClick
        If bIsLoading = True Then Exit Sub

        'get the source data associated with the selected company name
        ClearSourceRecord()

        ' The list text becomes the vendor name used to load the record, and it must be set after
        ' ClearSourceRecord has emptied it.
        udtVendor.Name = lstVendors.Text

        'fill in the current record data
        GetVendorRecord()

        bVendorSaved = True

    End Sub

    Private Sub lstVendors_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstVendors.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        ' A single click only records the name and does not load the fields. Delete, which reads
        ' udtVendor.Name, therefore acts on the highlighted vendor even when the form shows
        ' another one.
        udtVendor.Name = lstVendors.Text

    End Sub

    Private Sub chkShowAllVendors_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowAllVendors.CheckedChanged
        'checks/unchecks all vendors
        If bIsLoading = True Then Exit Sub

        udtShow.ShowAllVendors = chkShowAllVendors.Checked
        ' The list is rebuilt so that it follows the new show-all setting.
        LoadVendorsListBox()

    End Sub

    Private Sub btnNew_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        'Create a new entry

        'if user is revising a current record
        sMsg = "This command cannot be undone. Clear Vendor information?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ' The form is cleared, and bVendorSaved is reset because the controls no longer match
            ' a stored record.
            ClearSourceRecord()
            bVendorSaved = False
            webPrint.Navigate("about:blank")
        End If

    End Sub

    Private Sub btnOpen_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
        'get current selected record
        GetHTMLPath("Source", sHTMLName)

        ' The same steps as a double-click, plus writing and showing the HTML view of the loaded
        ' vendor.
        ClearSourceRecord()

        udtVendor.Name = lstVendors.Text

        'fill in the current record data
        GetVendorRecord()

        'generate a htm file to display
        PrintVendorHTML(sHTMLName)

        'print the file in the browser
        webPrint.Navigate(sHTMLName)

        bVendorSaved = True

    End Sub

    Private Sub btnSave_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        SaveVendor()

    End Sub
    ''' <summary>
    ''' Stops before saving when evaluation mode is on and the vendor count is exactly three, or
    ''' when the name is blank. Text boxes that are empty are not copied, so udtVendor keeps
    ''' whatever value it held for those fields.
    ''' </summary>
    Private Sub SaveVendor()

        'only allow three vendors records if running evaluation mode
        If gbRetailMode = False Then
            ' The test is for equality with three only, so it blocks a save when exactly three
            ' vendor records exist.
            If GetVendorRecordCount() = 3 Then
                sMsg = "This program is running in evaluation mode.  You may not save more than three vendor records."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If

        'make sure a vendor name was entered
        If txtVendorName.Text = "" Then
            sMsg = "Please enter the vendor name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        'store the date entered
        udtVendor.DateEntered = dtDateEntered.Text.ToString()

        ' The stored name goes through ReplaceInvalidSearchChars, so it can differ from the text
        ' typed in the box.
        udtVendor.Name = ReplaceInvalidSearchChars(txtVendorName.Text)

        If txtContactName.Text <> "" Then udtVendor.ContactName = txtContactName.Text
        If txtAddress1.Text <> "" Then udtVendor.Address1 = txtAddress1.Text
        If txtAddress2.Text <> "" Then udtVendor.Address2 = txtAddress2.Text
        If txtCity.Text <> "" Then udtVendor.City = txtCity.Text
        If txtZip.Text <> "" Then udtVendor.Zip = txtZip.Text
        If txtState.Text <> "" Then udtVendor.State = txtState.Text
        If txtCountry.Text <> "" Then udtVendor.Country = txtCountry.Text
        If txtTelephone.Text <> "" Then udtVendor.Telephone = txtTelephone.Text
        If txtFax.Text <> "" Then udtVendor.Fax = txtFax.Text
        If txtEmail.Text <> "" Then udtVendor.Email = txtEmail.Text
        If txtURL.Text <> "" Then udtVendor.URL = txtURL.Text
        If txtNotes.Text <> "" Then udtVendor.Notes = txtNotes.Text
        udtVendor.VendorActive = chkVendorActive.Checked

        'update OR save vendor
        Dim bNewRecord As Boolean = False
        ' An existing vendor is updated; otherwise a new record is inserted and bNewRecord is set.
        If CheckForVendorRecord() = True Then
            UpdateVendorRecord()
        Else
            SaveVendorRecord()
            bNewRecord = True
        End If

        'generate a htm file to display
        GetHTMLPath("Source", sHTMLName)
        PrintVendorHTML(sHTMLName)

        webPrint.Navigate(sHTMLName)

        If bNewRecord = True Then
            ' After an insert the form is cleared for the next entry, while an update leaves the
            ' record on screen.
            ClearSourceRecord()
        End If

        ' Ends True only after an update; a newly added vendor must be opened again before Report
        ' will run.
        bVendorSaved = Not bNewRecord

    End Sub

    Private Sub btnDelete_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        'delete record from databases and clear the controls
        sMsg = "This command CANNOT be undone.  Delete vendor record " & udtVendor.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ' The name is copied before ClearSourceRecord empties udtVendor.Name, because the
            ' report file names below are built from it.
            Dim sDeletedName As String = udtVendor.Name

            DeleteVendorRecord()
            ClearSourceRecord()

            'delete report file if it exists
            GetReportsFilePath("Source", sReportPath, sImagePath)
            ' Report files are named report path & vendor name & extension; each of the .rtf, .pdf
            ' and .htm copies is removed if present.
            If File.Exists(sReportPath & sDeletedName & ".rtf") Then
                Kill(sReportPath & sDeletedName & ".rtf")
            End If
            If File.Exists(sReportPath & sDeletedName & ".pdf") Then
                Kill(sReportPath & sDeletedName & ".pdf")
            End If
            If File.Exists(sReportPath & sDeletedName & ".htm") Then
                Kill(sReportPath & sDeletedName & ".htm")
            End If

            bVendorSaved = False

            'clear the browser
            webPrint.Navigate("about:blank")

        End If

    End Sub

    Private Sub btnHelp_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        'show help data
        frmHelp.Show()

    End Sub

    Private Sub btnExport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExport.ItemClick
        ' The report needs the controls and udtVendor to hold a stored vendor, so it is refused
        ' otherwise.
        If bVendorSaved = False Then
            sMsg = "Please load or save the vendor record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        ' Set to 0 for a single vendor here and to 1 in the active-vendors export.
        giReportType = 0

        GetReportsFilePath("Source", sReportPath, sImagePath)

        'create web printing doc
        GetHTMLPath("Source", sHTMLName)

        'delete docs if already exists
        If File.Exists(sHTMLName) Then Kill(sHTMLName)

        ' The old HTML file is deleted first, so the File.Exists check below tells whether this
        ' call actually created the file.
        PrintVendorHTML(sHTMLName)

        'only print the web browser if doc is created
        If File.Exists(sHTMLName) Then webPrint.Navigate(sHTMLName)

        'Open the report form
        GetHTMLPath("Source", gsReportDocLoad)
        ' Base name without an extension, matching the names the delete handler removes: report
        ' path & vendor name.
        gsReportDocSave = sReportPath & udtVendor.Name
        frmReport.Show()

    End Sub

    Private Sub btnExportActive_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportActive.ItemClick
        giReportType = 1
        GetReportsFilePath("Source", sReportPath, sImagePath)

        'create web printing doc
        GetHTMLPath("Source", sHTMLName)

        PrintActiveVendorsHTML(sHTMLName)

        'Open the report form
        GetHTMLPath("Source", gsReportDocLoad)
        ' The active-vendors report always uses the same fixed base name.
        gsReportDocSave = sReportPath & "Active Vendors"
        frmReport.Show()

    End Sub

    Private Sub btnDone_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        ' The form is disposed first. With giWelcomeFlag 7 the welcome screen is shown inside
        ' frmMain; any other value refreshes the vendor combo box instead.
        Me.Dispose()

        Select Case giWelcomeFlag
            Case 7
                'return to welcome screen
                frmWelcome.MdiParent = frmMain
                frmWelcome.Show()
                Exit Sub
        End Select

        modVendorsDB.LoadVendorsComboBox()

    End Sub

End Class
