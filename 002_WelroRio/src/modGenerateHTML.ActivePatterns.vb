' Builds one HTML page listing each pattern record that passes the active flag and the company,
' category and body type filters, then writes it over the file named by the caller. The page is
' collected in the shared sBodyText string: a fixed head first, then one table per printed record
' plus an image table for records that have image names, then the closing tags. Only at the very
' end is the whole string written to disk. Each row of the Patterns table becomes a full record by
' setting udtPattern.Name and calling LoadPatternRecord, and a record with a source also fills
' udtVendor through LoadVendorRecord. The filter values come from udtShow, and each field's flag
' in udtPatternSettings decides whether that field appears. udtPattern is used as working space
' for every row, and the value it held on entry is assigned back before the file is written.
Imports System.IO
Imports System.Drawing
Imports System.Data.SqlServerCe

Partial Module modGenerateHTML

    ''' <summary>
    ''' sHTMLName is the path of the output file, and any file already there is replaced because the
    ''' writer at the end is opened with append set to False. Nothing is returned: the finished page
    ''' goes to that file and is also left in the module-level sBodyText after the call.
    ''' </summary>
    Friend Sub PrintActivePatternRecordHTML(sHTMLName As String)
        ' The connection is only handed to the adapter below. DbDataAdapter.Fill opens a closed
        ' connection itself and closes it again once the rows are read, so no explicit Open or
        ' Close is needed here.
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        ' Counts records actually printed, not rows read. A row rejected by any filter does not
        ' raise it, and it alone decides whether the gold separator goes above a record.
        Dim iCount As Integer = 0
        ' Row index kept in step with the For Each. It is advanced at the end of every pass,
        ' whether or not the row was printed.
        Dim i As Integer = 0
        Dim c As Integer = 0
        ' Holds the pattern that was in udtPattern before the loop starts overwriting it for each
        ' row. It is assigned back after the loop, so the caller's current pattern comes back once
        ' the report is built.
        Dim udtOpenPattern As NewPatternInfo = udtPattern

        ' sBodyText is shared module state, so it is cleared first; otherwise text from an earlier
        ' page would end up ahead of this one's doctype.
        sBodyText = ""
        sBorderImage = sBlueBorderLg

        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Pattern Records</title>"
        ' Asks older browsers to use their newest rendering mode, so the CSS classes used below
        ' render the same way across browsers.
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & _
                     "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & _
                     "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' sCSS is inserted exactly as it stands, so whatever it holds becomes the href of the
        ' page's stylesheet.
        sBodyText += "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & _
                     "text/css" & Chr(34) & ">" & vbCrLf
        sBodyText += "</head>" & vbCrLf
        sBodyText += "<body>" & vbCrLf

        ' Every row and column of the table is read into memory. All filtering happens in code
        ' below, not in the SQL. An empty table still gives a valid page holding only the head and
        ' an empty body.
        sSQL = "SELECT * FROM Patterns"
        Dim da As New SqlCeDataAdapter(sSQL, cn)
        da.Fill(dt)

        ' Each pass handles one database row. Any of the nested filters can skip the rest of the
        ' pass, but the index increment at the bottom still runs.
        For Each dr In dt.Rows
            ' Because i starts at 0 and goes up once per pass, dt.Rows(i) is the same row the For
            ' Each already supplied. Moving or skipping the increment at the bottom would make
            ' this line pick a different row than the loop is on.
            dr = dt.Rows(i)

            ' Every field is blanked before the record is loaded, so a field the load leaves unset
            ' cannot keep the value from the previous printed record.
            udtPattern.Name = ""
            udtPattern.Num = ""
            udtPattern.Company = ""
            udtPattern.Category = ""
            udtPattern.BodyType = ""
            udtPattern.Storage = ""
            udtPattern.SizeRange = ""
            udtPattern.Source = ""
            udtPattern.Fabrics = ""
            udtPattern.Notions = ""
            udtPattern.Description = ""
            ' The width and quantity fields start at "0", not empty. Only an empty string hides a
            ' row, so if the load leaves Width1 at "0" and its flag is on, the page shows "Width:
            ' 0".
            udtPattern.Width1 = "0"
            udtPattern.Qty1 = "0"
            udtPattern.Width2 = "0"
            udtPattern.Qty2 = "0"
            udtPattern.Zippers = ""
            udtPattern.Buttons = ""
            udtPattern.Hooks = ""
            udtPattern.Snaps = ""
            udtPattern.Image1 = ""
            udtPattern.Image2 = ""
            udtPattern.Image3 = ""
            udtPattern.Image4 = ""

            ' A row whose Active column is NULL is never printed, not even in "Show All" mode,
            ' because this test comes before the view check.
            If Not IsDBNull(dr.Item("Active")) Then
                ' An active row always passes this test. An inactive row passes only when ShowView
                ' is exactly "Show All". For example, Active False with ShowView "Show All"
                ' continues, while Active False with any other view skips the row.
                If CBool(dr.Item("Active")) Or udtShow.ShowView = "Show All" Then
                    ' A NULL Company, Category or BodyType reads as empty text, so such a row
                    ' passes only a filter of "All". "All" in the filter matches any value.
                    If dr.Item("Company").ToString() = udtShow.ShowCompany Or udtShow.ShowCompany = "All" Then
                        If dr.Item("Category").ToString() = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                            If dr.Item("BodyType").ToString() = udtShow.ShowBodyType Or udtShow.ShowBodyType = "All" Then
                                ' Name must be set before LoadPatternRecord runs, because every
                                ' field printed below is read back from udtPattern after that
                                ' call.
                                udtPattern.Name = dr.Item("Name")
                                LoadPatternRecord()
                                ' Incremented before the separator test below, so the first
                                ' printed record sees 1 and gets no gold separator, and the second
                                ' sees 2 and gets one.
                                iCount = iCount + 1
                                ' Reset to blue for every record, because the Notes and vendor
                                ' sections of the previous record switch sBorderImage to red.
                                sBorderImage = sBlueBorderLg

                                ' Each printed record gets its own table. Heading cells span three
                                ' columns, and label and value pairs use two cells per row.
                                sBodyText += "<table>" & vbCrLf
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
                                ' The gold separator is left out only for the first printed
                                ' record, judged by iCount and not by i.
                                If iCount > 1 Then
                                    ' The text is split so that it joins into the &nbsp; entity. A
                                    ' div holding only that keeps a blank line's height, where an
                                    ' empty div would collapse.
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "<div><img src=" & Chr(34) & sGoldBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
                                End If
                                ' The record's name goes into the header exactly as it is stored,
                                ' and the blue border image follows directly under it.
                                sBodyText += "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Pattern Record: " & udtPattern.Name & "</div>" & vbCrLf
                                sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                ' The Pattern Details heading is written when any of these seven
                                ' flags is on, even if every matching value is empty, in which
                                ' case only the heading appears. Fabrics and Notions are not in
                                ' this group, so they can print without this heading.
                                If udtPatternSettings.Num = True Or udtPatternSettings.Company = True Or _
                                   udtPatternSettings.Category = True Or udtPatternSettings.BodyType = True Or _
                                   udtPatternSettings.Storage = True Or udtPatternSettings.SizeRange = True Or udtPatternSettings.Source = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Pattern Details</div>" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    ' Each detail row needs both a non-empty value and its own
                                    ' flag. The order of these blocks is the order of the rows on
                                    ' the page.
                                    If udtPattern.Num <> "" And udtPatternSettings.Num = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Number:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Num & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Company <> "" And udtPatternSettings.Company = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Company:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Company & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Category <> "" And udtPatternSettings.Category = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Category:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Category & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.BodyType <> "" And udtPatternSettings.BodyType = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Body Type:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.BodyType & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    ' Storage, Size Range and Source follow the same rule as the
                                    ' rows above: non-empty value and flag on.
                                    If udtPattern.Storage <> "" And udtPatternSettings.Storage = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Storage:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Storage & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.SizeRange <> "" And udtPatternSettings.SizeRange = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Size Range:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.SizeRange & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    ' The same Source condition also decides the Vendor Details
                                    ' section further down, so a vendor block only appears when
                                    ' this row does.
                                    If udtPattern.Source <> "" And udtPatternSettings.Source = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Source:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Source & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If

                                ' Fabrics is checked outside the details group, so it prints
                                ' whenever it has a value and its flag is on, regardless of the
                                ' heading.
                                If udtPattern.Fabrics <> "" And udtPatternSettings.Fabrics = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Fabrics:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Fabrics & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' Notions follows the same rule as Fabrics and sits directly after
                                ' it on the page.
                                If udtPattern.Notions <> "" And udtPatternSettings.Notions = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Notions:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Notions & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' This outer test writes nothing by itself. Each inner block
                                ' decides on its own value and flag. Both pairs use the labels
                                ' Width and Quantity, so on the page the first and second pair are
                                ' told apart only by their order.
                                If udtPatternSettings.Width1 = True Or udtPatternSettings.Qty1 = True Or _
                                   udtPatternSettings.Width2 = True Or udtPatternSettings.Qty2 = True Then
                                    If udtPattern.Width1 <> "" And udtPatternSettings.Width1 = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Width:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Width1 & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Qty1 <> "" And udtPatternSettings.Qty1 = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Qty1 & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Width2 <> "" And udtPatternSettings.Width2 = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Width:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Width2 & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Qty2 <> "" And udtPatternSettings.Qty2 = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Qty2 & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If

                                ' The same layout as the width group: the outer test gathers the
                                ' four fastener flags, and each inner block prints only when its
                                ' own value is non-empty and its flag is on.
                                If udtPatternSettings.Zippers = True Or udtPatternSettings.Buttons = True Or _
                                   udtPatternSettings.Hooks = True Or udtPatternSettings.Snaps = True Then
                                    If udtPattern.Zippers <> "" And udtPatternSettings.Zippers = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Zippers:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Zippers & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Buttons <> "" And udtPatternSettings.Buttons = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Buttons:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Buttons & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Hooks <> "" And udtPatternSettings.Hooks = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Hooks:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Hooks & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    If udtPattern.Snaps <> "" And udtPatternSettings.Snaps = True Then
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Snaps:</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Snaps & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf
                                    End If
                                End If

                                ' The description cell adds the textJustify class to the normal
                                ' data class, for text longer than one line.
                                If udtPattern.Description <> "" And udtPatternSettings.Description = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Description:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textData400 textJustify" & Chr(34) & ">" & udtPattern.Description & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' When notes are shown, a red border row comes before them.
                                ' sBorderImage stays red for the rest of this record and is set
                                ' back to blue only when the next record starts.
                                If udtPattern.Notes <> "" And udtPatternSettings.Notes = True Then
                                    sBorderImage = sRedBorderLg

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Notes:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textData400 textJustify" & Chr(34) & ">" & udtPattern.Notes & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' The vendor section uses exactly the same condition as the Source
                                ' row in the details, so the two always appear together.
                                If udtPattern.Source <> "" And udtPatternSettings.Source = True Then
                                    'Load the Vendor info for the Pattern
                                    udtVendor.Name = udtPattern.Source
                                    ' udtVendor.Name must be set before this call, because City,
                                    ' State and Telephone are read from udtVendor right after it.
                                    LoadVendorRecord()

                                    sBorderImage = sRedBorderLg

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Vendor Details</div>" & vbCrLf
                                    sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Name:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    ' The Name cell shows the pattern's Source text, the same
                                    ' value used to look up the vendor, not a name read back from
                                    ' udtVendor.
                                    sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtPattern.Source & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Location:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    ' City and State are joined by a non-breaking space, so they
                                    ' stay on one line. If both are empty, the cell holds only
                                    ' that space.
                                    sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.City & "&" & "nbsp;" & udtVendor.State & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Telephone:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.Telephone & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                                ' The record table is closed here, so the images below go into a
                                ' separate table of their own.
                                sBodyText += "</table>" & vbCrLf

                                ' This outer test checks only whether the names are present, not
                                ' the image flags. A record with image names but all four flags
                                ' off still gets an empty table pair.
                                If udtPattern.Image1 <> "" Or udtPattern.Image2 <> "" Or _
                           udtPattern.Image3 <> "" Or udtPattern.Image4 <> "" Then

                                    sBodyText += "<table>"

                                    ' The report and image folder paths are fetched only for
                                    ' records that have images. sImagePath is read after this call
                                    ' as the prefix for every image file name below.
                                    GetReportsFilePath("Pattern", sReportPath, sImagePath)

                                    ' The front and back pair is laid out only when at least one
                                    ' of the two has both a name and its flag on.
                                    If (udtPattern.Image1 <> "" And udtPatternSettings.Image1 = True) Or _
                               (udtPattern.Image2 <> "" And udtPatternSettings.Image2 = True) Then

                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbCrLf
                                        sBodyText += "<div>" & "&" & "nbsp;" & "</div>"

                                        sBodyText += "<div><img src=" & Chr(34) & sRedBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
                                        sBodyText += "<div>" & "&" & "nbsp;" & "</div>"

                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf

                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Images</div>" & vbCrLf
                                        sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf

                                        ' This row carries the column headings. The spacer cell
                                        ' between the two image columns keeps the headings lined
                                        ' up with the image cells written below.
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Front Image</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        ' The Back Image heading needs Image2 to have a name and
                                        ' its setting on.
                                        If udtPattern.Image2 <> "" And udtPatternSettings.Image2 Then
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Back Image</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                        End If

                                        ' When Image1 is empty this path is just the folder, and
                                        ' File.Exists gives False for a folder, so no cell is
                                        ' written. A missing file or the Image1 setting off also
                                        ' drops its cell, and the second image then moves into
                                        ' the first column.
                                        sImageName = sImagePath & udtPattern.Image1
                                        If udtPatternSettings.Image1 AndAlso File.Exists(sImageName) = True Then
                                            ' The bitmap is loaded only to read its pixel size for
                                            ' the width and height attributes. The load uses
                                            ' forward slashes, while the src attribute keeps the
                                            ' path unchanged.
                                            Dim bmp1 As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                                            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & _
                                                    "center" & Chr(34) & " width=" & Chr(34) & bmp1.Width & Chr(34) & " height=" & _
                                                    Chr(34) & bmp1.Height & Chr(34) & " /></div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            ' Disposing right after reading the size releases the
                                            ' image file. A GDI+ bitmap opened from a file keeps
                                            ' that file locked until it is disposed.
                                            bmp1.Dispose()
                                        End If

                                        sImageName = sImagePath & udtPattern.Image2
                                        If udtPatternSettings.Image2 AndAlso File.Exists(sImageName) = True Then
                                            ' The same approach as the front image: the bitmap
                                            ' supplies only the pixel dimensions for the tag and
                                            ' is released straight after.
                                            Dim bmp2 As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                                            ' A blank cell separates the back image from the front
                                            ' one, in line with the spacer in the heading row.
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                                            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & _
                                                    "center" & Chr(34) & " width=" & Chr(34) & bmp2.Width & Chr(34) & " height=" & _
                                                    Chr(34) & bmp2.Height & Chr(34) & " /></div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            bmp2.Dispose()
                                        End If

                                        ' One closing tag ends whichever row the image cells were
                                        ' written into.
                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    ' The second pair works like the first, but both headings just
                                    ' read Image. It is written only when Image3 or Image4 has a
                                    ' name and its flag on.
                                    If (udtPattern.Image3 <> "" And udtPatternSettings.Image3 = True) Or _
                               (udtPattern.Image4 <> "" And udtPatternSettings.Image4 = True) Then

                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbCrLf
                                        sBodyText += "<div>" & "&" & "nbsp;" & "</div>"
                                        ' The red border is written directly from sRedBorderLg,
                                        ' not through sBorderImage, so the image sections are red
                                        ' whatever colour the record's own border is.
                                        sBodyText += "<div><img src=" & Chr(34) & sRedBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
                                        sBodyText += "<div>" & "&" & "nbsp;" & "</div>"
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "</tr>" & vbCrLf

                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Image</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        If udtPattern.Image4 <> "" And udtPatternSettings.Image4 Then
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Image</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                        End If

                                        ' As with Image1, an empty name, a missing file or its
                                        ' setting off writes no cell for this image.
                                        sImageName = sImagePath & udtPattern.Image3
                                        If udtPatternSettings.Image3 AndAlso File.Exists(sImageName) = True Then
                                            Dim bmp1 As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                                            sBodyText += "<tr>" & vbCrLf
                                            sBodyText += "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                                            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & _
                                                 "center" & Chr(34) & " width=" & Chr(34) & bmp1.Width & Chr(34) & " height=" & _
                                                Chr(34) & bmp1.Height & Chr(34) & " /></div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            bmp1.Dispose()
                                        End If

                                        sImageName = sImagePath & udtPattern.Image4
                                        If udtPatternSettings.Image4 AndAlso File.Exists(sImageName) = True Then
                                            ' As with the other images, the bitmap exists only to
                                            ' measure the picture for the tag and is disposed once
                                            ' the cell is written.
                                            Dim bmp2 As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                                            sBodyText += "<td>" & vbCrLf
                                            sBodyText += "<div>" & "&" & "nbsp;" & "</div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            sBodyText += "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                                            sBodyText += "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & _
                                                 "center" & Chr(34) & " width=" & Chr(34) & bmp2.Width & Chr(34) & " height=" & _
                                                Chr(34) & bmp2.Height & Chr(34) & " /></div>" & vbCrLf
                                            sBodyText += "</td>" & vbCrLf
                                            bmp2.Dispose()
                                        End If

                                        sBodyText += "</tr>" & vbCrLf
                                    End If

                                    ' Closes the image table for this record. The next record
                                    ' starts a new record table.
                                    sBodyText += "</table>"
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' This increment sits outside every filter, so it runs for skipped rows too, which
            ' keeps dt.Rows(i) above pointing at the loop's current row.
            i = i + 1
        Next
        ' Puts back the pattern that was loaded before the report began, after udtPattern has been
        ' overwritten for each printed row.
        udtPattern = udtOpenPattern

        ' The body and html tags are closed only after the loop. When no row passes the filters,
        ' the page is just the head and an empty body.
        sBodyText += "</body>" & vbCrLf
        sBodyText += "</html>" & vbCrLf

        ' The whole page is written in one go, and WriteLine adds a single trailing line break.
        ' StreamWriter writes UTF-8 by default, which matches the charset declared in the head,
        ' and Using closes the file even if the write fails.
        Using objWriter1 As New System.IO.StreamWriter(sHTMLName, False)
            Dim sText As String = sBodyText
            objWriter1.WriteLine(sText)
        End Using
    End Sub
End Module
