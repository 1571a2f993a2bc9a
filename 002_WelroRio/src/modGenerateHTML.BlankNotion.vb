' Builds an empty notion record form as one HTML page and saves it to the path the caller passes
' in. The routine appends markup to the module's shared sBodyText string from top to bottom, then
' writes the finished string to disk in a single step, so the file is created only after the whole
' page has been built. The form has four titled sections. Each section is a header row spanning
' three columns, followed by one-cell label rows with nothing after the colon. A full-width border
' image sits under the page title and between sections. The stylesheet path and the four border
' image paths come from module-level values (sCSS, sBlueBorderLg, sGoldBorderLg, sRedBorderLg,
' sGrayBorderLg) and are written into the page exactly as held.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO

Partial Module modGenerateHTML

    '****************************************************************************
    'NOTIONS 
    '****************************************************************************
    '*********** PRINT NOTION BLANK ***************************
    'PURPOSE: Generate a blank notions record HTML for the printer 
    Friend Sub PrintBlankNotionRecordHTML(sHTMLName As String)
        ' sBodyText is shared module state rather than a local, so it is cleared first. Without
        ' this, the new page would be appended to whatever text an earlier generator left in it,
        ' and the file would contain two documents.
        sBodyText = ""

        ' HTML Header
        sBodyText = sBodyText & "<!doctype html>" & vbNewLine        'Start the HTML doc
        sBodyText = sBodyText & "<html>" & vbNewLine        'Start the HTML  
        sBodyText = sBodyText & "<head>" & vbNewLine        'Start the Head

        sBodyText = sBodyText & "<title>Notion Record</title>"        'Add the title and link CSS
        ' The first meta tag asks Internet Explorer to use its newest rendering mode. The second
        ' declares UTF-8, which matches the default encoding StreamWriter uses when the file is
        ' written at the end.
        sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbNewLine
        sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbNewLine
        ' The page takes its classes (textHeader, textTabs, textLabel300, center) from this
        ' stylesheet. A relative path in sCSS resolves against the folder where the HTML file is
        ' saved.
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbNewLine

        sBodyText = sBodyText & "</head>" & vbNewLine        'End the Head
        sBodyText = sBodyText & "<body>" & vbNewLine        'Start the Body

        ' sBorderImage is reused for all four border rows. Each section reassigns it just before
        ' emitting its image tag, so after this routine ends it still holds the gray border path.
        sBorderImage = sBlueBorderLg
        sBodyText = sBodyText & "<table>" & vbNewLine        'Start the Body table
        sBodyText = sBodyText & "<tr>" & vbNewLine
        ' Header and separator rows span three columns, while each label row holds a single cell.
        ' This leaves the rest of the table width empty beside every label.
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Notion Record</div>" & vbNewLine
        sBodyText = sBodyText & "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' Notion details
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        ' Each section title uses the textTabs class followed by a spacer div, and the same
        ' pattern repeats for all four sections.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Notion Details</div>" & vbNewLine
        ' A div holding only &nbsp; keeps one line of height as a spacer. An empty div would
        ' collapse and the gap would disappear.
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        ' Label rows carry only a caption with no value cell or data, which is what makes the
        ' record blank. To add a field, copy this five-line tr/td/div block and change the
        ' caption.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Construction:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Type:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Color Family:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Storage:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Description:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Fiber Content:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Colors:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Care:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' The gold border closes the Notion Details section, whose eight labels run from
        ' Construction through Care, and comes before the characteristics section.
        sBorderImage = sGoldBorderLg
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
        ' Spacer divs above and below the image give the border one blank line on each side. The
        ' red and gray borders use the same three-line pattern.
        sBodyText = sBodyText & "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' NOTION characteristics 
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        ' Notion Characteristics holds four measurement labels: Width, Weight, Size and Length.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Notion Characteristics</div>" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Width:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Weight:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Size:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Length:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' The red border separates the characteristics section from the vendor details.
        sBorderImage = sRedBorderLg
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
        sBodyText = sBodyText & "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' Vendor
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Vendor Details</div>" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine

        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        ' Vendor Details has three labels: Name, Location and Telephone.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Name:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Location:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Telephone:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' Gray is the last border. The Purchase section that follows has no border after it, so
        ' the table ends right after its final label row.
        sBorderImage = sGrayBorderLg
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
        sBodyText = sBodyText & "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' Purchase
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Purchase Details</div>" & vbNewLine
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        ' Purchase Details has four labels; Quantity and Quantity Left are separate rows, each
        ' with its own empty space beside it.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity Left:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Price:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td>" & vbNewLine
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Date Purchased:</div>" & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' The table closes here, before body and html, so all nineteen label rows, four section
        ' headers and the border rows sit inside one table.
        sBodyText = sBodyText & "</table>"

        ' The body and html closing tags come last, so the string always ends with a complete
        ' document before it is written.
        sBodyText = sBodyText & "</body>" & vbNewLine        'End the Body
        sBodyText = sBodyText & "</html>" & vbNewLine        'End the HTML

        'Using statement to automatically dispose the StreamWriter
        Using objWriter As New StreamWriter(sHTMLName, False)
            ' Because the append flag is False, an existing file at sHTMLName is truncated and
            ' replaced, and a missing one is created. WriteLine adds one extra line break after
            ' the closing html tag. The Using block disposes the writer, so the file is flushed
            ' and closed even if writing throws.
            objWriter.WriteLine(sBodyText)
        End Using

    End Sub


End Module
