' Builds an empty Pattern Record form as an HTML page and saves it to the path the caller gives.
' The single routine collects all markup in the module-level string sBodyText, then writes that
' string out in one call at the end. The page is one table: a title row with the blue border
' image, a Pattern Details block of label rows, a red border divider, and a Vendor Details block
' of label rows. Every label row has no value text, so the page is a blank record rather than one
' filled from data.
Partial Module modGenerateHTML

#Region "Blank Pattern HTML"
	Friend Sub PrintBlankPatternRecordHTML(sHTMLName As String)

		' The buffer is shared at module level and grows only by appending, so it has to be
		' cleared first; without this, text left from an earlier build would come before the new
		' doctype in the same file.
		sBodyText = ""

		' html start
		sBodyText += "<!doctype html>" & vbNewLine
		sBodyText += "<html>" & vbNewLine

		' head start
		sBodyText += "<head>" & vbNewLine
		' The title is appended with no line break, so the first meta tag follows it on the same
		' output line; browsers read it the same way.
		sBodyText += "<title>Pattern Record</title>"
		sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbNewLine
		sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
		' The module-level sCSS value is inserted directly as the stylesheet href, so the page's
		' look depends on what that string holds when this runs.
		sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbNewLine
		' head end
		sBodyText += "</head>" & vbNewLine

		'body start
		sBodyText += "<body>" & vbNewLine

		' main table start
		sBorderImage = sBlueBorderLg
		' The label rows below use one cell each, while the title, section and divider rows span
		' three columns.
		sBodyText += "<table>" & vbNewLine

		' add Title
		sBodyText += "<tr>" & vbNewLine
		' The header image a few lines down reads sBorderImage, which was just set to the blue
		' border. The red value is assigned only later, for the divider.
		sBodyText += "<td colspan=""3"">" & vbNewLine
		sBodyText += "<div class=""textHeader"">Pattern Record</div>" & vbNewLine
		' add header image
		sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add Table type descriptor end
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td colspan=""3"">" & vbNewLine
		sBodyText += "<div class=""textTabs"" colspan=""3"">Pattern Details</div>" & vbNewLine
		sBodyText += "<div>&nbsp;</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Pattern No.
		sBodyText += "<tr>" & vbNewLine
		' Each field row holds only its label div. No value cell or text follows, so every field
		' prints empty, whatever data exists.
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Number:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Manufacturer
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Company:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Category
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Category:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table PatternName
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Body Type:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table storage
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Storage:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table size range
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Size Range:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Source
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Source:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Fabric
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Fabrics:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Notion
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Notions:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table project
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Description:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Note
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Notes:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Width
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Width:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Quantity
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Quantity:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Width
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Width:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Quantity
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Quantity:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Zippers
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Zippers:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Buttons
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Buttons:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Hooks
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Hooks:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table Snaps
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Snaps:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table divider end
		sBorderImage = sRedBorderLg
		' The divider image reuses sBorderImage, which was just switched to the red border. This
		' row must come after that assignment, or it would show the blue header image again.
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td colspan=""3"">" & vbNewLine
		sBodyText += "<div>&nbsp;</div>" & vbNewLine
		sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
		sBodyText += "<div>&nbsp;</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add Table type descriptor end
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td colspan=""3"">" & vbNewLine
		' This starts a second section header, built the same way as Pattern Details: a spanning
		' row with a textTabs label and a spacer div.
		sBodyText += "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbNewLine
		sBodyText += "<div>&nbsp;</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table VendorName
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Name:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table VendorLocation
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Location:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' add table VendorTelephone
		sBodyText += "<tr>" & vbNewLine
		sBodyText += "<td>" & vbNewLine
		sBodyText += "<div class=""textLabel300"">Telephone:</div>" & vbNewLine
		sBodyText += "</td>" & vbNewLine
		sBodyText += "</tr>" & vbNewLine

		' main table end
		sBodyText += "</table>" & vbNewLine & "</body>" & vbNewLine & "</html>" & vbNewLine
		' File.WriteAllText creates the file or overwrites an existing one at sHTMLName, writing
		' UTF-8 by default, which matches the charset declared in the head. Nothing here catches
		' errors, so a bad path or a locked file raises the exception to the caller.
		IO.File.WriteAllText(sHTMLName, sBodyText)

	End Sub
#End Region
End Module
