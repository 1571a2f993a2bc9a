' Builds an HTML report of fabric records from the Fabrics table of a SQL Server Compact database
' and writes it to the file named by sHTMLName. PrintActiveFabricRecordsHTML reads every row,
' filters rows in code by the Active column and the udtShow view, construction and colour family
' choices, and for each match sets udtFabric.Name and calls LoadFabricRecord before printing.
' Output goes into sBodyText, which is not declared in this method, as a series of tables: fabric
' details and characteristics, then optional vendor, purchase, colour palette and image sections.
' The optional sections draw on udtVendor, udtColor and udtFabricSettings, with LoadVendorRecord
' and LoadColorRecord called first. Because udtFabric is overwritten for each record, it is
' captured in udtOpenFabric on entry and assigned back before the file is written.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO

Partial Friend Module modGenerateHTML
    ''' <summary>
    ''' Produces one HTML document for every Fabrics row that passes the filters, with no page
    ''' breaks between records. The whole document is built in memory in sBodyText and written to
    ''' disk in one step at the end. An existing file at sHTMLName is replaced rather than appended
    ''' to.
    ''' </summary>
    Friend Sub PrintActiveFabricRecordsHTML(sHTMLName As String)

        ' The connection is handed to the adapter unopened. SqlCeDataAdapter.Fill opens a closed
        ' connection itself and closes it again when it finishes, so no explicit Open call is
        ' needed here.
        Dim A_DB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim A_DT As New DataTable
        Dim A_DR As DataRow
        Dim iRecordCount As Integer = 0
        ' iPrinted counts only the fabrics that passed the filters and were written out.
        ' iRecordCount counts every row visited. Only iPrinted controls whether a separator is
        ' drawn above a record.
        Dim iPrinted As Integer = 0
        Dim sDate As String = ""
        Dim sMonth As String = ""
        Dim sYear As String = ""
        Dim iNumColors As Integer = 0
        Dim dPageRatio As Double = 1
        ' udtFabric is overwritten for every row in the loop below. Whatever it held on entry is
        ' captured here and assigned back after the Try block, at the end of the method.
        Dim udtOpenFabric As NewMaterial = udtFabric

        Try
            ' Clearing the text here means any earlier report held in sBodyText is discarded. Each
            ' call therefore produces exactly one document.
            sBodyText = ""
            sBodyText += "<!doctype html>" & vbCrLf
            sBodyText += "<html>" & vbCrLf
            sBodyText += "<head>" & vbCrLf
            sBodyText += "<title>Fabric Records</title>"
            sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
            sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
            ' sCSS is inserted without surrounding quotes. The href value therefore stays one
            ' attribute only as long as the sCSS string contains no spaces or angle brackets.
            sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
            sBodyText += "</head>" & vbCrLf
            sBodyText += "<body>" & vbCrLf

            '-- Load the required fabric records.
            sSQL = "SELECT * FROM Fabrics"
            ' No WHERE or ORDER BY clause is used. Every row is loaded, filtering happens in the
            ' nested If tests below, and records print in the order the engine returns them.
            Dim A_DA As New SqlCeDataAdapter(sSQL, A_DB)
            A_DA.Fill(A_DT)
            For Each A_DR In A_DT.Rows
                ' iRecordCount is incremented once per pass at the bottom of the loop, including
                ' for rows that are filtered out. The indexed lookup therefore lands on the same
                ' row that For Each is already visiting.
                A_DR = A_DT.Rows(iRecordCount)
                '=== Make sure the fabric variables are cleared out before loading a record.
                udtFabric.Name = ""
                ' The reset list does not include ColorFamily, Source or DatePurchased. Those
                ' three keep whatever value they last held until the record load changes them.
                udtFabric.Construction = ""
                udtFabric.Direction = ""
                udtFabric.SpreadType = ""
                udtFabric.Storage = ""
                udtFabric.Width = "0"
                udtFabric.Weight = "0"
                udtFabric.TopSelvage = "0"
                udtFabric.BottomSelvage = "0"
                udtFabric.HStretch = ""
                udtFabric.VStretch = ""
                udtFabric.Description = ""
                udtFabric.Fibers = ""
                udtFabric.Care = ""
                udtFabric.Colors = ""
                '-- Load the color variables.
                udtColor.Name = ""
                udtFabric.ColorName = ""
                '-- Load the material variables.
                udtFabric.Image1 = ""
                udtFabric.Image2 = ""
                udtFabric.Price = "0"
                udtFabric.Quantity = "0"
                udtFabric.Units = ""
                udtFabric.QuantityLeft = "0"

                ' CBool on a DBNull value would throw an InvalidCastException, so a null Active
                ' column is tested first. Rows with a null Active are skipped entirely, even when
                ' the view is "Show All".
                If DBNull.Value.Equals(A_DR("Active")) = False Then
                    ' Or is not short-circuited, so CBool runs on every non-null row. A row prints
                    ' when it is active or when the view is "Show All". For example, an inactive
                    ' row shows only under "Show All".
                    If CBool(A_DR("Active")) Or (udtShow.ShowView = "Show All") Then
                        ' "All" works as a wildcard for both the construction test and the colour
                        ' family test. Any other value must equal the row's column text exactly,
                        ' after ToString. The three tests nest, so a row must pass all of them to
                        ' print.
                        If (A_DR("Construction").ToString() = udtShow.ShowConstruction) Or (udtShow.ShowConstruction = "All") Then
                            If (A_DR("ColorFamily").ToString() = udtShow.ShowColorFamily) Or (udtShow.ShowColorFamily = "All") Then
                                udtFabric.Name = A_DR("Name")
                                ' Only Name is set from the row before this call. Every field
                                ' printed below is read from udtFabric and udtFabricSettings as
                                ' they stand after LoadFabricRecord returns.
                                LoadFabricRecord()

                                '-- Header.
                                sBorderImage = sBlueBorderLg
                                ' This first table holds the header, details, characteristics,
                                ' vendor and purchase sections. It is closed before the palette
                                ' and image sections, which each open their own table.
                                sBodyText += "<table>" & vbCrLf
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""3"">" & vbCrLf
                                ' iPrinted counts fabrics already printed, so the gap and gold
                                ' separator are left out only for the first fabric shown.
                                If iPrinted > 0 Then
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "<div><img src=""" & sGoldBorderLg & """class=""center""alt="""""" /></div>" & vbCrLf
                                End If
                                iPrinted += 1
                                sBodyText += "<div class=""textHeader"">Fabric Record: " & udtFabric.Name & "</div>" & vbCrLf
                                sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                '-- Fabric Details
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""3"">" & vbCrLf
                                sBodyText += "<div class=""textTabs"" colspan=""3"">Fabric Details</div>" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Construction:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.Construction & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                ' Direction, Layout Type and Storage rows depend only on their
                                ' udtFabricSettings flag, so they can print with an empty value.
                                ' Construction and Color Family rows always print.
                                If udtFabricSettings.Direction = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Direction:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Direction & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Color Family:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.ColorFamily & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                If udtFabricSettings.SpreadType = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Layout Type:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.SpreadType & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                If udtFabricSettings.Storage = True Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Storage:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Storage & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' Description, Fiber Content and Care rows need both a non-empty
                                ' value and their setting turned on. With the setting on but the
                                ' value empty, the whole row is left out.
                                If (udtFabric.Description <> "") And (udtFabricSettings.Description = True) Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Description:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Description & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                If (udtFabric.Fibers <> "") And (udtFabricSettings.Fibers = True) Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Fiber Content:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Fibers & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                If (udtFabric.Care <> "") And (udtFabricSettings.Care = True) Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Care:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Care & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' The Colors row has no udtFabricSettings flag. It appears
                                ' whenever the field is non-empty.
                                If udtFabric.Colors <> "" Then
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Colors:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Colors & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                '-- Fabric characteristics.
                                sBorderImage = sGoldBorderLg
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""3"">" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td colspan=""3"">" & vbCrLf
                                sBodyText += "<div class=""textTabs"" colspan=""3"">Fabric Characteristics</div>" & vbCrLf
                                sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                ' Width, Weight, both selvages and both stretch rows are printed
                                ' for every record with no setting check. They fall back to the
                                ' reset values "0" or "" when the load leaves them untouched.
                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Width:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.Width & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Weight:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.Weight & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Top Selvage:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.TopSelvage & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Bottom Selvage:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.BottomSelvage & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Horizontal_Stretch:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.HStretch & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                sBodyText += "<tr>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textLabel300"">Vertical Stretch:</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "<td>" & vbCrLf
                                sBodyText += "<div class=""textData400"">" & udtFabric.VStretch & "</div>" & vbCrLf
                                sBodyText += "</td>" & vbCrLf
                                sBodyText += "</tr>" & vbCrLf

                                ' The vendor section needs a non-empty Source and the Source
                                ' setting turned on. Source is copied into udtVendor.Name before
                                ' LoadVendorRecord runs, and the City, State and Telephone printed
                                ' below are read from udtVendor after that call.
                                If (udtFabric.Source <> "") And (udtFabricSettings.Source = True) Then
                                    '-- Store the Vendor table fields.
                                    udtVendor.Name = udtFabric.Source
                                    LoadVendorRecord()

                                    sBorderImage = sRedBorderLg
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""3"">" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    '-- Details.
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""3"">" & vbCrLf
                                    sBodyText += "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Name:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Source & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Location:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    ' City and State are joined by a non-breaking space. If both
                                    ' are empty, the cell holds only that space.
                                    sBodyText += "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Telephone:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If

                                ' The reset sets Quantity to "0", so the empty test drops this
                                ' section only when the loaded record gives an empty Quantity. The
                                ' Quantity setting must also be on.
                                If (udtFabric.Quantity <> "") And (udtFabricSettings.Quantity = True) Then
                                    sBorderImage = sGrayBorderLg
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""3"">" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""3"">" & vbCrLf
                                    sBodyText += "<div class=""textTabs"" colspan=""3"">Purchase Details</div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Quantity:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    ' The unit text follows the amount after a non-breaking space.
                                    ' For example, Quantity "3" and Units "yards" print as 3
                                    ' yards.
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Quantity & "&nbsp;" & udtFabric.Units & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Quantity Left:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.QuantityLeft & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Price:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.Price & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textLabel300"">Date Purchased:</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textData400"">" & udtFabric.DatePurchased & "</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf
                                End If
                                sBodyText += "</table>"

                                ' The palette appears whenever the fabric names a colour, with no
                                ' udtFabricSettings check. The name is copied into udtColor.Name
                                ' before LoadColorRecord runs, and the codes, names and Color
                                ' values printed below come from udtColor after that call.
                                If (udtFabric.ColorName <> "") Then
                                    udtColor.Name = udtFabric.ColorName
                                    LoadColorRecord()
                                    sBodyText += "<table>"
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""5"">" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>"
                                    sBodyText += "<div><img src=""" & sGreenBorderLg & """class=""center""alt="""""" /></div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>"
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""5"">" & vbCrLf
                                    sBodyText += "<div class=""textTabs"" colspan=""5"">Color Palette</div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf


                                    ' This clamp gives iNumColors a range of 0 to 5 for any
                                    ' non-negative NumColors.
                                    If udtColor.NumColors > 5 Then
                                        iNumColors = 5
                                    Else
                                        iNumColors = udtColor.NumColors
                                    End If

                                    ' iNumColors feeds only this width. The palette loops below
                                    ' read udtColor.NumColors directly. For NumColors 7,
                                    ' iNumColors is 5 and the width is 100. The / operator on
                                    ' integers yields a Double, so a count of 0 gives Infinity
                                    ' rather than an exception.
                                    Dim dColorCodeWidth As Double = 500 / iNumColors

                                    sBodyText += "<tr>" & vbCrLf
                                    ' The first palette row always emits five cells, indices 0 to
                                    ' 4, whatever NumColors holds. Each cell shows the code and
                                    ' name separated by one space.
                                    For iCount As Integer = 0 To 4
                                        sBodyText += "<td class=""text175""><div>" & udtColor.ColorCode(iCount) & " " & udtColor.ColorName(iCount) & "</div>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                    Next
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    Dim sColorString As String
                                    For iCount As Integer = 0 To 4
                                        ' ColorTranslator.ToHtml returns a known colour's name or
                                        ' a #RRGGBB hex string. Either form is accepted as the
                                        ' bgcolor attribute value.
                                        sColorString = ColorTranslator.ToHtml(udtColor.Color(iCount))
                                        sBodyText += "<td class=""textColors"" bgcolor=""" & sColorString & """>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                    Next
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr align=""center"">" & vbCrLf
                                    ' The second pair of rows covers indices 5 through NumColors -
                                    ' 1. For NumColors 8, that is indices 5, 6 and 7, so three
                                    ' cells. For NumColors of 5 or fewer the loop body never runs,
                                    ' which leaves an empty row.
                                    For iCount As Integer = 5 To udtColor.NumColors - 1
                                        sBodyText += "<td class=""text175"">" & vbCrLf
                                        sBodyText += "<div>" & udtColor.ColorCode(iCount) & " " & udtColor.ColorName(iCount) & "</div>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                    Next
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    For iCount As Integer = 5 To udtColor.NumColors - 1
                                        Dim sColorArrayString As String = ColorTranslator.ToHtml(udtColor.Color(iCount))
                                        sBodyText += "<td class=""textColors"" bgcolor=""" & sColorArrayString & """>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                    Next
                                    sBodyText += "</tr>" & vbCrLf
                                    sBodyText += "</table>" & vbCrLf
                                End If

                                '-- Images.
                                If ((udtFabric.Image1 <> "") And (udtFabricSettings.Image1 = True)) Or
                                    ((udtFabric.Image2 <> "") And (udtFabricSettings.Image2 = True)) Then

                                    ' sImagePath is used after this call as the prefix joined
                                    ' directly to each image file name.
                                    GetReportsFilePath("Fabric", sReportPath, sImagePath)

                                    sBodyText += "<table>" & vbCrLf
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""5"">" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>"
                                    sBodyText += "<div><img src=""" & sRedBorderLg & """class=""center""alt="""""" /></div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>"
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td colspan=""3"">" & vbCrLf
                                    sBodyText += "<div class=""textTabs"" colspan=""3"">Images</div>" & vbCrLf
                                    sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf
                                    sBodyText += "</tr>" & vbCrLf

                                    ' The Front Image heading is written whenever the section
                                    ' appears, including when only Image2 qualifies. The Back
                                    ' Image heading follows after a blank spacer cell.
                                    sBodyText += "<tr>" & vbCrLf
                                    sBodyText += "<td>" & vbCrLf
                                    sBodyText += "<div class=""textImage"">Front Image</div>" & vbCrLf
                                    sBodyText += "</td>" & vbCrLf

                                    ' The Back Image heading needs Image2 to be non-empty and
                                    ' the Image2 setting on.
                                    If udtFabric.Image2 <> "" And udtFabricSettings.Image2 Then
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div class=""textImage"">Back Image</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                    End If

                                    ' No separator is inserted here, so sImagePath must end with
                                    ' one for the join to form a valid path. If Image1 is empty,
                                    ' the result is the folder path itself, and File.Exists
                                    ' returns False for it.
                                    sImageName = sImagePath & udtFabric.Image1
                                    ' AndAlso skips the disk check when the Image1 setting is off.
                                    ' File.Exists returns False instead of throwing for a missing
                                    ' or malformed path.
                                    If udtFabricSettings.Image1 AndAlso File.Exists(sImageName) = True Then
                                        ' The bitmap is loaded only to read its pixel size, which
                                        ' sets the img width and height so the picture shows at
                                        ' native size. A file that is not a valid image makes this
                                        ' constructor throw. The Catch handles only
                                        ' SqlCeException, so that error leaves the method and no
                                        ' file is written.
                                        Dim objSourceImage As New Bitmap(sImageName.Replace("\", "/"))
                                        sBodyText += "<tr>" & vbCrLf
                                        sBodyText += "<td align=""center"">" & vbCrLf
                                        sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & objSourceImage.Width & """ height=""" & objSourceImage.Height & """ /></div>" & vbCrLf
                                        objSourceImage.Dispose()
                                        sBodyText += "</td>" & vbCrLf
                                    End If

                                    ' Image2 follows the same path, existence and size steps as
                                    ' Image1. It adds a blank spacer cell before its picture cell,
                                    ' matching the layout of the heading row above.
                                    sImageName = sImagePath & udtFabric.Image2
                                    If udtFabricSettings.Image2 AndAlso File.Exists(sImageName) = True Then
                                        Dim objSourceImage As New Bitmap(sImageName.Replace("\", "/"))
                                        sBodyText += "<td>" & vbCrLf
                                        sBodyText += "<div>&nbsp;</div>" & vbCrLf
                                        sBodyText += "</td>" & vbCrLf
                                        sBodyText += "<td align=""center"">" & vbCrLf
                                        sBodyText += "<div><img src=""" & sImageName & """class=""center"" width=""" & objSourceImage.Width & """ height=""" & objSourceImage.Height & """ /></div>" & vbCrLf
                                        objSourceImage.Dispose()
                                        sBodyText += "</td>" & vbCrLf
                                    End If
                                    ' This closes the row that holds the picture cells, whichever
                                    ' of the two images were written.
                                    sBodyText += "</tr>" & vbCrLf
                                    sBodyText += "</table>" & vbCrLf
                                End If
                            End If
                        End If
                    End If
                End If

                ' This increment runs for every row, printed or not, which keeps the index used at
                ' the top of the loop aligned with the row being visited.
                iRecordCount += 1
            Next
            '-- Close out the document.
            sBodyText += "</body>" & vbCrLf
            sBodyText += "</html>" & vbCrLf
        Catch myException As SqlCeException
            ' The method name is read by reflection and passed with the exception to GeneralError.
            ' After this handler, execution continues past the Try block.
            Dim sCurrentSub As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentSub, myException)
        Finally
            ' A_DT is disposed on every exit: normal completion, a handled SqlCeException, or any
            ' other exception passing through.
            A_DT.Dispose()
        End Try
        ' This line runs only after normal completion or a handled SqlCeException. Any other
        ' exception skips both this assignment and the file write below.
        udtFabric = udtOpenFabric

        ' The file is written after the Try block, so it is also written when a SqlCeException was
        ' handled. The content is then whatever sBodyText held at that point, possibly without the
        ' closing body and html tags. False overwrites an existing file instead of appending.
        ' WriteLine adds one trailing line break after the whole document.
        Using outputFile As New StreamWriter(sHTMLName, False)
            Dim line As String = sBodyText
            outputFile.WriteLine(line)
        End Using
    End Sub
End Module
