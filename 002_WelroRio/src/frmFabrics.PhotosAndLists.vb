' Handles the photo, lookup-list and print-preview actions of the fabric form. Paired buttons
' share one handler, which reads the slot number from the clicked button's Tag so that a single
' routine drives either image box and its zoom button. Image actions keep the udtFabric image file
' names in step with the picture boxes and with the files under the image folder that
' GetReportsFilePath returns. Construction types and color families are passed through
' ReplaceInvalidSearchChars before a duplicate check and save, and each delete asks for
' confirmation first. HTML print pages are rebuilt at the path from GetHTMLPath, with any old file
' deleted first, and are then shown in webPrint.
Option Explicit On

Imports System.Drawing.Printing
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars

Partial Public Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets the shared report type to 2 before the page is built. It then fills gsReportDocLoad and
    ''' gsReportDocSave before frmReport opens as an MDI child of frmMain.
    ''' </summary>
    Private Sub btnPrintBlank_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrintBlank.ItemClick

        ' *************************************************************************************************************************
        ' PURPOSE: This subroutine calls building the Blank HTML page to print.
        ' *************************************************************************************************************************

        giReportType = 2

        ' Refreshes sReportPath, which the save name below is built from.
        GetReportsFilePath("Fabric", sReportPath, sImagePath)
        'Create and Load HTML Blank print page
        GetHTMLPath("Fabric", sHTMLName)
        ' The old page is removed first, so the File.Exists check below succeeds only when
        ' PrintBlankFabricRecordHTML has written a new file, and a stale page is never shown.
        If File.Exists(sHTMLName) Then Kill(sHTMLName)
        PrintBlankFabricRecordHTML(sHTMLName)
        If File.Exists(sHTMLName) Then webPrint.Navigate(sHTMLName)

        'Save the document for Printing from the report form using DevExpress
        GetHTMLPath("Fabric", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Blank Fabric"
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click

        ' *************************************************************************************************************************
        ' PURPOSE: This subroutine calls the OpenImage function to the load the image into the appropriate image box with
        '          the assocciated vaiables.
        ' *************************************************************************************************************************

        Dim sInFilespec As String = ""
        Dim sExtension As String = ""
        ' The clicked button's Tag is read as the slot number, so the Open button of either slot
        ' runs this handler.
        Dim iImageNumber As Integer = CInt(DirectCast(sender, SimpleButton).Tag)

        ' A fabric name is required before any file is chosen, and it is stored on the record
        ' before OpenImage runs.
        If txtName.Text = "" Then
            sMsg = "Please enter a fabric name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            udtFabric.Name = txtName.Text
        End If


        'Set Common dialog properties for selecting an image
        CD1.DefaultExt = ".png"
        CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        CD1.AddExtension = True
        CD1.FileName = ""
        ' Cancelling the dialog leaves the record and the picture boxes unchanged.
        If CD1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        sInFilespec = CD1.FileName
        sExtension = GetFileExtension(sInFilespec)

        ' The full path is checked, while the extension taken from it separately is passed on to
        ' OpenImage.
        If Not IsFileExtensionValid(sInFilespec) Then
            sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        OpenImage(sInFilespec, sExtension, iImageNumber)

        'Set ZoomVariable
        Select Case iImageNumber
            ' Zoom is enabled only after an image has been loaded into that slot.
            Case 1
                btnPicZoom1.Enabled = True
            Case 2
                btnPicZoom2.Enabled = True
        End Select

    End Sub

    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click

        ' *************************************************************************************************************************
        ' PURPOSE: This subroutine clears the imagebox and deletes the file associated with it.
        ' *************************************************************************************************************************

        Dim iImageNumber As Integer = CInt(DirectCast(sender, SimpleButton).Tag)
        Dim sFileToDelete As String = ""

        ' Refreshes sImagePath, so the delete targets the current image folder.
        GetReportsFilePath("Fabric", sReportPath, sImagePath)

        Select Case iImageNumber
            Case 1
                sFileToDelete = sImagePath & udtFabric.Image1
                picPhoto1.Image = Nothing
                'Delete file in directory if exists and record fields
                If File.Exists(sFileToDelete) And FileInUse(sFileToDelete) = False Then
                    ' Because And is used rather than AndAlso, FileInUse is called even when the
                    ' file does not exist. A file that is in use is left on disk.
                    Kill(sFileToDelete)
                End If
                ' The record's file name is cleared whether or not the file was actually deleted.
                udtFabric.Image1 = ""
                btnPicZoom1.Enabled = False
            Case 2
                sFileToDelete = sImagePath & udtFabric.Image2
                picPhoto2.Image = Nothing
                'Delete file in directory if exists and record fields
                If File.Exists(sFileToDelete) And FileInUse(sFileToDelete) = False Then
                    Kill(sFileToDelete)
                End If
                udtFabric.Image2 = ""
                btnPicZoom2.Enabled = False
        End Select


    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click
        Dim iImageNumber As Integer = CInt(DirectCast(sender, SimpleButton).Tag)
        ' The slot number is passed through the global giImageClicked, so it must be set before
        ' the modal frmFullSize is shown.
        giImageClicked = iImageNumber
        frmFullSize.ShowDialog()
    End Sub

    Private Sub btnAddType_Click(sender As Object, e As EventArgs) Handles btnAddType.Click

        If cboConstruction.Text = "" Then
            sMsg = "Please enter construction type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' The cleaned text is written back to the combo so the user sees the stored value. The
            ' record is saved only when the duplicate check finds no match.
            udtFabric.Construction = ReplaceInvalidSearchChars(cboConstruction.Text)
            cboConstruction.Text = udtFabric.Construction
            If Not CheckForConstructionTypeRecord() Then SaveConstructionTypeRecord()
        End If

    End Sub

    Private Sub btnDeleteType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click
        If cboConstruction.Text = "" Then
            sMsg = "Please select construction type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' The prompt names udtFabric.Construction. In this file, only the add handler sets
            ' that field from the combo, so the name shown can differ from the combo text.
            sMsg = "This command CANNOT be undone.  Delete construction type " & udtFabric.Construction & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then DeleteConstructionTypeRecord()
        End If

    End Sub

    Private Sub cboShowColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowColorFamily.SelectedIndexChanged


        ' While bIsLoading is set, the handler neither changes the show filter nor reloads the
        ' list during form setup.
        If bIsLoading Then Exit Sub

        ' The filter is stored in udtShow before LoadFabricListBox runs, so the reload uses the
        ' new color family.
        udtShow.ShowColorFamily = cboShowColorFamily.Text
        LoadFabricListBox()
    End Sub

    Private Sub cboColorFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboColorFamily.SelectedIndexChanged
        If bIsLoading Then Exit Sub
        ' Keeps the record in step with the selection whenever the form is not loading.
        udtFabric.ColorFamily = cboColorFamily.Text
    End Sub

    Private Sub btnAddColorFamily_Click(sender As Object, e As EventArgs) Handles btnAddColorFamily.Click
        ' *************************************************************************************************************************
        ' PURPOSE: This subroutine calls the function to save add a new Color Family.
        ' *************************************************************************************************************************

        If cboColorFamily.Text = "" Then
            sMsg = "Please enter a color family."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            udtFabric.ColorFamily = ReplaceInvalidSearchChars(cboColorFamily.Text)
            cboColorFamily.Text = udtFabric.ColorFamily
            ' Same pattern as construction types: clean the text, show it, then save only if no
            ' matching record exists.
            If Not CheckForFabricColorFamilyRecord() Then SaveFabricColorFamilyRecord()
        End If

    End Sub

    Private Sub btnDeleteColorFamily_Click(sender As Object, e As EventArgs) Handles btnDeleteColorFamily.Click
        If cboColorFamily.Text = "" Then
            sMsg = "Please select a color family."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' The prompt uses udtFabric.ColorFamily, which both the selection handler and the add
            ' handler keep updated.
            sMsg = "This command CANNOT be undone.  Delete color family " & udtFabric.ColorFamily & "?"
            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then DeleteFabricColorFamilyRecord()
        End If

    End Sub

    Private Sub tabMain_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' TabPages(1) is the second tab. The record page is rebuilt on every visit, so it reflects
        ' the current edits. Unlike the blank page, it is opened without first checking that the
        ' file exists.
        If e.Page Is tabMain.TabPages(1) Then
            'Create and Load HTML print page
            GetHTMLPath("Fabric", sHTMLName)
            If File.Exists(sHTMLName) Then Kill(sHTMLName)
            PrintFabricRecordHTML(sHTMLName)
            webPrint.Navigate(sHTMLName)
        End If
    End Sub

End Class
