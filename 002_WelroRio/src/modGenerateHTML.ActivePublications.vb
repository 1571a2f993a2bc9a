' Builds one HTML report page of book records from the Books table of the SQL Server CE database
' named by gsMaterialsData, and writes it to a file. The procedure reads every row and keeps those
' that pass the Active flag and the udtShow filters. For each kept row it fills the shared udtBook
' through LoadBookRecord, then appends that record's tables to the shared sBodyText buffer.
' Whether a field or image prints depends on both udtBookSettings and whether the loaded value is
' empty, and a vendor block is added by loading udtVendor through LoadVendorRecord. udtBook is
' saved before the loop and assigned back after it, and the finished buffer is written to disk in
' one pass at the end.
Partial Module modGenerateHTML

#Region "Book"

    ''' <summary>
    ''' Writes the page to the path in sHTMLName, replacing any file already there. Its inputs come
    ''' from module state: the udtShow filters, the udtBookSettings switches, the sCSS stylesheet
    ''' reference and the border image names. When it returns, sBodyText holds the whole page.
    ''' sBorderImage, sImageName, udtVendor and the report and image paths keep whatever the last
    ''' written record left in them.
    ''' </summary>
    Friend Sub PrintActiveBookRecordHTML(sHTMLName As String)

        ' The connection is only handed to the data adapter below. It is never opened here,
        ' because Fill opens a closed connection itself and closes it again when done.
        Dim dbConnection As SqlServerCe.SqlCeConnection
        Dim strSQL As String
        ' Receives every row of Books at once. Filtering happens in code, row by row, rather than
        ' in the SQL.
        Dim dtData As New DataTable
        Dim drData As DataRow
        Dim iStartPage As Integer
        Dim iRowCount As Integer
        Dim iCount As Integer
        ' Taken before the loop starts reusing udtBook for each record, and assigned back to
        ' udtBook at the end of the procedure.
        Dim udtOpenBook As NewBook = udtBook

        dbConnection = New SqlServerCe.SqlCeConnection(gsMaterialsData)

        strSQL = ""

        iStartPage = 0
        iRowCount = 0
        iCount = 0

        ' sBodyText is shared module state, so it is cleared first so that the page holds only
        ' what this call writes.
        sBodyText = ""
        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Book Records</title>"
        sBodyText += "<meta http-equiv=" & """X-UA-Compatible"" content=" & """IE=edge,chrome=1"" >" & vbCrLf
        sBodyText += "<meta http-equiv=" & """Content-Type"" content=" & """text/html; charset=utf-8"">" & vbCrLf
        ' sCSS is joined straight after href= with no quotes added here, so the value must already
        ' be in a form the attribute accepts.
        sBodyText += "<link href=" & sCSS & " rel=" & """stylesheet"" type=" & """text/css"">" & vbCrLf
        sBodyText += "</head>" & vbCrLf
        sBodyText += "<body>" & vbCrLf

        ' No WHERE or ORDER BY, so records appear in whatever order the table returns them.
        strSQL = "SELECT * FROM Books"

        Dim SDA As New SqlServerCe.SqlCeDataAdapter(strSQL, dbConnection)
        ' If Books is empty, the loop below never runs. The file still gets written, holding only
        ' the head and an empty body.
        SDA.Fill(dtData)

        For Each drData In dtData.Rows

            ' iRowCount rises once per pass, so this fetches the same row the For Each has just
            ' given. Both names then point at the current record.
            drData = dtData.Rows(iRowCount)
            ' Every field is blanked for each row, before the filters run. Any field not set while
            ' this row loads therefore stays empty, instead of keeping the previous record's
            ' value.
            udtBook.Name = ""
            udtBook.Name2 = ""
            udtBook.Category = ""
            udtBook.Authors = ""
            udtBook.Publisher = ""
            udtBook.Subject = ""
            udtBook.Format = ""
            udtBook.PubDate = ""
            udtBook.Cost = ""
            udtBook.ISBN = ""
            udtBook.Loaned = ""
            udtBook.Storage = ""
            udtBook.Source = ""
            udtBook.Description = ""
            udtBook.Notes = ""
            udtBook.Image1 = ""
            udtBook.Image2 = ""
            udtBook.Image3 = ""
            udtBook.Image4 = ""

            ' A row whose Active column is DBNull is skipped outright, even when the view is "Show
            ' All", because the empty Then branch does nothing.
            If System.DBNull.Value.Equals(drData.Item("Active")) Then
            Else
                ' Or does not short-circuit, so CBool runs even under "Show All". The Active value
                ' must therefore convert to Boolean. Any other ShowView value lets through only
                ' rows marked active.
                If CBool(drData.Item("Active")) Or udtShow.ShowView = "Show All" Then

                    ' Each filter level passes a row when the column text equals the chosen value
                    ' exactly, or when the choice is "All". Example: with ShowCategory "Fiction",
                    ' a row whose Category is "Fiction" goes on, "Fiction " is dropped, and a
                    ' DBNull category gives "" and passes only under "All".
                    If drData.Item("Category").ToString() = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then

                        ' Authors is compared as one whole string, so a row listing several
                        ' authors matches only when ShowAuthor holds that exact combined text.
                        If drData.Item("Authors").ToString() = udtShow.ShowAuthor Or udtShow.ShowAuthor = "All" Then

                            If drData.Item("Publisher").ToString() = udtShow.ShowPublisher Or udtShow.ShowPublisher = "All" Then

                                If drData.Item("Subject").ToString() = udtShow.ShowSubject Or udtShow.ShowSubject = "All" Then

                                    ' All five column filters and the Active test must pass before
                                    ' any HTML is written for the row.
                                    If drData.Item("Format").ToString() = udtShow.ShowFormats Or udtShow.ShowFormats = "All" Then

                                        ' Only the name is taken from the row. CStr throws on a
                                        ' DBNull Name, which stops the whole page build.
                                        udtBook.Name = CStr(drData.Item("Name"))
                                        ' Every udtBook field read below is read after this call
                                        ' returns, with udtBook.Name as the only value set
                                        ' beforehand.
                                        LoadBookRecord()
                                        ' Blue marks the record header. sBorderImage is switched
                                        ' to red later if a vendor block follows.
                                        sBorderImage = sBlueBorderLg

                                        ' Each written record gets its own table, opened here and
                                        ' closed after the vendor block. Images follow in a second
                                        ' table.
                                        sBodyText += "<table>" & vbCrLf
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td colspan=""3"">" & vbCrLf

                                        ' iCount counts the records already written, so the gold
                                        ' separator is left out only for the first written record.
                                        If iCount > 0 Then
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "<div><img src=" & """" & sGoldBorderLg & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                        End If
                                        iCount = iCount + 1

                                        ' The header shows udtBook.Name as it stands after
                                        ' LoadBookRecord, inserted into the markup unchanged.
                                        sBodyText += "<div class=""textHeader"">" & "Publication Record: " & udtBook.Name & "</div>" & vbCrLf
                                        sBodyText += "<div><img src=" & """" & sBorderImage & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf

                                        ' The detail rows are checked only if at least one of
                                        ' these twelve settings is on. Even then, each row also
                                        ' needs a non-empty value. Description and Notes sit
                                        ' outside this block and have their own checks. Example:
                                        ' with only the Description setting on, control goes
                                        ' straight to the Description test.
                                        If (udtBookSettings.Name2) Or
                                        (udtBookSettings.Category) Or
                                        (udtBookSettings.Authors) Or
                                        (udtBookSettings.Publisher) Or
                                        (udtBookSettings.Subject) Or
                                        (udtBookSettings.Format) Or
                                        (udtBookSettings.PubDate) Or
                                        (udtBookSettings.Cost) Or
                                        (udtBookSettings.ISBN) Or
                                        (udtBookSettings.Loaned) Or
                                        (udtBookSettings.Storage) Or
                                        (udtBookSettings.Source) Then

                                            ' Name2 is shown under the label "Title:". A row
                                            ' appears only when the value is non-empty and its
                                            ' setting is on. Every detail row below uses the same
                                            ' two-column label and data layout.
                                            If udtBook.Name2 <> "" And udtBookSettings.Name2 Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Title:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Name2 & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Category <> "" And udtBookSettings.Category Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Category:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Category & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Authors <> "" And udtBookSettings.Authors Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Authors:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Authors & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Publisher <> "" And udtBookSettings.Publisher Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Publisher:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Publisher & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Subject <> "" And udtBookSettings.Subject Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Subject:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Subject & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Format <> "" And udtBookSettings.Format Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Format:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Format & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            ' PubDate is shown under the label "Date/Issue:".
                                            If udtBook.PubDate <> "" And udtBookSettings.PubDate Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Date/Issue:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.PubDate & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Cost <> "" And udtBookSettings.Cost Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Cost:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Cost & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.ISBN <> "" And udtBookSettings.ISBN Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "ISBN:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.ISBN & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            ' Loaned is shown under the label "Loaned To:". An
                                            ' empty value leaves the row out entirely.
                                            If udtBook.Loaned <> "" And udtBookSettings.Loaned Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Loaned To:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Loaned & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            If udtBook.Storage <> "" And udtBookSettings.Storage Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Storage:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Storage & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            ' The same test guards the vendor block further down.
                                            ' With a Source present and enabled, the source name
                                            ' therefore appears twice: here, and again as the
                                            ' vendor name.
                                            If udtBook.Source <> "" And udtBookSettings.Source Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textLabel300"">" & "Source:" & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textData400"">" & udtBook.Source & "</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                        End If

                                        ' Description and Notes each start with a gray separator
                                        ' row. They print whenever their own value and setting
                                        ' allow, even when every setting in the detail group is
                                        ' off.
                                        If udtBook.Description <> "" And udtBookSettings.Description Then
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td colspan=""3"">" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "<div><img src=" & """" & sGrayBorderLg & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textLabel300"">" & "Description:" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            ' textJustify is added for the long free-text fields,
                                            ' Description and Notes. The short detail values do
                                            ' not get it.
                                            sBodyText += "<div class=""textData400 textJustify"">" & udtBook.Description & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                        End If

                                        ' Notes follows the same pattern as Description. If both
                                        ' print, two gray separators appear, one before each.
                                        If udtBook.Notes <> "" And udtBookSettings.Notes Then
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td colspan=""3"">" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "<div><img src=" & """" & sGrayBorderLg & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textLabel300"">" & "Notes:" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textData400 textJustify"">" & udtBook.Notes & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                        End If

                                        ' The vendor block depends only on the book's Source value
                                        ' and Source setting. No separate vendor setting is
                                        ' checked.
                                        If udtBook.Source <> "" And udtBookSettings.Source Then

                                            ' udtVendor is shared state set only by name. Unlike
                                            ' udtBook, it is not saved or assigned back
                                            ' afterwards.
                                            udtVendor.Name = udtBook.Source

                                            ' City, State and Telephone below are read from
                                            ' udtVendor after this call.
                                            LoadVendorRecord()

                                            ' Red separates the vendor section from the book
                                            ' details. The image section uses the red border image
                                            ' too.
                                            sBorderImage = sRedBorderLg

                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td colspan=""3"">" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "<div><img src=" & """" & sBorderImage & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td colspan=""3"">" & vbCrLf
                                            sBodyText += "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
                                            sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textLabel300"">" & "Name:" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            ' The vendor name printed is udtBook.Source, not a
                                            ' value taken from udtVendor.
                                            sBodyText += "<div class=""textData400"">" & udtBook.Source & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textLabel300"">" & "Location:" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            ' City and State are joined by a non-breaking space.
                                            ' If both are empty, the cell holds only that space.
                                            sBodyText += "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textLabel300"">" & "Telephone:" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "</tr>" & vbCrLf
                                        End If

                                        ' Closes the record table whether or not any detail, text
                                        ' or vendor rows were added.
                                        sBodyText += "</table>"

                                        ' This outer test checks only the image names, not the
                                        ' image settings. A record with image names but every
                                        ' image setting off still gets an empty image table.
                                        If udtBook.Image1 <> "" Or
                                    udtBook.Image2 <> "" Or
                                    udtBook.Image3 <> "" Or
                                    udtBook.Image4 <> "" Then

                                            sBodyText += "<table>"

                                            ' sImagePath, read just below to build each file path,
                                            ' is used right after this call. The call is made only
                                            ' for records that name at least one image.
                                            GetReportsFilePath("Book", sReportPath, sImagePath)

                                            ' Images print in two rows of pairs, 1 with 2 and 3
                                            ' with 4. A pair's block is written when either member
                                            ' is named and enabled.
                                            If (udtBook.Image1 <> "" And udtBookSettings.Image1) Or
                                    (udtBook.Image2 <> "" And udtBookSettings.Image2) Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td colspan=""5"">" & vbCrLf
                                                sBodyText += "<div>&nbsp;</div>"
                                                sBodyText += "<div><img src=" & """" & sRedBorderLg & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                                sBodyText += "<div>&nbsp;</div>"
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td colspan=""3"">" & vbCrLf
                                                sBodyText += "<div class=""textTabs"" colspan=""3"">Images</div>" & vbCrLf
                                                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                ' "Front Image" is written whenever this block runs.
                                                ' That includes the case where only Image2
                                                ' qualified, which leaves a label with no picture
                                                ' under it.
                                                sBodyText += "<div class=""textImage"">Front Image</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                ' The "Back Image" label appears whenever Image2 has
                                                ' a name and its setting is on, even if that file is
                                                ' missing and no picture follows it.
                                                If udtBook.Image2 <> "" And udtBookSettings.Image2 Then
                                                    sBodyText += "<td>" & vbCrLf
                                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    sBodyText += "<td>" & vbCrLf
                                                    sBodyText += "<div class=""textImage"">Back Image</div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                End If

                                                ' Each image prints when its own setting is on and
                                                ' its file exists.
                                                sImageName = sImagePath & udtBook.Image1
                                                ' AndAlso skips the disk check when the setting is
                                                ' off. A named file that is missing is left out
                                                ' quietly, with no placeholder.
                                                If udtBookSettings.Image1 AndAlso System.IO.File.Exists(sImageName) Then
                                                    ' The bitmap is opened only to read its pixel size,
                                                    ' which fills the width and height attributes. The
                                                    ' src attribute keeps the original path with its
                                                    ' backslashes.
                                                    Dim myBitmap = New System.Drawing.Bitmap(sImageName.Replace("\", "/"))

                                                    sBodyText += "<tr>" & vbCrLf
                                                    sBodyText += "<td align=" & """center""" & ">" & vbCrLf
                                                    sBodyText += "<div><img src=" & """" & sImageName & """class=" & """center""" & " width=" & """" & myBitmap.Width & """" & " height=" & """" & myBitmap.Height & """" & " /></div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    ' Disposing the bitmap releases its hold on the
                                                    ' image file as soon as the size has been read.
                                                    myBitmap.Dispose()
                                                End If

                                                ' Image2 goes in the third column, after an empty
                                                ' spacer cell. This matches the label row's label,
                                                ' spacer, label layout.
                                                sImageName = sImagePath & udtBook.Image2
                                                If udtBookSettings.Image2 AndAlso System.IO.File.Exists(sImageName) Then
                                                    Dim myBitmap = New System.Drawing.Bitmap(sImageName.Replace("\", "/"))

                                                    sBodyText += "<td>" & vbCrLf
                                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    sBodyText += "<td align=" & """center""" & ">" & vbCrLf
                                                    sBodyText += "<div><img src=" & """" & sImageName & """class=" & """center""" & " width=" & """" & myBitmap.Width & """" & " height=" & """" & myBitmap.Height & """" & " /></div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    myBitmap.Dispose()
                                                End If

                                                ' Ends the row shared by the pictures of the first
                                                ' pair.
                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            ' The second pair repeats the first pair's layout,
                                            ' with a red separator. Both images are labelled just
                                            ' "Image".
                                            If (udtBook.Image3 <> "" And udtBookSettings.Image3) Or
                                        (udtBook.Image4 <> "" And udtBookSettings.Image4) Then
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td colspan=""5"">" & vbCrLf
                                                sBodyText += "<div>&nbsp;</div>"
                                                sBodyText += "<div><img src=" & """" & sRedBorderLg & """class=" & """center""" & "alt=" & """"""" /></div>" & vbCrLf
                                                sBodyText += "<div>&nbsp;</div>"
                                                sBodyText += "</td>" & vbCrLf
                                                sBodyText += "</tr>" & vbCrLf
                                                sBodyText += "<tr>" & vbCrLf
                                                sBodyText += "<td>" & vbCrLf
                                                sBodyText += "<div class=""textImage"">Image</div>" & vbCrLf
                                                sBodyText += "</td>" & vbCrLf
                                                If udtBook.Image4 <> "" And udtBookSettings.Image4 Then
                                                    sBodyText += "<td>" & vbCrLf
                                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    sBodyText += "<td>" & vbCrLf
                                                    sBodyText += "<div class=""textImage"">Image</div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                End If

                                                ' Image3 has the same rule as Image1: it prints only
                                                ' when its setting is on and the file exists.
                                                sImageName = sImagePath & udtBook.Image3
                                                If udtBookSettings.Image3 AndAlso System.IO.File.Exists(sImageName) Then
                                                    Dim myBitmap = New System.Drawing.Bitmap(sImageName.Replace("\", "/"))

                                                    sBodyText += "<tr>" & vbCrLf
                                                    sBodyText += "<td align=" & """center""" & ">" & vbCrLf
                                                    sBodyText += "<div><img src=" & """" & sImageName & """class=" & """center""" & " width=" & """" & myBitmap.Width & """" & " height=" & """" & myBitmap.Height & """" & " /></div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    myBitmap.Dispose()
                                                End If

                                                sImageName = sImagePath & udtBook.Image4

                                                ' Image4 goes in the third column after a spacer, as
                                                ' Image2 does in the first pair.
                                                If udtBookSettings.Image4 AndAlso System.IO.File.Exists(sImageName) Then
                                                    Dim myBitmap = New System.Drawing.Bitmap(sImageName.Replace("\", "/"))

                                                    sBodyText += "<td>" & vbCrLf
                                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    sBodyText += "<td align=" & """center""" & ">" & vbCrLf
                                                    sBodyText += "<div><img src=" & """" & sImageName & """class=" & """center""" & " width=" & """" & myBitmap.Width & """" & " height=" & """" & myBitmap.Height & """" & " /></div>" & vbCrLf
                                                    sBodyText += "</td>" & vbCrLf
                                                    myBitmap.Dispose()
                                                End If

                                                sBodyText += "</tr>" & vbCrLf
                                            End If

                                            ' Closes the image table, whether or not any picture
                                            ' was actually found on disk.
                                            sBodyText += "</table>"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' This runs for every row, whether or not it passed the filters. It keeps iRowCount in
            ' step with the For Each position used to re-fetch the row.
            iRowCount = iRowCount + 1
        Next
        ' Runs after every row has been handled, so the value taken at the start is put back into
        ' udtBook.
        udtBook = udtOpenBook

        sBodyText += "</body>" & vbCrLf
        sBodyText += "</html>" & vbCrLf

        ' Passing False for append makes StreamWriter overwrite any existing file at sHTMLName.
        ' Its default UTF-8 encoding agrees with the charset named in the page head.
        Dim myWriter As New System.IO.StreamWriter(sHTMLName, False)

        ' Using disposes the writer at the end of the block. That flushes the buffered text and
        ' closes the file, even if WriteLine throws.
        Using myWriter
            Dim strContent As String
            strContent = sBodyText
            ' The whole page goes out in one call. WriteLine adds one more line break after the
            ' closing html tag.
            myWriter.WriteLine(strContent)
        End Using

    End Sub

#End Region

End Module
