Imports System.IO

Module modImageGallery
    ''' <summary>
    ''' Page buffer for the run in progress. GenerateCatalogHTML empties it at the start and writes
    ''' it to disk at the end. In between, the loaders append to it through their ByRef parameter,
    ''' and PlaceBorderImage appends to it directly. Its value survives between calls, so it holds
    ''' the last page built until the next run clears it.
    ''' </summary>
    Private sBodyText As String = ""
    ''' <summary>
    ''' Name of the border picture for the current page, taken from modConstants.sBlueBorderLg at
    ''' the start of every GenerateCatalogHTML run.
    ''' </summary>
    Private sBorderImage As String = ""
    ''' <summary>
    ''' Produces the whole page. sStashType picks which tables are drawn ("All" or one of seven
    ''' category names). sView and sSize are passed untouched to the loaders, and sWidth picks the
    ''' stylesheet. The method has no error handler of its own. Errors inside a loader are reported
    ''' by that loader, so the page is still finished and written. A failure to create or write the
    ''' output file propagates to the caller.
    ''' </summary>
    Friend Sub GenerateCatalogHTML(ByVal sStashType As String, ByVal sView As String,
                                   ByVal sSize As String, ByVal sWidth As String)
        '-------------------------
        ' BEGIN PROCEDURE
        '-------------------------
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim sIdeasPath As String = ""
        Dim sProjectsPath As String = ""

        ' The field keeps the previous page between calls, so it must be emptied before anything
        ' is appended. Without this, a second run would write the old page followed by the new
        ' one.
        sBodyText = ""
        sBorderImage = modConstants.sBlueBorderLg
        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>"
        sBodyText += "<head>"
        sBodyText += "<title>Image Gallery</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        ' The charset declared here matches the StreamWriter used at the end, whose default
        ' encoding is UTF-8, so names with non-ASCII characters in captions are stored and
        ' declared the same way.
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        ' sWidth selects one of three stylesheets by its exact text. Any other value, including an
        ' empty string, matches no Case, and the page gets no stylesheet link. The href is
        ' relative, so wide.css, medium.css or narrow.css is looked up beside gallery.htm in the
        ' Contents\HTML folder.
        Select Case sWidth
            Case "Wide"
                sBodyText += "<link rel=""stylesheet"" type=""text/css"" href=""wide.css"" />"
            Case "Medium"
                sBodyText += "<link rel=""stylesheet"" type=""text/css"" href=""medium.css"" />"
            Case "Narrow"
                sBodyText += "<link rel=""stylesheet"" type=""text/css"" href=""narrow.css"" />"
        End Select
        sBodyText += "</head>"
        sBodyText += "<body>"
        sBodyText += "<table>"
        ' Title row of the gallery table; the rows appended by the loaders follow it inside the
        ' same table.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td class=""textHeader"" colspan=""4"">" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "<div class=""textHeader"" colspan=""2"">Stitch-n-Stash Image Gallery</div>" & vbCrLf
        sBodyText += "<div>&nbsp;</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        ' sStashType decides which loaders run. "All" runs all seven in a fixed order, which is
        ' also the order the categories appear on the page. A single category name runs just that
        ' loader. Any other value runs none, and the file still gets the head, the title row and
        ' the footer.
        Select Case sStashType
            Case "All"
                ' The module field itself is passed ByRef, so every append inside the loader lands
                ' straight in sBodyText; inside the loaders, the parameter of the same name hides
                ' the field. Each loader restarts its own image count, so each category's first
                ' cell opens a new row.
                LoadFabricImages(sBodyText, sView, sSize)
                LoadNotionsImages(sBodyText, sView, sSize)
                LoadEmbroideryImages(sBodyText, sView, sSize)
                LoadEquipmentImages(sBodyText, sView, sSize)
                LoadPatternImages(sBodyText, sView, sSize)
                LoadPublicationImages(sBodyText, sView, sSize)
                LoadProjectImages(sBodyText, sView, sSize)
            Case "Fabrics"
                LoadFabricImages(sBodyText, sView, sSize)
            Case "Notions"
                LoadNotionsImages(sBodyText, sView, sSize)
            Case "Embroidery"
                LoadEmbroideryImages(sBodyText, sView, sSize)
            Case "Equipment"
                LoadEquipmentImages(sBodyText, sView, sSize)
            Case "Patterns"
                LoadPatternImages(sBodyText, sView, sSize)
            Case "Publications"
                LoadPublicationImages(sBodyText, sView, sSize)
            Case "Projects"
                LoadProjectImages(sBodyText, sView, sSize)
        End Select
        ' The footer is appended only after the loaders return, so it follows the last image row.
        ' A loader that stopped on an error still leaves the cells it appended before the failure.
        sBodyText += "<table>" & vbCrLf
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=""textFooter"">Copyright: 1995-Present BrivoMex Software, Inc.  All rights reserved.</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
        sBodyText += "</table>" & vbCrLf
        sBodyText += "</body>"
        sBodyText += "</html>"
        ' With append set to False, the StreamWriter replaces any existing gallery.htm. The
        ' Contents\HTML folder under gsSystemPath must already exist, because the writer does not
        ' create directories. The Using block disposes the writer, which flushes and closes the
        ' file even if the write throws.
        Using sw As StreamWriter = New StreamWriter(gsSystemPath + "\Contents\HTML\gallery.htm", False)
            ' The page is written in one call after it is complete; WriteLine adds one trailing
            ' CRLF after the closing html tag.
            sw.WriteLine(sBodyText)
        End Using
    End Sub
    ''' <summary>
    ''' Appends gallery cells for the Fabrics table to the string it is given. A row passes when the
    ''' view allows it and both Construction and ColorFamily match udtShow (or the filter is "All").
    ''' Each passing row can yield up to two cells, one for Image1 and one for Image2. Because the
    ''' parameter is ByRef, cells appended before an exception are kept by the caller. A caller
    ''' elsewhere in the assembly may pass its own string, and the cells go there instead of into
    ''' the module field.
    ''' </summary>
    Friend Sub LoadFabricImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        ' The connection is handed to the data adapter without being opened. Fill opens a closed
        ' connection for the query and closes it afterwards. All seven loaders build their
        ' connection from the same gsMaterialsData string.
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iRecCount As Integer = 0
        Dim iImgBorder As Integer = 0

        ' sImagePath, passed as the third argument, is later joined to each file name by plain
        ' concatenation, so it must already end with a path separator. The same joined string is
        ' used to test for the file, to load it, and as the img src.
        GetReportsFilePath("Fabric", "", sImagePath)
        ' Set the image border
        Select Case sSize
            ' iImgBorder is the longest side, in pixels, that a picture may have on the page. An
            ' sSize other than these three leaves it at 0. The scale formula below then divides by
            ' zero, which in Double arithmetic gives Infinity, and every picture is written with
            ' width and height 0.
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try
            ' ---- FABRIC ----
            sSql = "SELECT * FROM Fabrics"
            ' The query has no WHERE or ORDER BY. Every row is read, all filtering is done in code
            ' against udtShow, and cells appear in the order the table returns rows.
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            ' Fill loads the whole table into memory before the loop. If opening the connection or
            ' running the query fails, control goes straight to the Catch, and this category adds
            ' nothing to sBodyText.
            da.Fill(dt)
            ' dr is bound by For Each and then reassigned on the next line from the row index.
            For Each dr In dt.Rows
                ' iRecCount starts at 0 and rises by one at the bottom of each completed pass, so
                ' it equals the position For Each has reached. This lookup therefore returns the
                ' same row that dr already holds.
                dr = dt.Rows(iRecCount)
                ' The row's Active value is copied into the global udtFabric. That structure is
                ' overwritten for every row visited, so code reading udtFabric after this call
                ' sees values left by the last rows processed here.
                udtFabric.Active = dr.Item("Active")
                ' "Show All" passes every row, and "Show Active Only" passes only rows whose
                ' Active is True. Any other sView passes nothing, so the category adds no cells.
                ' Or and And do not short-circuit, so both sides are evaluated each time.
                If sView = "Show All" Or (sView = "Show Active Only" And udtFabric.Active = True) Then
                    ' A filter value of "All" lets every row through, including rows whose
                    ' Construction is null. Otherwise the column must be non-null and equal the
                    ' filter text exactly. AndAlso keeps CStr from ever seeing DBNull.
                    If (Not IsDBNull(dr.Item("Construction")) AndAlso CStr(dr.Item("Construction")) = udtShow.ShowConstruction) Or
                       udtShow.ShowConstruction = "All" Then
                        ' The same rule applies to ColorFamily against udtShow.ShowColorFamily. A
                        ' row must pass both this test and the Construction test before either of
                        ' its images is considered.
                        If (Not IsDBNull(dr.Item("ColorFamily")) AndAlso CStr(dr.Item("ColorFamily")) = udtShow.ShowColorFamily) Or
                          udtShow.ShowColorFamily = "All" Then
                            ' A null or empty Image1 is replaced by the placeholder name
                            ' Blank_256.png. The placeholder is looked up in the same folder as
                            ' real images, and its cell is drawn only if that file exists there.
                            If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                                sImageData = "Blank_256.png"
                            Else
                                ' Name is copied only when a real image name is present.
                                ' Placeholder cells do not need it, because their caption is a
                                ' non-breaking space.
                                udtFabric.Name = dr.Item("Name")
                                udtFabric.Image1 = dr.Item("Image1")
                                sImageData = udtFabric.Image1
                            End If
                            ' File.Exists returns False rather than throwing for a missing file or
                            ' a bad path. A record whose picture is missing is skipped silently,
                            ' and iImageCount does not move.
                            If System.IO.File.Exists(sImagePath & sImageData) Then
                                ' create the table cells for each image
                                dImageScale = 1
                                ' iImageCount counts only the cells emitted by this call. It
                                ' decides the row breaks, independently of which record a cell
                                ' came from.
                                iImageCount += 1
                                ' Odd counts open a row and even counts close it, giving two cells
                                ' per row. Example: record A with Image1 and Image2 gives counts 1
                                ' and 2, one full row. Record B with only Image1 gives count 3 and
                                ' opens a new row. B's missing Image2 becomes Blank_256.png, which
                                ' closes that row at count 4 if the file exists. If the category
                                ' ends on an odd count, this method writes no closing tag for its
                                ' last row.
                                If Not IsEvenNum(iImageCount) Then ' oddnumber
                                    sBodyText += "<tr>" & vbCrLf
                                End If
                                ' One table cell per picture, holding the image div and then the
                                ' caption paragraph. The Bitmap below is opened only to read its
                                ' pixel size. Its path has backslashes turned into forward
                                ' slashes, which Windows file APIs accept.
                                sBodyText += "<td ""colspan=1"">" & vbCrLf
                                ' check image d=height and width
                                Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                ' The longer side decides the scale, and square pictures take the
                                ' width branch. (dim − border) / border + 1 equals dim / border,
                                ' so the longer side comes out exactly at iImgBorder. Example at
                                ' Large (256): a 512x384 picture gives (256/256)+1 = 2 and is
                                ' written 256x192. Pictures no larger than the border keep scale 1
                                ' and are never enlarged.
                                If bmTest.Height > bmTest.Width Then
                                    If bmTest.Height > iImgBorder Then
                                        dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                    End If
                                Else
                                    If bmTest.Width > iImgBorder Then
                                        dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                    End If
                                End If
                                ' width and height are the Bitmap's pixel sizes divided by
                                ' dImageScale, written as Double text. Example at Medium (128): a
                                ' 500x300 picture gives scale 3.90625, so width "128" and height
                                ' "76.8". src is the unconverted folder path plus the file name,
                                ' so the page points at the local file location.
                                sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                             "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                ' Disposing releases the file handle that GDI+ keeps on an image
                                ' loaded from a path; only the dimensions were needed. If loading
                                ' throws, the exception goes to the Catch, and this cell's opening
                                ' tags remain in sBodyText.
                                bmTest.Dispose()
                                ' The placeholder is recognised by its file name, so a real
                                ' picture stored under the name Blank_256.png also gets an empty
                                ' caption.
                                If sImageData = "Blank_256.png" Then
                                    sBodyText += "<p class=""textCaption"">&nbsp;</p>" & vbCrLf
                                Else
                                    sBodyText += "<p class=""textCaption"">" + udtFabric.Name + "</p>" & vbCrLf
                                End If
                                sBodyText += "</td>" & vbCrLf
                                ' An even count completes the pair, so the row is closed here.
                                ' Together with the odd-count test above, this keeps every row to
                                ' at most two cells.
                                If IsEvenNum(iImageCount) Then
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                            End If

                        ' Nesting follows the End If lines, not the indentation. This block sits
                        ' inside the view, Construction and ColorFamily tests, so Image2 is
                        ' subject to the same filters as Image1. It runs whether or not Image1
                        ' produced a cell, and its count continues from the Image1 cell.
                        If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                            sImageData = "Blank_256.png"
                        Else
                            ' Name is read again here because Image1 may have been blank, in which
                            ' case udtFabric.Name was not yet set for this row.
                            udtFabric.Name = dr.Item("Name")
                            udtFabric.Image2 = dr.Item("Image2")
                            sImageData = udtFabric.Image2
                        End If
                        ' The same existence test, cell numbering and scaling are used as for
                        ' Image1. A missing Image2 file and a missing placeholder file both leave
                        ' the count unchanged.
                        If System.IO.File.Exists(sImagePath & sImageData) Then
                            ' create the table cells for each image
                            dImageScale = 1
                            iImageCount += 1
                            If Not IsEvenNum(iImageCount) Then ' oddnumber
                                sBodyText += "<tr>" & vbCrLf
                            End If
                            sBodyText += "<td ""colspan=1"">" & vbCrLf
                            ' check image d=height and width
                            Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                            If bmTest.Height > bmTest.Width Then
                                If bmTest.Height > iImgBorder Then
                                    dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                End If
                            Else
                                If bmTest.Width > iImgBorder Then
                                    dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                End If
                            End If
                            sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                         "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                            bmTest.Dispose()
                            If sImageData = "Blank_256.png" Then
                                sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText += "<p class=""textCaption"">" + udtFabric.Name + "</p>" & vbCrLf
                            End If
                            sBodyText += "</td>" & vbCrLf
                            If IsEvenNum(iImageCount) Then
                                sBodyText += "</tr>" & vbCrLf
                            End If
                        End If
                        End If
                    End If
                End If
                ' Advanced at the end of every completed pass to keep the index in step with For
                ' Each. An exception leaves the loop before this line, and the rest of the table
                ' is not processed.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            ' The current method's name, here LoadFabricImages, is passed with the exception to
            ' GeneralError. Execution then returns to the caller, keeping the cells appended
            ' before the failure.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Runs on both the normal and the error paths, so the DataTable's rows are released
            ' however the loop ends.
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Works like LoadFabricImages, over the Notions table, with one more filter. A row must match
    ''' Construction, Type and ColorFamily (each or "All") before its Image1 and Image2 are
    ''' considered. The cell count again starts at zero for this call.
    ''' </summary>
    Friend Sub LoadNotionsImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecCount As Integer = 0
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iImgBorder As Integer = 0

        ' "Notion" and an empty string are passed to GetReportsFilePath; the sImagePath it is
        ' handed is the prefix for every file name tested and loaded below, with no separator
        ' added.
        GetReportsFilePath("Notion", "", sImagePath)
        ' Set the image border
        Select Case sSize
            ' The same size table as the other loaders: 64, 128 or 256 pixels for the longest
            ' side, and 0 for any other sSize.
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try    ' ---- NOTIONS ----
            ' The whole table is read with no WHERE clause. Changing the udtShow filters never
            ' changes the query, only which rows the loop keeps.
            sSql = "SELECT * FROM Notions"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            For Each dr In dt.Rows
                dr = dt.Rows(iRecCount)
                ' udtNotion.Active is overwritten for each row visited, including rows that the
                ' filters then reject.
                udtNotion.Active = dr.Item("Active")
                ' The same view rule as for fabrics applies: an unrecognised sView lets no row
                ' through.
                If sView = "Show All" Or (sView = "Show Active Only" And udtNotion.Active = True) Then
                    If (Not IsDBNull(dr.Item("Construction")) AndAlso CStr(dr.Item("Construction")) = udtShow.ShowConstruction) Or
                        udtShow.ShowConstruction = "All" Then
                        ' Type is matched against udtShow.ShowType. The equipment and project
                        ' loaders read the same ShowType value, so when "All" categories are
                        ' drawn, one ShowType setting filters all three tables.
                        If (Not IsDBNull(dr.Item("Type")) AndAlso CStr(dr.Item("Type")) = udtShow.ShowType) Or
                             udtShow.ShowType = "All" Then
                            ' ColorFamily is the innermost test here; only rows passing all three
                            ' filters reach the image steps. Fabrics and embroidery read the same
                            ' ShowColorFamily value.
                            If (Not IsDBNull(dr.Item("ColorFamily")) AndAlso CStr(dr.Item("ColorFamily")) = udtShow.ShowColorFamily) Or
                              udtShow.ShowColorFamily = "All" Then
                                ' As for fabrics, a null or empty Image1 is replaced by
                                ' Blank_256.png, and the placeholder cell appears only if that
                                ' file is present in the notions folder.
                                If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                                    sImageData = "Blank_256.png"
                                Else
                                    udtNotion.Name = dr.Item("Name")
                                    udtNotion.Image1 = dr.Item("Image1")
                                    sImageData = udtNotion.Image1
                                End If
                                ' A missing file produces no cell and no count change, so the
                                ' pairing of later cells simply shifts.
                                If System.IO.File.Exists(sImagePath & sImageData) Then
                                    ' create the table cells for each image
                                    dImageScale = 1
                                    iImageCount += 1
                                    If Not IsEvenNum(iImageCount) Then ' oddnumber
                                        sBodyText += "<tr>" & vbCrLf
                                    End If
                                    sBodyText += "<td ""colspan=1"">" & vbCrLf
                                    ' check image d=height and width
                                    Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                    ' Example at Medium (128): a 300x600 picture is taller than
                                    ' wide, so the height branch gives (472/128)+1 = 4.6875. It is
                                    ' written 64x128.
                                    If bmTest.Height > bmTest.Width Then
                                        If bmTest.Height > iImgBorder Then
                                            dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                        End If
                                    Else
                                        If bmTest.Width > iImgBorder Then
                                            dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                        End If
                                    End If
                                    sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                                 "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                    bmTest.Dispose()
                                    If sImageData = "Blank_256.png" Then
                                        sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText += "<p class=""textCaption"">" + udtNotion.Name + "</p>" & vbCrLf
                                    End If
                                    sBodyText += "</td>" & vbCrLf
                                    If IsEvenNum(iImageCount) Then
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If

                            ' The End If lines that follow close the ColorFamily, Type,
                            ' Construction and view tests, so Image2 is filtered exactly as Image1
                            ' is, whatever the indentation suggests.
                            If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                                sImageData = "Blank_256.png"
                            Else
                                ' Name is read again because Image1 may have been blank for this
                                ' row.
                                udtNotion.Name = dr.Item("Name")
                                udtNotion.Image2 = dr.Item("Image2")
                                sImageData = udtNotion.Image2
                            End If
                            If System.IO.File.Exists(sImagePath & sImageData) Then
                                ' create the table cells for each image
                                dImageScale = 1
                                iImageCount += 1
                                If Not IsEvenNum(iImageCount) Then ' oddnumber
                                    sBodyText += "<tr>" & vbCrLf
                                End If
                                sBodyText += "<td ""colspan=1"">" & vbCrLf
                                ' check image d=height and width
                                Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                If bmTest.Height > bmTest.Width Then
                                    If bmTest.Height > iImgBorder Then
                                        dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                    End If
                                Else
                                    If bmTest.Width > iImgBorder Then
                                        dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                    End If
                                End If
                                sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                             "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                bmTest.Dispose()
                                If sImageData = "Blank_256.png" Then
                                    sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                Else
                                    sBodyText += "<p class=""textCaption"">" + udtNotion.Name + "</p>" & vbCrLf
                                End If
                                sBodyText += "</td>" & vbCrLf
                                If IsEvenNum(iImageCount) Then
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                            End If
                            End If
                        End If
                    End If
                End If
                ' Keeps the row index in step with For Each; it is not reached after an exception.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives "LoadNotionsImages". Because every loader handles its own
            ' errors, in "All" mode the next loader still runs after this one fails.
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds cells for the Embroidery table. A row passes when the view allows it and Category,
    ''' Company and ColorFamily each match udtShow or the filter is "All". Up to two cells come from
    ''' each row, for Image1 and Image2.
    ''' </summary>
    Friend Sub LoadEmbroideryImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecCount As Integer = 0
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iImgBorder As Integer = 0

        ' "Embroidery" and an empty string are passed to GetReportsFilePath, and sImagePath
        ' becomes the folder prefix joined to each image name below.
        GetReportsFilePath("Embroidery", "", sImagePath)
        ' Set the image border
        Select Case sSize
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try    ' ---- EMBROIDERY ----
            ' Full-table read; row order on the page follows the order the table returns.
            sSql = "SELECT * FROM Embroidery"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            For Each dr In dt.Rows
                dr = dt.Rows(iRecCount)
                ' Overwrites the global udtEmbroidery.Active for each visited row.
                udtEmbroidery.Active = dr.Item("Active")
                If sView = "Show All" Or (sView = "Show Active Only" And udtEmbroidery.Active = True) Then
                    ' Category is compared with udtShow.ShowCategory, which the pattern and book
                    ' loaders also read, so one setting filters all three tables.
                    If (Not IsDBNull(dr.Item("Category")) AndAlso CStr(dr.Item("Category")) = udtShow.ShowCategory) Or
                        udtShow.ShowCategory = "All" Then
                        ' Company is compared with udtShow.ShowCompany, which the pattern loader
                        ' reads too. A null Company passes only when the filter is "All".
                        If (Not IsDBNull(dr.Item("Company")) AndAlso CStr(dr.Item("Company")) = udtShow.ShowCompany) Or
                             udtShow.ShowCompany = "All" Then
                            If (Not IsDBNull(dr.Item("ColorFamily")) AndAlso CStr(dr.Item("ColorFamily")) = udtShow.ShowColorFamily) Or
                              udtShow.ShowColorFamily = "All" Then
                                ' A null or empty Image1 falls back to the Blank_256.png
                                ' placeholder from the embroidery folder.
                                If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                                    sImageData = "Blank_256.png"
                                Else
                                    udtEmbroidery.Name = dr.Item("Name")
                                    udtEmbroidery.Image1 = dr.Item("Image1")
                                    sImageData = udtEmbroidery.Image1
                                End If
                                ' Only existing files produce a cell. The count, and so the row
                                ' break, moves only here.
                                If System.IO.File.Exists(sImagePath & sImageData) Then
                                    ' create the table cells for each image
                                    dImageScale = 1
                                    iImageCount += 1
                                    If Not IsEvenNum(iImageCount) Then ' oddnumber
                                        sBodyText += "<tr>" & vbCrLf
                                    End If
                                    sBodyText += "<td ""colspan=1"">" & vbCrLf
                                    ' check image d=height and width
                                    Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                    ' Example at Small (64): a 200x200 picture is square, so the
                                    ' width branch gives (136/64)+1 = 3.125. It is written 64x64.
                                    If bmTest.Height > bmTest.Width Then
                                        If bmTest.Height > iImgBorder Then
                                            dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                        End If
                                    Else
                                        If bmTest.Width > iImgBorder Then
                                            dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                        End If
                                    End If
                                    sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                                 "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                    bmTest.Dispose()
                                    If sImageData = "Blank_256.png" Then
                                        sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText += "<p class=""textCaption"">" + udtEmbroidery.Name + "</p>" & vbCrLf
                                    End If
                                    sBodyText += "</td>" & vbCrLf
                                    If IsEvenNum(iImageCount) Then
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If

                    ' Still inside the Category, Company and ColorFamily tests, which close in the
                    ' End If lines after this block, so Image2 obeys the same filters as Image1.
                    If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                        sImageData = "Blank_256.png"
                    Else
                        ' Name is read again here, so a row whose Image1 was blank still gets its
                        ' name under Image2.
                        udtEmbroidery.Name = dr.Item("Name")
                        udtEmbroidery.Image2 = dr.Item("Image2")
                        sImageData = udtEmbroidery.Image2
                    End If
                    ' The same existence check and pairing apply. A row with two real pictures
                    ' fills one whole row only if the category's count was even before it.
                    If System.IO.File.Exists(sImagePath & sImageData) Then
                        ' create the table cells for each image
                        dImageScale = 1
                        iImageCount += 1
                        If Not IsEvenNum(iImageCount) Then ' oddnumber
                            sBodyText += "<tr>" & vbCrLf
                        End If
                        sBodyText += "<td ""colspan=1"">" & vbCrLf
                        ' check image d=height and width
                        Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                        If bmTest.Height > bmTest.Width Then
                            If bmTest.Height > iImgBorder Then
                                dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                            End If
                        Else
                            If bmTest.Width > iImgBorder Then
                                dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                            End If
                        End If
                        sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                     "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                        bmTest.Dispose()
                        If sImageData = "Blank_256.png" Then
                            sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                        Else
                            sBodyText += "<p class=""textCaption"">" + udtEmbroidery.Name + "</p>" & vbCrLf
                        End If
                        sBodyText += "</td>" & vbCrLf
                        If IsEvenNum(iImageCount) Then
                            sBodyText += "</tr>" & vbCrLf
                        End If
                    End If
                            End If
                        End If
                    End If
                End If
                ' Advances with the loop; skipped when an exception ends the loop early.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives "LoadEmbroideryImages"; cells appended before the failure stay
            ' in the caller's string.
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds cells for the Equipment table. Besides the view test there is a single filter, Type
    ''' against udtShow.ShowType. Up to two cells come from each row, for Image1 and Image2.
    ''' </summary>
    Friend Sub LoadEquipmentImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecCount As Integer = 0
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iImgBorder As Integer = 0

        ' "Equipment" and an empty string are passed to GetReportsFilePath; sImagePath is then
        ' used as the folder prefix for every image below.
        GetReportsFilePath("Equipment", "", sImagePath)
        ' Set the image border
        Select Case sSize
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try    ' ---- EQUIPMENT ----
            ' Full-table read, filtered in code.
            sSql = "SELECT * FROM Equipment"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            For Each dr In dt.Rows
                dr = dt.Rows(iRecCount)
                ' Overwrites the global udtEquipment.Active for each visited row.
                udtEquipment.Active = dr.Item("Active")
                If sView = "Show All" Or (sView = "Show Active Only" And udtEquipment.Active = True) Then
                    ' The only column filter here. A null Type passes only when ShowType is "All".
                    If (Not IsDBNull(dr.Item("Type")) AndAlso CStr(dr.Item("Type")) = udtShow.ShowType) Or
                        udtShow.ShowType = "All" Then
                        ' A null or empty Image1 falls back to Blank_256.png from the equipment
                        ' folder.
                        If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                            sImageData = "Blank_256.png"
                        Else
                            udtEquipment.Name = dr.Item("Name")
                            udtEquipment.Image1 = dr.Item("Image1")
                            sImageData = udtEquipment.Image1
                        End If
                        ' A missing file yields no cell and no count change.
                        If System.IO.File.Exists(sImagePath & sImageData) Then
                            ' create the table cells for each image
                            dImageScale = 1
                            iImageCount += 1
                            If Not IsEvenNum(iImageCount) Then ' oddnumber
                                sBodyText += "<tr>" & vbCrLf
                            End If
                            sBodyText += "<td ""colspan=1"">" & vbCrLf
                            ' check image d=height and width
                            Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                            ' Example at Medium (128): a 100x80 picture is wider than tall, but
                            ' 100 is not above 128, so the scale stays 1. It is written 100x80,
                            ' not enlarged.
                            If bmTest.Height > bmTest.Width Then
                                If bmTest.Height > iImgBorder Then
                                    dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                End If
                            Else
                                If bmTest.Width > iImgBorder Then
                                    dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                End If
                            End If
                            sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                         "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                            bmTest.Dispose()
                            If sImageData = "Blank_256.png" Then
                                sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText += "<p class=""textCaption"">" + udtEquipment.Name + "</p>" & vbCrLf
                            End If
                            sBodyText += "</td>" & vbCrLf
                            If IsEvenNum(iImageCount) Then
                                sBodyText += "</tr>" & vbCrLf
                            End If
                        End If

                    ' Closed by the End If lines after it, this block is inside the view and Type
                    ' tests, like Image1.
                    If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                        sImageData = "Blank_256.png"
                    Else
                        udtEquipment.Name = dr.Item("Name")
                        udtEquipment.Image2 = dr.Item("Image2")
                        sImageData = udtEquipment.Image2
                    End If
                    ' The same cell building as for Image1, continuing the same count.
                    If System.IO.File.Exists(sImagePath & sImageData) Then
                        ' create the table cells for each image
                        dImageScale = 1
                        iImageCount += 1
                        If Not IsEvenNum(iImageCount) Then ' oddnumber
                            sBodyText += "<tr>" & vbCrLf
                        End If
                        sBodyText += "<td ""colspan=1"">" & vbCrLf
                        ' check image d=height and width
                        Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                        If bmTest.Height > bmTest.Width Then
                            If bmTest.Height > iImgBorder Then
                                dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                            End If
                        Else
                            If bmTest.Width > iImgBorder Then
                                dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                            End If
                        End If
                        sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                     "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                        bmTest.Dispose()
                        If sImageData = "Blank_256.png" Then
                            sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                        Else
                            sBodyText += "<p class=""textCaption"">" + udtEquipment.Name + "</p>" & vbCrLf
                        End If
                        sBodyText += "</td>" & vbCrLf
                        If IsEvenNum(iImageCount) Then
                            sBodyText += "</tr>" & vbCrLf
                        End If
                    End If
                    End If
                End If
                ' Row index kept in step with For Each.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives "LoadEquipmentImages"; in "All" mode the pattern loader still
            ' runs afterwards.
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds cells for the Patterns table, with up to four pictures per row. A row passes when the
    ''' view allows it and Company, Category and BodyType each match udtShow or the filter is "All".
    ''' Image1 and Image2 fall back to the placeholder when empty. Image3 and Image4 use the bTwo
    ''' and bFour flags to choose between the real name and the placeholder.
    ''' </summary>
    Friend Sub LoadPatternImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecCount As Integer = 0
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iImgBorder As Integer = 0
        ' True when the current row's Image3 holds a non-empty name.
        Dim bTwo As Boolean = False
        ' True when the current row's Image4 holds a non-empty name.
        Dim bFour As Boolean = False

        ' "Pattern" and an empty string are passed to GetReportsFilePath; sImagePath then prefixes
        ' every image file name below.
        GetReportsFilePath("Pattern", "", sImagePath)
        ' Set the image border
        Select Case sSize
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try    ' ---- PATTERN ----
            ' Full-table read; the filters below decide which rows appear.
            sSql = "SELECT * FROM Patterns"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            For Each dr In dt.Rows
                dr = dt.Rows(iRecCount)
                ' Overwrites the global udtPattern.Active for each visited row.
                udtPattern.Active = dr.Item("Active")
                ' Both flags are cleared for every row, so one row's Image3 or Image4 state never
                ' carries into the next.
                bTwo = False
                bFour = False
                ' AndAlso keeps CStr away from DBNull, so a null Image3 and an empty one both
                ' leave bTwo False.
                If Not IsDBNull(dr.Item("Image3")) AndAlso CStr(dr.Item("Image3")) <> "" Then bTwo = True
                If Not IsDBNull(dr.Item("Image4")) AndAlso CStr(dr.Item("Image4")) <> "" Then bFour = True
                ' The same view rule as the other loaders. The flags above are computed before
                ' this test, even for rows it rejects.
                If sView = "Show All" Or (sView = "Show Active Only" And udtPattern.Active = True) Then
                    ' Company is compared with udtShow.ShowCompany, which the embroidery loader
                    ' also reads.
                    If (Not IsDBNull(dr.Item("Company")) AndAlso CStr(dr.Item("Company")) = udtShow.ShowCompany) Or
                            udtShow.ShowCompany = "All" Then
                        ' Category is compared with the ShowCategory value shared with the
                        ' embroidery and book loaders.
                        If (Not IsDBNull(dr.Item("Category")) AndAlso CStr(dr.Item("Category")) = udtShow.ShowCategory) Or
                                udtShow.ShowCategory = "All" Then
                            ' BodyType is matched against udtShow.ShowBodyType; only this loader
                            ' reads that filter. It is the innermost test, so all four image slots
                            ' below sit inside it.
                            If (Not IsDBNull(dr.Item("BodyType")) AndAlso CStr(dr.Item("BodyType")) = udtShow.ShowBodyType) Or
                                    udtShow.ShowBodyType = "All" Then
                                ' A null or empty Image1 falls back to Blank_256.png from the
                                ' pattern folder.
                                If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                                    sImageData = "Blank_256.png"
                                Else
                                    udtPattern.Name = dr.Item("Name")
                                    udtPattern.Image1 = dr.Item("Image1")
                                    sImageData = udtPattern.Image1
                                End If
                                ' No file, no cell, no count change.
                                If System.IO.File.Exists(sImagePath & sImageData) Then
                                    ' create the table cells for each image
                                    dImageScale = 1
                                    iImageCount += 1
                                    If Not IsEvenNum(iImageCount) Then ' oddnumber
                                        sBodyText += "<tr>" & vbCrLf
                                    End If
                                    sBodyText += "<td ""colspan=1"">" & vbCrLf
                                    ' check image d=height and width
                                    Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                    ' With an unrecognised sSize, iImgBorder is 0. Any picture
                                    ' then takes the division-by-zero path: the scale becomes
                                    ' Infinity, and width and height are written as 0.
                                    If bmTest.Height > bmTest.Width Then
                                        If bmTest.Height > iImgBorder Then
                                            dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                        End If
                                    Else
                                        If bmTest.Width > iImgBorder Then
                                            dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                        End If
                                    End If
                                    sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                                 "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                    bmTest.Dispose()
                                    If sImageData = "Blank_256.png" Then
                                        sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText += "<p class=""textCaption"">" + udtPattern.Name + "</p>" & vbCrLf
                                    End If
                                    sBodyText += "</td>" & vbCrLf
                                    If IsEvenNum(iImageCount) Then
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If

                            ' Image2 is handled like Image1 and sits inside the same three
                            ' filters.
                            If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                                sImageData = "Blank_256.png"
                            Else
                                udtPattern.Name = dr.Item("Name")
                                udtPattern.Image2 = dr.Item("Image2")
                                sImageData = udtPattern.Image2
                            End If
                            If System.IO.File.Exists(sImagePath & sImageData) Then
                                ' create the table cells for each image
                                dImageScale = 1
                                iImageCount += 1
                                If Not IsEvenNum(iImageCount) Then ' oddnumber
                                    sBodyText += "<tr>" & vbCrLf
                                End If
                                sBodyText += "<td ""colspan=1"">" & vbCrLf
                                ' check image d=height and width
                                Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                If bmTest.Height > bmTest.Width Then
                                    If bmTest.Height > iImgBorder Then
                                        dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                    End If
                                Else
                                    If bmTest.Width > iImgBorder Then
                                        dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                    End If
                                End If
                                sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                             "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                bmTest.Dispose()
                                If sImageData = "Blank_256.png" Then
                                    sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                Else
                                    sBodyText += "<p class=""textCaption"">" + udtPattern.Name + "</p>" & vbCrLf
                                End If
                                sBodyText += "</td>" & vbCrLf
                                If IsEvenNum(iImageCount) Then
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                            End If
                        ' Third slot. When Image3 is empty but Image4 is set, a Blank_256.png
                        ' placeholder stands in for Image3. When Image3 is set, its name is used.
                        ' In either mixed case the pair of slots still produces two cells if the
                        ' placeholder file exists, so the count keeps the same parity as when both
                        ' are set.
                        If bTwo = False And bFour = True Then
                            sImageData = "Blank_256.png"
                        Else
                            udtPattern.Name = dr.Item("Name")
                            udtPattern.Image3 = dr.Item("Image3")
                            sImageData = udtPattern.Image3
                        End If
                        If System.IO.File.Exists(sImagePath & sImageData) Then
                            ' create the table cells for each image
                            dImageScale = 1
                            iImageCount += 1
                            If Not IsEvenNum(iImageCount) Then ' oddnumber
                                sBodyText += "<tr>" & vbCrLf
                            End If
                            sBodyText += "<td ""colspan=1"">" & vbCrLf
                            ' check image d=height and width
                            Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                            If bmTest.Height > bmTest.Width Then
                                If bmTest.Height > iImgBorder Then
                                    dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                End If
                            Else
                                If bmTest.Width > iImgBorder Then
                                    dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                End If
                            End If
                            sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                            "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                            bmTest.Dispose()
                            If sImageData = "Blank_256.png" Then
                                sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText += "<p class=""textCaption"">" + udtPattern.Name + "</p>" & vbCrLf
                            End If
                            sBodyText += "</td>" & vbCrLf
                            If IsEvenNum(iImageCount) Then
                                sBodyText += "</tr>" & vbCrLf
                            End If
                        End If
                        ' Fourth slot, mirroring the third. When Image3 is set but Image4 is
                        ' empty, the placeholder fills this slot. Otherwise Image4's name is used.
                        If bTwo = True And bFour = False Then
                            sImageData = "Blank_256.png"
                        Else
                            udtPattern.Name = dr.Item("Name")
                            udtPattern.Image4 = dr.Item("Image4")
                            sImageData = udtPattern.Image4
                        End If
                        ' The same cell building as the first three slots. A row can add up to
                        ' four cells, which is two full rows when the count was even beforehand.
                        If System.IO.File.Exists(sImagePath & sImageData) Then
                            ' create the table cells for each image
                            dImageScale = 1
                            iImageCount += 1
                            If Not IsEvenNum(iImageCount) Then ' oddnumber
                                sBodyText += "<tr>" & vbCrLf
                            End If
                            sBodyText += "<td ""colspan=1"">" & vbCrLf
                            ' check image d=height and width
                            Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                            If bmTest.Height > bmTest.Width Then
                                If bmTest.Height > iImgBorder Then
                                    dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                End If
                            Else
                                If bmTest.Width > iImgBorder Then
                                    dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                End If
                            End If
                            sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                         "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                            bmTest.Dispose()
                            If sImageData = "Blank_256.png" Then
                                sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText += "<p class=""textCaption"">" + udtPattern.Name + "</p>" & vbCrLf
                            End If
                            sBodyText += "</td>" & vbCrLf
                            If IsEvenNum(iImageCount) Then
                                sBodyText += "</tr>" & vbCrLf
                            End If
                        End If
                            End If
                        End If
                    End If
                End If
                ' Row index kept in step with For Each.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives "LoadPatternImages".
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds cells for the Books table, drawn under the Publications choice. A row must pass the
    ''' view test and five filters (Category, Authors, Publisher, Subject, Format) before any of its
    ''' up to four pictures are considered. The Image3 and Image4 slots use the same flag rule as in
    ''' LoadPatternImages.
    ''' </summary>
    Friend Sub LoadPublicationImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecCount As Integer = 0
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iImgBorder As Integer = 0
        ' bTwo and bFour mirror the pattern loader: Image3 non-empty, and Image4 non-empty.
        Dim bTwo As Boolean = False
        Dim bFour As Boolean = False

        ' "Book" and an empty string are passed to GetReportsFilePath, and sImagePath becomes the
        ' prefix for every book image file.
        GetReportsFilePath("Book", "", sImagePath)
        ' Set the image border
        Select Case sSize
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try    ' ---- BOOK ----
            ' Full-table read; all five filters are applied in code.
            sSql = "SELECT * FROM Books"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            For Each dr In dt.Rows
                dr = dt.Rows(iRecCount)
                ' Overwrites the global udtBook.Active for each visited row.
                udtBook.Active = dr.Item("Active")
                ' Flags are reset per row so that values never leak from the previous book.
                bTwo = False
                bFour = False
                ' Null and empty Image3 both leave bTwo False; the next line applies the same rule
                ' to Image4 and bFour.
                If Not IsDBNull(dr.Item("Image3")) AndAlso CStr(dr.Item("Image3")) <> "" Then bTwo = True
                If Not IsDBNull(dr.Item("Image4")) AndAlso CStr(dr.Item("Image4")) <> "" Then bFour = True
                ' The same view rule; an unrecognised sView shows no books.
                If sView = "Show All" Or (sView = "Show Active Only" And udtBook.Active = True) Then
                    ' Category is compared with ShowCategory, the same value the embroidery and
                    ' pattern loaders use.
                    If (Not IsDBNull(dr.Item("Category")) AndAlso CStr(dr.Item("Category")) = udtShow.ShowCategory) Or
                        udtShow.ShowCategory = "All" Then
                        ' The Authors column is compared with udtShow.ShowAuthor as an exact
                        ' whole-field match, not a substring search.
                        If (Not IsDBNull(dr.Item("Authors")) AndAlso CStr(dr.Item("Authors")) = udtShow.ShowAuthor) Or
                            udtShow.ShowAuthor = "All" Then
                            ' Publisher must equal udtShow.ShowPublisher unless that filter is
                            ' "All".
                            If (Not IsDBNull(dr.Item("Publisher")) AndAlso CStr(dr.Item("Publisher")) = udtShow.ShowPublisher) Or
                               udtShow.ShowPublisher = "All" Then
                                ' Subject must equal udtShow.ShowSubject unless that filter is
                                ' "All".
                                If (Not IsDBNull(dr.Item("Subject")) AndAlso CStr(dr.Item("Subject")) = udtShow.ShowSubject) Or
                                udtShow.ShowSubject = "All" Then
                                    ' Format is compared with udtShow.ShowFormats. This is the
                                    ' innermost of the five tests, so all image slots sit inside
                                    ' it.
                                    If (Not IsDBNull(dr.Item("Format")) AndAlso CStr(dr.Item("Format")) = udtShow.ShowFormats) Or
                                        (udtShow.ShowFormats = "All") Then
                                        ' A null or empty Image1 falls back to Blank_256.png from
                                        ' the book folder.
                                        If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                                            sImageData = "Blank_256.png"
                                        Else
                                            udtBook.Name = dr.Item("Name")
                                            udtBook.Image1 = dr.Item("Image1")
                                            sImageData = udtBook.Image1
                                        End If
                                        ' Only existing files produce cells and move the count.
                                        If System.IO.File.Exists(sImagePath & sImageData) Then
                                            ' create the table cells for each image
                                            dImageScale = 1
                                            iImageCount += 1
                                            If Not IsEvenNum(iImageCount) Then ' oddnumber
                                                sBodyText += "<tr>" & vbCrLf
                                            End If
                                            sBodyText += "<td ""colspan=1"">" & vbCrLf
                                            ' check image d=height and width
                                            Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                            ' Example at Large (256): a 256x256 picture takes the
                                            ' width branch, but 256 is not above 256, so the scale
                                            ' stays 1 and it is written 256x256.
                                            If bmTest.Height > bmTest.Width Then
                                                If bmTest.Height > iImgBorder Then
                                                    dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                                End If
                                            Else
                                                If bmTest.Width > iImgBorder Then
                                                    dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                                End If
                                            End If
                                            sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                                        "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                            bmTest.Dispose()
                                            If sImageData = "Blank_256.png" Then
                                                sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                            Else
                                                sBodyText += "<p class=""textCaption"">" + udtBook.Name + "</p>" & vbCrLf
                                            End If
                                            sBodyText += "</td>" & vbCrLf
                                            If IsEvenNum(iImageCount) Then
                                                sBodyText += "</tr>" & vbCrLf
                                            End If
                                        End If

                                    ' Image2 is handled like Image1. The six End If lines that
                                    ' close the filters come after the fourth slot, so all four
                                    ' slots obey every filter.
                                    If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                                        sImageData = "Blank_256.png"
                                    Else
                                        udtBook.Name = dr.Item("Name")
                                        udtBook.Image2 = dr.Item("Image2")
                                        sImageData = udtBook.Image2
                                    End If
                                    If System.IO.File.Exists(sImagePath & sImageData) Then
                                        ' create the table cells for each image
                                        dImageScale = 1
                                        iImageCount += 1
                                        If Not IsEvenNum(iImageCount) Then ' oddnumber
                                            sBodyText += "<tr>" & vbCrLf
                                        End If
                                        sBodyText += "<td ""colspan=1"">" & vbCrLf
                                        ' check image d=height and width
                                        Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                        If bmTest.Height > bmTest.Width Then
                                            If bmTest.Height > iImgBorder Then
                                                dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                            End If
                                        Else
                                            If bmTest.Width > iImgBorder Then
                                                dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                            End If
                                        End If
                                        sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                                     "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                        bmTest.Dispose()
                                        If sImageData = "Blank_256.png" Then
                                            sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                        Else
                                            sBodyText += "<p class=""textCaption"">" + udtBook.Name + "</p>" & vbCrLf
                                        End If
                                        sBodyText += "</td>" & vbCrLf
                                        If IsEvenNum(iImageCount) Then
                                            sBodyText += "</tr>" & vbCrLf
                                        End If
                                    End If
                                ' Third slot: a placeholder when only Image4 is set, otherwise
                                ' Image3's name, as in the pattern loader.
                                If bTwo = False And bFour = True Then
                                    sImageData = "Blank_256.png"
                                Else
                                    udtBook.Name = dr.Item("Name")
                                    udtBook.Image3 = dr.Item("Image3")
                                    sImageData = udtBook.Image3
                                End If
                                If System.IO.File.Exists(sImagePath & sImageData) Then
                                    ' create the table cells for each image
                                    dImageScale = 1
                                    iImageCount += 1
                                    If Not IsEvenNum(iImageCount) Then ' oddnumber
                                        sBodyText += "<tr>" & vbCrLf
                                    End If
                                    sBodyText += "<td ""colspan=1"">" & vbCrLf
                                    ' check image d=height and width
                                    Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                    If bmTest.Height > bmTest.Width Then
                                        If bmTest.Height > iImgBorder Then
                                            dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                        End If
                                    Else
                                        If bmTest.Width > iImgBorder Then
                                            dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                        End If
                                    End If
                                    sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                                 "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                    bmTest.Dispose()
                                    If sImageData = "Blank_256.png" Then
                                        sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                    Else
                                        sBodyText += "<p class=""textCaption"">" + udtBook.Name + "</p>" & vbCrLf
                                    End If
                                    sBodyText += "</td>" & vbCrLf
                                    If IsEvenNum(iImageCount) Then
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If
                            ' Fourth slot: a placeholder when only Image3 is set, otherwise
                            ' Image4's name.
                            If bTwo = True And bFour = False Then
                                sImageData = "Blank_256.png"
                            Else
                                udtBook.Name = dr.Item("Name")
                                udtBook.Image4 = dr.Item("Image4")
                                sImageData = udtBook.Image4
                            End If
                            If System.IO.File.Exists(sImagePath & sImageData) Then
                                ' create the table cells for each image
                                dImageScale = 1
                                iImageCount += 1
                                If Not IsEvenNum(iImageCount) Then ' oddnumber
                                    sBodyText += "<tr>" & vbCrLf
                                End If
                                sBodyText += "<td ""colspan=1"">" & vbCrLf
                                ' check image d=height and width
                                Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                                If bmTest.Height > bmTest.Width Then
                                    If bmTest.Height > iImgBorder Then
                                        dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                    End If
                                Else
                                    If bmTest.Width > iImgBorder Then
                                        dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                    End If
                                End If
                                sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                             "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                                bmTest.Dispose()
                                If sImageData = "Blank_256.png" Then
                                    sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                                Else
                                    sBodyText += "<p class=""textCaption"">" + udtBook.Name + "</p>" & vbCrLf
                                End If
                                sBodyText += "</td>" & vbCrLf
                                If IsEvenNum(iImageCount) Then
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                            End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Row index kept in step with For Each.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives "LoadPublicationImages"; the project loader still runs next in
            ' "All" mode.
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds cells for the Projects table. Besides the view test there is a single filter, Type
    ''' against udtShow.ShowType, shared with the notions and equipment loaders. Up to four pictures
    ''' per row follow the same slot rules as patterns and books.
    ''' </summary>
    Friend Sub LoadProjectImages(ByRef sBodyText As String, ByVal sView As String, ByVal sSize As String)
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iRecCount As Integer = 0
        Dim sImageData As String = ""
        Dim sImagePath As String = ""
        Dim iImageCount As Integer = 0
        Dim dImageScale As Double = 1
        Dim iImgBorder As Integer = 0
        ' As in the pattern and book loaders, bTwo marks a non-empty Image3 and bFour a non-empty
        ' Image4.
        Dim bTwo As Boolean = False
        Dim bFour As Boolean = False

        ' "Project" and an empty string are passed to GetReportsFilePath; sImagePath is then the
        ' folder prefix for the project images.
        GetReportsFilePath("Project", "", sImagePath)
        ' Set the image border
        Select Case sSize
            Case "Small"
                iImgBorder = 64
            Case "Medium"
                iImgBorder = 128
            Case "Large"
                iImgBorder = 256
        End Select

        Try    ' ---- PROJECT ----
            ' Full-table read, filtered in code.
            sSql = "SELECT * FROM Projects"
            Dim da As New SqlServerCe.SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            For Each dr In dt.Rows
                dr = dt.Rows(iRecCount)
                ' Overwrites the global udtProject.Active for each visited row.
                udtProject.Active = dr.Item("Active")
                ' Flags are reset for every row before the Image3 and Image4 tests.
                bTwo = False
                bFour = False
                ' A null or empty Image3 leaves bTwo False; the next line applies the same rule to
                ' Image4 and bFour.
                If Not IsDBNull(dr.Item("Image3")) AndAlso CStr(dr.Item("Image3")) <> "" Then bTwo = True
                If Not IsDBNull(dr.Item("Image4")) AndAlso CStr(dr.Item("Image4")) <> "" Then bFour = True
                If sView = "Show All" Or (sView = "Show Active Only" And udtProject.Active = True) Then
                    ' The only column filter. The End If lines at the end of the loop body show
                    ' that all four image slots sit inside this test and the view test.
                    If (Not IsDBNull(dr.Item("Type")) AndAlso CStr(dr.Item("Type")) = udtShow.ShowType) Or
                        udtShow.ShowType = "All" Then
                        ' A null or empty Image1 falls back to Blank_256.png from the project
                        ' folder.
                        If IsDBNull(dr.Item("Image1")) OrElse CStr(dr.Item("Image1")) = "" Then
                            sImageData = "Blank_256.png"
                        Else
                            udtProject.Name = dr.Item("Name")
                            udtProject.Image1 = dr.Item("Image1")
                            sImageData = udtProject.Image1
                        End If
                        If System.IO.File.Exists(sImagePath & sImageData) Then
                            ' create the table cells for each image
                            dImageScale = 1
                            iImageCount += 1
                            If Not IsEvenNum(iImageCount) Then ' oddnumber
                                sBodyText += "<tr>" & vbCrLf
                            End If
                            sBodyText += "<td ""colspan=1"">" & vbCrLf
                            ' check image d=height and width
                            Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                            ' Example at Large (256): a 1000x250 picture is wider than tall, so
                            ' (744/256)+1 = 3.90625. It is written 256x64.
                            If bmTest.Height > bmTest.Width Then
                                If bmTest.Height > iImgBorder Then
                                    dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                                End If
                            Else
                                If bmTest.Width > iImgBorder Then
                                    dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                                End If
                            End If
                            sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                         "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                            bmTest.Dispose()
                            If sImageData = "Blank_256.png" Then
                                sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                            Else
                                sBodyText += "<p class=""textCaption"">" + udtProject.Name + "</p>" & vbCrLf
                            End If
                            sBodyText += "</td>" & vbCrLf
                            If IsEvenNum(iImageCount) Then
                                sBodyText += "</tr>" & vbCrLf
                            End If
                        End If

                    ' Image2 follows the same steps and continues the same count.
                    If IsDBNull(dr.Item("Image2")) OrElse CStr(dr.Item("Image2")) = "" Then
                        sImageData = "Blank_256.png"
                    Else
                        udtProject.Name = dr.Item("Name")
                        udtProject.Image2 = dr.Item("Image2")
                        sImageData = udtProject.Image2
                    End If
                    If System.IO.File.Exists(sImagePath & sImageData) Then
                        ' create the table cells for each image
                        dImageScale = 1
                        iImageCount += 1
                        If Not IsEvenNum(iImageCount) Then ' oddnumber
                            sBodyText += "<tr>" & vbCrLf
                        End If
                        sBodyText += "<td ""colspan=1"">" & vbCrLf
                        ' check image d=height and width
                        Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                        If bmTest.Height > bmTest.Width Then
                            If bmTest.Height > iImgBorder Then
                                dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                            End If
                        Else
                            If bmTest.Width > iImgBorder Then
                                dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                            End If
                        End If
                        sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                     "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                        bmTest.Dispose()
                        If sImageData = "Blank_256.png" Then
                            sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                        Else
                            sBodyText += "<p class=""textCaption"">" + udtProject.Name + "</p>" & vbCrLf
                        End If
                        sBodyText += "</td>" & vbCrLf
                        If IsEvenNum(iImageCount) Then
                            sBodyText += "</tr>" & vbCrLf
                        End If
                    End If
                ' Third slot: a placeholder when Image3 is empty but Image4 is set, otherwise
                ' Image3's name.
                If bTwo = False And bFour = True Then
                    sImageData = "Blank_256.png"
                Else
                    ' Name is read again so the caption is available even when Image1 and Image2
                    ' were blank.
                    udtProject.Name = dr.Item("Name")
                    udtProject.Image3 = dr.Item("Image3")
                    sImageData = udtProject.Image3
                End If
                If System.IO.File.Exists(sImagePath & sImageData) Then
                    ' create the table cells for each image
                    dImageScale = 1
                    iImageCount += 1
                    If Not IsEvenNum(iImageCount) Then ' oddnumber
                        sBodyText += "<tr>" & vbCrLf
                    End If
                    sBodyText += "<td ""colspan=1"">" & vbCrLf
                    ' check image d=height and width
                    Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                    If bmTest.Height > bmTest.Width Then
                        If bmTest.Height > iImgBorder Then
                            dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                        End If
                    Else
                        If bmTest.Width > iImgBorder Then
                            dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                        End If
                    End If
                    sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                 "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                    bmTest.Dispose()
                    If sImageData = "Blank_256.png" Then
                        sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                    Else
                        sBodyText += "<p class=""textCaption"">" + udtProject.Name + "</p>" & vbCrLf
                    End If
                    sBodyText += "</td>" & vbCrLf
                    If IsEvenNum(iImageCount) Then
                        sBodyText += "</tr>" & vbCrLf
                    End If
                End If
                ' Fourth slot: a placeholder when Image3 is set but Image4 is empty, otherwise
                ' Image4's name.
                If bTwo = True And bFour = False Then
                    sImageData = "Blank_256.png"
                Else
                    udtProject.Name = dr.Item("Name")
                    udtProject.Image4 = dr.Item("Image4")
                    sImageData = udtProject.Image4
                End If
                If System.IO.File.Exists(sImagePath & sImageData) Then
                    ' create the table cells for each image
                    dImageScale = 1
                    iImageCount += 1
                    If Not IsEvenNum(iImageCount) Then ' oddnumber
                        sBodyText += "<tr>" & vbCrLf
                    End If
                    sBodyText += "<td ""colspan=1"">" & vbCrLf
                    ' check image d=height and width
                    Dim bmTest As New Bitmap((sImagePath + sImageData).Replace("\", "/"))
                    If bmTest.Height > bmTest.Width Then
                        If bmTest.Height > iImgBorder Then
                            dImageScale = ((bmTest.Height - iImgBorder) / iImgBorder) + 1
                        End If
                    Else
                        If bmTest.Width > iImgBorder Then
                            dImageScale = ((bmTest.Width - iImgBorder) / iImgBorder) + 1
                        End If
                    End If
                    sBodyText += "<div class=""padding"" align=""center""><img src=""" + sImagePath + sImageData + """alt=""brivomex.com"" " & _
                                 "width=""" & bmTest.Width / dImageScale & """ height=""" & bmTest.Height / dImageScale & """ /></div>" & vbCrLf
                    bmTest.Dispose()
                    If sImageData = "Blank_256.png" Then
                        sBodyText += "<p class=""textCaption"">&nbsp;</div>" & vbCrLf
                    Else
                        sBodyText += "<p class=""textCaption"">" + udtProject.Name + "</p>" & vbCrLf
                    End If
                    sBodyText += "</td>" & vbCrLf
                    If IsEvenNum(iImageCount) Then
                        sBodyText += "</tr>" & vbCrLf
                    End If
                End If
                    End If
                End If
                ' Row index kept in step with For Each.
                iRecCount += 1
            Next dr

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives "LoadProjectImages". This is the last loader in "All" mode, so
            ' the footer follows next.
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Appends a full-width row holding one picture straight to the module-level sBodyText, not to
    ''' a parameter. It reaches the file only when called after GenerateCatalogHTML has cleared the
    ''' buffer and before it writes the page. sImageName goes into src exactly as given.
    ''' </summary>
    Private Sub PlaceBorderImage(ByVal sImageName As String)
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""4"">" & vbCrLf
        ' The alt value is empty, marking the picture as decorative. The cell spans four columns
        ' so the picture can stretch across the table.
        sBodyText = sBodyText + "<div><img src=""" + sImageName + """class=""center""alt="""""" /></div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf
    End Sub
End Module
