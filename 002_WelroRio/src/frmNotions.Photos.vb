' Handles the notions form's buttons for deleting a notion type, for loading, clearing and
' enlarging two photos, and for building a printable HTML view when a tab is selected. Each photo
' action has one shared handler. It reads the clicked button's Tag and acts on slot 1 or 2: the
' matching picture box, zoom button and udtNotion image field. The handlers share state through
' form-level fields such as udtNotion, sMsg, iResponse and sImagePath, and through giImageClicked
' for the full-size form.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab

Partial Public Class frmNotions
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnDeleteNType_Click(sender As Object, e As EventArgs) Handles btnDeleteType.Click
        If cboType.Text = "" Then
            sMsg = "Please select a notion type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        sMsg = "This command CANNOT be undone.  Delete notion type " & udtNotion.Type & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse <> MsgYes Then Exit Sub

        'delete notions type
        DeleteNotionsTypeRecord()
    End Sub

    Private Sub btnPicOpen_Click(sender As Object, e As EventArgs) Handles btnPicOpen1.Click, btnPicOpen2.Click
        Dim sFileName As String = ""
        Dim sExt As String = ""
        Dim iPass As Integer
        ' The Tag selects the photo slot, and only the values 1 and 2 enable a zoom button further
        ' down.
        iPass = CType(sender, SimpleButton).Tag

        'validate
        If txtName.Text = "" Then
            sMsg = "Please enter a notion name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        udtNotion.Name = txtName.Text

        'Show the open dialog box
        CD1.DefaultExt = ".png"
        ' The first filter entry is All Files, so the dialog lists every file; the extension check
        ' below turns away files that are not images.
        CD1.Filter = "All Files (*.*)|*.*|PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG|Bitmap (*.bmp)|*.bmp"
        CD1.AddExtension = True
        CD1.FileName = ""
        If CD1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        sFileName = CD1.FileName

        'get file extension
        sExt = GetFileExtension(sFileName)

        'validate file extension
        If Not IsFileExtensionValid(sFileName) Then
            sMsg = "Selected file is not a valid image file.  Please select a jpg, bmp, gif, or png file."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        'load the image
        OpenImage(sFileName, sExt, iPass)

        'set zoom button to enabled
        Select Case iPass
            Case 1
                btnPicZoom1.Enabled = True
            Case 2
                btnPicZoom2.Enabled = True
        End Select
    End Sub

    Private Sub btnPicClear_Click(sender As Object, e As EventArgs) Handles btnPicClear1.Click, btnPicClear2.Click
        Dim iPass As Integer = CType(sender, SimpleButton).Tag
        Dim sFileName As String = ""

        'get file paths
        GetReportsFilePath("Notion", sReportPath, sImagePath)

        Select Case iPass
            Case 1
                sFileName = sImagePath & udtNotion.Image1
                picPhoto1.Image = Nothing
                ' The file is deleted only if it exists and is not in use, but the image field is
                ' cleared either way, so a locked file stays on disk without a reference.
                If File.Exists(sFileName) And Not FileInUse(sFileName) Then Kill(sFileName)
                udtNotion.Image1 = ""
                btnPicZoom1.Enabled = False
            Case 2
                sFileName = sImagePath & udtNotion.Image2
                picPhoto2.Image = Nothing
                If File.Exists(sFileName) And Not FileInUse(sFileName) Then Kill(sFileName)
                udtNotion.Image2 = ""
                btnPicZoom2.Enabled = False
        End Select

    End Sub

    Private Sub btnFullSize_Click(sender As Object, e As EventArgs) Handles btnPicZoom1.Click, btnPicZoom2.Click
        Dim iPass As Integer = CType(sender, SimpleButton).Tag

        'show image
        giImageClicked = iPass
        frmFullSize.Show()
    End Sub

    ' printing   #########################################################################################
    Private Sub tabMain_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged
        ' Only the second tab (index 1) rebuilds the preview; the old HTML file is deleted and
        ' written again so each visit shows the current record.
        If e.Page Is tabMain.TabPages(1) Then
            'get html file path
            GetHTMLPath("Notion", sHTMLName)

            'delete html file if it exists
            If File.Exists(sHTMLName) Then Kill(sHTMLName)

            'generate the html file
            PrintNotionRecordHTML(sHTMLName)

            'navigate to the html file name
            webPrint.Navigate(sHTMLName)
        End If
    End Sub
End Class
