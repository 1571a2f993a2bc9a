' Builds one HTML page that lists the embroidery records passing the current view and filter
' choices, and saves it to the path the caller gives. The whole Embroidery table is read once. For
' each matching row the code sets udtEmbroidery.Name and calls LoadEmbroideryRecord, then reads
' the loaded fields to emit sections for details, colors, description, notes, the source vendor
' (through udtVendor and LoadVendorRecord), the color palette (through udtColor and
' LoadColorRecord) and images. Each section is gated by a flag in udtEmbroiderySettings. All
' markup is appended to the shared sBodyText and written to disk only once the page is complete.
Partial Module modGenerateHTML

    ''' <summary>
    ''' Takes the output file path. The file is created or overwritten only after the whole page is
    ''' built, so an exception raised while reading or loading records leaves any existing file at
    ''' that path as it was. udtShow supplies the view and filters, and udtEmbroiderySettings
    ''' decides which sections appear.
    ''' </summary>
    Friend Sub PrintActiveEmbroideryRecordHTML(sHTMLName As String)

        ' The connection is never opened here, because SqlCeDataAdapter.Fill opens a closed
        ' connection for the fill and closes it again afterward.
        Dim SQLConnection As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim sWriter As IO.StreamWriter
        Dim dtData As New DataTable
        Dim drNewRow As DataRow
        Dim iIndex As Integer = 0
        ' Advanced once at the very end of each loop pass, so it always equals the index of the
        ' row the For Each is currently visiting.
        Dim iRow As Integer = 0
        ' Counts only the records that passed every filter and were printed, unlike iRow, which
        ' counts every row read from the table.
        Dim iPrinted As Integer = 0
        Dim iColorFamilyCount As Integer = 0
        ' Holds the caller's current record so it can be assigned back after the loop, because the
        ' loop loads every printed row into the same shared udtEmbroidery variable.
        Dim udtOpenEmbroidery As NewEmbroidery = udtEmbroidery

        ' sBodyText is shared module state, so clearing it here drops any page text left over from
        ' an earlier report before this one starts.
        sBodyText = ""

        ' The head is written once, before any record, and the closing body and html tags only
        ' after the loop. An empty table, or one where every row is filtered out, therefore still
        ' produces a complete page with an empty body.
        sBodyText &= "<!doctype html>" & vbNewLine
        sBodyText &= "<html>" & vbNewLine
        sBodyText &= "<head>" & vbNewLine
        sBodyText &= "<title>Embroidery Records</title>"
        ' Chr(34) supplies the double quote around each attribute value, because the markup is
        ' assembled from plain string literals.
        sBodyText &= "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbNewLine
        sBodyText &= "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbNewLine
        sBodyText &= "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbNewLine
        sBodyText &= "</head>" & vbNewLine


        sBodyText &= "<body>" & vbNewLine

        ' start the process off
        sSQL = "SELECT * FROM Embroidery"
        ' Fill copies every row of Embroidery into dtData, so all the filtering below happens in
        ' memory rather than in the SQL query.
        Dim da As New SqlServerCe.SqlCeDataAdapter(sSQL, SQLConnection)
        da.Fill(dtData)
        For Each drNewRow In dtData.Rows
            ' Because iRow tracks the For Each position, Rows(iRow) is the same row the loop has
            ' just supplied.
            drNewRow = dtData.Rows(iRow)
            ' The listed fields are blanked at the start of every pass, before the filters are
            ' tested, so even rows that fail the filters reset them. A value from the previous
            ' record therefore cannot appear in a later one through these fields.
            udtEmbroidery.Name = ""
            udtEmbroidery.Category = ""
            udtEmbroidery.Company = ""
            udtEmbroidery.Artist = ""
            udtEmbroidery.ColorName = ""
            udtEmbroidery.Colors = ""
            udtEmbroidery.ColorStops = ""
            udtEmbroidery.Dimensions = ""
            udtEmbroidery.StitchCount = ""
            udtEmbroidery.Formats = ""
            udtEmbroidery.Description = ""
            udtEmbroidery.Notes = ""
            ' udtColor.Name is cleared along with the record fields. Within this method, the rest
            ' of udtColor changes only through the LoadColorRecord call in the palette section.
            udtColor.Name = ""
            udtEmbroidery.Image1 = ""
            udtEmbroidery.Image2 = ""
            ' A null Active value skips the row entirely, even in the Show All view, because this
            ' test runs before the view check and CBool cannot convert DBNull.
            If Not DBNull.Value.Equals(drNewRow("Active")) Then
                ' Inactive rows pass only when the view is "Show All". Or evaluates both sides
                ' here, which works because Active is already known to be non-null.
                If CBool(drNewRow("Active")) Or udtShow.ShowView = "Show All" Then
                    ' A null Category, Company or ColorFamily reads as empty text, so such a row
                    ' passes only a filter of "All".
                    If (drNewRow("Category").ToString() = udtShow.ShowCategory Or udtShow.ShowCategory = "All") Then
                        If (drNewRow("Company").ToString() = udtShow.ShowCompany Or udtShow.ShowCompany = "All") Then
                            If (drNewRow("ColorFamily").ToString() = udtShow.ShowColorFamily Or udtShow.ShowColorFamily = "All") Then

                                ' Only the name is taken from the DataTable row. Every embroidery
                                ' field printed below is read from udtEmbroidery after
                                ' LoadEmbroideryRecord runs, so the row's other columns serve only
                                ' the filters above.
                                udtEmbroidery.Name = CStr(drNewRow("Name"))
                                ' Must come after the Name assignment, since the name just set is
                                ' the only input this method hands to it.
                                LoadEmbroideryRecord()
                                ' The record header uses the blue border. The vendor section later
                                ' switches sBorderImage to red, and this line sets it back to blue
                                ' for each new record.
                                sBorderImage = sBlueBorderLg

                                ' Each printed record opens its own main table. It is closed after
                                ' the notes section, before the vendor section begins.
                                sBodyText &= "<table>" & vbNewLine       ' start of the main table
                                sBodyText &= "<tr>" & vbNewLine          ' start of the row
                                ' Full-width rows span three columns, while the label and value
                                ' rows below use one cell each.
                                sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                ' iPrinted counts the records already shown, so the separator is
                                ' left out only for the first record that actually appears.
                                If iPrinted > 0 Then
                                    'separator between records
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "<div><img src=" & Chr(34) & sGoldBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                End If
                                iPrinted += 1
                                sBodyText &= "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Embroidery Record: " & udtEmbroidery.Name & "</div>" & vbNewLine
                                'border line
                                sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                sBodyText &= "</td>" & vbNewLine
                                sBodyText &= "</tr>" & vbNewLine

                                'embroidery details
                                If udtEmbroiderySettings.Category Or udtEmbroiderySettings.Company Or udtEmbroiderySettings.Artist _
                                    Or udtEmbroiderySettings.Source Or udtEmbroiderySettings.Dimensions Or udtEmbroiderySettings.StitchCount _
                                    Or udtEmbroiderySettings.Formats Then

                                    ' The heading appears when any of the seven settings tested
                                    ' above is on, even if every matching value turns out empty.
                                    ' ColorFamily is not one of those seven, so its row shows only
                                    ' when at least one of them is also on.
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Embroidery Details</div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine

                                    ' Each detail row needs both a non-empty value and its own
                                    ' setting. CStr makes the field text for the comparison, and
                                    ' And evaluates both sides without short-circuiting.
                                    If CStr(udtEmbroidery.Category) <> "" And udtEmbroiderySettings.Category Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Category:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Category & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    ' Unlike the other detail rows, Color Family tests only its
                                    ' setting. An empty value still prints the label with a blank
                                    ' data cell.
                                    If udtEmbroiderySettings.ColorFamily Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Color Family:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.ColorFamily & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    If CStr(udtEmbroidery.Company) <> "" And udtEmbroiderySettings.Company Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Company:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Company & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    If CStr(udtEmbroidery.Artist) <> "" And udtEmbroiderySettings.Artist Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Artist:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Artist & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    ' When this same condition holds, Source also appears as the
                                    ' vendor Name in the vendor section below.
                                    If CStr(udtEmbroidery.Source) <> "" And udtEmbroiderySettings.Source Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Source:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Source & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    If CStr(udtEmbroidery.Dimensions) <> "" And udtEmbroiderySettings.Dimensions Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Dimensions:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Dimensions & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    If CStr(udtEmbroidery.StitchCount) <> "" And udtEmbroiderySettings.StitchCount Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Stitch Count:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.StitchCount & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                    If CStr(udtEmbroidery.Formats) <> "" And udtEmbroiderySettings.Formats Then
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Formats:</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Formats & "</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "</tr>" & vbNewLine
                                    End If
                                End If

                                ' colors
                                If CStr(udtEmbroidery.Colors) <> "" And udtEmbroiderySettings.Colors Then
                                    ' Colors and Color Stops sit outside the details gate. They
                                    ' print whenever their own value and setting allow, even if no
                                    ' Embroidery Details heading was written, and they stay inside
                                    ' the main table.
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Colors:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Colors & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                End If

                                'color stops
                                If CStr(udtEmbroidery.ColorStops) <> "" And udtEmbroiderySettings.ColorStops Then
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Color Stops:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.ColorStops & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                End If

                                'description
                                If udtEmbroidery.Description <> "" And udtEmbroiderySettings.Description Then
                                    ' Description and Notes each get a full-width gray border row
                                    ' ahead of their label row, which sets the longer text apart
                                    ' from the short fields above.
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "<div><img src=" & Chr(34) & sGrayBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Description:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    ' textJustify is added to the data cell only for Description
                                    ' and Notes, the two free-text fields.
                                    sBodyText &= "<div class=" & Chr(34) & "textData400 textJustify" & Chr(34) & ">" & udtEmbroidery.Description & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                End If

                                'notes
                                If udtEmbroidery.Notes <> "" And udtEmbroiderySettings.Notes Then
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "<div><img src=" & Chr(34) & sGrayBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Notes:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textData400 textJustify" & Chr(34) & ">" & udtEmbroidery.Notes & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                End If
                                ' Ends the record's main table; everything after this point is
                                ' built as separate tables.
                                sBodyText &= "</table>" & vbNewLine

                                ' vendor details
                                If udtEmbroidery.Source <> "" And udtEmbroiderySettings.Source Then
                                    ' The vendor section uses the same test as the Source detail
                                    ' row: Source must be non-empty and its setting must be on.
                                    sBodyText &= "<table>" & vbNewLine
                                    ' vendor name
                                    udtVendor.Name = udtEmbroidery.Source
                                    ' udtVendor.Name must be set before this call, because the
                                    ' Source text is the only input given to it. The City, State
                                    ' and Telephone printed below are read from udtVendor after it
                                    ' returns.
                                    LoadVendorRecord()
                                    'border
                                    sBorderImage = sRedBorderLg
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Vendor Details</div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Name:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    ' The Name cell shows udtEmbroidery.Source rather than a
                                    ' udtVendor field, so it always matches the text that was used
                                    ' to look the vendor up.
                                    sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEmbroidery.Source & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    'vendor location
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Location:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    ' City and State are joined by a non-breaking space. If both
                                    ' are empty, the cell holds only that space.
                                    sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    'vendor telephone
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Telephone:</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "<td>" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.Telephone & "</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine

                                End If

                                'end vendor table
                                sBodyText &= "</table>"


                                ' color table
                                If udtEmbroidery.ColorName <> "" And udtEmbroiderySettings.ColorPalette Then
                                    ' The palette section needs a non-empty ColorName and the
                                    ' ColorPalette setting. ColorName then becomes udtColor.Name,
                                    ' which is the only input this method gives LoadColorRecord.
                                    sBodyText &= "<table>" & vbNewLine
                                    'color name
                                    udtColor.Name = udtEmbroidery.ColorName
                                    ' Everything the palette rows read (NumColors and the
                                    ' ColorCode, ColorName and Color arrays) comes from udtColor
                                    ' after this call returns.
                                    LoadColorRecord()
                                    sBodyText &= "<table>"
                                    sBodyText &= "<tr>" & vbNewLine
                                    ' The border and heading cells span five columns, matching the
                                    ' five cells in the first band of swatch rows.
                                    sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "<div><img src=" & Chr(34) & sGreenBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "5" & Chr(34) & ">Color Palette</div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine

                                    If udtColor.NumColors > 5 Then
                                        iColorFamilyCount = 5
                                    Else
                                        iColorFamilyCount = udtColor.NumColors
                                    End If
                                    Dim iWidth As Double = 500 / iColorFamilyCount

                                    'color names
                                    sBodyText &= "<tr>" & vbNewLine
                                    ' The first band always covers indices 0 to 4, whatever
                                    ' NumColors is. ColorCode, ColorName and Color must therefore
                                    ' each hold at least five entries. Each code and name are
                                    ' joined by a single space.
                                    For iIndex = 0 To 4
                                        sBodyText &= "<td class=" & Chr(34) & "text175" & Chr(34) & ">" & "<div>" _
                                            & udtColor.ColorCode(iIndex) & " " & udtColor.ColorName(iIndex) & "</div>" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                    Next
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    For iIndex = 0 To 4
                                        ' ColorTranslator.ToHtml turns each Color into a bgcolor
                                        ' value: the name for a named color, otherwise a #RRGGBB
                                        ' hex string.
                                        Dim sColor As String = ColorTranslator.ToHtml(udtColor.Color(iIndex))
                                        sBodyText &= "<td class=" & Chr(34) & "textColors" & Chr(34) & " bgcolor=" & Chr(34) & sColor & Chr(34) & ">" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                    Next
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr align=" & Chr(34) & "center" & Chr(34) & ">" & vbNewLine
                                    ' The second band covers indices 5 to NumColors - 1. With
                                    ' NumColors 8 it holds three cells, for indices 5, 6 and 7.
                                    ' With NumColors 5 or fewer the loop body never runs and the
                                    ' row stays empty.
                                    For iIndex = 5 To udtColor.NumColors - 1
                                        sBodyText &= "<td class=" & Chr(34) & "text175" & Chr(34) & ">" & vbNewLine
                                        sBodyText &= "<div>" _
                                            & udtColor.ColorCode(iIndex) & " " & udtColor.ColorName(iIndex) & "</div>" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                    Next
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    ' Uses the same bounds as the name loop above, so each swatch
                                    ' sits under its own code and name.
                                    For iIndex = 5 To udtColor.NumColors - 1
                                        Dim sColor As String = ColorTranslator.ToHtml(udtColor.Color(iIndex))
                                        sBodyText &= "<td class=" & Chr(34) & "textColors" & Chr(34) & " bgcolor=" & Chr(34) & sColor & Chr(34) & ">" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                    Next
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "</table>" & vbNewLine

                                End If

                                'embroidery images
                                If udtEmbroidery.Image1 <> "" And udtEmbroiderySettings.Image1 Or udtEmbroidery.Image2 <> "" And udtEmbroiderySettings.Image2 Then
                                    ' The test above groups as (Image1 non-empty And its setting)
                                    ' Or (Image2 non-empty And its setting), because And binds
                                    ' tighter than Or. The section therefore opens when either
                                    ' image is named and enabled. Both image paths below are built
                                    ' by prefixing sImagePath, which is passed to this call
                                    ' together with sReportPath.
                                    GetReportsFilePath("Embroidery", sReportPath, sImagePath)
                                    sBodyText &= "<table>" & vbNewLine                              ' start of the table
                                    sBodyText &= "<tr>" & vbNewLine       ' start of the row
                                    sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "<div><img src=" & Chr(34) & sRedBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "<tr>" & vbNewLine
                                    sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
                                    sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Images</div>" & vbNewLine
                                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    sBodyText &= "</tr>" & vbNewLine

                                    ' image headers
                                    sBodyText &= "<tr>" & vbNewLine       ' start of the row
                                    ' The Front Image header is written whenever the section
                                    ' opens, even when only the back image qualified.
                                    sBodyText &= "<td>" & vbNewLine         ' start of the cell
                                    sBodyText &= "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Front Image</div>" & vbNewLine
                                    sBodyText &= "</td>" & vbNewLine
                                    ' The Back Image header needs Image2 to be non-empty and
                                    ' its setting on. It does not check whether the file
                                    ' exists.
                                    If udtEmbroidery.Image2 <> "" And udtEmbroiderySettings.Image2 Then
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Back Image</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                    End If

                                    'front image
                                    sImageName = sImagePath & udtEmbroidery.Image1
                                    ' AndAlso skips the disk check when the setting is off. A
                                    ' missing file simply leaves the front cell out, with no error
                                    ' raised.
                                    If udtEmbroiderySettings.Image1 AndAlso IO.File.Exists(sImageName) Then
                                        ' The Bitmap is opened only to read the pixel width and
                                        ' height written into the img tag. The image is loaded
                                        ' through a copy of the path with forward slashes, while
                                        ' src keeps the original text.
                                        Dim objImage As Bitmap = New Bitmap(sImageName.Replace("\", "/"))
                                        sBodyText &= "<tr>" & vbNewLine
                                        sBodyText &= "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbNewLine
                                        sBodyText &= "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & " width=" & Chr(34) & CStr(objImage.Width) & Chr(34) & " height=" & Chr(34) & CStr(objImage.Height) & Chr(34) & " /></div>" & vbNewLine
                                        ' A Bitmap loaded from a file keeps that file locked until
                                        ' it is disposed, so it is released as soon as its size
                                        ' has been read.
                                        objImage.Dispose()
                                        sBodyText &= "</td>" & vbNewLine
                                    End If
                                    'back image
                                    sImageName = sImagePath & udtEmbroidery.Image2
                                    ' The back image writes a spacer cell before its own cell,
                                    ' matching the spacer placed between the two headers above.
                                    If udtEmbroiderySettings.Image2 AndAlso IO.File.Exists(sImageName) Then
                                        Dim objImage As Bitmap = New Bitmap(sImageName.Replace("\", "/"))
                                        sBodyText &= "<td>" & vbNewLine
                                        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                                        sBodyText &= "</td>" & vbNewLine
                                        sBodyText &= "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbNewLine
                                        sBodyText &= "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & " width=" & Chr(34) & CStr(objImage.Width) & Chr(34) & " height=" & Chr(34) & CStr(objImage.Height) & Chr(34) & " /></div>" & vbNewLine
                                        objImage.Dispose()
                                        sBodyText &= "</td>" & vbNewLine
                                    End If
                                    sBodyText &= "</tr>" & vbNewLine
                                    sBodyText &= "</table>" & vbNewLine
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            iRow += 1
        Next
        ' Must run after the loop, since every printed row was assigned and loaded into
        ' udtEmbroidery. udtVendor and udtColor are not put back and keep whatever the last
        ' printed record loaded.
        udtEmbroidery = udtOpenEmbroidery

        sBodyText &= "</body>" & vbNewLine
        sBodyText &= "</html>" & vbNewLine

        ' False means an existing file at sHTMLName is overwritten rather than appended to.
        ' StreamWriter's default encoding is UTF-8, which matches the charset declared in the
        ' head.
        sWriter = New IO.StreamWriter(sHTMLName, False)
        ' Using disposes the writer at the end of the block, which flushes and closes the file
        ' even if WriteLine throws. WriteLine also adds one newline after the page text.
        Using sWriter
            sWriter.WriteLine(sBodyText)
        End Using

    End Sub

End Module
