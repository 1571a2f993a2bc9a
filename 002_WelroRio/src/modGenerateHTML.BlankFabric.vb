Imports System.IO

Partial Module modGenerateHTML
#Region "Module-level Variables"
#End Region

    ''' <summary>
    ''' Builds a blank fabric record page and writes it to sHTMLName. Passing False to the writer
    ''' replaces any existing file rather than appending. The whole page is held in memory before
    ''' anything is written, so a failure while building leaves an existing file untouched.
    ''' </summary>
    Friend Sub PrintBlankFabricRecordHTML(ByVal sHTMLName As String)

        'Open the Body Text string.
        sBodyText = ""

        'Create the Header /Open the Body and Table tags. 
        sBodyText += "<!doctype html>" & vbNewLine
        sBodyText += "<html>" & vbNewLine
        sBodyText += "<head>" & vbNewLine
        sBodyText += "<title>Fabric Record</title>"
        ' This asks Internet Explorer to render with its newest engine rather than a compatibility
        ' mode.
        sBodyText += "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbNewLine
        ' StreamWriter writes UTF-8 by default, so this declared charset matches the bytes on
        ' disk. Pass a different encoding to the writer only together with a change here.
        sBodyText += "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbNewLine
        sBodyText += "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) + "text/css" + Chr(34) + ">" & vbNewLine
        sBodyText += "</head>" & vbNewLine 'Close Header.
        sBodyText += "<body>" & vbNewLine 'Open Body.

        'Designate the border image to be used here.
        sBorderImage = sBlueBorderLg

        ' All sections share one table. Header, section titles and separators use colspan 3 so
        ' they span the full width, while each label row has a single cell.
        sBodyText += "<table>" & vbNewLine
        sBodyText += "<tr>" & vbNewLine 'Open Row 1.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Fabric Record</div>" & vbNewLine
        ' The current sBorderImage is placed in src at this point. Reassigning it later does not
        ' change this row.
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 1.

        sBodyText += "<tr>" & vbNewLine 'Open Row 2.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Fabric Details</div>" & vbNewLine
        ' A div holding only a non-breaking space keeps a line's height, giving a blank gap. An
        ' empty div would collapse to nothing.
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 2.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3.
        ' The label rows carry only the label text and no value cell. The record is meant to be
        ' printed blank and filled in by hand.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Construction:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3A.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Direction:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3A.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3B.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Color Family:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3B.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3C.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Layout Type:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3C.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3D.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Storage:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3D.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3E.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Description:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3E.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3F.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Fiber Content:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3F.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3G.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Care:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3G.

        sBodyText += "<tr>" & vbNewLine 'Open Row 3H.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Colors:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 3H.

        'Determine the next border image and write it to sBodyText.
        sBorderImage = sGoldBorderLg

        ' This is the gold separator between Fabric Details and Fabric Characteristics. It uses
        ' the image assigned just above, and the nbsp divs pad it above and below.
        sBodyText += "<tr>" & vbNewLine 'Open Row 4.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 4.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Fabric Characteristics</div>" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5A.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Width:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5A.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5B.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Weight:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5B.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5C.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Top Selvage:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5C.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5D.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Bottom Selvage:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5D.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5E.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Horizontal_Stretch:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5E.

        sBodyText += "<tr>" & vbNewLine 'Open Row 5F.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Vertical Stretch:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 5F.

        'Determine the next border image and write it to sBodyText.
        sBorderImage = sRedBorderLg

        ' This is the red separator before Vendor Details. The colour change relies on the
        ' assignment directly before this row.
        sBodyText += "<tr>" & vbNewLine 'Open Row 6.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 6.

        sBodyText += "<tr>" & vbNewLine 'Open Row 7.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Vendor Details</div>" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 7.

        sBodyText += "<tr>" & vbNewLine 'Open Row 8.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Name:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 8.

        sBodyText += "<tr>" & vbNewLine 'Open Row 9.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Location:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 9.

        sBodyText += "<tr>" & vbNewLine 'Open Row 10.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Telephone:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 10.

        'Determine the next border image and write it to sBodyText.
        sBorderImage = sGrayBorderLg

        ' This is the gray separator before Purchase Details. Each section is introduced by its
        ' own separator image assigned in turn.
        sBodyText += "<tr>" & vbNewLine 'Open Row 11.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 11.

        sBodyText += "<tr>" & vbNewLine 'Open Row 12.
        sBodyText += "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Purchase Details</div>" & vbNewLine
        sBodyText += "<div>&nbsp;" & "</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 12.

        sBodyText += "<tr>" & vbNewLine 'Open Row 13.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 13.

        sBodyText += "<tr>" & vbNewLine 'Open Row 13A.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity Left:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 13A.

        sBodyText += "<tr>" & vbNewLine 'Open Row 13B.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Price:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 13B.

        sBodyText += "<tr>" & vbNewLine 'Open Row 13C.
        sBodyText += "<td>" & vbNewLine
        sBodyText += "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Date Purchased:</div>" & vbNewLine
        sBodyText += "</td>" & vbNewLine
        sBodyText += "</tr>" & vbNewLine 'Close Row 13C.


        'Finish the HTML coding and output sBodyText to File.
        sBodyText += "</table>"
        ' These closing tags are appended without line breaks. That changes only the file layout,
        ' not how the page renders.
        sBodyText += "</body>"
        sBodyText += "</html>"

        'Write to File.
        Dim objWriter As New StreamWriter(sHTMLName, False)
        ' The writer is opened before the Try, so a bad path, a missing folder or a locked file
        ' throws from the constructor with nothing to dispose. Once it is open, the Finally
        ' disposes it even if WriteLine throws. Any exception still reaches the caller.
        Try
            'Write Body Text to sHTMLName.
            objWriter.WriteLine(sBodyText)
        Finally
            ' Dispose flushes the buffered text and releases the file handle. Without it the file
            ' could stay incomplete and locked until collection.
            objWriter.Dispose()
        End Try

    End Sub

End Module
