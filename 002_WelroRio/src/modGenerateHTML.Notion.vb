' Writes one notion record to disk as a standalone HTML report page. PrintNotionRecordHTML takes
' the record from the module-level udtNotion and the fields to show from udtNotionSettings. It
' builds the whole page in the shared string sBodyText and then writes it to the given path in one
' step. The optional sections are characteristics, vendor, purchase, colour palette and images,
' and each is gated by settings flags and sometimes by non-empty values. The vendor and palette
' sections first fill udtVendor or udtColor by name through LoadVendorRecord and LoadColorRecord
' before reading from them.
Imports System.IO

Partial Module modGenerateHTML

    ''' <summary>
    ''' Builds the report for the record currently held in udtNotion and saves it to sHTMLName,
    ''' replacing any file already there. udtNotion and udtNotionSettings must be filled before the
    ''' call, because the output path is the only thing passed in.
    ''' </summary>
    Friend Sub PrintNotionRecordHTML(ByVal sHTMLName As String)

        ' Number of palette entries placed in the first palette row; it stays 0 unless the Color
        ' Palette section runs.
        Dim iRows As Integer = 0

        'Initialize the text of the HTML document
        sBodyText = ""

        'Build the default HTML head and style
        sBodyText &= "<!doctype html>" & vbNewLine
        sBodyText &= "<html>" & vbNewLine
        sBodyText &= "<head>" & vbNewLine
        ' The record name appears twice, here in the browser title and again in the page heading,
        ' both taken straight from udtNotion.Name.
        sBodyText &= "<title>Notion Record: " & udtNotion.Name & "</title>"
        sBodyText &= "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbNewLine
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        ' The class names used throughout the page, such as textHeader, textLabel300, textData400,
        ' text175 and textColors, are resolved against the stylesheet linked here.
        sBodyText &= "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbNewLine
        sBodyText &= "</head>" & vbNewLine

        'Start the document body
        sBodyText &= "<body>" & vbNewLine

        ' sBorderImage holds the divider picture for the section being built. It is reassigned
        ' before the gold, red and gray dividers, while the palette and image sections use their
        ' border strings directly.
        sBorderImage = sBlueBorderLg

        'Build the Report Heading table
        sBodyText &= "<table>" & vbNewLine
        ' One table holds the heading and every detail section down to Purchase Details and is
        ' closed only after the purchase block. The palette and images each get their own table
        ' afterwards.
        sBodyText &= "<tr>" & vbNewLine
        ' Heading and section title rows use colspan=3 to run across the table, while each field
        ' row has two cells, label then value.
        sBodyText &= "<td colspan=""3"">" & vbNewLine
        sBodyText &= "<div class=""textHeader"">Notion Record: " & udtNotion.Name & "</div>" & vbNewLine
        sBodyText &= "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " />" & "</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        'Build the Notion Details table
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""3"">" & vbNewLine
        sBodyText &= "<div class=""textTabs"" colspan=""3"">Notion Details" & "</div>" & vbNewLine
        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' The first four detail rows depend only on their setting flag, so they print even when
        ' the value is empty. Description, Fibers, Colors and Care below also require a non-empty
        ' value.
        If udtNotionSettings.Construction Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Construction:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Construction & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        If udtNotionSettings.Type Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Type:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Type & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        If udtNotionSettings.ColorFamily Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Color Family:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.ColorFamily & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        If udtNotionSettings.Storage Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Storage:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Storage & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        ' VB's And does not short-circuit, so both the string comparison and the flag are
        ' evaluated every time; with Boolean operands the result matches AndAlso.
        If udtNotion.Description <> "" And udtNotionSettings.Description Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Description:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Description & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        If udtNotion.Fibers <> "" And udtNotionSettings.Fibers Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Fiber Content:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Fibers & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        If udtNotion.Colors <> "" And udtNotionSettings.Colors Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Colors:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Colors & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        If udtNotion.Care <> "" And udtNotionSettings.Care Then
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Care:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Care & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
        End If

        ' The Characteristics section appears when at least one of the four flags is on. For
        ' example, only Weight on gives the gold divider, the heading and one Weight row. The
        ' values themselves are not tested for emptiness.
        If udtNotionSettings.Width Or udtNotionSettings.Weight Or udtNotionSettings.Size Or udtNotionSettings.Length Then
            sBorderImage = sGoldBorderLg
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " />" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div class=""textTabs"" colspan=""3"">Notion Characteristics" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            If udtNotionSettings.Width Then
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textLabel300"">Width:" & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textData400"">" & udtNotion.Width & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine
            End If

            If udtNotionSettings.Weight Then
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textLabel300"">Weight:" & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textData400"">" & udtNotion.Weight & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine
            End If

            If udtNotionSettings.Size Then
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textLabel300"">Size:" & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textData400"">" & udtNotion.Size & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine
            End If

            If udtNotionSettings.Length Then
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textLabel300"">Length:" & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textData400"">" & udtNotion.Length & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine
            End If
        End If

        ' The vendor section needs a non-empty Source and its flag, and Source doubles as the
        ' vendor name used for the lookup.
        If udtNotion.Source <> "" And udtNotionSettings.Source Then

            ' The name is set before LoadVendorRecord is called, and the rows below read
            ' udtVendor.City, State and Telephone only after the call, so this order must be kept.
            ' The Name row prints udtNotion.Source itself, not a vendor field.
            udtVendor.Name = udtNotion.Source
            LoadVendorRecord()

            sBorderImage = sRedBorderLg
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " />" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div class=""textTabs"" colspan=""3"">Vendor Details" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Name:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Source & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Location:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            ' City and State are joined by a non-breaking space so they stay on one line; if both
            ' are empty only that space shows.
            sBodyText &= "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Telephone:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

        ' Only Quantity is tested for content. The Quantity Left, Price and Date Purchased rows
        ' print whenever this block runs, even when they are empty.
        If udtNotion.Quantity <> "" And udtNotionSettings.Quantity Then
            sBorderImage = sGrayBorderLg
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "<div><img src=""" & sBorderImage & """class=""center""alt=""""""" & " />" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div class=""textTabs"" colspan=""3"">Purchase Details" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Quantity:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            ' Units follows the quantity after a non-breaking space, so Quantity 3 with Units
            ' yards renders as 3&nbsp;yards.
            sBodyText &= "<div class=""textData400"">" & udtNotion.Quantity & "&nbsp;" & udtNotion.Units & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Quantity Left:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.QuantityLeft & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Price:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.Price & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textLabel300"">Date Purchased:" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textData400"">" & udtNotion.DatePurchased & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

        'End the Report Body table
        sBodyText &= "</table>"

        'Color Pallette
        If udtNotion.ColorName <> "" And udtNotionSettings.ColorPalette Then

            ' udtColor.Name is set before LoadColorRecord so the palette lookup uses the notion's
            ' colour name. NumColors, ColorCode, ColorName and Color are read from udtColor after
            ' the call.
            udtColor.Name = udtNotion.ColorName
            LoadColorRecord()

            ' The palette gets its own five-column table, separate from the report table closed
            ' just above it.
            sBodyText &= "<table>"
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""5"">" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "<div><img src=""" & sGreenBorderLg & """class=""center""alt=""""""" & " />" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""5"">" & vbNewLine
            sBodyText &= "<div class=""textTabs"" colspan=""5"">Color Palette" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            ' iRows caps the first row at five entries: NumColors 8 gives iRows 5, and NumColors 3
            ' gives 3.
            If udtColor.NumColors > 5 Then
                iRows = 5
            Else
                iRows = udtColor.NumColors
            End If

            ' Width share per column out of 500: iRows 5 gives 100 and iRows 4 gives 125. Because
            ' / yields a Double, an iRows of 0 gives Infinity rather than raising an exception.
            Dim sgColWidth As Double = 500 / iRows

            sBodyText &= "<tr>" & vbNewLine
            ' The first two palette rows cover indices 0 through 4. One row holds the
            ' code-and-name captions and the next holds the colour swatches in the same column
            ' order.
            For I As Integer = 0 To 4
                sBodyText &= "<td class=""text175""><div>" & udtColor.ColorCode(I) & " " & udtColor.ColorName(I) & "</div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
            Next I
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            For I As Integer = 0 To 4
                ' ColorTranslator.ToHtml returns the name of a known colour, and a #RRGGBB string
                ' otherwise. For example, an unnamed ARGB 255,255,128,0 gives #FF8000, and bgcolor
                ' accepts either form.
                Dim sHexColor As String = System.Drawing.ColorTranslator.ToHtml(udtColor.Color(I))
                sBodyText &= "<td class=""textColors"" bgcolor=""" & sHexColor & """>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
            Next I

            sBodyText &= "</tr>" & vbNewLine

            ' Entries from index 5 to NumColors - 1 form a second caption row and swatch row. With
            ' NumColors 5 or less these loops run zero times, so two empty rows are written.
            sBodyText &= "<tr align=""center"">" & vbNewLine
            For I As Integer = 5 To udtColor.NumColors - 1
                sBodyText &= "<td class=""text175"">" & vbNewLine
                sBodyText &= "<div>" & udtColor.ColorCode(I) & " " & udtColor.ColorName(I) & "</div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
            Next I
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            For I As Integer = 5 To udtColor.NumColors - 1
                Dim sHexColor As String = System.Drawing.ColorTranslator.ToHtml(udtColor.Color(I))
                sBodyText &= "<td class=""textColors"" bgcolor=""" & sHexColor & """>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
            Next I

            sBodyText &= "</tr>" & vbNewLine
            sBodyText &= "</table>" & vbNewLine

        End If

        ' And binds tighter than Or, so this reads (Image1 named And its flag on) Or (Image2 named
        ' And its flag on). One named, enabled image is enough to build the section.
        If udtNotion.Image1 <> "" And udtNotionSettings.Image1 Or udtNotion.Image2 <> "" And udtNotionSettings.Image2 Then

            'Get the current directory path and the Reports image path
            'and the current directory
            GetReportsFilePath("Notion", sReportPath, sImagePath)

            sBodyText &= "<table>" & vbNewLine
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""5"">" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>"
            ' The red border string is used directly here instead of going through sBorderImage.
            sBodyText &= "<div><img src=""" & sRedBorderLg & """class=""center""alt=""""""" & " />" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div class=""textTabs"" colspan=""3"">Images" & "</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            ' The caption row always starts with Front Image, even when only Image2 qualifies for
            ' the section.
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=""textImage"">Front Image" & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine

            ' The Back Image heading needs Image2 to be named and its display setting on.
            If udtNotion.Image2 <> "" And udtNotionSettings.Image2 Then
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=""textImage"">Back Image" & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
            End If

            'Also see if there are any images in the Notion images folder
            sImageName = sImagePath & udtNotion.Image1

            ' Both the flag and the file must be present, and the name test from the section
            ' condition is not repeated here. File.Exists returns False for a directory, so an
            ' empty Image1, which leaves only sImagePath, skips this block.
            If udtNotionSettings.Image1 AndAlso System.IO.File.Exists(sImageName) Then

                ' The bitmap is loaded only to read its pixel width and height for the img tag.
                ' Backslashes become forward slashes for the load, while the src attribute keeps
                ' the original path.
                Dim oImage As New Bitmap(sImageName.Replace("\", "/"))

                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td align=""center"">" & vbNewLine
                sBodyText &= "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage.Width & """ height=""" & oImage.Height & """ />" & "</div>" & vbNewLine
                ' Disposing right after reading the size releases the image file, which a Bitmap
                ' otherwise keeps open while it is alive.
                oImage.Dispose()
                sBodyText &= "</td>" & vbNewLine

            End If

            ' sImageName is reused for the second image, since the Image1 path is no longer needed
            ' once its cell has been written.
            sImageName = sImagePath & udtNotion.Image2

            If udtNotionSettings.Image2 AndAlso System.IO.File.Exists(sImageName) Then

                Dim oImage As New Bitmap(sImageName.Replace("\", "/"))

                ' A spacer cell comes before the back image, matching the spacer in the caption
                ' row so the back image sits under its heading.
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td align=""center"">" & vbNewLine
                sBodyText &= "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage.Width & """ height=""" & oImage.Height & """ />" & "</div>" & vbNewLine
                oImage.Dispose()
                sBodyText &= "</td>" & vbNewLine

            End If
            ' One closing tag ends the image row, whichever of the two images were written.
            sBodyText &= "</tr>" & vbNewLine

            'End the Report Section table
            sBodyText &= "</table>" & vbNewLine

        End If

        'End the document body
        sBodyText &= "</body>" & vbNewLine
        sBodyText &= "</html>" & vbNewLine

        ' Append=False replaces any existing file at sHTMLName. Using disposes the writer, which
        ' flushes and closes the file even if WriteLine throws.
        Using writer As New StreamWriter(sHTMLName, False)  ' Append=False
            ' WriteLine adds a line terminator after the closing html tag, so the file ends with a
            ' newline.
            writer.WriteLine(sBodyText)
        End Using

    End Sub

End Module
