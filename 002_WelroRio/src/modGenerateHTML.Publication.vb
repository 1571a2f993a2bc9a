' Builds one HTML page for the publication record currently held in udtBook, or a label-only blank
' form for it, and writes the page to the file path the caller passes in. Both subs append markup
' to the module-level string sBodyText and then write the whole string out in one step. The filled
' version shows a label/value row only when the field has text and its flag in udtBookSettings is
' on. It then adds a vendor section filled in through LoadVendorRecord, and an image table whose
' width and height come from opening each image file. Both subs also read the shared sCSS and
' border image paths and reassign sBorderImage, so udtBook and udtBookSettings must be filled
' before PrintBookRecordHTML is called.
Imports System.IO

Partial Module modGenerateHTML

    ''' <summary>
    ''' Produces the filled record page in four stages: header, field rows, the optional vendor
    ''' rows, then an optional second table of images. The first three stages share one table, which
    ''' is closed before the image table opens. The page is written to sHTMLName only after the
    ''' whole string is built, so the file is not touched until every section has been appended.
    ''' </summary>
    Friend Sub PrintBookRecordHTML(ByVal sHTMLName As String)
        Dim sImageTitle As String
        Dim iBody As Integer = 0

        ' sBodyText is module-level and every later line appends to it with +=, so it must be
        ' emptied first. Without this, markup left from an earlier page would end up at the top of
        ' this one.
        sBodyText = ""

        sBodyText += "<!doctype html>" & vbNewLine
        sBodyText += "<html>" & vbNewLine
        sBodyText += "<head>" & vbNewLine
        ' The record name is placed in the browser title and again in the visible header below,
        ' with no change to its text.
        sBodyText += "<title>Publication Record: " & udtBook.Name & "</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbNewLine
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbNewLine
        sBodyText += "</head>" & vbNewLine
        sBodyText += "<body>" & vbNewLine
        ' sBorderImage is shared module state: it holds the blue border here and is reassigned to
        ' the red border if the vendor section is written. After this sub returns, it therefore
        ' holds whichever of the two was set last.
        sBorderImage = sBlueBorderLg
        sBodyText += "<table>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div class=""textHeader"">Publication Record: " & udtBook.Name & "</div>" & vbNewLine
        sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        ' The outer test is true if any one of the twelve field flags is on. Each inner test
        ' checks its own flag again, so turning every flag off skips all twelve rows. Description
        ' and Notes sit outside this block and can still print.
        If (udtBookSettings.Name2 Or udtBookSettings.Category Or udtBookSettings.Authors Or udtBookSettings.Publisher _
                Or udtBookSettings.Subject Or udtBookSettings.Format Or udtBookSettings.PubDate _
                Or udtBookSettings.Cost Or udtBookSettings.ISBN Or udtBookSettings.Loaned _
                Or udtBookSettings.Storage Or udtBookSettings.Source) Then
            ' Each field row needs both a non-empty value and its flag. For example, Name2 = ""
            ' with the flag True gives no row, and Name2 = "Vol. 2" with the flag False gives no
            ' row either. VB's And evaluates both sides here, which is harmless because both are
            ' plain values.
            If (udtBook.Name2 <> "" And udtBookSettings.Name2) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Title:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Name2 & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Same two-part test as the title row. Each value goes into the textData400 cell
            ' exactly as stored.
            If (udtBook.Category <> "" And udtBookSettings.Category) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Category:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Category & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Authors is printed as one string, so any separators between names come from the
            ' stored value itself.
            If (udtBook.Authors <> "" And udtBookSettings.Authors) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Authors:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Authors & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Publisher row; like every row in this block, it is simply left out when its value is
            ' empty.
            If (udtBook.Publisher <> "" And udtBookSettings.Publisher) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Publisher:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Publisher & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Subject row, following the same value-and-flag rule.
            If (udtBook.Subject <> "" And udtBookSettings.Subject) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Subject:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Subject & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Format row, following the same value-and-flag rule.
            If (udtBook.Format <> "" And udtBookSettings.Format) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Format:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Format & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' PubDate is compared and printed as a string, so whatever text was stored appears
            ' under the Date/Issue label without any date formatting.
            If (udtBook.PubDate <> "" And udtBookSettings.PubDate) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Date/Issue:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.PubDate & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Cost is also treated as text, so no currency formatting is applied here.
            If (udtBook.Cost <> "" And udtBookSettings.Cost) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Cost:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Cost & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' ISBN is printed as stored, with no check of its digits or its form.
            If (udtBook.ISBN <> "" And udtBookSettings.ISBN) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">ISBN:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.ISBN & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' The Loaned value appears under the label Loaned To.
            If (udtBook.Loaned <> "" And udtBookSettings.Loaned) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Loaned To:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Loaned & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' Storage row, following the same value-and-flag rule.
            If (udtBook.Storage <> "" And udtBookSettings.Storage) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Storage:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Storage & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If

            ' This same condition also decides below whether the Vendor Details section is
            ' written, so hiding Source hides the vendor section as well.
            If (udtBook.Source <> "" And udtBookSettings.Source) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Source:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtBook.Source & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
        End If
        ' Description gets its own gray separator row spanning three columns, and its text cell
        ' adds textJustify for long text. It is checked only against its own flag, whatever the
        ' state of the twelve field flags.
        If (udtBook.Description <> "" And udtBookSettings.Description) Then
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sGrayBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Description:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textData400 textJustify"">" & udtBook.Description & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If
        ' Notes uses the same separator-and-justified layout as Description and is tested on its
        ' own, so either one can appear without the other.
        If (udtBook.Notes <> "" And udtBookSettings.Notes) Then
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sGrayBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Notes:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textData400 textJustify"">" & udtBook.Notes & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        '   VENDOR DETAILS
        If (udtBook.Source <> "" And udtBookSettings.Source) Then
            ' The source name is copied into udtVendor.Name before LoadVendorRecord runs. The
            ' City, State and Telephone rows below read udtVendor after that call, so this order
            ' must be kept.
            udtVendor.Name = udtBook.Source
            LoadVendorRecord()
            ' The vendor section uses the red border, in contrast to the blue header border.
            sBorderImage = sRedBorderLg
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Name:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' The Name cell prints udtBook.Source, not a field read back from udtVendor.
            sBodyText += "<div class=""textData400"">" & udtBook.Source & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Location:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' City and State are joined by a non-breaking space. If both are empty, the cell holds
            ' only that space.
            sBodyText += "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Telephone:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        ' Closes the field table. Images go into a separate table so their column layout does not
        ' affect the label/value columns.
        sBodyText += "</table>"
        ' This outer test checks only whether any image name is set, not the flags. If names exist
        ' but all four flags are off, an empty table pair is still written.
        If udtBook.Image1 <> "" Or udtBook.Image2 <> "" Or udtBook.Image3 <> "" Or udtBook.Image4 <> "" Then
            '   IMAGE BLOCK
            sBodyText += "<table>"
            ' Every image file name below is prefixed with sImagePath, which is read after this
            ' call.
            GetReportsFilePath("Book", sReportPath, sImagePath)
            '   FRONT & BACK
            If (udtBook.Image1 <> "" And udtBookSettings.Image1) Or
                    (udtBook.Image2 <> "" And udtBookSettings.Image2) Then
                ' Runs when the front or back image is both named and enabled. It writes a red
                ' separator, an Images heading and a caption row that always includes Front Image.
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td colspan=""5"">" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td colspan=""3"">" & vbNewLine
                sBodyText += "<div class=""textTabs"" colspan=""3"">Images</div>" & vbNewLine
                sBodyText += "<div>&nbsp;</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textImage"">Front Image</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                ' The Back Image caption, with a spacer cell before it, is added only when Image2
                ' is named and enabled, so that it sits above the second image cell.
                If udtBook.Image2 <> "" And udtBookSettings.Image2 Then
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div class=""textImage"">Back Image</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                End If
                ' The path is built even when Image1 is empty. In that case it equals sImagePath
                ' alone, and File.Exists returns False for a directory, so no image cell is
                ' written.
                sImageName = sImagePath & udtBook.Image1
                ' AndAlso skips the disk check when the flag is off. A missing file is skipped
                ' without an error, which leaves that cell out of the row.
                If udtBookSettings.Image1 AndAlso File.Exists(sImageName) Then
                    ' The bitmap is opened only to read its pixel width and height for the img
                    ' tag. Backslashes are turned into forward slashes for loading, but the src
                    ' attribute keeps the original sImageName.
                    Dim oImage As New Bitmap(sImageName.Replace("\", "/"))
                    sBodyText += "<tr>" & vbNewLine
                    sBodyText += "<td align=""center"">" & vbNewLine
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage.Width & """ height=""" & oImage.Height & """ /></div>" & vbNewLine
                    ' Disposing right after reading the size releases the image file before the
                    ' next image is opened.
                    oImage.Dispose()
                    sBodyText += "</td>" & vbNewLine
                End If
                ' The back image is preceded by a spacer cell so that it lines up under the Back
                ' Image caption written above.
                sImageName = sImagePath & udtBook.Image2
                If udtBookSettings.Image2 AndAlso File.Exists(sImageName) Then
                    Dim oImage As New Bitmap(sImageName.Replace("\", "/"))
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                    sBodyText += "<td align=""center"">" & vbNewLine
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage.Width & """ height=""" & oImage.Height & """ /></div>" & vbNewLine
                    oImage.Dispose()
                    sBodyText += "</td>" & vbNewLine
                End If
                ' Closes the image row, whether zero, one or two image cells were written.
                sBodyText += "</tr>" & vbNewLine
            End If
            '   OTHER IMAGES
            If (udtBook.Image3 <> "" And udtBookSettings.Image3) Or
                    (udtBook.Image4 <> "" And udtBookSettings.Image4) Then
                ' Runs when Image3 or Image4 is named and enabled, and repeats the front/back
                ' layout with generic Image captions.
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td colspan=""5"">" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textImage"">Image</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                ' The second caption and its spacer appear only when Image4 is named and enabled,
                ' matching the cell added for it below.
                If udtBook.Image4 <> "" And udtBookSettings.Image4 Then
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div class=""textImage"">Image</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                End If
                ' As with Image1, an empty Image3 leaves only the directory path, which
                ' File.Exists rejects.
                sImageName = sImagePath & udtBook.Image3
                If udtBookSettings.Image3 AndAlso File.Exists(sImageName) Then
                    Dim oImage As New Bitmap(sImageName.Replace("\", "/"))
                    sBodyText += "<tr>" & vbNewLine
                    sBodyText += "<td align=""center"">" & vbNewLine
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage.Width & """ height=""" & oImage.Height & """ /></div>" & vbNewLine
                    oImage.Dispose()
                    sBodyText += "</td>" & vbNewLine
                End If
                ' Image4 follows the same spacer-then-image pattern as Image2, so it sits in the
                ' third column.
                sImageName = sImagePath & udtBook.Image4
                If udtBookSettings.Image4 AndAlso File.Exists(sImageName) Then
                    Dim oImage As New Bitmap(sImageName.Replace("\", "/"))
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                    sBodyText += "<td align=""center"">" & vbNewLine
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage.Width & """ height=""" & oImage.Height & """ /></div>" & vbNewLine
                    oImage.Dispose()
                    sBodyText += "</td>" & vbNewLine
                End If
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Closes the image table opened above. It is reached only when at least one image name
            ' was non-empty.
            sBodyText += "</table>"
        End If

        sBodyText += "</body>" & vbNewLine
        sBodyText += "</html>" & vbNewLine

        ' StreamWriter with append False creates the file or overwrites it, and writes UTF-8
        ' without a byte-order mark, which matches the charset meta tag. Using closes the file
        ' even if the write throws.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Produces the empty form of the record page. Every label is written with no conditions, no
    ''' values and no images, and udtBook, udtBookSettings and LoadVendorRecord are not used. It
    ''' still depends on the shared sCSS and border image paths, and it rebuilds sBodyText from
    ''' scratch.
    ''' </summary>
    Friend Sub PrintBlankBookRecordHTML(ByVal sHTMLName As String)
        ' Cleared for the same reason as in PrintBookRecordHTML: every following line appends to
        ' this shared string.
        sBodyText = ""

        sBodyText += "<!doctype html>" & vbNewLine
        sBodyText += "<html>" & vbNewLine
        sBodyText += "<head>" & vbNewLine
        ' The title carries no record name, because no record data is read here.
        sBodyText += "<title>Publication Record</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbNewLine
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbNewLine
        sBodyText += "</head>" & vbNewLine
        sBodyText += "<body>" & vbNewLine
        ' Uses the same blue header border as the filled page, so the two layouts match.
        sBorderImage = sBlueBorderLg
        sBodyText += "<table>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div class=""textHeader"">Publication Record</div>" & vbNewLine
        sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'title
        sBodyText += "<tr>" & vbNewLine
        ' Most blank rows contain only a label cell, with no data cell for a value.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Title:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'category
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Category:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'authors
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Authors:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'publishers
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Publisher:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'subject
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Subject:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'format
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Format:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'date
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Date/Issue:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'cost
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Cost:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'isbn
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">ISBN:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        ' ISBN is the only blank row that also has an empty textData400 cell.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textData400""></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        'loaned
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Loaned To:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'Storage
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Storage:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        'source
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Source:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        '   DESCRIPTION
        sBodyText += "<tr>" & vbNewLine
        ' The gray separators before Description and Notes are always written here, whereas the
        ' filled page writes them only when the matching text is shown.
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "<div><img src=""" & sGrayBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Description:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        '   NOTES
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "<div><img src=""" & sGrayBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Notes:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        '   VENDOR DETAILS
        sBorderImage = sRedBorderLg
        ' The Vendor Details section is always included in the blank form, with labels only and no
        ' vendor lookup.
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbNewLine
        sBodyText += "<div>&nbsp;</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Name:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Location:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=""textLabel300"">Telephone:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        ' The blank form ends after the single table and has no image table.
        sBodyText += "</table>"
        sBodyText += "</body>" & vbNewLine
        sBodyText += "</html>" & vbNewLine

        ' The file at sHTMLName is overwritten in the same way as by the filled record page.
        Using outfile As New StreamWriter(sHTMLName, False)
            outfile.WriteLine(sBodyText)
        End Using

    End Sub
End Module
