' Builds HTML report pages for an embroidery record by appending markup to the module-level string
' sBodyText, then writing that string to the file the caller names. PrintEmbroideryRecordHTML
' fills rows from udtEmbroidery. Each field shows only when its udtEmbroiderySettings flag is on
' and, for most fields, its value is non-empty. It then adds vendor, color palette and image
' sections whose data comes through LoadVendorRecord, LoadColorRecord and GetReportsFilePath.
' PrintBlankEmbroideryRecordHTML emits the same labels with no values, as a fill-in form. Both
' reset and reuse the shared sBodyText and sBorderImage, so two calls interleaved on different
' threads would mix their output.
Imports System.Drawing
Imports System.IO

Partial Module modGenerateHTML

#Region "HTML -- Embroidery Record"
    ''' <summary>
    ''' Writes the full record report to sHTMLName, replacing any existing file. Sections are
    ''' appended in a fixed order: header, details, colors, description, notes, vendor, palette,
    ''' images. Each later section is added only when its own data and flag allow it, so a record
    ''' with every flag off yields little more than the header and closing tags.
    ''' </summary>
    Friend Sub PrintEmbroideryRecordHTML(sHTMLName As String)

        ' Create a StreamWriter to generate an HTML report

        Dim sw As StreamWriter
        ' i is reused, first to hold the capped palette column count and then as the loop index
        ' for all four palette loops.
        Dim i As Integer = 0
        Dim h As String

        ' Clearing the shared buffer first keeps text left by an earlier report, from this method
        ' or the blank-record one, out of this file.
        sBodyText = ""

        '*** Do the HTML Header info

        sBodyText &= "<!doctype html>" & vbCrLf _
                     & "<html>" & vbCrLf _
                     & "<head>" & vbCrLf _
                     & "<title>Embroidery Record: " & udtEmbroidery.Name & "</title>" _
                     & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf _
                     & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf _
                     & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf _
                     & "</head>" & vbCrLf _
                     & "<body>" & vbCrLf

        ' sBorderImage is module state; it is set blue here for the header divider and set to the
        ' red border again before the vendor section.
        sBorderImage = sBlueBorderLg

        ' The header table is opened here and stays open; the detail, color, description and notes
        ' rows below all go into it, and it is closed only after the notes row.
        sBodyText &= "<table>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div class=""textHeader"">Embroidery Record: " & udtEmbroidery.Name & "</div>" & vbCrLf _
                     & "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf

        '*** Load up the embroidery details
        If udtEmbroiderySettings.Category = True Or udtEmbroiderySettings.Company = True Or
                udtEmbroiderySettings.Artist = True Or udtEmbroiderySettings.Source = True Or
                udtEmbroiderySettings.Dimensions = True Or udtEmbroiderySettings.StitchCount = True Or
                udtEmbroiderySettings.Formats = True Then

            ' The heading appears when at least one of the seven flags in the test is on, even if
            ' every matching value turns out empty, in which case it stands alone. ColorFamily is
            ' not in that test, so its row can only appear when one of the other flags is set too.
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td colspan=""3"">" & vbCrLf _
                         & "<div class=""textTabs"" colspan=""3"">Embroidery Details</div>" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

            ' Each row in this block needs both a non-empty value and its flag; for example
            ' Category "Floral" with the flag off gives no row, and Category "" with the flag on
            ' gives no row either.
            If udtEmbroidery.Category <> "" And udtEmbroiderySettings.Category = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Category:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.Category & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            ' Unlike its neighbours, this row checks only the flag, so an empty ColorFamily still
            ' prints its label beside a blank data cell.
            If udtEmbroiderySettings.ColorFamily = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Color Family:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.ColorFamily & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            If udtEmbroidery.Company <> "" And udtEmbroiderySettings.Company = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Company:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.Company & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            If udtEmbroidery.Artist <> "" And udtEmbroiderySettings.Artist = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Artist:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.Artist & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            ' Source also serves as the vendor lookup key; the same test is repeated below to
            ' decide whether the vendor section is built at all.
            If udtEmbroidery.Source <> "" And udtEmbroiderySettings.Source = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Source:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.Source & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            If udtEmbroidery.Dimensions <> "" And udtEmbroiderySettings.Dimensions = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Dimensions:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.Dimensions & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            If udtEmbroidery.StitchCount <> "" And udtEmbroiderySettings.StitchCount = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Stitch Count:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.StitchCount & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

            If udtEmbroidery.Formats <> "" And udtEmbroiderySettings.Formats = True Then
                sBodyText &= "<tr>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textLabel300"">Formats:</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textData400"">" & udtEmbroidery.Formats & "</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf
            End If

        End If

        '********************************************************************************************************************

        If udtEmbroidery.Colors <> "" And udtEmbroiderySettings.Colors = True Then
            ' Colors, Color Stops, Description and Notes sit outside the details test, so they can
            ' appear even when the Embroidery Details heading was skipped.
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Colors:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400"">" & udtEmbroidery.Colors & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

        End If

        '********************************************************************************************************************

        If udtEmbroidery.ColorStops <> "" And udtEmbroiderySettings.ColorStops = True Then
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Color Stops:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400"">" & udtEmbroidery.ColorStops & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

        End If

        '********************************************************************************************************************

        If udtEmbroidery.Description <> "" And udtEmbroiderySettings.Description = True Then
            ' Description and Notes each get their own gray divider row, emitted only together
            ' with the text it separates, so no divider is left dangling when the field is hidden.
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td colspan=""3"">" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "<div><img src=""" & sGrayBorderLg & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf
            ' textJustify is added only for the two long free-text fields, Description and Notes.
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Description:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400 textJustify"">" & udtEmbroidery.Description & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

        End If

        '********************************************************************************************************************

        If udtEmbroidery.Notes <> "" And udtEmbroiderySettings.Notes = True Then
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td colspan=""3"">" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "<div><img src=""" & sGrayBorderLg & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Notes:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400 textJustify"">" & udtEmbroidery.Notes & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

        End If

        ' Closes the table opened with the header; everything after this goes into tables of its
        ' own.
        sBodyText &= "</table>" & vbCrLf

        '********************************************************************************************************************

        '*** Load up the Vendor record if there is one

        If udtEmbroidery.Source <> "" And udtEmbroiderySettings.Source = True Then
            ' The vendor section is driven by the same Source test as the Source row above, so it
            ' appears exactly when that row does.
            sBodyText &= "<table>" & vbCrLf

            ' Name is set before the call, and City, State and Telephone are read only after it,
            ' so the vendor rows show whatever LoadVendorRecord leaves in udtVendor for this key.
            udtVendor.Name = udtEmbroidery.Source
            LoadVendorRecord()

            sBorderImage = sRedBorderLg

            ' The Name row prints udtEmbroidery.Source rather than a udtVendor field, so it shows
            ' the source text even if the lookup fills in nothing. City and State are joined by a
            ' non-breaking space, so an empty pair still renders as one blank-looking cell.
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td colspan=""3"">" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf _
                         & "<tr>" & vbCrLf _
                         & "<td colspan=""3"">" & vbCrLf _
                         & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf _
                         & "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Name:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400"">" & udtEmbroidery.Source & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf _
                         & "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Location:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf _
                         & "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

        End If

        sBodyText &= "</table>"

        '*** Load up the Color Palette record if it needs it

        If udtEmbroidery.ColorName <> "" And udtEmbroiderySettings.ColorPalette = True Then

            sBodyText &= "<table>" & vbCrLf

            ' udtColor.Name is the lookup key; NumColors, ColorCode, ColorName and Color, read
            ' below, are whatever LoadColorRecord leaves in udtColor for it.
            udtColor.Name = udtEmbroidery.ColorName

            LoadColorRecord()

            sBodyText &= "<table>"
            ' The palette rows use colspan 5 because the swatches are laid out five to a row.
            sBodyText &= "<tr>" & vbCrLf _
                     & "<td colspan=""5"">" & vbCrLf _
                     & "<div>&nbsp;</div>" _
                     & "<div><img src=""" & sGreenBorderLg & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                     & "<div>&nbsp;</div>" _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td colspan=""5"">" & vbCrLf _
                     & "<div class=""textTabs"" colspan=""5"">Color Palette</div>" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf

            Dim dColorSize As Double

            ' Caps the divisor at five. NumColors 8 gives i = 5 and dColorSize = 100, while
            ' NumColors 3 gives 500 / 3, about 166.67. With NumColors 0, the / operator works in
            ' Double, so the result is Infinity and no error is raised.
            If udtColor.NumColors > 5 Then
                i = 5
            Else
                i = udtColor.NumColors
            End If
            dColorSize = 500 / i

            sBodyText &= "<tr>" & vbCrLf

            ' The first name row and swatch row always cover indices 0 to 4, one cell per index,
            ' whatever NumColors holds.
            For i = 0 To 4
                sBodyText &= "<td class=""text175""><div>" & udtColor.ColorCode(i) & " " & udtColor.ColorName(i) & "</div>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "</td>" & vbCrLf
            Next i

            sBodyText &= "</tr>" & vbCrLf
            sBodyText &= "<tr>" & vbCrLf

            For i = 0 To 4
                ' ColorTranslator.ToHtml gives a color name for known colors and a #RRGGBB string
                ' otherwise; both forms are placed straight into the bgcolor attribute.
                Dim sHex As String = ColorTranslator.ToHtml(udtColor.Color(i))
                sBodyText &= "<td class=""textColors"" bgcolor=""" & sHex & """>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "</td>" & vbCrLf
            Next i

            sBodyText &= "</tr>" & vbCrLf
            ' The second pair of rows holds indices 5 up to NumColors - 1. With NumColors 8 that
            ' is indices 5, 6 and 7; with NumColors of 5 or fewer these loops run zero times and
            ' both rows stay empty.
            sBodyText &= "<tr align=""center"">" & vbCrLf

            For i = 5 To udtColor.NumColors - 1
                sBodyText &= "<td class=""text175"">" & vbCrLf _
                             & "<div>" & udtColor.ColorCode(i) & " " & udtColor.ColorName(i) & "</div>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "</td>" & vbCrLf
            Next i


            sBodyText &= "</tr>" & vbCrLf
            sBodyText &= "<tr>" & vbCrLf

            For i = 5 To udtColor.NumColors - 1
                Dim sHex As String = ColorTranslator.ToHtml(udtColor.Color(i))
                sBodyText &= "<td class=""textColors"" bgcolor=""" & sHex & """>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "</td>" & vbCrLf
            Next

            ' Closes the last swatch row and the palette table in one step.
            sBodyText &= "</tr>" & vbCrLf _
                                    & "</table>" & vbCrLf

        End If

        '*** Load up the embroidery images

        If (udtEmbroidery.Image1 <> "" And udtEmbroiderySettings.Image1 = True) Or
                (udtEmbroidery.Image2 <> "" And udtEmbroiderySettings.Image2 = True) Then

            ' sImagePath is read just below as the prefix for both image file names, so this call
            ' has to come before sImageName is built.
            GetReportsFilePath("Embroidery", sReportPath, sImagePath)

            sBodyText &= "<table>" & vbCrLf
            ' The images section reuses the red divider and opens its own table, so it does not
            ' depend on which earlier tables were written.
            sBodyText &= "<tr>" & vbCrLf _
                             & "<td colspan=""5"">" & vbCrLf _
                             & "<div>&nbsp;</div>" _
                             & "<div><img src=""" & sRedBorderLg & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                             & "<div>&nbsp;</div>" _
                             & "</td>" & vbCrLf _
                             & "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf _
                         & "<td colspan=""3"">" & vbCrLf _
                         & "<div class=""textTabs"" colspan=""3"">Images</div>" & vbCrLf _
                         & "<div>&nbsp;</div>" & vbCrLf _
                         & "</td>" & vbCrLf _
                         & "</tr>" & vbCrLf

            ' The Front Image label is written whenever the section runs, even if only Image2
            ' qualified for it.
            sBodyText &= "<tr>" & vbCrLf _
                         & "<td>" & vbCrLf _
                         & "<div class=""textImage"">Front Image</div>" & vbCrLf _
                         & "</td>" & vbCrLf
            ' The Back Image label needs Image2 to be non-empty and its settings flag on. It does
            ' not check whether the file exists, so the label can appear without an
            ' image under it.
            If udtEmbroidery.Image2 <> "" And udtEmbroiderySettings.Image2 Then
                sBodyText &= "<td>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td>" & vbCrLf _
                             & "<div class=""textImage"">Back Image</div>" & vbCrLf _
                             & "</td>" & vbCrLf
            End If

            ' If the front image file does not exist or its flag is off, its cell is skipped along
            ' with the "<tr>" that opens the image row. The back image cell then follows straight
            ' after the label row.
            sImageName = sImagePath & udtEmbroidery.Image1

            ' AndAlso short-circuits, so File.Exists is consulted only when the flag is on. A
            ' non-empty Image1 whose file is missing produces no image cell.
            If udtEmbroiderySettings.Image1 AndAlso File.Exists(sImageName) Then

                ' The bitmap is opened only to read its pixel Width and Height for the img
                ' attributes. It is disposed right after, so the file is not held open while the
                ' rest of the report is built. Backslashes become forward slashes for loading,
                ' while the src attribute keeps sImageName unchanged.
                Dim bmp As New Bitmap(sImageName.Replace("\", "/"))

                sBodyText &= "<tr>" & vbCrLf _
                             & "<td align=""center"">" & vbCrLf _
                             & "<div><img src=""" & sImageName & """class=""center"" width=""" _
                             & bmp.Width & """ height=""" & bmp.Height & """ /></div>" & vbCrLf _
                             & "</td>" & vbCrLf
                bmp.Dispose()

            End If

            ' sImageName is reused for the back image once the front image markup has been
            ' appended.
            sImageName = sImagePath & udtEmbroidery.Image2

            ' This checks the Image2 settings flag and that the file exists.
            If udtEmbroiderySettings.Image2 AndAlso File.Exists(sImageName) Then

                ' This follows the same measure-then-dispose pattern as the front image. The
                ' spacer cell written before the image puts it in the third column, under the Back
                ' Image label.
                Dim bmp As New Bitmap(sImageName.Replace("\", "/"))

                sBodyText &= "<td>" & vbCrLf _
                             & "<div>&nbsp;</div>" & vbCrLf _
                             & "</td>" & vbCrLf _
                             & "<td align=""center"">" & vbCrLf _
                             & "<div><img src=""" & sImageName & """class=""center"" width=""" _
                             & bmp.Width & """ height=""" & bmp.Height & """ /></div>" & vbCrLf _
                             & "</td>" & vbCrLf
                bmp.Dispose()

            End If

            ' Closes whichever row the image cells were appended to.
            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "</table>" & vbCrLf

        End If

        ' Closes the document; every section above has already been appended to sBodyText, so the
        ' whole page is written in one call below.
        sBodyText &= "</body>" & vbCrLf _
                     & "</html>" & vbCrLf

        ' Create a StreamWriter to generate an HTML report

        sw = New StreamWriter(sHTMLName, False)

        ' The Finally block disposes the writer, which flushes and closes the file even if
        ' WriteLine throws. The writer was opened with append False, so an existing file is
        ' replaced, and WriteLine adds one trailing line break after the markup.
        Try
            h = sBodyText
            sw.WriteLine(h)
        Finally
            sw.Dispose()
        End Try

    End Sub

#End Region

#Region "HTML -- Blank Embroidery Record"
    ''' <summary>
    ''' Produces the same layout as the filled report, but with labels only and no data cells, for
    ''' use as a blank form. It also has no record name in the title and no palette or image
    ''' sections, and it replaces any existing sHTMLName.
    ''' </summary>
    Friend Sub PrintBlankEmbroideryRecordHTML(sHTMLName As String)

        ' Build the HTML for a blank Embroidery record

        sBodyText = ""

        '*** Do the HTML Header info

        sBodyText &= "<!doctype html>" & vbCrLf _
                     & "<html>" & vbCrLf _
                     & "<head>" & vbCrLf _
                     & "<title>Embroidery Record</title>" _
                     & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf _
                     & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf _
                     & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf _
                     & "</head>" & vbCrLf _
                     & "<body>" & vbCrLf

        ' This sets the same shared border variable as the filled report: blue for the header
        ' here, then red before the vendor block.
        sBorderImage = sBlueBorderLg

        sBodyText &= "<table>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div class=""textHeader"">Embroidery Record</div>" & vbCrLf _
                     & "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf

        ' Each label row carries a single cell, so the data column is left empty for writing in by
        ' hand.
        sBodyText &= "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div class=""textTabs"" colspan=""3"">Embroidery Details</div>" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Category:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Color Family:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Company:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Artist:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Source:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Dimensions:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Stitch Count:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Formats:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Colors:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Color Stops:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf

        '********************************************************************************************************************

        sBodyText &= "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "<div><img src=""" & sGrayBorderLg & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Description:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf

        '********************************************************************************************************************

        sBodyText &= "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "<div><img src=""" & sGrayBorderLg & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Notes:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf

        '********************************************************************************************************************

        sBorderImage = sRedBorderLg

        ' This last append adds the vendor labels and also closes the table, body and html
        ' elements, so anything appended after it would fall outside the page.
        sBodyText &= "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " /></div>" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td colspan=""3"">" & vbCrLf _
                     & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf _
                     & "<div>&nbsp;</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Name:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Location:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "<tr>" & vbCrLf _
                     & "<td>" & vbCrLf _
                     & "<div class=""textLabel300"">Telephone:</div>" & vbCrLf _
                     & "</td>" & vbCrLf _
                     & "</tr>" & vbCrLf _
                     & "</table>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf
        ' File.WriteAllText creates or replaces the file and writes UTF-8 without a byte order
        ' mark, in line with the charset meta tag. It opens and closes the file itself, so no
        ' writer needs disposing here.
        File.WriteAllText(sHTMLName, sBodyText)

    End Sub
#End Region

End Module
