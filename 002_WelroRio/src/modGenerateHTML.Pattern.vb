' Builds a complete HTML report page for the pattern record held in udtPattern and writes it to
' the file named by sHTMLName. Each row is shown only when its udtPatternSettings flag is set and
' its udtPattern value is non-empty. The page is built in the shared string sBodyText, which is
' reset at the start so a repeated call never carries over an earlier page. The vendor section
' fills udtVendor through LoadVendorRecord, and the image table gets its folder from
' GetReportsFilePath, so the shared module state changes during the call. The caller must fill
' udtPattern and udtPatternSettings before calling.
Partial Module modGenerateHTML
    '*********************************************************************************************
    '* Table of Contents
    '*********************************************************************************************
    '1100 Pattern
    '1200 Vendor
    '1300 Fabric
    '1400 Sewing Notion
    '1500 Needles
    '1600 Projects
    '1700 Inventory
    '1800 Threads
    '1900 Notepad
    '2000 Measurements

    '*********************************************************************************************
    '* Module-level Declarations
    '*********************************************************************************************

    '*********************************************************************************************
    '* 1100 Pattern
    '*********************************************************************************************
    Friend Sub PrintPatternRecordHTML(sHTMLName As String)
        '@====================================================
        '@  Define Variables
        '@----------------------------------------------------
        Dim i As Integer = 0

        '@====================================================
        '@  Initialize Procedure
        '@----------------------------------------------------
        sBodyText = ""

        '@====================================================
        '@  Start Building the HTML Page
        '@----------------------------------------------------
        'Insert the HTML Structure Header
        'Insert the page Title
        'Insert the CSS File
        'Insert the ending Head
        'Insert the starting Body

        sBodyText += "<!doctype html>" & vbNewLine
        ' The head section goes first, so sCSS, the page title and the charset meta tag are in
        ' place before any table markup; the meta charset matches the UTF-8 that StreamWriter
        ' writes by default.
        sBodyText += "<html>" & vbNewLine
        sBodyText += "<head>" & vbNewLine
        ' The pattern name is concatenated verbatim, with no HTML encoding, and the same is true
        ' of every udtPattern and udtVendor value placed in the page below.
        sBodyText += "<title>Pattern Record: " & udtPattern.Name & "</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbNewLine
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        ' sCSS is appended directly after href= with no quotes added here, so the value is used
        ' exactly as the shared variable holds it.
        sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbNewLine
        sBodyText += "</head>" & vbNewLine
        sBodyText += "<body>" & vbNewLine

        '@====================================================
        '@  Start Building the Table
        '@----------------------------------------------------
        sBorderImage = sBlueBorderLg

        ' This first table holds every text section, from the heading through the vendor rows, and
        ' is closed before the separate image table begins.
        sBodyText += "<table>" & vbNewLine

        '@----------------------------------------------------
        '@  Add Pattern Name to the Table
        '@----------------------------------------------------
        sBodyText += "<tr>" & vbNewLine
        ' Full-width heading cells span three columns, while each data row below uses two cells: a
        ' label and a value.
        sBodyText += "<td colspan=""3"">" & vbNewLine
        sBodyText += "<div class=""textHeader"">Pattern Record: " & udtPattern.Name & "</div>" & vbNewLine
        ' sBorderImage was set to the blue border just above; each later section reassigns it
        ' before drawing its own divider, so the divider color follows whichever section comes
        ' next.
        sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine

        '@----------------------------------------------------
        '@  Pattern Details
        '@----------------------------------------------------
        If udtPatternSettings.Num = True Or _
           udtPatternSettings.Company = True Or _
           udtPatternSettings.Category = True Or _
           udtPatternSettings.BodyType = True Or _
           udtPatternSettings.Storage = True Or _
           udtPatternSettings.SizeRange = True Or _
           udtPatternSettings.Source = True Then
            ' The "Pattern Details" heading depends only on the seven flags, not on the values;
            ' for example, if Num is the only flag set and udtPattern.Num is "", the heading
            ' appears with no rows beneath it.
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div class=""textTabs"" colspan=""3"">Pattern Details</div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            ' VB's And evaluates both operands, which is harmless here because both are plain
            ' comparisons; the row needs a non-empty value and a set flag together.
            If udtPattern.Num <> "" And udtPatternSettings.Num = True Then
                'Pattern Number
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Number:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Num & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Same two-part test as the Number row, applied to the company value and its flag.
            If udtPattern.Company <> "" And udtPatternSettings.Company = True Then
                'Pattern Company
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Company:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Company & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Category row, included under the same non-empty-and-flag rule.
            If udtPattern.Category <> "" And udtPatternSettings.Category = True Then
                'Pattern Category
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Category:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Category & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Body Type row, shown only when both its value and its flag are present.
            If udtPattern.BodyType <> "" And udtPatternSettings.BodyType = True Then
                'Pattern Body Type
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Body Type:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.BodyType & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Storage location row, using the same two-part condition.
            If udtPattern.Storage <> "" And udtPatternSettings.Storage = True Then
                'Pattern Storage Location
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Storage:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Storage & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Size Range row, using the same two-part condition.
            If udtPattern.SizeRange <> "" And udtPatternSettings.SizeRange = True Then
                'Pattern Size Range
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Size Range:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.SizeRange & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Source controls two things: this row, and the separate Vendor Details section near
            ' the end, which uses the same condition.
            If udtPattern.Source <> "" And udtPatternSettings.Source = True Then
                'Pattern Source
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Source:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Source & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
        End If

        '@----------------------------------------------------
        '@  Pattern Fabric Details
        '@----------------------------------------------------
        If udtPattern.Fabrics <> "" And udtPatternSettings.Fabrics = True Then
            ' The Fabrics row sits outside the details block, with no heading or divider of its
            ' own, so it still appears when all seven detail flags are off.
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Fabrics:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textData400"">" & udtPattern.Fabrics & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        '@----------------------------------------------------
        '@  Pattern Notions
        '@----------------------------------------------------
        If udtPattern.Notions <> "" And udtPatternSettings.Notions = True Then
            'Pattern Notions
            sBodyText += "<tr>" & vbNewLine
            ' Notions follows the same pattern as Fabrics and is also independent of the detail
            ' flags.
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Notions:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textData400"">" & udtPattern.Notions & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        '@----------------------------------------------------
        '@  Pattern Envelope Details
        '@----------------------------------------------------
        If udtPatternSettings.Width1 = True Or _
           udtPatternSettings.Qty1 = True Or _
           udtPatternSettings.Width2 = True Or _
           udtPatternSettings.Qty2 = True Then

            ' The gold divider opens the envelope section whenever any of the four flags is set,
            ' even if all four values are empty.
            sBorderImage = sGoldBorderLg
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            ' Width1 and Width2 both use the label "Width:" and Qty1 and Qty2 both use
            ' "Quantity:", so only their order tells the two width/quantity pairs apart.
            If udtPattern.Width1 <> "" And udtPatternSettings.Width1 = True Then
                'Envelope Width 1
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Width:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Width1 & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' First quantity row, paired by position with the Width1 row above it.
            If udtPattern.Qty1 <> "" And udtPatternSettings.Qty1 = True Then
                'Envelope Quantity 1
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Quantity:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Qty1 & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Second width row; it has the same label as the first, so it is told apart only by
            ' coming after Qty1.
            If udtPattern.Width2 <> "" And udtPatternSettings.Width2 = True Then
                'Envelope Width 2
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Width:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Width2 & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Second quantity row, closing the envelope group.
            If udtPattern.Qty2 <> "" And udtPatternSettings.Qty2 = True Then
                'Envelope Quantity 2
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Quantity:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Qty2 & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
        End If

        '@----------------------------------------------------
        '@  Pattern Fastening Details
        '@----------------------------------------------------
        If udtPatternSettings.Zippers = True Or _
           udtPatternSettings.Buttons = True Or _
           udtPatternSettings.Hooks = True Or _
           udtPatternSettings.Snaps = True Then

            ' The gray divider opens the fastening section under the same any-flag rule as the
            ' envelope section.
            sBorderImage = sGrayBorderLg
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            ' Each fastening row follows the usual rule: a non-empty value and its own flag.
            If udtPattern.Zippers <> "" And udtPatternSettings.Zippers = True Then
                'Zippers
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Zippers:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Zippers & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Buttons row under the same rule.
            If udtPattern.Buttons <> "" And udtPatternSettings.Buttons = True Then
                'Buttons
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Buttons:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Buttons & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Hooks row under the same rule.
            If udtPattern.Hooks <> "" And udtPatternSettings.Hooks = True Then
                'Hooks
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Hooks:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Hooks & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
            ' Snaps row, the last of the fastening group.
            If udtPattern.Snaps <> "" And udtPatternSettings.Snaps = True Then
                'Snaps
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textLabel300"">Snaps:</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textData400"">" & udtPattern.Snaps & "</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine
            End If
        End If

        '@----------------------------------------------------
        '@  Pattern Description
        '@----------------------------------------------------
        If udtPattern.Description <> "" And udtPatternSettings.Description = True Then
            ' Description has no group test: its red divider and its row appear together only when
            ' the value is non-empty and the flag is set.
            sBorderImage = sRedBorderLg
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Description:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' The textJustify class is added only to the two long free-text fields, Description
            ' and Notes.
            sBodyText += "<div class=""textData400 textJustify"">" & udtPattern.Description & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        '@----------------------------------------------------
        '@  Pattern Notes
        '@----------------------------------------------------
        If udtPattern.Notes <> "" And udtPatternSettings.Notes = True Then
            ' The Notes section reuses the gold border, with the same divider-and-row structure as
            ' Description.
            sBorderImage = sGoldBorderLg
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Notes:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' Notes text is inserted as stored, so any line breaks inside the value follow plain
            ' HTML whitespace rules.
            sBodyText += "<div class=""textData400 textJustify"">" & udtPattern.Notes & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        '@----------------------------------------------------
        '@  Vendor Details
        '@----------------------------------------------------
        If udtPattern.Source <> "" And udtPatternSettings.Source = True Then
            'Retrieve the Vendor Record
            udtVendor.Name = udtPattern.Source
            ' udtVendor.Name is set to the pattern's source before this call, and the Location and
            ' Telephone rows below read udtVendor after it.
            Call LoadVendorRecord()

            ' The red divider is drawn after the vendor lookup and before any vendor rows, marking
            ' off the vendor section.
            sBorderImage = sRedBorderLg
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "<div><img src=""" & sBorderImage & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td colspan=""3"">" & vbNewLine
            ' This heading is always written once the source test passes, with no separate vendor
            ' flags.
            sBodyText += "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbNewLine
            sBodyText += "<div>&nbsp;</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            'Pattern Vendor Name
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Name:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' The Name row shows udtPattern.Source, the same value copied into udtVendor.Name
            ' above, rather than a field read back from udtVendor.
            sBodyText += "<div class=""textData400"">" & udtPattern.Source & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            'Pattern Vendor Location
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Location:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' City and State are joined by a non-breaking space; for example, "Springfield" and
            ' "IL" give "Springfield&nbsp;IL", and if both are empty the cell holds only "&nbsp;".
            sBodyText += "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine

            'Pattern Vendor Telephone
            sBodyText += "<tr>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            sBodyText += "<div class=""textLabel300"">Telephone:</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "<td>" & vbNewLine
            ' Telephone is written whenever the vendor section is shown, even if the value is
            ' empty, unlike the pattern rows, which skip empty values.
            sBodyText += "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbNewLine
            sBodyText += "</td>" & vbNewLine
            sBodyText += "</tr>" & vbNewLine
        End If

        ' The detail table ends here, so the image rows below can use their own column layout.
        sBodyText += "</table>" & vbNewLine    'End of detail table

        '@====================================================
        '@  Add the Image Tables
        '@----------------------------------------------------
        If udtPattern.Image1 <> "" Or udtPattern.Image2 <> "" Or _
           udtPattern.Image3 <> "" Or udtPattern.Image4 <> "" Then
            'Start the image table
            sBodyText += "<table>"

            'Acquire the file paths
            Call GetReportsFilePath("Pattern", sReportPath, sImagePath)

            ' The outer test opened the image table if any image name is non-empty, whatever the
            ' flags. This pair is drawn only when one of its two images is flagged, so the image
            ' table can end up empty. sImagePath, passed to GetReportsFilePath with the key
            ' "Pattern", prefixes every image file name below.
            If (udtPattern.Image1 <> "" And udtPatternSettings.Image1 = True) Or _
                    (udtPattern.Image2 <> "" And udtPatternSettings.Image2 = True) Then
                sBodyText += "<tr>" & vbNewLine
                ' Image dividers span five columns, covering the caption, spacer, caption layout
                ' plus slack.
                sBodyText += "<td colspan=""5"">" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine

                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td colspan=""3"">" & vbNewLine
                sBodyText += "<div class=""textTabs"" colspan=""3"">Images</div>" & vbNewLine
                sBodyText += "<div>&nbsp;</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine

                ' The caption row starts with "Front Image"; the spacer cell and the "Back Image"
                ' caption follow only under the Image2 test.
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textImage"">Front Image</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                ' Inside this block, the second caption needs the stored name and the Image2
                ' setting, and each picture its own setting and its file.
                If udtPattern.Image2 <> "" And udtPatternSettings.Image2 Then
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine

                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div class=""textImage"">Back Image</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                End If

                'Get the first image file and if available, add the file to the report
                sImageName = sImagePath & udtPattern.Image1
                ' AndAlso means File.Exists runs only when the flag is set. If Image1 is "",
                ' sImageName is just the folder path, and File.Exists returns False for a
                ' directory, so nothing is added.
                If udtPatternSettings.Image1 AndAlso IO.File.Exists(sImageName) = True Then
                    ' The bitmap is loaded only to read its pixel size; the constructor gets the
                    ' path with forward slashes, while the img src keeps the original backslashes.
                    Dim oImage1 As New Bitmap(sImageName.Replace("\", "/"))

                    sBodyText += "<tr>" & vbNewLine
                    sBodyText += "<td align=""center"">" & vbNewLine
                    ' The width and height attributes come from the file's own pixel size, so the
                    ' picture is shown at its native size.
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage1.Width & """ height=""" & oImage1.Height & """ /></div>" & vbNewLine
                    ' Disposing right after reading the size releases the file handle that GDI+
                    ' holds on a loaded bitmap, so the image file is not left locked.
                    oImage1.Dispose()
                    sBodyText += "</td>" & vbNewLine

                End If

                'Get the next image file and if available, add the file to the report
                sImageName = sImagePath & udtPattern.Image2

                ' The second image is placed after a spacer cell, matching the spacer that
                ' separates the two captions above it.
                If udtPatternSettings.Image2 AndAlso IO.File.Exists(sImageName) = True Then
                    Dim oImage2 As New Bitmap(sImageName.Replace("\", "/"))

                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine

                    sBodyText += "<td align=""center"">" & vbNewLine
                    ' Same size-from-file approach as the front image, using oImage2.
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage2.Width & """ height=""" & oImage2.Height & """ /></div>" & vbNewLine
                    ' The Image2 bitmap is released here, just as oImage1 is above.
                    oImage2.Dispose()
                    sBodyText += "</td>" & vbNewLine
                End If

                ' One closing tag ends the front/back row after either or both picture cells.
                sBodyText += "</tr>" & vbNewLine

            End If

            ' The third and fourth images repeat the front/back structure, with the generic
            ' caption "Image" for both.
            If (udtPattern.Image3 <> "" And udtPatternSettings.Image3 = True) Or _
                 (udtPattern.Image4 <> "" And udtPatternSettings.Image4 = True) Then
                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td colspan=""5"">" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""" & "alt=""""""" & " /></div>" & vbNewLine
                sBodyText += "<div>&nbsp;</div>"
                sBodyText += "</td>" & vbNewLine
                sBodyText += "</tr>" & vbNewLine

                sBodyText += "<tr>" & vbNewLine
                sBodyText += "<td>" & vbNewLine
                sBodyText += "<div class=""textImage"">Image</div>" & vbNewLine
                sBodyText += "</td>" & vbNewLine
                ' The second caption and its spacer appear only when Image4 is named and flagged,
                ' mirroring the Image2 test above.
                If udtPattern.Image4 <> "" And udtPatternSettings.Image4 Then
                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine

                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div class=""textImage"">Image</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine
                End If

                'Get the next image file and if available, add the file to the report
                sImageName = sImagePath & udtPattern.Image3
                ' As with Image1, an empty Image3 name leaves only the folder path, which fails
                ' File.Exists.
                If udtPatternSettings.Image3 AndAlso IO.File.Exists(sImageName) = True Then
                    ' The bitmap is loaded only for its dimensions and is disposed once they are
                    ' written.
                    Dim oImage3 As New Bitmap(sImageName.Replace("\", "/"))

                    sBodyText += "<tr>" & vbNewLine
                    sBodyText += "<td align=""center"">" & vbNewLine
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage3.Width & """ height=""" & oImage3.Height & """ /></div>" & vbNewLine
                    oImage3.Dispose()
                    sBodyText += "</td>" & vbNewLine

                End If

                'Get the next image file and if available, add the file to the report
                sImageName = sImagePath & udtPattern.Image4
                ' Image4 goes in the same row as Image3, after a spacer cell.
                If udtPatternSettings.Image4 AndAlso IO.File.Exists(sImageName) = True Then
                    Dim oImage4 As New Bitmap(sImageName.Replace("\", "/"))

                    sBodyText += "<td>" & vbNewLine
                    sBodyText += "<div>&nbsp;</div>" & vbNewLine
                    sBodyText += "</td>" & vbNewLine

                    sBodyText += "<td align=""center"">" & vbNewLine
                    ' The width and height are again taken from the file's own pixel size.
                    sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & oImage4.Width & """ height=""" & oImage4.Height & """ /></div>" & vbNewLine
                    oImage4.Dispose()
                    sBodyText += "</td>" & vbNewLine
                End If

                ' Closes the Image3/Image4 row.
                sBodyText += "</tr>" & vbNewLine
            End If

            'End of Image table
            sBodyText += "</table>"
        End If

        '@----------------------------------------------------
        '@  Finish the HTML Page
        '@----------------------------------------------------
        sBodyText += "</body>" & vbNewLine
        ' The page is complete here; nothing is written to disk until the whole string has been
        ' built.
        sBodyText += "</html>" & vbNewLine

        '@====================================================
        '@  Write the HTML File
        '@----------------------------------------------------
        Using objWriter As IO.StreamWriter = New IO.StreamWriter(sHTMLName, False)
            ' The Using block above opens sHTMLName with append set to False, so an existing file
            ' is overwritten, and it disposes the writer, which flushes and closes it even if
            ' writing throws. WriteLine adds one more line break after the final html tag.
            objWriter.WriteLine(sBodyText)
        End Using
    End Sub

End Module
