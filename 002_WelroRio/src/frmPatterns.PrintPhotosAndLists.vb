' Handles part of the pattern form's user actions: building HTML reports for the current, the
' active or a blank pattern record and opening the report form, loading and clearing up to four
' photos, opening the zoom dialog, maintaining the company, category and body type lookup lists,
' and copying or pasting notes. The handlers share state. udtPattern holds the record being
' edited. sReportPath, sImagePath and sHTMLName receive paths from GetReportsFilePath and
' GetHTMLPath. giReportType, gsReportDocLoad and gsReportDocSave are set before frmReport is
' shown. The photo buttons read their Tag as the slot number, and the Select Case blocks act only
' on slots 1 to 4.
Option Explicit On

Imports System.IO
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors

Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables Declarations"
#End Region

#Region "Others"
    Private Sub cboBodyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBodyType.SelectedIndexChanged
        ' Skips the copy while bIsLoading is set, so filling the combo during form load does not
        ' overwrite udtPattern.BodyType.
        If Not bIsLoading Then
            udtPattern.BodyType = cboBodyType.Text
        End If
    End Sub

#End Region

#Region "Menu Bar - Help Actions"
#Region "Print"
    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' A report is built only when bPatternSaved is True; otherwise the user is told to load or
        ' save first and nothing else happens.
        If bPatternSaved = False Then
            sMsg = "Please load or save the pattern record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' The report type codes are 0 for the current record, 1 for all active records and 2
            ' for a blank record.
            giReportType = 0
            'prepare to print the current pattern record
            GetReportsFilePath("Pattern", sReportPath, sImagePath)
            GetHTMLPath("Pattern", sHTMLName)
            ' Deleting the old file first means the File.Exists check below passes only if
            ' PrintPatternRecordHTML wrote a new one, so webPrint is never pointed at a previous
            ' report.
            If File.Exists(sHTMLName) Then
                Kill(sHTMLName)
            End If
            PrintPatternRecordHTML(sHTMLName)
            If File.Exists(sHTMLName) Then
                webPrint.Navigate(sHTMLName)
            End If
            ' Both report globals are set before frmReport is shown: the load path is the same
            ' HTML file, and the save path is the report folder plus the pattern name.
            Call GetHTMLPath("Pattern", gsReportDocLoad)
            ' For example, with sReportPath "C:\Reports\" and a pattern named "Dress", this gives
            ' "C:\Reports\Dress", with no extension added here.
            gsReportDocSave = sReportPath & udtPattern.Name
            frmReport.MdiParent = frmMain
            frmReport.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike btnPrint, this neither checks bPatternSaved nor deletes the old HTML file first, and
    ''' it does not preview the result in webPrint.
    ''' </summary>
    Private Sub btnPrintAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintAll.ItemClick
        giReportType = 1
        'prepare to print all activated pattern records
        Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
        Call GetHTMLPath("Pattern", sHTMLName)
        PrintActivePatternRecordHTML(sHTMLName)
        Call GetHTMLPath("Pattern", gsReportDocLoad)
        ' The save name is fixed rather than taken from udtPattern.Name, since the report covers
        ' many records.
        gsReportDocSave = sReportPath & "Active Pattern"
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnBlankReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBlankReport.ItemClick
        giReportType = 2
        'prepare to print blank pattern record
        Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
        Call GetHTMLPath("Pattern", sHTMLName)
        PrintBlankPatternRecordHTML(sHTMLName)
        Call GetHTMLPath("Pattern", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Blank Pattern"
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

#End Region

#Region "Photo Open"
    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click, btnPicOpen3.Click, btnPicOpen4.Click
        Dim sSourceFile As String = ""
        Dim sExt As String = ""
        ' The clicked button's Tag is converted to Integer and used as the photo slot number for
        ' OpenImage and the zoom button below.
        Dim picnum As Integer = CType(sender, SimpleButton).Tag 'find which picture was clicked

        ' A pattern name is required before choosing a photo; it is copied into udtPattern.Name
        ' here even if the dialog is later cancelled.
        If txtName.Text = "" Then
            sMsg = "Please enter a pattern name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            udtPattern.Name = txtName.Text
        End If

        '' Configure open file dialog box
        CD1.DefaultExt = ".png"
        ' "All Files" is listed first, so any file can be picked; IsFileExtensionValid is what
        ' turns away non-image files.
        CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        CD1.AddExtension = True
        CD1.FileName = ""

        '' Show open file dialog box
        If (CD1.ShowDialog() = DialogResult.OK) Then
            sSourceFile = CD1.FileName
            sExt = GetFileExtension(sSourceFile)
            If (IsFileExtensionValid(sSourceFile)) Then
                ' OpenImage receives the full path, its extension and the slot number.
                OpenImage(sSourceFile, sExt, picnum)
                ' A slot number outside 1 to 4 enables no zoom button.
                Select Case picnum
                    Case 1
                        ' The zoom button is enabled only once an image is loaded.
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
            End If
        End If
    End Sub
#End Region

#Region "Photo Delete"
    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click, btnPicClear3.Click, btnPicClear4.Click
        Dim picnum As Integer = CType(sender, SimpleButton).Tag 'find which picture was clicked
        Dim sFile As String = ""

        ' Needed for sImagePath, because udtPattern stores only the image file name and the full
        ' path is built by joining the two.
        Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
        Select Case picnum
            Case 1
                sFile = sImagePath & udtPattern.Image1
                ' The picture box is cleared before the file is touched, and the file is deleted
                ' only when it exists and FileInUse reports it free.
                picPhoto1.Image = Nothing
                If File.Exists(sFile) And Not FileInUse(sFile) Then
                    Kill(sFile)
                End If
                ' The stored name is blanked and zoom disabled even when the file was left on disk
                ' because it was in use.
                udtPattern.Image1 = ""
                btnPicZoom1.Enabled = False
            Case 2
                sFile = sImagePath & udtPattern.Image2
                picPhoto2.Image = Nothing
                If File.Exists(sFile) And Not FileInUse(sFile) Then
                    Kill(sFile)
                End If
                udtPattern.Image2 = ""
                btnPicZoom2.Enabled = False
            Case 3
                sFile = sImagePath & udtPattern.Image3
                picPhoto3.Image = Nothing
                If File.Exists(sFile) And Not FileInUse(sFile) Then
                    Kill(sFile)
                End If
                udtPattern.Image3 = ""
                btnPicZoom3.Enabled = False
            Case 4
                sFile = sImagePath & udtPattern.Image4
                picPhoto4.Image = Nothing
                If File.Exists(sFile) And Not FileInUse(sFile) Then
                    Kill(sFile)
                End If
                udtPattern.Image4 = ""
                btnPicZoom4.Enabled = False
        End Select

    End Sub
#End Region
#End Region

#Region "Zoom and Save"
    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click, btnPicZoom3.Click, btnPicZoom4.Click
        Dim fsPageNum As Integer = CType(sender, SimpleButton).Tag 'find which picture was clicked

        'save image number to be zoomed.  Zoom form will use to identify which image to display
        giImageClicked = fsPageNum
        frmFullSize.ShowDialog()
    End Sub

#End Region

#Region "Pattern Tables"
    Private Sub btnAddCompany_Click(sender As Object, e As EventArgs) Handles btnAddCompany.Click
        If Me.cboCompany.Text = "" Then
            sMsg = "Please enter a company."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' The cleaned text from ReplaceInvalidSearchChars is written back to the combo so the
            ' user sees the value that will be stored.
            udtPattern.Company = ReplaceInvalidSearchChars(cboCompany.Text)
            cboCompany.Text = udtPattern.Company
        End If
        ' The record is saved only when CheckForPatternCompanyRecord returns False, so adding an
        ' existing company does not create a second entry.
        If CheckForPatternCompanyRecord() = False Then
            SavePatternCompanyRecord()
        End If
    End Sub

    Private Sub btnDeleteCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click
        If Me.cboCompany.Text = "" Then
            sMsg = "Please select a company."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' The prompt names udtPattern.Company; the combo text is checked here only for being
            ' empty.
            sMsg = "This command CANNOT be undone.  Delete company " & udtPattern.Company & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeletePatternCompanyRecord()
            End If
        End If
    End Sub
    Private Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click
        If Me.cboCategory.Text = "" Then
            sMsg = "Please enter a category."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Same flow as the company list: clean the text, show it back, then save only if
            ' CheckForPatternCategoryRecord finds no existing entry.
            udtPattern.Category = ReplaceInvalidSearchChars(cboCategory.Text)
            cboCategory.Text = udtPattern.Category
        End If
        If CheckForPatternCategoryRecord() = False Then
            SavePatternCategoryRecord()
        End If
    End Sub

    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click
        If Me.cboCategory.Text = "" Then
            sMsg = "Please select a Category."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Deletion runs only on an explicit Yes; any other answer leaves the category list
            ' unchanged.
            sMsg = "This command CANNOT be undone.  Delete Category " & udtPattern.Category & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeletePatternCategoryRecord()
            End If
        End If
    End Sub
    Private Sub btnAddBodyType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click
        If Me.cboBodyType.Text = "" Then
            sMsg = "Please enter a body type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Same flow as the company list, applied to body types.
            udtPattern.BodyType = ReplaceInvalidSearchChars(cboBodyType.Text)
            cboBodyType.Text = udtPattern.BodyType
        End If
        If CheckForPatternBodyTypeRecord() = False Then
            SavePatternBodyTypeRecord()
        End If
    End Sub

    Private Sub btnDeleteBodyType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click
        If Me.cboBodyType.Text = "" Then
            sMsg = "Please select a body type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' As with companies, the prompt names the value held in udtPattern, not the combo
            ' text.
            sMsg = "This command CANNOT be undone.  Delete body type " & udtPattern.BodyType & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeletePatternBodyTypeRecord()
            End If
        End If
    End Sub
#End Region

#Region "Notes Buttons"
    ''' <summary>
    ''' One handler serves all three buttons, and the sender decides the action. Paste replaces all
    ''' of the notes rather than inserting at the cursor, and Copy takes the plain text, so
    ''' formatting is not copied.
    ''' </summary>
    Private Sub btnNotes_Click(sender As Object, e As EventArgs) Handles btnPaste.Click, btnClearNotes.Click, btnCopyNotes.Click
        If sender Is btnPaste Then rtfNotes.Text = Clipboard.GetText
        If sender Is btnClearNotes Then rtfNotes.Text = ""
        If sender Is btnCopyNotes Then Clipboard.SetText(rtfNotes.Text)
    End Sub
#End Region

#Region "Tab Control Changed"
    Private Sub tabMain_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' Each time the second tab is selected, the HTML for the current record is rebuilt from
        ' scratch and shown in webPrint.
        If e.Page Is tabMain.TabPages(1) Then   'navigate to Report page
            GetHTMLPath("Pattern", sHTMLName)
            If File.Exists(sHTMLName) Then Kill(sHTMLName)
            PrintPatternRecordHTML(sHTMLName)
            webPrint.Navigate(sHTMLName)
        End If
    End Sub

#End Region
End Class
