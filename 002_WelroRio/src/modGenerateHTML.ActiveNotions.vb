' Builds one HTML report of notion records from the Notions table and writes it to the file named
' by sHTMLName, replacing any file already there. Every row is read into memory. Each row that
' passes the Active flag and the udtShow filters is loaded into the shared udtNotion by
' LoadNotionsRecord, and its sections are added to the shared sBodyText. The sections are details,
' characteristics, vendor, purchase, color palette and images, and each one is switched by
' udtNotionSettings flags. The vendor and palette sections first name a record in udtVendor or
' udtColor and call LoadVendorRecord or LoadColorRecord, then read the fields those records hold.
' udtNotion is held in udtOpenNotion on entry and assigned back before the file is written.
Imports System.IO
Imports WelroRio.modConstants
Imports WelroRio.modFilePaths
Imports WelroRio.modGlobals
Imports WelroRio.modNotions
Imports WelroRio.modStructures
Imports System.Data.SqlServerCe
Imports WelroRio.modColorPalettes
Imports WelroRio.modVendorsDB

Partial Module modGenerateHTML

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' PrintActiveNotionRecordHTML
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub PrintActiveNotionRecordHTML(sHTMLName As String)

        ' The connection is never opened here; the data adapter's Fill opens a closed connection
        ' for the query and closes it again afterward.
        Dim NotionsConn = New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        ' Holds every row of Notions at once. The filtering is done row by row in the loop below
        ' rather than in the SQL, so the row count has no effect on which rows print.
        Dim NotionDatatable As DataTable = New DataTable()
        Dim NotionRow As DataRow
        ' iIndex indexes palette colors, iRowCtr follows the row position for the lookup at the
        ' loop top, and iPrinted counts records actually written to the page.
        Dim iIndex As Integer = 0
        Dim iRowCtr As Integer = 0
        Dim iPrinted As Integer = 0
        Dim sQuantity As String = ""
        Dim sBackColor As String = ""
        Dim sHTML As String = ""
        ' iNumColors is the palette size capped at five. It and dSizer are recomputed each time a
        ' palette section is written.
        Dim iNumColors As Integer = 0
        Dim dSizer As Double = 1.0
        ' Keeps whatever udtNotion held on entry, because the loop below overwrites udtNotion for
        ' every row it prints.
        Dim udtOpenNotion As NewNotion = udtNotion

        ' sBodyText is not declared in this Sub, so it is cleared first; otherwise text from an
        ' earlier report would lead this page.
        sBodyText = ""

        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>" & vbCrLf
        sBodyText &= "<head>" & vbCrLf
        sBodyText &= "<title>Notions Records</title>"
        sBodyText &= "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        ' The stylesheet reference comes from sCSS, which is not set in this Sub; the report's
        ' class names, such as textLabel300, textData400 and textTabs, are expected to come from
        ' it.
        sBodyText &= "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText &= "</head>" & vbCrLf
        sBodyText &= "<body>" & vbCrLf

        ' Any exception in this block ends the whole loop and is reported by GeneralError. That
        ' includes a failed query, or an image file Bitmap cannot read.
        ' The file is still written below, holding whatever was built so far and lacking the
        ' closing body and html tags added after the loop.
        Try

            ' Get the  data for the report
            sSQL = "SELECT * FROM Notions"
            ' SELECT * brings every column. The filter reads Active, Construction, ColorFamily,
            ' Type and Name by column name, so those columns must exist or the lookup throws and
            ' ends the report in the Catch.
            Dim NotionsAdptr = New SqlCeDataAdapter(sSQL, NotionsConn)
            ' Fill runs the query once. After this the loop reads only the in-memory DataTable and
            ' does not touch the database again until the helper loads below.
            NotionsAdptr.Fill(NotionDatatable)

            ' Load each record
            For Each NotionRow In NotionDatatable.Rows

                ' Rows(iRowCtr) gives the same row For Each has just supplied, because the counter
                ' is advanced once at the end of every pass.
                NotionRow = NotionDatatable.Rows(iRowCtr)

                ' Init the record
                udtNotion.Name = ""
                ' Every field is reset before the filters run. Each record that prints then starts
                ' from blanks and "0" values, not from the previous record's values; udtColor.Name
                ' is cleared the same way.
                udtNotion.Construction = ""
                udtNotion.Type = ""
                udtNotion.Storage = ""
                udtNotion.Width = "0"
                udtNotion.Weight = "0"
                udtNotion.Size = "0"
                udtNotion.Length = "0"
                udtNotion.Description = ""
                udtNotion.Fibers = ""
                udtNotion.Colors = ""
                udtNotion.ColorName = ""
                udtColor.Name = ""
                udtNotion.Care = ""
                udtNotion.Image1 = ""
                udtNotion.Image2 = ""
                udtNotion.Price = "0"
                udtNotion.Quantity = "0"
                udtNotion.Units = ""
                udtNotion.QuantityLeft = "0"

                ' FILTER ON ACTIVE FLAG AND SELECTED SHOW
                If Not DBNull.Value.Equals(NotionRow("Active")) Then
                    ' A row prints when Active is true, or when ShowView is "Show All". A row
                    ' whose Active is null is skipped even under "Show All", because the enclosing
                    ' check rejects DBNull before this test runs.
                    If CBool(NotionRow("Active")) = True Or udtShow.ShowView = "Show All" Then

                        ' Construction must equal ShowConstruction exactly, or the filter must be
                        ' "All". A null Construction becomes "" through ToString, so it matches
                        ' only an empty filter or "All".
                        If NotionRow("Construction").ToString() = udtShow.ShowConstruction Or udtShow.ShowConstruction = "All" Then

                            ' Color family and type must both pass, and each has its own "All"
                            ' wildcard. With ShowColorFamily "All" and ShowType "Zipper", only
                            ' rows whose Type is exactly "Zipper" go on.
                            If (NotionRow("ColorFamily").ToString() = udtShow.ShowColorFamily Or udtShow.ShowColorFamily = "All") And (NotionRow("Type").ToString() = udtShow.ShowType Or udtShow.ShowType = "All") Then

                                ' Name is set before LoadNotionsRecord is called with no
                                ' arguments; everything printed below is read from udtNotion after
                                ' that call. A null Name makes CStr throw, and that ends the whole
                                ' report in the Catch.
                                udtNotion.Name = CStr(NotionRow("Name"))
                                LoadNotionsRecord()
                                ' sBorderImage is shared and reused. It is blue for the record
                                ' header here, then is set to gold, red or gray before each later
                                ' divider that uses it.
                                sBorderImage = sBlueBorderLg


                                ' Data Area
                                sBodyText &= "<table>" & vbCrLf

                                sBodyText &= "<tr>" & vbCrLf
                                sBodyText &= "<td colspan=""3"">" & vbCrLf
                                ' iPrinted counts records already printed, so the extra spacing
                                ' and gold border appear before every printed record but the first.
                                If iPrinted > 0 Then
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "<div><img src=""" & sGoldBorderLg & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                End If
                                ' The counter goes up only after the separator check, so the first
                                ' printed record gets no leading gold divider even if many rows
                                ' before it were filtered out.
                                iPrinted += 1
                                sBodyText &= "<div class=""textHeader"">Notion Record: " & udtNotion.Name & "</div>" & vbCrLf
                                sBodyText &= "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                sBodyText &= "</td>" & vbCrLf
                                sBodyText &= "</tr>" & vbCrLf

                                sBodyText &= "<tr>" & vbCrLf
                                sBodyText &= "<td colspan=""3"">" & vbCrLf
                                sBodyText &= "<div class=""textTabs"" colspan=""3"">Notion Details</div>" & vbCrLf
                                sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                sBodyText &= "</td>" & vbCrLf
                                sBodyText &= "</tr>" & vbCrLf

                                ' Construction, Type, Color Family and Storage rows are written
                                ' whenever their setting is on, even when the value is empty. The
                                ' four text rows after them also need a non-empty value.
                                If udtNotionSettings.Construction = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Construction:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Construction & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotionSettings.Type = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Type:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Type & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotionSettings.ColorFamily = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Color Family:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.ColorFamily & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotionSettings.Storage = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Storage:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Storage & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                ' Both parts must hold. With the Description setting on and an
                                ' empty description, no row is written, so no empty label shows.
                                If udtNotion.Description <> "" And udtNotionSettings.Description = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Description:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Description & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotion.Fibers <> "" And udtNotionSettings.Fibers = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Fiber Content:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Fibers & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotion.Colors <> "" And udtNotionSettings.Colors = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Colors:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Colors & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotion.Care <> "" And udtNotionSettings.Care = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Care:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Care & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                ' The Characteristics divider and heading appear when any one of
                                ' the four measurement settings is on. With only Width on, this
                                ' writes the heading and then a single Width row.
                                If udtNotionSettings.Width = True Or udtNotionSettings.Weight = True Or udtNotionSettings.Size = True Or
                                udtNotionSettings.Length = True Then

                                    sBorderImage = sGoldBorderLg


                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div class=""textTabs"" colspan=""3"">Notion Characteristics</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                ' The measurement rows need only their setting, not a value. A
                                ' measure the loaded record leaves unset prints the "0" placed
                                ' there by the reset at the top of the loop.
                                If udtNotionSettings.Width = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Width:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Width & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotionSettings.Weight = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Weight:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Weight & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotionSettings.Size = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Size:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Size & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                If udtNotionSettings.Length = True Then
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Length:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Length & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                ' Source names the vendor. It is copied into udtVendor.Name before
                                ' LoadVendorRecord, and Location and Telephone below are read from
                                ' udtVendor after that call returns.
                                If udtNotion.Source <> "" And udtNotionSettings.Source Then

                                    udtVendor.Name = udtNotion.Source
                                    LoadVendorRecord()

                                    sBorderImage = sRedBorderLg


                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Name:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    ' The vendor name printed is the notion's own Source value,
                                    ' not a field read back from udtVendor.
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Source & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Location:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    ' City and State are joined by a non-breaking space, so
                                    ' "Austin" and "TX" show as "Austin&nbsp;TX" on one line.
                                    sBodyText &= "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                ' The reset above puts "0" in Quantity, so this section depends on
                                ' the Quantity setting unless the loaded record leaves Quantity as
                                ' an empty string.
                                If udtNotion.Quantity <> "" And udtNotionSettings.Quantity Then

                                    sBorderImage = sGrayBorderLg

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "<div><img src=""" & sBorderImage & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div class=""textTabs"" colspan=""3"">Purchase Details</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    ' A non-breaking space keeps the amount and its unit on one
                                    ' line; "3" and "yards" give "3&nbsp;yards".
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Quantity & "&nbsp;" & udtNotion.Units & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Quantity Left:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    ' Quantity Left and Price are written as the stored strings,
                                    ' with no units or currency added.
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.QuantityLeft & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Price:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.Price & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textLabel300"">Date Purchased:</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    ' DatePurchased is written in whatever string form
                                    ' concatenation gives its value.
                                    sBodyText &= "<div class=""textData400"">" & udtNotion.DatePurchased & "</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf
                                End If

                                ' Ends the record's main table. The palette and image sections
                                ' that follow each build a separate table, so their column counts
                                ' don't have to match this one.
                                sBodyText &= "</table>"


                                ' Color Palette
                                If udtNotion.ColorName <> "" And udtNotionSettings.ColorPalette Then

                                    udtColor.Name = udtNotion.ColorName
                                    LoadColorRecord()

                                    sBodyText &= "<table>"
                                    sBodyText &= "<tr>" & vbCrLf
                                    ' colspan 5 spans the five cells that the first palette rows
                                    ' always hold.
                                    sBodyText &= "<td colspan=""5"">" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "<div><img src=""" & sGreenBorderLg & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""5"">" & vbCrLf
                                    sBodyText &= "<div class=""textTabs"" colspan=""5"">Color Palette</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    ' iNumColors is NumColors capped at five. For example, 8
                                    ' colors give 5 and 3 colors give 3.
                                    If udtColor.NumColors > 5 Then
                                        iNumColors = 5
                                    Else
                                        iNumColors = udtColor.NumColors
                                    End If
                                    ' With 4 colors, dSizer is 500.0 / 4 = 125.0. Because the
                                    ' division is floating point, zero colors give Infinity rather
                                    ' than an exception.
                                    dSizer = (500.0 / iNumColors)

                                    ' names
                                    sBodyText &= "<tr>" & vbCrLf
                                    ' The first name row always writes five cells, indices 0 to 4,
                                    ' whatever NumColors is. Each cell shows the code and name
                                    ' joined by a space.
                                    For iIndex = 0 To 4
                                        sBodyText &= "<td class=""text175""><div>" & udtColor.ColorCode(iIndex) & " " & udtColor.ColorName(iIndex) & "</div>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf
                                    Next
                                    sBodyText &= "</tr>" & vbCrLf

                                    ' colors
                                    sBodyText &= "<tr>" & vbCrLf
                                    For iIndex = 0 To 4
                                        ' ColorTranslator.ToHtml gives a "#RRGGBB" string, or a
                                        ' color name for a known color. That string becomes the
                                        ' cell's bgcolor, and the two blank divs give the swatch
                                        ' its height.
                                        sBackColor = System.Drawing.ColorTranslator.ToHtml(udtColor.Color(iIndex))
                                        sBodyText &= "<td class=""textColors"" bgcolor=""" & sBackColor & """>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf
                                    Next
                                    sBodyText &= "</tr>" & vbCrLf

                                    ' names
                                    sBodyText &= "<tr align=""center"">" & vbCrLf
                                    ' Colors past the fifth go on a second pair of rows. With
                                    ' NumColors 8 this writes indices 5, 6 and 7; with five or
                                    ' fewer the loop runs zero times and leaves an empty row.
                                    For iIndex = 5 To udtColor.NumColors - 1
                                        sBodyText &= "<td class=""text175"">" & vbCrLf
                                        sBodyText &= "<div>" & udtColor.ColorCode(iIndex) & " " & udtColor.ColorName(iIndex) & "</div>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf
                                    Next
                                    sBodyText &= "</tr>" & vbCrLf

                                    ' colors
                                    sBodyText &= "<tr>" & vbCrLf
                                    ' Same range as the names row above, so each extra swatch sits
                                    ' under its own name cell.
                                    For iIndex = 5 To udtColor.NumColors - 1
                                        sBackColor = System.Drawing.ColorTranslator.ToHtml(udtColor.Color(iIndex))
                                        sBodyText &= "<td class=""textColors"" bgcolor=""" & sBackColor & """>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf
                                    Next
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "</table>" & vbCrLf
                                End If


                                ' Images (Front & Back)
                                If (udtNotion.Image1 <> "" And udtNotionSettings.Image1) _
                                Or (udtNotion.Image2 <> "" And udtNotionSettings.Image2) Then

                                    ' Image Area

                                    GetReportsFilePath("Notion", sReportPath, sImagePath)

                                    ' This section opens when either image is both named and
                                    ' enabled. Inside it, each image is written when its own
                                    ' setting is on and its file exists.
                                    sBodyText &= "<table>" & vbCrLf

                                    ' The red divider and the Images heading are written once per
                                    ' record, before any image is checked on disk.
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""5"">" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "<div><img src=""" & sRedBorderLg & """" & "class=""center""" & "alt=""""" & """ /></div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>"
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td colspan=""3"">" & vbCrLf
                                    sBodyText &= "<div class=""textTabs"" colspan=""3"">Images</div>" & vbCrLf
                                    sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    sBodyText &= "</tr>" & vbCrLf

                                    ' The Front Image label cell is always written once this
                                    ' section opens, even when only Image2 caused the section to
                                    ' open.
                                    sBodyText &= "<tr>" & vbCrLf
                                    sBodyText &= "<td>" & vbCrLf
                                    sBodyText &= "<div class=""textImage"">Front Image</div>" & vbCrLf
                                    sBodyText &= "</td>" & vbCrLf
                                    ' The spacer cell and the Back Image label are added only when
                                    ' Image2 is named and enabled. They line up with the spacer and
                                    ' back-image cells written further down.
                                    If udtNotion.Image2 <> "" And udtNotionSettings.Image2 Then
                                        sBodyText &= "<td>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf

                                        sBodyText &= "<td>" & vbCrLf
                                        sBodyText &= "<div class=""textImage"">Back Image</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf
                                    End If

                                    ' Notions Front Image
                                    sImageName = sImagePath & udtNotion.Image1
                                    ' sImageName is sImagePath with the image name appended. If
                                    ' the setting is on but Image1 is empty, the path is just the
                                    ' folder, File.Exists returns False for it, and nothing is
                                    ' written.
                                    If udtNotionSettings.Image1 AndAlso File.Exists(sImageName) Then
                                        ' The Bitmap is loaded only to read the pixel width and
                                        ' height for the img tag. It is disposed right after, so
                                        ' GDI+ stops holding the image file open. The src
                                        ' attribute keeps the original backslash path.
                                        Dim imgFront As Bitmap = New Bitmap(sImageName.Replace("\", "/"))
                                        sBodyText &= "<tr>" & vbCrLf
                                        sBodyText &= "<td align=""center"">" & vbCrLf
                                        sBodyText &= "<div><img src=""" & sImageName & """" & "class=""center"" width=""" & imgFront.Width & """ height=""" & imgFront.Height & """ /></div>" & vbCrLf
                                        imgFront.Dispose()
                                        sBodyText &= "</td>" & vbCrLf
                                    End If

                                    ' Notions Back Image
                                    sImageName = sImagePath & udtNotion.Image2
                                    ' The back image gets a spacer cell and then its own cell,
                                    ' matching the spacer and Back Image label cells written in
                                    ' the label row when Image2 is enabled.
                                    If udtNotionSettings.Image2 AndAlso File.Exists(sImageName) Then
                                        Dim imgBack As Bitmap = New Bitmap(sImageName.Replace("\", "/"))
                                        sBodyText &= "<td>" & vbCrLf
                                        sBodyText &= "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText &= "</td>" & vbCrLf
                                        sBodyText &= "<td align=""center"">" & vbCrLf
                                        sBodyText &= "<div><img src=""" & sImageName & """" & "class=""center"" width=""" & imgBack.Width & """ height=""" & imgBack.Height & """ /></div>" & vbCrLf
                                        imgBack.Dispose()
                                        sBodyText &= "</td>" & vbCrLf
                                    End If
                                    ' Closes the row that holds the image cells. The table is then
                                    ' closed for this record.
                                    sBodyText &= "</tr>" & vbCrLf

                                    sBodyText &= "</table>" & vbCrLf
                                End If

                            End If

                        End If

                    End If
                End If

                ' This is incremented for every row, whether filtered out or not, so it always
                ' equals the For Each position. The Rows(iRowCtr) lookup at the top of the loop
                ' depends on that.
                iRowCtr += 1
            Next

            sBodyText &= "</body>" & vbCrLf
            sBodyText &= "</html>" & vbCrLf

        Catch ex As Exception
            ' GetCurrentMethod().Name passes this Sub's own name, so the error report names
            ' PrintActiveNotionRecordHTML without a hard-coded string.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
        ' This runs after both success and a caught error, because the Catch does not return.
        ' udtNotion is given back the value taken at entry before the page is saved.
        udtNotion = udtOpenNotion

        ' Write HTML file
        Using sw As New StreamWriter(sHTMLName, False)
            ' The writer is outside the Try, so a bad path or locked file raises to the caller
            ' instead of reaching GeneralError. False overwrites any existing file, and Using
            ' closes the file even if the write fails.
            sHTML = sBodyText
            ' StreamWriter writes UTF-8 by default, which matches the charset declared in the page
            ' head; WriteLine adds one line ending after the whole page.
            sw.WriteLine(sHTML)
        End Using

    End Sub

End Module
