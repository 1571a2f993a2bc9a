' Shows one catalog item's image at full size in a topmost window that takes the main form's
' position and size. On load it reads the global category flag giWelcomeFlag and the clicked-image
' index giImageClicked. It asks GetReportsFilePath for that category's image folder, then builds
' the path to the chosen file in the folder's Original subfolder from the matching record's image
' field. The picture is loaded and the window resized only when that file exists. The Done button
' disposes the form.
Imports System.IO
Imports DevExpress.LookAndFeel

Public Class frmFullSize

    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    ''' <summary>
    ''' Stays empty when no category or image case matches, so the File.Exists check fails and no
    ''' picture is loaded.
    ''' </summary>
    Dim sImage As String = ""
    Private Sub frmFullSize_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Holds the main form's position so that this window can be placed exactly over it once an
        ' image is shown.
        Dim pLoc As Point

        pLoc.X = frmMain.Location.X
        pLoc.Y = frmMain.Location.Y

        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.Text = udtGlobal.ProgramTitle

        ' Keeps the viewer above the main form while it is open.
        Me.TopMost = True

        ' Flag values 0 to 6 and 8 pick a category. Any other value, such as 7, builds no path.
        Select Case giWelcomeFlag
            Case 0 'Fabric
                GetReportsFilePath("Fabric", sReportPath, sImagePath)

                ' Fabric has two image slots. An index of 3 leaves sImage empty, so the window
                ' opens blank at its designer size.
                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtFabric.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtFabric.Image2
                End Select

            Case 1 'Notion
                GetReportsFilePath("Notion", sReportPath, sImagePath)

                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtNotion.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtNotion.Image2
                End Select

            Case 2 'Pattern
                GetReportsFilePath("Pattern", sReportPath, sImagePath)

                ' Pattern, Book and Project each have four image slots. Fabric, Notion, Embroidery
                ' and Equipment have two.
                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtPattern.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtPattern.Image2
                    Case 3
                        sImage = sImagePath & "\Original\" & udtPattern.Image3
                    Case 4
                        sImage = sImagePath & "\Original\" & udtPattern.Image4
                End Select

            Case 3 'Book
                GetReportsFilePath("Book", sReportPath, sImagePath)

                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtBook.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtBook.Image2
                    Case 3
                        sImage = sImagePath & "\Original\" & udtBook.Image3
                    Case 4
                        sImage = sImagePath & "\Original\" & udtBook.Image4
                End Select

            Case 4 'Embroidery
                GetReportsFilePath("Embroidery", sReportPath, sImagePath)

                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtEmbroidery.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtEmbroidery.Image2
                End Select

            Case 5 'Equipment
                GetReportsFilePath("Equipment", sReportPath, sImagePath)

                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtEquipment.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtEquipment.Image2
                End Select

            Case 6 'Project
                GetReportsFilePath("Project", sReportPath, sImagePath)

                Select Case giImageClicked
                    Case 1
                        sImage = sImagePath & "\Original\" & udtProject.Image1
                    Case 2
                        sImage = sImagePath & "\Original\" & udtProject.Image2
                    Case 3
                        sImage = sImagePath & "\Original\" & udtProject.Image3
                    Case 4
                        sImage = sImagePath & "\Original\" & udtProject.Image4
                End Select

            ' Viewer fills only the folder paths and never sets sImage, so no picture is shown for
            ' it.
            Case 8 '  Viewer
                GetReportsFilePath("Viewer", sReportPath, sImagePath)

        End Select

        If System.IO.File.Exists(sImage) Then
            ' The path is passed with forward slashes in place of backslashes. Zoom fits the image
            ' to the box and keeps its aspect ratio.
            picPhoto.Load(sImage.Replace("\", "/"))
            picPhoto.SizeMode = PictureBoxSizeMode.Zoom

            ' Matching the main form's size and location happens only inside this branch. A
            ' missing file leaves the form at its default size and position.
            Me.Height = frmMain.Height
            Me.Width = frmMain.Width
            Me.Location = pLoc
        End If

    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        ' Dispose closes the window and releases its resources, including the loaded picture.
        Me.Dispose()
    End Sub
End Class
