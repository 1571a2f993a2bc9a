' Builds one HTML page of project records from the "Projects" table of a SQL Server Compact
' database and writes it to the path passed in. Each row is filtered by its Active flag and by the
' module-level udtShow view and type choices. For each match, the code sets udtProject.Name, calls
' LoadProjectRecord, and appends a table of the fields whose udtProjectSettings flag is on,
' followed by up to two rows of images. The page builds up in the shared sBodyText string and is
' written in one step at the end. udtProject is reused for every printed project, and the value it
' held on entry is assigned back afterwards.
Imports System.Data.SqlServerCe
Imports System.IO

Partial Module modGenerateHTML
#Region "Project"
    ''' <summary>
    ''' The only parameter is the output file path. Which projects appear comes from udtShow, and
    ''' which fields appear comes from udtProjectSettings. The stylesheet, border images and image
    ''' folder come from module-level strings, so those must be set before this is called.
    ''' </summary>
    Friend Sub PrintActiveProjectRecordHTML(sHTMLName As String)
        ' The connection is never opened here. DataAdapter.Fill opens a closed connection for the
        ' duration of the fill and closes it again afterwards.
        Dim cnMaterials As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlCeDataAdapter

        ' lRowCount counts only the projects actually printed and drives the divider between them.
        ' lStartRow counts every row visited, printed or skipped.
        Dim lRowCount As Integer = 0
        Dim lStartRow As Integer = 0
        Dim lEndRow As Integer = 0
        ' The loop overwrites udtProject for each printed row. The value held here is assigned
        ' back to udtProject after the loop, so the caller finds udtProject as it was before the
        ' call.
        Dim udtOpenProject As NewProjectInfo = udtProject
        ' sBodyText is module-level, so it must be cleared first. Without this, a second call
        ' would write the previous page's markup ahead of the new one.
        sBodyText = ""

        ' sBorderImage is the border drawn under every project header. The gold border separates
        ' projects, and the red border comes before the notes and the image sections.
        sBorderImage = sBlueBorderLg

        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Project Records</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText += "</head>" & vbCrLf
        sBodyText += "<body>" & vbCrLf

        ' There is no WHERE or ORDER BY clause. Every project row is loaded, all filtering happens
        ' in the loop, and projects print in whatever order the query returns them.
        sSQL = "SELECT * FROM Projects"
        da = New SqlCeDataAdapter(sSQL, cnMaterials)
        da.Fill(dt)

        For Each dr In dt.Rows
            ' lStartRow is incremented at the end of every pass, including passes that skip the
            ' row. It therefore always equals the index of the current row, and this reassignment
            ' selects the same row the For Each is already on.
            dr = dt.Rows(lStartRow)
            ' Every field is reset before each row so that a value from the previously printed
            ' project cannot leak into this one. Fabric2, Cost, Color and Inspiration start at "0"
            ' rather than "", so they pass the non-empty tests below and print "0" when their
            ' setting is on and nothing replaces that value.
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
            udtProject.Image1 = ""
            udtProject.Image2 = ""
            udtProject.Image3 = ""
            udtProject.Image4 = ""

            ' A NULL Active value skips the row completely, even in the "Show All" view. Example:
            ' Active False with ShowView "Show All" and ShowType "All" prints the row, while
            ' Active NULL never prints, whatever the view.
            If Not IsDBNull(dr.Item("Active")) Then
                If CBool(dr.Item("Active")) Or udtShow.ShowView = "Show All" Then
                    ' The type must equal ShowType exactly, or ShowType must be "All". A NULL Type
                    ' gives an empty string from ToString, so such a row appears only under "All".
                    If dr.Item("Type").ToString() = udtShow.ShowType Or udtShow.ShowType = "All" Then
                        udtProject.Name = CStr(dr.Item("Name"))
                        ' LoadProjectRecord runs with only the name set just above. Every field
                        ' read below is udtProject as it stands after this call, and any field the
                        ' call leaves alone keeps its reset value.
                        LoadProjectRecord()
                        ' Each printed project gets its own field table. The table opens here and
                        ' closes after the Notes row.
                        sBodyText += "<table>" & vbCrLf
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td colspan=""3"">" & vbCrLf
                        ' lRowCount counts the projects already printed, so the first project
                        ' shown never gets this gold divider.
                        If lRowCount > 0 Then
                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                            sBodyText += "<div><img src=""" & sGoldBorderLg & """class=""center""" & "alt=""""" & " /></div>" & vbCrLf
                        End If
                        lRowCount += 1
                        sBodyText += "<div class=""textHeader"">" & "Project Record: " & udtProject.Name & "</div>" & vbCrLf
                        sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""" & " /></div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf

                        ' The "Project Details" heading appears when any of these nine flags is
                        ' on, even if every matching value is empty. For example, only the Type
                        ' flag on with an empty Type gives the heading with no rows under it. Each
                        ' row below then needs both a non-empty value and its own flag.
                        If udtProjectSettings.Type Or udtProjectSettings.Start Or udtProjectSettings.Finish Or
                            udtProjectSettings.Pattern Or udtProjectSettings.ProjectSize Or
                            udtProjectSettings.Fabric1 Or udtProjectSettings.Fabric2 Or
                            udtProjectSettings.Color Or udtProjectSettings.Cost Then

                            sBodyText += "<tr>" & vbCrLf
                            sBodyText += "<td colspan=""3"">" & vbCrLf
                            sBodyText += "<div class=""textTabs"" colspan=""3"">Project Details</div>" & vbCrLf
                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "</tr>" & vbCrLf

                            ' Every detail row has the same two-cell shape: a textLabel300 label
                            ' and a textData400 value. The order of these blocks is the order of
                            ' the rows on the page.
                            If udtProject.Type <> "" And udtProjectSettings.Type Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Type:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Type & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.Start <> "" And udtProjectSettings.Start Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Start:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Start & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.Finish <> "" And udtProjectSettings.Finish Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Finish:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Finish & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.Pattern <> "" And udtProjectSettings.Pattern Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Pattern:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Pattern & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.ProjectSize <> "" And udtProjectSettings.ProjectSize Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Size:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.ProjectSize & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            ' Fabric1 and Fabric2 use the same "Fabric:" label, so when both
                            ' qualify the page shows two rows with identical labels.
                            If udtProject.Fabric1 <> "" And udtProjectSettings.Fabric1 Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Fabric:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Fabric1 & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.Fabric2 <> "" And udtProjectSettings.Fabric2 Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Fabric:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Fabric2 & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.Color <> "" And udtProjectSettings.Color Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Color:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Color & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                            If udtProject.Cost <> "" And udtProjectSettings.Cost Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Cost:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtProject.Cost & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf
                            End If
                        End If
                        ' Inspiration, Description, Embellishment and Notes sit outside the
                        ' nine-flag check above. They can therefore print with no "Project
                        ' Details" heading when all nine of those flags are off.
                        If udtProject.Inspiration <> "" And udtProjectSettings.Inspiration Then
                            sBodyText += "<tr>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textLabel300"">Inspiration :</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textData400"">" & udtProject.Inspiration & "</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "</tr>" & vbCrLf
                        End If
                        If udtProject.Description <> "" And udtProjectSettings.Description Then
                            sBodyText += "<tr>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textLabel300"">Description:</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            ' Description and Notes also get the textJustify class, which sets
                            ' them apart from the short single-value fields.
                            sBodyText += "<div class=""textData400 textJustify"">" & udtProject.Description & "</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "</tr>" & vbCrLf
                        End If
                        If udtProject.Embellishment <> "" And udtProjectSettings.Embellishment Then
                            sBodyText += "<tr>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textLabel300"">Embellishment:</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textData400"">" & udtProject.Embellishment & "</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "</tr>" & vbCrLf
                        End If
                        ' Notes gets its own red border row, spanning the table, placed before the
                        ' label and value row.
                        If udtProject.Notes <> "" And udtProjectSettings.Notes Then
                            sBodyText += "<tr>" & vbCrLf
                            sBodyText += "<td colspan=""5"">" & vbCrLf
                            sBodyText += "<div>&nbsp;</div>"
                            sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""" & "alt=""""" & " /></div>" & vbCrLf
                            sBodyText += "<div>&nbsp;</div>"
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "</tr>" & vbCrLf
                            sBodyText += "<tr>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textLabel300"">Notes:</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "<td>" & vbCrLf
                            sBodyText += "<div class=""textData400 textJustify"">" & udtProject.Notes & "</div>" & vbCrLf
                            sBodyText += "</td>" & vbCrLf
                            sBodyText += "</tr>" & vbCrLf
                        End If
                        ' The field table ends here. Images, if any, go into a separate second
                        ' table.
                        sBodyText += "</table>" & vbCrLf

                        ' This test looks at the image names only, before any image setting is
                        ' checked. If names exist but all four image settings are off, an empty
                        ' table is still written.
                        If udtProject.Image1 <> "" Or udtProject.Image2 <> "" Or udtProject.Image3 <> "" Or udtProject.Image4 <> "" Then
                            sBodyText += "<table>"

                            ' GetReportsFilePath fills sReportPath and sImagePath, and only
                            ' sImagePath is used below. It is joined to each stored image name by
                            ' plain concatenation with no separator added, so the full path
                            ' depends on how sImagePath ends.
                            Call GetReportsFilePath("Project", sReportPath, sImagePath)

                            ' The pair is shown when either Image1 or Image2 is both set and
                            ' enabled. The "Back Image" heading needs Image2 to be non-empty
                            ' and its setting on.
                            If (udtProject.Image1 <> "" And udtProjectSettings.Image1) Or (udtProject.Image2 <> "" And udtProjectSettings.Image2) Then
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""5"">" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>"
                                sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""" & "alt=""""" & " /></div>" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>"
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""3"">" & vbCrLf
                                sBodyText += "<div class=""textTabs"" colspan=""3"">Images</div>" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                ' The heading row always holds "Front Image" in the first cell.
                                ' The spacer and "Back Image" cells are added only under the
                                ' condition tested next.
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textImage"">Front Image</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                If udtProject.Image2 <> "" And udtProjectSettings.Image2 Then
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textImage"">Back Image</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                End If

                                sImageName = sImagePath & udtProject.Image1
                                ' A missing file, or the photo's setting off, leaves out its cell
                                ' without any message. The heading row above has already been
                                ' written.
                                If udtProjectSettings.Image1 AndAlso File.Exists(sImageName) Then
                                    ' The Bitmap is loaded only to read its pixel width and height
                                    ' for the img tag. It is disposed right after use so the image
                                    ' file is not held open. The Bitmap receives forward slashes,
                                    ' but the src attribute keeps the path exactly as it was
                                    ' built.
                                    Dim img As New Bitmap(sImageName.Replace("\", "/"))
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td align=""center"">" & vbCrLf
                                    sBodyText += "<div><img src=""" & sImageName & """class=""center""" & " width=""" & img.Width & """ height=""" & img.Height & """ /></div>" & vbCrLf
                                    img.Dispose()
                                    sBodyText += "</td>" & vbCrLf

                                End If

                                sImageName = sImagePath & udtProject.Image2
                                If udtProjectSettings.Image2 AndAlso File.Exists(sImageName) Then
                                    ' Image2 is checked independently of Image1. If Image1's cell
                                    ' was written, this cell joins its row; otherwise these cells
                                    ' follow the heading row directly.
                                    Dim img As New Bitmap(sImageName.Replace("\", "/"))

                                    ' The spacer cell mirrors the one in the heading row, so the
                                    ' back image lands in the third column under "Back Image".
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td align=""center"">" & vbCrLf
                                    sBodyText += "<div><img src=""" & sImageName & """class=""center""" & " width=""" & img.Width & """ height=""" & img.Height & """ /></div>" & vbCrLf
                                    img.Dispose()
                                    sBodyText += "</td>" & vbCrLf
                                End If

                                ' This closes the row holding the first pair of images, whichever
                                ' of the two cells were written.
                                sBodyText += "</tr>" & vbCrLf
                            End If

                            ' Same layout as the Image1/Image2 pair, but both headings read
                            ' "Image". The second heading needs Image4 non-empty and its setting on.
                            If (udtProject.Image3 <> "" And udtProjectSettings.Image3) Or (udtProject.Image4 <> "" And udtProjectSettings.Image4) Then
                                ' Like the first pair, this section starts with its own red border
                                ' row, so each image pair is visually separated from what comes
                                ' before it.
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""5"">" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>"
                                sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""" & "alt=""""" & " /></div>" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>"
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textImage"">Image</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                If udtProject.Image4 <> "" And udtProjectSettings.Image4 Then
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textImage"">Image</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                End If

                                ' Image3 and Image4 follow the same rules as the first pair. The
                                ' file must exist and its setting must be on, the Bitmap is used
                                ' only for dimensions, and a missing file silently leaves out its
                                ' cell.
                                sImageName = sImagePath & udtProject.Image3
                                If udtProjectSettings.Image3 AndAlso File.Exists(sImageName) Then
                                    Dim img As New Bitmap(sImageName.Replace("\", "/"))
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td align=""center"">" & vbCrLf
                                    sBodyText += "<div><img src=""" & sImageName & """class=""center""" & " width=""" & img.Width & """ height=""" & img.Height & """ /></div>" & vbCrLf
                                    img.Dispose()
                                    sBodyText += "</td>" & vbCrLf
                                End If

                                sImageName = sImagePath & udtProject.Image4
                                If udtProjectSettings.Image4 AndAlso File.Exists(sImageName) Then
                                    ' As with Image2, this cell is written whether or not the
                                    ' Image3 cell was.
                                    Dim img As New Bitmap(sImageName.Replace("\", "/"))

                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td align=""center"">" & vbCrLf
                                    sBodyText += "<div><img src=""" & sImageName & """class=""center""" & " width=""" & img.Width & """ height=""" & img.Height & """ /></div>" & vbCrLf
                                    img.Dispose()
                                    sBodyText += "</td>" & vbCrLf
                                End If

                                sBodyText += "</tr>" & vbCrLf
                            End If

                            ' This closes the image table opened above. It is reached whenever any
                            ' image name was non-empty, even if no image row was written.
                            sBodyText += "</table>"
                        End If
                    End If
                End If
            End If
            ' This runs for every row, including rows rejected by the filters, which keeps
            ' lStartRow in step with the For Each position.
            lStartRow += 1
        Next
        ' udtProject was overwritten by each printed project, so the value saved on entry is put
        ' back here. This happens before the file is written, so a failure while writing still
        ' leaves it restored.
        udtProject = udtOpenProject
        ' The closing tags are appended once, after all projects. If no row passed the filters,
        ' the page holds only the head and an empty body.
        sBodyText += "</body>" & vbCrLf
        sBodyText += "</html>" & vbCrLf

        ' Passing False to StreamWriter overwrites any existing file at sHTMLName rather than
        ' appending to it. Its default encoding is UTF-8, which matches the charset declared in
        ' the page head. The Using block closes the file even if the write throws.
        Using writer As StreamWriter = New StreamWriter(sHTMLName, False)
            Dim sLine As String = sBodyText
            ' The whole page goes out in one WriteLine call, which adds a single line break after
            ' the closing html tag.
            writer.WriteLine(sLine)
        End Using
    End Sub
#End Region
End Module
