' Moves one project record between the shared udtProject structure and the form's edit controls,
' and keeps an HTML preview of it in the webPrint browser. Opening clears the form, loads the
' record named in udtProject.Name, copies its fields into the controls, shows up to four stored
' photos and rebuilds the preview. Saving resets udtProject, checks that name and type are filled
' in, copies the filled-in controls back and then either updates or inserts the record. Tree
' clicks only choose which name is current, and most event handlers do nothing while bIsLoading is
' set. The report buttons set giReportType and the load and save paths that frmReport reads before
' it is shown.
Option Explicit On

Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraTab

Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Needs udtProject.Name to be set beforehand, usually by a tree click. With an empty name it
    ''' only shows a prompt and leaves the form as it is.
    ''' </summary>
    Private Sub OpenProjectRecord()
        If udtProject.Name = "" Then
            sMsg = "Please select a project record to load."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' The clear must come before the load. ClearProjectRecord resets every udtProject
            ' field except Name, so calling it after LoadProjectRecord would wipe the loaded
            ' values. Name survives the clear, so the load can still find the record.
            Call ClearProjectRecord()
            Call LoadProjectRecord()
            Me.chkProjectActive.Checked = udtProject.Active
            Me.txtName.Text = udtProject.Name
            Me.cboType.Text = udtProject.Type
            Me.cboPattern.Text = udtProject.Pattern
            Me.dtPicker1.Text = udtProject.Start
            Me.dtPicker2.Text = udtProject.Finish
            Me.txtSize.Text = udtProject.ProjectSize
            Me.cboFabric1.Text = udtProject.Fabric1
            Me.cboFabric2.Text = udtProject.Fabric2
            Me.txtColor.Text = udtProject.Color
            Me.txtCost.Text = udtProject.Cost
            Me.txtInspiration.Text = udtProject.Inspiration
            Me.txtDescription.Text = udtProject.Description
            Me.txtEmbellishment.Text = udtProject.Embellishment
            Me.rtfNotes.Text = udtProject.Notes
            ' A photo slot is filled only when its stored file name is non-empty and the file
            ' still exists in the image folder from GetReportsFilePath. Otherwise the slot stays
            ' empty with its zoom button disabled, as ClearProjectRecord left it.
            If udtProject.Image1 <> "" Then
                Call GetReportsFilePath("Project", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image1) Then
                    Me.picPhoto1.Load((sImagePath & udtProject.Image1).Replace("\", "/"))
                    Me.picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                    Me.btnPicZoom1.Enabled = True
                End If
            End If
            If udtProject.Image2 <> "" Then
                Call GetReportsFilePath("Project", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image2) Then
                    Me.picPhoto2.Load((sImagePath & udtProject.Image2).Replace("\", "/"))
                    Me.picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                    Me.btnPicZoom2.Enabled = True
                End If
            End If

            If udtProject.Image3 <> "" Then
                Call GetReportsFilePath("Project", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image3) Then
                    Me.picPhoto3.Load((sImagePath & udtProject.Image3).Replace("\", "/"))
                    Me.picPhoto3.SizeMode = PictureBoxSizeMode.Zoom
                    Me.btnPicZoom3.Enabled = True
                End If
            End If

            If udtProject.Image4 <> "" Then
                Call GetReportsFilePath("Project", sReportPath, sImagePath)
                If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image4) Then
                    Me.picPhoto4.Load((sImagePath & udtProject.Image4).Replace("\", "/"))
                    Me.picPhoto4.SizeMode = PictureBoxSizeMode.Zoom
                    Me.btnPicZoom4.Enabled = True
                End If
            End If

            ' A freshly loaded record counts as saved, which lets btnPrint_ItemClick build a
            ' report without a save first.
            bProjectSaved = True

            ' The old preview file is deleted before PrintProjectRecordHTML writes a new one from
            ' udtProject, and the shared browser then shows that file.
            Call GetHTMLPath("Project", sHTMLName)
            If My.Computer.FileSystem.FileExists(sHTMLName) Then Kill(sHTMLName)
            Call PrintProjectRecordHTML(sHTMLName)
            modControlArrays.webPrint.Navigate(sHTMLName)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick
        Call SaveProject()
    End Sub

    ''' <summary>
    ''' Builds udtProject from the form and writes it to the store. Nothing is written if the
    ''' evaluation limit applies or the name or type is blank.
    ''' </summary>
    Private Sub SaveProject()
        ' Outside retail mode the save is refused when the stored project count equals three.
        If Not gbRetailMode Then
            If GetProjectsRecordCount() = 3 Then
                sMsg = "This program is running in evaluation mode.  You may not save more than three project records."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If

        ' Resets the fields so that a control left blank cannot carry a value over from an earlier
        ' record. Fabric2, Cost, Color and Inspiration default to "0", the same defaults
        ' ClearProjectRecord uses. Image1 to Image4 are not reset, so image names already held in
        ' udtProject go into the save.
        udtProject.Name = ""
        udtProject.Type = ""
        udtProject.Pattern = ""
        udtProject.ProjectSize = ""
        udtProject.Start = ""
        udtProject.Finish = ""
        udtProject.ProjectSize = ""
        udtProject.Fabric1 = ""
        udtProject.Fabric2 = "0"
        udtProject.Cost = "0"
        udtProject.Color = "0"
        udtProject.Inspiration = "0"
        udtProject.Embellishment = ""
        udtProject.Description = ""
        udtProject.Notes = ""

        ' Name and type are required. On a blank one the user is told, focus moves to that control
        ' and the sub exits. For example, a filled name with a blank type leaves udtProject.Name
        ' set but writes nothing. Only these two values pass through ReplaceInvalidSearchChars.
        If txtName.Text = "" Then
            sMsg = "Please enter project name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            txtName.Focus()
            Exit Sub
        Else
            udtProject.Name = ReplaceInvalidSearchChars(txtName.Text)
        End If

        If cboType.Text = "" Then
            sMsg = "Please enter project type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboType.Focus()
            Exit Sub
        Else
            udtProject.Type = ReplaceInvalidSearchChars(cboType.Text)
        End If

        ' A blank control keeps the default set above, so an empty txtCost saves Cost as "0" and
        ' an empty txtSize saves "". Fabric1, Fabric2 and Description are trimmed; the other
        ' values are stored as typed.
        If dtPicker1.Text <> "" Then udtProject.Start = dtPicker1.Text

        If dtPicker2.Text <> "" Then udtProject.Finish = dtPicker2.Text

        If cboPattern.Text <> "" Then udtProject.Pattern = cboPattern.Text

        If txtSize.Text <> "" Then udtProject.ProjectSize = txtSize.Text

        If cboFabric1.Text <> "" Then udtProject.Fabric1 = Trim(cboFabric1.Text)

        If cboFabric2.Text <> "" Then udtProject.Fabric2 = Trim(cboFabric2.Text)

        If txtColor.Text <> "" Then udtProject.Color = txtColor.Text

        If txtCost.Text <> "" Then udtProject.Cost = txtCost.Text

        If txtInspiration.Text <> "" Then udtProject.Inspiration = txtInspiration.Text

        If txtDescription.Text <> "" Then udtProject.Description = Trim(txtDescription.Text)

        If txtEmbellishment.Text <> "" Then udtProject.Embellishment = txtEmbellishment.Text

        If rtfNotes.Text <> "" Then udtProject.Notes = rtfNotes.Text

        ' The existence check decides between update and insert, so saving twice under the same
        ' name updates the first record instead of adding a second.
        If CheckForProjectRecord() Then
            Call UpdateProjectRecord()
        Else
            Call SaveProjectRecord()
        End If

        ' Rebuilds the tree so a new or renamed record appears, and marks the record saved so
        ' Report is allowed.
        Call LoadProjectsListBox()
        bProjectSaved = True
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        ' Opens only after a tree click has set a name, so the empty-name prompt in
        ' OpenProjectRecord is not reached from here.
        If udtProject.Name <> "" Then OpenProjectRecord()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        sMsg = "This command CANNOT be undone.  Delete material record " & udtProject.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ' Reloads the record before deleting it, so udtProject holds the four image names
            ' needed to remove the photo files once the record is gone.
            Call LoadProjectRecord()
            Call DeleteProjectRecord()
            Call GetReportsFilePath("Project", sReportPath, sImagePath)
            ' Report files share the project name and differ only by the .rtf, .pdf and .htm
            ' extensions.
            If File.Exists(sReportPath & udtProject.Name & ".rtf") Then Kill(sReportPath & udtProject.Name & ".rtf")
            If File.Exists(sReportPath & udtProject.Name & ".pdf") Then Kill(sReportPath & udtProject.Name & ".pdf")
            If File.Exists(sReportPath & udtProject.Name & ".htm") Then Kill(sReportPath & udtProject.Name & ".htm")
            ' When an image name is empty the path is just the image folder. File.Exists returns
            ' False for a directory, so nothing is removed for that slot.
            If File.Exists(sImagePath & udtProject.Image1) Then Kill(sImagePath & udtProject.Image1)
            If File.Exists(sImagePath & udtProject.Image2) Then Kill(sImagePath & udtProject.Image2)
            If File.Exists(sImagePath & udtProject.Image3) Then Kill(sImagePath & udtProject.Image3)
            If File.Exists(sImagePath & udtProject.Image4) Then Kill(sImagePath & udtProject.Image4)
            ' Empties the controls, photos and preview file, then blanks the browser after the
            ' files are gone.
            Call ClearProjectRecord()
            modControlArrays.webPrint.Navigate("about:blank")
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick
        ' When the form closes, "Show Active Only" is switched to "Show All" before the settings
        ' are saved, so the saved view is never the active-only filter. The welcome form then
        ' opens inside frmMain.
        Me.Dispose()
        If udtShow.ShowView = "Show Active Only" Then udtShow.ShowView = "Show All"
        Call UpdateSettings()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub

    Private Sub tvProjects_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvProjects.NodeMouseClick
        ' A single click only records the clicked node's Tag as the current project name. Every
        ' node needs a non-Nothing Tag, because ToString on Nothing throws.
        If Not bIsLoading Then
            udtProject.Name = ""
            udtProject.Name = e.Node.Tag.ToString
        End If
    End Sub

    Private Sub tvProjects_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvProjects.NodeMouseDoubleClick
        ' A double click selects and opens the record in one step. It then expands the whole tree
        ' if the saved TreeExpand setting is on.
        If Not bIsLoading Then
            udtProject.Name = ""
            udtProject.Name = e.Node.Tag.ToString
            If udtProject.Name <> "" Then OpenProjectRecord()
            If udtShow.TreeExpand Then tvProjects.ExpandAll()
        End If
    End Sub

    Private Sub chkExpand_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkExpand.CheckedChanged
        ' Saves the checkbox state in udtShow and applies it to the tree at once.
        If Not bIsLoading Then
            udtShow.TreeExpand = chkExpand.Checked
            Select Case udtShow.TreeExpand
                Case False
                    tvProjects.CollapseAll()
                Case True
                    tvProjects.ExpandAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Empties every edit control and photo and disables the four zoom buttons. It resets all
    ''' udtProject fields except Name to the defaults SaveProject uses, including the image names.
    ''' It then deletes the preview file and blanks the browser. Keeping Name lets OpenProjectRecord
    ''' load the record right after this call.
    ''' </summary>
    Private Sub ClearProjectRecord()
        Me.txtName.Text = ""
        Me.cboType.Text = ""
        Me.cboPattern.Text = ""
        Me.dtPicker1.Text = ""
        Me.dtPicker2.Text = ""
        Me.cboFabric1.Text = ""
        Me.cboFabric2.Text = ""
        Me.txtColor.Text = ""
        Me.txtCost.Text = ""
        Me.txtInspiration.Text = ""
        Me.txtEmbellishment.Text = ""
        Me.txtSize.Text = ""
        Me.txtDescription.Text = ""
        Me.rtfNotes.Text = ""
        Me.btnPicZoom1.Enabled = False
        Me.btnPicZoom2.Enabled = False
        Me.btnPicZoom3.Enabled = False
        Me.btnPicZoom4.Enabled = False
        Me.picPhoto1.Image = Nothing
        Me.picPhoto2.Image = Nothing
        Me.picPhoto3.Image = Nothing
        Me.picPhoto4.Image = Nothing

        udtProject.Type = ""
        udtProject.Pattern = ""
        udtProject.ProjectSize = ""
        udtProject.Start = ""
        udtProject.Finish = ""
        udtProject.ProjectSize = ""
        udtProject.Fabric1 = ""
        udtProject.Fabric2 = "0"
        udtProject.Cost = "0"
        udtProject.Color = "0"
        udtProject.Inspiration = "0"
        udtProject.Embellishment = ""
        udtProject.Description = ""
        udtProject.Notes = ""
        udtProject.Image1 = ""
        udtProject.Image2 = ""
        udtProject.Image3 = ""
        udtProject.Image4 = ""

        Call GetHTMLPath("Project", sHTMLName)
        If My.Computer.FileSystem.FileExists(sHTMLName) Then Kill(sHTMLName)
        modControlArrays.webPrint.Navigate("about:blank")
    End Sub

    Private Sub cboShowView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowView.SelectedIndexChanged
        ' A view-filter change is stored in udtShow and the tree is rebuilt with it.
        If Not bIsLoading Then
            udtShow.ShowView = Me.cboShowView.Text
            LoadProjectsListBox()
        End If
    End Sub

    Private Sub cboShowType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboShowType.SelectedIndexChanged
        ' A type-filter change is stored in udtShow and the tree is rebuilt with it.
        If Not bIsLoading Then
            udtShow.ShowType = Me.cboShowType.Text
            LoadProjectsListBox()
        End If
    End Sub

    Private Sub cboPattern_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPattern.SelectedIndexChanged
        ' The selection handlers below copy their values into udtProject as the user edits.
        ' SaveProject later rebuilds these fields from the control text anyway.
        If Not bIsLoading Then
            udtProject.Pattern = cboPattern.Text
        End If
    End Sub

    Private Sub dtPicker1_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtPicker1.EditValueChanged
        If Not bIsLoading Then
            ' Stores the date editor's EditValue converted with CStr, not the displayed text that
            ' SaveProject reads.
            udtProject.Start = CStr(dtPicker1.EditValue)
        End If
    End Sub

    Private Sub dtPicker2_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtPicker2.EditValueChanged
        If Not bIsLoading Then
            udtProject.Finish = CStr(dtPicker2.EditValue)
        End If
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboType.SelectedIndexChanged
        If Not bIsLoading Then
            ' The cleaned type is written back to the combo so the user sees the text that will be
            ' stored.
            udtProject.Type = ReplaceInvalidSearchChars(Me.cboType.Text)
            Me.cboType.Text = udtProject.Type
        End If
    End Sub

    Private Sub cboFabric1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFabric1.SelectedIndexChanged
        If Not bIsLoading Then
            udtProject.Fabric1 = cboFabric1.Text
        End If
    End Sub

    Private Sub cboFabric2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFabric2.SelectedIndexChanged
        If Not bIsLoading Then
            udtProject.Fabric2 = cboFabric2.Text
        End If
    End Sub

    Private Sub btnPrint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' Refuses to build a report until bProjectSaved is set by a load or a save.
        If Not bProjectSaved Then
            sMsg = "Please load or save the project record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' Type 0 is the single-record report. The preview is rebuilt and shown here, and the
            ' same HTML path becomes gsReportDocLoad. gsReportDocSave is the report folder plus
            ' the project name with no extension, the same base that btnDelete_Click deletes with
            ' .rtf, .pdf and .htm added.
            giReportType = 0
            Call GetReportsFilePath("Project", sReportPath, sImagePath)
            Call GetHTMLPath("Project", sHTMLName)
            If File.Exists(sHTMLName) Then Kill(sHTMLName)
            PrintProjectRecordHTML(sHTMLName)
            If File.Exists(sHTMLName) Then modControlArrays.webPrint.Navigate(sHTMLName)

            Call GetHTMLPath("Project", gsReportDocLoad)
            gsReportDocSave = sReportPath & udtProject.Name
            frmReport.MdiParent = frmMain
            frmReport.Show()
        End If
    End Sub

    Private Sub btnPrintAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintAll.ItemClick
        ' Type 1 covers all active projects. The HTML is written to the same preview path, which
        ' is then passed as gsReportDocLoad, but the webPrint browser is not refreshed here.
        giReportType = 1
        Call GetReportsFilePath("Project", sReportPath, sImagePath)
        Call GetHTMLPath("Project", sHTMLName)
        Call PrintActiveProjectRecordHTML(sHTMLName)

        Call GetHTMLPath("Project", gsReportDocLoad)
        gsReportDocSave = sReportPath & "Active Project"
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnBlankReport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBlankReport.ItemClick
        ' Type 2 is the blank entry form, written to the shared preview path.
        giReportType = 2
        Call GetReportsFilePath("Project", sReportPath, sImagePath)
        Call GetHTMLPath("Project", sHTMLName)
        Call PrintBlankProjectRecordHTML(sHTMLName)

        Call GetHTMLPath("Project", gsReportDocLoad)
        ' The blank form has its own save name, apart from the all-active report.
        gsReportDocSave = sReportPath & "Blank Project"
        frmReport.MdiParent = frmMain
        frmReport.Show()
    End Sub

    Private Sub btnAddType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddType.Click
        ' Cleans the typed type and writes it back to the combo. It is saved only when no record
        ' for it exists, so adding a duplicate does nothing and shows no message.
        If cboType.Text = "" Then
            sMsg = "Please enter project type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            udtProject.Type = ReplaceInvalidSearchChars(cboType.Text)
            Me.cboType.Text = udtProject.Type
        End If

        If Not CheckForProjectTypeRecord() Then SaveProjectTypeRecord()
    End Sub

    Private Sub btnDeleteType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteType.Click
        ' The combo must be non-empty. The confirmation and the delete then use udtProject.Type,
        ' which the selection handler and btnAddType_Click keep equal to the cleaned combo text.
        If cboType.Text = "" Then
            sMsg = "Please select project type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        sMsg = "This command CANNOT be undone.  Delete project type " & udtProject.Type & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then DeleteProjectTypeRecord()
    End Sub

    ''' <summary>
    ''' Shared by the four Open buttons. Each button's Tag holds its slot number, 1 to 4, which is
    ''' passed to OpenImage and used to enable the matching zoom button.
    ''' </summary>
    Private Sub btnPicOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click, btnPicOpen3.Click, btnPicOpen4.Click
        Dim sFileName As String = ""
        Dim sImageType As String = ""
        Dim iPicNumber As Integer

        iPicNumber = CType(CType(sender, SimpleButton).Tag, Integer)

        If txtName.Text = "" Then
            sMsg = "Please enter a project name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else
            ' A project name is required before a picture can be chosen. The typed name is copied
            ' into udtProject.Name before OpenImage runs.
            udtProject.Name = txtName.Text
            CD1.DefaultExt = ".png"
            ' "All Files" is the first filter, so any file can be picked. IsFileExtensionValid
            ' then rejects files without an allowed extension, and the picture is left unchanged.
            CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
            CD1.AddExtension = True
            CD1.FileName = ""

            If CD1.ShowDialog() = DialogResult.OK Then
                sFileName = CD1.FileName
                sImageType = GetFileExtension(sFileName)
                If IsFileExtensionValid(sFileName) Then
                    OpenImage(sFileName, sImageType, iPicNumber)
                    Select Case iPicNumber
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
                End If
            End If
        End If
    End Sub

    Private Sub btnPicClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click, btnPicClear3.Click, btnPicClear4.Click
        ' The slot number comes from the button's Tag. Each slot releases its picture first, then
        ' deletes the stored file only if it exists and FileInUse reports it free, then clears the
        ' stored name. An empty stored name gives the folder path, which File.Exists reports as
        ' False.
        Dim iPicNumber As Integer = CType(CType(sender, SimpleButton).Tag, Integer)
        Dim sPictureName As String = ""

        Call GetReportsFilePath("Project", sReportPath, sImagePath)

        Select Case iPicNumber
            Case 1
                sPictureName = sImagePath & udtProject.Image1
                picPhoto1.Image = Nothing
                If File.Exists(sPictureName) And Not FileInUse(sPictureName) Then Kill(sPictureName)
                udtProject.Image1 = ""
                btnPicZoom1.Enabled = False
            Case 2
                sPictureName = sImagePath & udtProject.Image2
                picPhoto2.Image = Nothing
                If File.Exists(sPictureName) And Not FileInUse(sPictureName) Then Kill(sPictureName)
                udtProject.Image2 = ""
                btnPicZoom2.Enabled = False
            Case 3
                sPictureName = sImagePath & udtProject.Image3
                picPhoto3.Image = Nothing
                If File.Exists(sPictureName) And Not FileInUse(sPictureName) Then Kill(sPictureName)
                udtProject.Image3 = ""
                btnPicZoom3.Enabled = False
            Case 4
                sPictureName = sImagePath & udtProject.Image4
                picPhoto4.Image = Nothing
                If File.Exists(sPictureName) And Not FileInUse(sPictureName) Then Kill(sPictureName)
                udtProject.Image4 = ""
                btnPicZoom4.Enabled = False
        End Select
    End Sub

    Private Sub btnFullSize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click, btnPicZoom3.Click, btnPicZoom4.Click
        Dim iPicNumber As Integer = CType(CType(sender, SimpleButton).Tag, Integer)

        ' giImageClicked tells frmFullSize which slot to show, and the form is shown modally.
        giImageClicked = iPicNumber
        frmFullSize.ShowDialog()
    End Sub

    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPaste.Click
        ' Replaces the whole notes text instead of inserting at the caret. When the clipboard
        ' holds no text, GetText returns an empty string and the notes are cleared.
        Me.rtfNotes.Text = Clipboard.GetText
    End Sub

    Private Sub btnClearNotes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearNotes.Click
        Me.rtfNotes.Text = ""
    End Sub

    Private Sub btnCopyNotes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopyNotes.Click
        Clipboard.SetText(Me.rtfNotes.Text)
    End Sub

    Private Sub tabMain_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged

        ' Showing the second tab rebuilds the preview from the current udtProject each time, after
        ' deleting the previous file.
        If e.Page Is tabMain.TabPages(1) Then
            Call GetHTMLPath("Project", sHTMLName)
            If File.Exists(sHTMLName) Then Kill(sHTMLName)

            PrintProjectRecordHTML(sHTMLName)

            webPrint.Navigate(sHTMLName)
        End If

    End Sub

End Class
