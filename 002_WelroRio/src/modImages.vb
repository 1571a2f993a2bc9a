' Loads a chosen picture file into one of up to four picture boxes for the current record and
' writes two copies of it into that record type's image folder: an unscaled one under an Original
' subfolder and a resized one directly in the folder. OpenImage picks the folder and the record
' from giWelcomeFlag, names the copy after the record and slot, stores that name on the record,
' works out the target size, and then calls resizeImage, which picks the encoder from the file
' extension. The module-level destFileName, x and y carry state from OpenImage into resizeImage.
' Both methods report any exception through GeneralError instead of letting it propagate.
Imports System.IO
Imports System.Data.SqlServerCe

Imports PLUSDataAccess

Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting

Imports FocusedTextBox

Module modImages
    ''' <summary>
    ''' One Photo instance is shared by every call to resizeImage; each call uses its ResizePhoto
    ''' result to produce the scaled image.
    ''' </summary>
    Private newImage As New Photo()
    ''' <summary>
    ''' Full destination path of the resized copy, rebuilt on each resizeImage call with every
    ''' backslash turned into a forward slash.
    ''' </summary>
    Private fName As String = ""
    ''' <summary>
    ''' Holds the source bitmap from Bitmap.FromFile until the Dispose at the end of resizeImage;
    ''' GDI+ keeps the source file open while the bitmap is alive.
    ''' </summary>
    Private iSourceImage As Drawing.Bitmap = Nothing
    Private ReadOnly fNames As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
    ''' <summary>
    ''' sImagePath is read right after each GetReportsFilePath call and is joined straight onto file
    ''' names, with no separator added between them.
    ''' </summary>
    Private sImagePath As String = "", sReportPath As String = ""
    ''' <summary>
    ''' Built as record name, underscore, slot number, extension; for example, Name "Denim", slot 2
    ''' and ".jpg" give "Denim_2.jpg". Because it is module-level, a flag or slot that matches no
    ''' case leaves the name from an earlier call in place.
    ''' </summary>
    Private destFileName As String = ""      ' file name of the image
    ''' <summary>
    ''' Target width and height in pixels, set in OpenImage and handed to resizeImage as arguments;
    ''' resizeImage's own x and y parameters hide these fields inside that method.
    ''' </summary>
    Private x As Integer = 0
    Private y As Integer = 0
    ''' <summary>
    ''' sFileName is the full path of the picked file, sFileExt its extension including the dot, and
    ''' iImage the 1-based slot. Flags 0, 1, 4 and 5 (fabric, notion, embroidery, equipment) accept
    ''' slots 1 and 2; flags 2, 3 and 6 (pattern, book, project) accept slots 1 to 4.
    ''' </summary>
    Friend Sub OpenImage(sFileName As String, sFileExt As String, iImage As Integer)
        ' Remains empty when giWelcomeFlag is outside 0 to 6, so the later saves then use paths
        ' that start from an empty folder.
        Dim sOrigFilePath As String = ""

        Try
            Select Case giWelcomeFlag
                Case 0
                    ' Looks up the fabric image folder; sOrigFilePath keeps it as the base for
                    ' both the Original copy and the resized copy.
                    Call GetReportsFilePath("Fabric", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            ' The picture is loaded before the record is touched, so a file that
                            ' fails to load jumps to the Catch and leaves udtFabric.Image1 holding
                            ' its old name.
                            picPhoto1.Load(sFileName)
                            ' Zoom fits the whole picture inside the box and keeps its aspect
                            ' ratio.
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            ' The name depends only on record name, slot and extension, so picking
                            ' another file of the same type for the same slot reuses the same
                            ' name.
                            destFileName = udtFabric.Name & "_" & iImage & sFileExt
                            udtFabric.Image1 = destFileName
                            ' Only a file with exactly this name is deleted; an earlier image in
                            ' this slot saved under a different extension stays in the folder.
                            If My.Computer.FileSystem.FileExists(sImagePath & udtFabric.Image1) Then
                                Kill(sImagePath & udtFabric.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtFabric.Name & "_" & iImage & sFileExt
                            udtFabric.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtFabric.Image2) Then
                                Kill(sImagePath & udtFabric.Image2)
                            End If
                    End Select

                Case 1     ' notions
                    ' Same steps as the fabric branch, but using the notion folder and udtNotion.
                    Call GetReportsFilePath("Notion", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtNotion.Name & "_" & iImage & sFileExt
                            udtNotion.Image1 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtNotion.Image1) Then
                                Kill(sImagePath & udtNotion.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtNotion.Name & "_" & iImage & sFileExt
                            udtNotion.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtNotion.Image2) Then
                                Kill(sImagePath & udtNotion.Image2)
                            End If
                    End Select

                Case 2     ' patterns
                    ' Patterns use the same steps but have four slots, so picPhoto3 and picPhoto4
                    ' and Image3 and Image4 are also reachable here.
                    Call GetReportsFilePath("Pattern", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image1 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image1) Then
                                Kill(sImagePath & udtPattern.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image2) Then
                                Kill(sImagePath & udtPattern.Image2)
                            End If
                        Case 3
                            picPhoto3.Image = Nothing
                            picPhoto3.Load(sFileName)
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image3 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image3) Then
                                Kill(sImagePath & udtPattern.Image3)
                            End If
                        Case 4
                            picPhoto4.Image = Nothing
                            picPhoto4.Load(sFileName)
                            picPhoto4.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtPattern.Name & "_" & iImage & sFileExt
                            udtPattern.Image4 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtPattern.Image4) Then
                                Kill(sImagePath & udtPattern.Image4)
                            End If
                    End Select


                Case 3     ' books
                    ' Books follow the pattern branch exactly, with four slots, against the book
                    ' folder and udtBook.
                    Call GetReportsFilePath("Book", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image1 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image1) Then
                                Kill(sImagePath & udtBook.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image2) Then
                                Kill(sImagePath & udtBook.Image2)
                            End If
                        Case 3
                            picPhoto3.Image = Nothing
                            picPhoto3.Load(sFileName)
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image3 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image3) Then
                                Kill(sImagePath & udtBook.Image3)
                            End If
                        Case 4
                            picPhoto4.Image = Nothing
                            picPhoto4.Load(sFileName)
                            picPhoto4.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtBook.Name & "_" & iImage & sFileExt
                            udtBook.Image4 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtBook.Image4) Then
                                Kill(sImagePath & udtBook.Image4)
                            End If
                    End Select


                Case 4    ' embroideries
                    ' Embroideries have only slots 1 and 2, like fabric and notions.
                    Call GetReportsFilePath("Embroidery", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEmbroidery.Name & "_" & iImage & sFileExt
                            udtEmbroidery.Image1 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtEmbroidery.Image1) Then
                                Kill(sImagePath & udtEmbroidery.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEmbroidery.Name & "_" & iImage & sFileExt
                            udtEmbroidery.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtEmbroidery.Image2) Then
                                Kill(sImagePath & udtEmbroidery.Image2)
                            End If
                    End Select


                Case 5    ' equipment
                    ' Equipment also has only slots 1 and 2, stored on udtEquipment.
                    Call GetReportsFilePath("Equipment", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEquipment.Name & "_" & iImage & sFileExt
                            udtEquipment.Image1 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtEquipment.Image1) Then
                                Kill(sImagePath & udtEquipment.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtEquipment.Name & "_" & iImage & sFileExt
                            udtEquipment.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtEquipment.Image2) Then
                                Kill(sImagePath & udtEquipment.Image2)
                            End If
                    End Select


                Case 6        ' projects
                    ' Projects have four slots, like patterns and books, stored on udtProject.
                    Call GetReportsFilePath("Project", sReportPath, sImagePath)
                    sOrigFilePath = sImagePath
                    Select Case iImage
                        Case 1
                            picPhoto1.Image = Nothing
                            picPhoto1.Load(sFileName)
                            picPhoto1.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image1 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image1) Then
                                Kill(sImagePath & udtProject.Image1)
                            End If
                        Case 2
                            picPhoto2.Image = Nothing
                            picPhoto2.Load(sFileName)
                            picPhoto2.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image2 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image2) Then
                                Kill(sImagePath & udtProject.Image2)
                            End If
                        Case 3
                            picPhoto3.Image = Nothing
                            picPhoto3.Load(sFileName)
                            picPhoto3.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image3 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image3) Then
                                Kill(sImagePath & udtProject.Image3)
                            End If
                        Case 4
                            picPhoto4.Image = Nothing
                            picPhoto4.Load(sFileName)
                            picPhoto4.SizeMode = PictureBoxSizeMode.Zoom

                            destFileName = udtProject.Name & "_" & iImage & sFileExt
                            udtProject.Image4 = destFileName
                            If My.Computer.FileSystem.FileExists(sImagePath & udtProject.Image4) Then
                                Kill(sImagePath & udtProject.Image4)
                            End If
                    End Select

            End Select

            ' The source file is opened a second time, apart from the picture box, to read its
            ' size and write the Original copy.
            Dim oBitmap As New Bitmap(sFileName)

            ' Scaling happens only when udtImage.Resize is set and the image is wider than 265
            ' pixels; otherwise the resized copy keeps the source size.
            If udtImage.Resize Then
                If oBitmap.Width > 265 Then
                    x = 265
                    ' VB's / operator returns a Double, so the ratio is not truncated: 1000x750
                    ' gives 750 * (265 / 1000) = 198.75, and CInt rounds that to 199, so x = 265
                    ' and y = 199.
                    y = CInt(oBitmap.Height * (CInt(265) / oBitmap.Width))
                Else
                    x = oBitmap.Width
                    y = oBitmap.Height
                End If
            Else
                x = oBitmap.Width
                y = oBitmap.Height
            End If

            ' Saved without a format argument, so here the extension in destFileName does not
            ' choose the encoder, unlike in resizeImage.
            oBitmap.Save((sOrigFilePath & "\Original\" & destFileName).Replace("\", "/"))
            ' Disposed before resizeImage so the lock that New Bitmap holds on the source file is
            ' released before that file is opened again.
            oBitmap.Dispose()

            ' The resized copy lands at sOrigFilePath & destFileName, the same path that the Kill
            ' step above cleared.
            Call resizeImage(sFileName, sOrigFilePath, destFileName, x, y)

        Catch ex As Exception
            ' Any failure skips the remaining steps; anything already done, such as a loaded
            ' picture box or an updated Image field, stays as it is.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads sourceFileName, scales it to x by y through the Photo helper, and writes the result to
    ''' destFolder joined directly with destFileName, so destFolder must already end with a path
    ''' separator.
    ''' </summary>
    Friend Sub resizeImage(sourceFileName As String, destFolder As String, destFileName As String, x As Integer, y As Integer)
        Try
            ' For example, destFolder "C:\Img\Fabric\" and "Denim_2.jpg" become
            ' "C:/Img/Fabric/Denim_2.jpg".
            fName = (destFolder & destFileName).Replace("\", "/")
            iSourceImage = Drawing.Bitmap.FromFile(sourceFileName)

            ' The match ignores case, so ".PNG" and ".Jpg" are caught too. Any other extension,
            ' such as ".tif", writes no resized file and raises no error.
            If fName.EndsWith(".jpg", StringComparison.OrdinalIgnoreCase) Or fName.EndsWith(".jpeg", StringComparison.OrdinalIgnoreCase) Then
                ' The scaled image from ResizePhoto is written straight to fName, with the encoder
                ' fixed by the extension branch that matched.
                Call newImage.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, Drawing.Imaging.ImageFormat.Jpeg)
            ElseIf fName.EndsWith(".gif", StringComparison.OrdinalIgnoreCase) Then
                Call newImage.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, Drawing.Imaging.ImageFormat.Gif)
            ElseIf fName.EndsWith(".bmp", StringComparison.OrdinalIgnoreCase) Then
                Call newImage.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, Drawing.Imaging.ImageFormat.Bmp)
            ElseIf fName.EndsWith(".png", StringComparison.OrdinalIgnoreCase) Then
                Call newImage.ResizePhoto(iSourceImage, New Size(x, y)).Save(fName, Drawing.Imaging.ImageFormat.Png)
            End If
            ' Releases the source file once the resized copy has been written.
            iSourceImage.Dispose()

        Catch ex As Exception
            ' Errors are reported under this method's name, so a failure here is told apart from
            ' one in OpenImage.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
