' Builds a complete HTML page for one equipment record and writes it to the path the caller passes
' in. A second routine writes a blank form with the same sections and labels but no values. The
' filled report reads the module-level udtEquipment record, and each row appears only when
' udtEquipmentSettings has the matching flag on. The markup is collected in the shared sBodyText
' string, with sBorderImage switched between the blue, red and gray divider images as each section
' begins. Calls to LoadVendorRecord and GetReportsFilePath fill udtVendor and the image folder
' before those values are read. Callers must load udtEquipment and its settings first, because
' neither routine loads or checks them.
Imports System.IO
Imports DevExpress.XtraRichEdit
Imports System.Drawing.Imaging
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.Office.Utils
Imports System.Linq.Expressions

Partial Module modGenerateHTML

#Region "Declarations"

#End Region

#Region "Constants"

#End Region

    ''' <summary>
    ''' Adds to sBodyText in page order: head, header, details, notes, vendor, purchase and images.
    ''' It writes the whole string only at the end, so an exception partway through leaves the
    ''' target file untouched.
    ''' </summary>
    Friend Sub PrintEquipmentRecordHTML(ByVal sHTMLName As String)

        Dim i As Integer = 0

        ' sBodyText is shared module state, so clearing it first keeps markup left by an earlier
        ' report out of this page.
        sBodyText = ""

        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>" & vbCrLf
        sBodyText &= "<head>" & vbCrLf
        ' The equipment name goes into both the title and the header exactly as stored, with no
        ' HTML escaping, so characters such as < or & reach the browser unchanged.
        sBodyText &= "<title>Equipment Record: " & udtEquipment.Name & "</title>"
        sBodyText &= "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        sBodyText &= "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' sCSS is concatenated without surrounding quote characters, so any quoting of the href
        ' value has to come from sCSS itself.
        sBodyText &= "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
        sBodyText &= "</head>" & vbCrLf

        sBodyText &= "<body>" & vbCrLf

        ' sBorderImage is reassigned before each divider row. Each img tag reads it immediately
        ' after that assignment, so the order of the assignment and the row is what picks the
        ' colour.
        sBorderImage = sBlueBorderLg

        sBodyText &= "<table>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        ' Section headings and dividers span three columns. Label and value rows use only two
        ' cells.
        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Equipment Record: " & udtEquipment.Name & "</div>" & vbCrLf
        sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        ' The Equipment Details heading depends only on the six flags, not on the values. For
        ' example, if Storage is the only flag on and udtEquipment.Storage is "", the heading
        ' prints with no rows under it.
        If udtEquipmentSettings.Storage Or udtEquipmentSettings.Type Or udtEquipmentSettings.Mfg Or udtEquipmentSettings.Model Or
                udtEquipmentSettings.Serial Or udtEquipmentSettings.Warranty Then

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Equipment Details</div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            ' Each detail row needs both a non-empty value and its flag. VB's And evaluates both
            ' sides, which is harmless here because both are plain field reads.
            If udtEquipment.Storage <> "" And udtEquipmentSettings.Storage Then

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Storage:</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                ' Values are inserted into the div as raw text, so any markup they contain is
                ' rendered rather than shown literally.
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Storage & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "</tr>" & vbCrLf
            End If

            If udtEquipment.Type <> "" And udtEquipmentSettings.Type Then

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Type:</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Type & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "</tr>" & vbCrLf

            End If

            If udtEquipment.Mfg <> "" And udtEquipmentSettings.Mfg Then

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Manufacturer:</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Mfg & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "</tr>" & vbCrLf

            End If

            If udtEquipment.Model <> "" And udtEquipmentSettings.Model Then

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Model:</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Model & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "</tr>" & vbCrLf

            End If

            If udtEquipment.Serial <> "" And udtEquipmentSettings.Serial Then

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Serial Number:</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Serial & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "</tr>" & vbCrLf

            End If

            If udtEquipment.Warranty <> "" And udtEquipmentSettings.Warranty Then

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Warranty:</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Warranty & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "</tr>" & vbCrLf

            End If

        End If

        ' Description, Dimensions, Accessories and Notes sit outside the Details block. They can
        ' print even when all six detail flags are off and no Details heading was written.
        If udtEquipment.Description <> "" And udtEquipmentSettings.Description Then

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Description:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            ' textJustify is added to the value class for Description and Notes, which can hold
            ' longer text than the one-line fields.
            sBodyText &= "<div class=" & Chr(34) & "textData400 textJustify" & Chr(34) & ">" & udtEquipment.Description & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

        End If

        If udtEquipment.Dimensions <> "" And udtEquipmentSettings.Dimensions Then

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Dimensions:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Dimensions & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

        End If

        If udtEquipment.Accessories <> "" And udtEquipmentSettings.Accessories Then

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Accessories:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Accessories & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

        End If

        ' Notes switches the divider to gray and inserts a spacer, divider and spacer row before
        ' its own row. This separates it visually from the detail fields above.
        If udtEquipment.Notes <> "" And udtEquipmentSettings.Notes Then

            sBorderImage = sGrayBorderLg

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Notes:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400 textJustify" & Chr(34) & ">" & udtEquipment.Notes & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

        End If

        'Vendor info
        If udtEquipment.Source <> "" And udtEquipmentSettings.Source Then

            ' The vendor rows that follow are appended after this tag. They are still ended by the
            ' single closing tag written after the purchase section.
            sBodyText &= "<table>" & vbCrLf

            ' The vendor name is assigned from Source before LoadVendorRecord is called. City,
            ' State and Telephone below are read from udtVendor only after that call returns.
            udtVendor.Name = udtEquipment.Source
            Call LoadVendorRecord()

            ' Vendor Details uses the red divider, unlike the gray one used for Notes and Purchase
            ' Details.
            sBorderImage = sRedBorderLg

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Vendor Details</div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Name:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            ' The Name row prints udtEquipment.Source, the same string just assigned to
            ' udtVendor.Name, rather than reading it back from udtVendor.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Source & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Location:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            ' City and state are joined by a non-breaking space. If both are empty, the cell holds
            ' only that space.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Telephone:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.Telephone & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

        End If

        'Purchase info
        If udtEquipment.Quantity <> "" And udtEquipmentSettings.Quantity Then

            sBorderImage = sGrayBorderLg

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Purchase Details</div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Quantity & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity Left:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            ' QtyLeft, Price and DatePurchased are concatenated with the & operator. Whatever type
            ' they hold is turned into text by VB's default conversion.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.QtyLeft & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Price:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.Price & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Date Purchased:</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtEquipment.DatePurchased & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

        End If

        ' Closes the details table. The image section that follows opens its own table, so the
        ' image columns do not have to line up with the label and value columns.
        sBodyText &= "</table>"

        ' The section opens when at least one image is both named and enabled. After that, each
        ' image is drawn when its own setting is on and its file exists.
        If (udtEquipment.Image1 <> "" And udtEquipmentSettings.Image1) Or (udtEquipment.Image2 <> "" And udtEquipmentSettings.Image2) Then

            ' The image folder is fetched only when an image may be drawn. sImagePath is then
            ' prefixed directly to each file name with no separator added, so "C:\Img\" plus
            ' "pump.jpg" gives "C:\Img\pump.jpg".
            Call GetReportsFilePath("Equipment", sReportPath, sImagePath)

            sBodyText &= "<table>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "<div><img src=" & Chr(34) & sRedBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            ' The Images heading is written inside the same condition as the table. A record with
            ' neither image named and enabled gets no image section at all.
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Images</div>" & vbCrLf
            sBodyText &= "<div>&nbsp;</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "<tr>" & vbCrLf

            'column 1
            sBodyText &= "<td>" & vbCrLf
            ' The Image 1 label is written whenever the section is open. This happens even if only
            ' Image2 qualified and Image1 is off or empty.
            sBodyText &= "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Image 1</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf

            'column 2
            If udtEquipment.Image2 <> "" And udtEquipmentSettings.Image2 Then

                ' The spacer cell and the Image 2 label are added only when Image2 has a name and its
                ' setting is on.
                ' This matches the spacer and image cells added for the second image further down.
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textImage" & Chr(34) & ">Image 2</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

            End If

            'next row
            sImageName = sImagePath & udtEquipment.Image1

            'image 1
            If udtEquipmentSettings.Image1 AndAlso File.Exists(sImageName) Then

                ' The Bitmap is opened only to read the pixel Width and Height for the img tag. If
                ' the file exists but is not a readable image, the constructor throws and nothing
                ' is written to sHTMLName.
                Dim img As New Bitmap(sImageName.Replace("\", "/"))

                sBodyText &= "<tr>" & vbCrLf

                sBodyText &= "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                ' The src attribute keeps the path as built, backslashes included, while the
                ' Bitmap above was opened from the forward-slash form. On Windows both name the
                ' same file.
                sBodyText &= "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & " width=" & Chr(34) & img.Width & Chr(34) & " height=" & Chr(34) & img.Height & Chr(34) & " /></div>" & vbCrLf
                ' Disposing right after reading the size releases the GDI+ handle. A Bitmap opened
                ' from a file keeps that file locked until it is disposed.
                img.Dispose()
                sBodyText &= "</td>" & vbCrLf

            End If

            'image 2
            sImageName = sImagePath & udtEquipment.Image2

            ' The second image cell is preceded by a spacer cell. This mirrors the spacer written
            ' before the Image 2 label when the same condition held.
            If udtEquipmentSettings.Image2 AndAlso File.Exists(sImageName) Then

                Dim img As New Bitmap(sImageName.Replace("\", "/"))

                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf

                sBodyText &= "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                sBodyText &= "<div><img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & " width=" & Chr(34) & img.Width & Chr(34) & " height=" & Chr(34) & img.Height & Chr(34) & " /></div>" & vbCrLf
                img.Dispose()
                sBodyText &= "</td>" & vbCrLf

            End If

            ' One row closes both image cells. When neither image file exists, this row has no
            ' cells.
            sBodyText &= "</tr>" & vbCrLf

            sBodyText &= "</table>" & vbCrLf

        End If

        sBodyText &= "</body>" & vbCrLf
        sBodyText &= "</html>" & vbCrLf

        ' Passing False to StreamWriter overwrites any existing file instead of appending. Its
        ' default encoding is UTF-8, matching the charset declared in the head. WriteLine adds one
        ' more line break after the final vbCrLf.
        Using outfile As New StreamWriter(sHTMLName, False)

            outfile.WriteLine(sBodyText)

        End Using

    End Sub

    ''' <summary>
    ''' Produces an empty form with the same headings, dividers and labels as the filled report. It
    ''' has no value cells, no settings checks, no vendor lookup and no image section, so its output
    ''' does not depend on udtEquipment.
    ''' </summary>
    Friend Sub PrintBlankEquipmentRecordHTML(ByVal sHTMLName As String)

        ' Clearing the shared buffer keeps any earlier report out of this form.
        sBodyText = ""

        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>" & vbCrLf
        sBodyText &= "<head>" & vbCrLf
        ' The title and header carry no equipment name, because no record is read here.
        sBodyText &= "<title>Equipment Record</title>"
        sBodyText &= "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
        sBodyText &= "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
        sBodyText &= "</head>" & vbCrLf

        sBodyText &= "<body>" & vbCrLf

        ' The dividers follow the same order as in the filled report: blue for the header, red for
        ' vendor and gray for purchase. The gray before Notes is left out here.
        sBorderImage = sBlueBorderLg

        sBodyText &= "<table>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Equipment Record</div>" & vbCrLf
        sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Equipment Details</div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf
        ' Every label row holds only the label cell. Unlike the filled report, no second cell is
        ' written for a value.
        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Storage:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Type:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Manufacturer:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Model:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Serial Number:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Warranty:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Description:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Dimensions:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Accessories:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Notes:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        'Vendor info
        sBorderImage = sRedBorderLg

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Vendor Details</div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Name:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Location:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Telephone:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        'Purchase info
        sBorderImage = sGrayBorderLg

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "<div><img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) & " /></div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" & Chr(34) & ">Purchase Details</div>" & vbCrLf
        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf

        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf

        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Quantity Left:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf


        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Price:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td>" & vbCrLf
        sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">Date Purchased:</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        ' The table, body and html are closed in one statement, ending with a single line break.
        ' Unlike the filled report, no extra newline is added.
        sBodyText &= "</table>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf
        ' File.WriteAllText creates or overwrites the file and writes UTF-8 text by default, which
        ' agrees with the charset meta tag above.
        File.WriteAllText(sHTMLName, sBodyText)

    End Sub

End Module
