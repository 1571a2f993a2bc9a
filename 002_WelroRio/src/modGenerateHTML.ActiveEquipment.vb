' Builds an HTML report of equipment records and writes it to the file the caller names. Every row
' of the Equipment table is read from the database at gsMaterialsData, and only rows that pass the
' active and type filters in udtShow are printed. For each printed row, the shared udtEquipment is
' filled through modEquipment.LoadEquipmentRecord, and table markup is then appended to the
' module-level sBodyText. Flags in udtEquipmentSettings choose which sections and fields appear,
' and vendor details come through udtVendor and modVendorsDB.LoadVendorRecord. udtEquipment is
' saved before the loop and put back after it, and the finished page is written to disk in one
' step at the end.
Imports System.Data.SqlServerCe
Imports System.IO

Partial Module modGenerateHTML
    ''' <summary>
    ''' sHTMLName is the output file path. The whole page is built in memory first, and the file is
    ''' opened only after the loop, so an exception while loading records leaves any existing file
    ''' at that path as it was.
    ''' </summary>
    Friend Sub PrintActiveEquipmentRecordHTML(sHTMLName As String)
        Dim sConnectionString As String = gsMaterialsData
        Dim cnMaterials As New SqlCeConnection(sConnectionString)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim row As DataRow
        Dim i As Integer = 0
        Dim iPrinted As Integer = 0
        Dim j As Integer = 0
        Dim e As Integer = 0
        ' Keeps what udtEquipment held before the loop, because each printed record overwrites its
        ' fields. It is assigned back once the loop ends.
        Dim udtOpenEquipment As NewEquipInfo = udtEquipment

        ' sBodyText is shared at module level, so any text left from an earlier report is cleared
        ' before the page header is built.
        sBodyText = ""
        sBodyText = sBodyText & "<!doctype html>" & vbNewLine
        sBodyText = sBodyText & "<html>" & vbNewLine
        sBodyText = sBodyText & "<head>" & vbNewLine
        sBodyText = sBodyText & "<title>Equipment Records</title>"
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbNewLine
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbNewLine
        ' The stylesheet reference is taken from the module-level sCSS as it stands.
        sBodyText = sBodyText & "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbNewLine
        sBodyText = sBodyText & "</head>" & vbNewLine
        sBodyText = sBodyText & "<body>" & vbNewLine

        sSQL = "SELECT * FROM Equipment"
        Dim da As New SqlCeDataAdapter(sSQL, cnMaterials)
        ' The connection is never opened here. The adapter's Fill opens a closed connection and
        ' closes it again when it finishes, so cnMaterials ends in the same state. All columns of
        ' every row are read, and the filtering happens in the loop below, not in the query.
        da.Fill(dt)
        For Each row In dt.Rows
            ' i counts every pass of the loop, so dt.Rows(i) is the same row the For Each has just
            ' given. On the third pass, for example, i is 2 and the row is dt.Rows(2).
            row = dt.Rows(i)
            ' These fields are cleared for every row, printed or not, so values from the previous
            ' record cannot carry into the next one. Price, Quantity and QtyLeft restart at "0",
            ' not at an empty string.
            udtEquipment.Name = ""
            udtEquipment.Storage = ""
            udtEquipment.Type = ""
            udtEquipment.Mfg = ""
            udtEquipment.Model = ""
            udtEquipment.Serial = ""
            udtEquipment.Description = ""
            udtEquipment.Dimensions = ""
            udtEquipment.Accessories = ""
            udtEquipment.Image1 = ""
            udtEquipment.Image2 = ""
            udtEquipment.Price = "0"
            udtEquipment.Quantity = "0"
            udtEquipment.QtyLeft = "0"

            ' A row whose Active column is null is skipped completely, even when the view is set
            ' to show everything.
            If Not IsDBNull(row("Active")) Then
                ' A row passes if it is active, or if the view is "Show All". For example, an
                ' inactive row with ShowView = "Show All" is still printed, and with any other
                ' view it is dropped. Or does not short-circuit, so CBool runs on every non-null
                ' Active value.
                If CBool(row("Active")) Or udtShow.ShowView = "Show All" Then
                    ' The row's Type, as text, must equal udtShow.ShowType, unless ShowType is
                    ' "All", which lets every type through.
                    If row("Type").ToString() = udtShow.ShowType Or udtShow.ShowType = "All" Then
                        ' Only the name is taken from the row. Every value printed below is read
                        ' from udtEquipment after LoadEquipmentRecord runs, so the report shows
                        ' what that call leaves there, not the other columns of this row.
                        udtEquipment.Name = CStr(row("Name"))
                        modEquipment.LoadEquipmentRecord()
                        ' The blue border marks the record header. sBorderImage is reassigned to
                        ' red and gray further down, so its value depends on which sections have
                        ' already run.
                        sBorderImage = sBlueBorderLg

                        sBodyText = sBodyText & "<table>" & vbNewLine
                        sBodyText = sBodyText & "<tr>" & vbNewLine
                        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                        ' This tests the number of records printed, so the first printed record
                        ' never gets the gold separator.
                        If iPrinted > 0 Then
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "<div><img src=""" & sGoldBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
                        End If
                        iPrinted += 1
                        ' The header shows the name as stored, inserted into the markup as is.
                        sBodyText = sBodyText & "<div class=""textHeader"">Equipment Record: " & udtEquipment.Name & "</div>" & vbNewLine
                        sBodyText = sBodyText & "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
                        sBodyText = sBodyText & "</td>" & vbNewLine
                        sBodyText = sBodyText & "</tr>" & vbNewLine

                        ' The "Equipment Details" heading appears if any one of these six settings
                        ' is on, even when all six matching values are empty. Each field row under
                        ' it needs its own setting on and a non-empty value.
                        If udtEquipmentSettings.Storage Or udtEquipmentSettings.Type Or udtEquipmentSettings.Mfg Or udtEquipmentSettings.Model Or
                           udtEquipmentSettings.Serial Or udtEquipmentSettings.Warranty Then
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Equipment Details</div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            ' Each field row has two cells, a label and a value, inside the table
                            ' opened for this record. A field that is empty or switched off leaves
                            ' no row at all, not a blank one.
                            If udtEquipment.Storage <> "" And udtEquipmentSettings.Storage Then
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textLabel300"">Storage:</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Storage & "</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "</tr>" & vbNewLine
                            End If

                            If udtEquipment.Type <> "" And udtEquipmentSettings.Type Then
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textLabel300"">Type:</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Type & "</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "</tr>" & vbNewLine
                            End If

                            If udtEquipment.Mfg <> "" And udtEquipmentSettings.Mfg Then
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textLabel300"">Manufacturer:</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Mfg & "</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "</tr>" & vbNewLine
                            End If

                            If udtEquipment.Model <> "" And udtEquipmentSettings.Model Then
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textLabel300"">Model:</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Model & "</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "</tr>" & vbNewLine
                            End If

                            If udtEquipment.Serial <> "" And udtEquipmentSettings.Serial Then
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textLabel300"">Serial Number:</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Serial & "</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "</tr>" & vbNewLine
                            End If

                            If udtEquipment.Warranty <> "" And udtEquipmentSettings.Warranty Then
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textLabel300"">Warranty:</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Warranty & "</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "</tr>" & vbNewLine
                            End If
                        End If

                        ' Description, Dimensions, Accessories and Notes do not depend on the
                        ' details heading. Each one is printed whenever its own setting is on and
                        ' its value is not empty.
                        If udtEquipment.Description <> "" And udtEquipmentSettings.Description Then
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Description:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            ' Description and Notes also get the textJustify class, because these
                            ' are the free-text fields.
                            sBodyText = sBodyText & "<div class=""textData400 textJustify"">" & udtEquipment.Description & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                        End If

                        If udtEquipment.Dimensions <> "" And udtEquipmentSettings.Dimensions Then
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Dimensions:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Dimensions & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                        End If

                        If udtEquipment.Accessories <> "" And udtEquipmentSettings.Accessories Then
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Accessories:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Accessories & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                        End If

                        ' Notes is not among the fields cleared at the top of the loop, so its
                        ' value comes only from what LoadEquipmentRecord sets.
                        If udtEquipment.Notes <> "" And udtEquipmentSettings.Notes Then
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Notes:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400 textJustify"">" & udtEquipment.Notes & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                        End If

                        ' Source holds a vendor name. It is copied into udtVendor.Name so that
                        ' LoadVendorRecord can fill the City, State and Telephone values printed
                        ' below.
                        If udtEquipment.Source <> "" And udtEquipmentSettings.Source Then
                            udtVendor.Name = udtEquipment.Source
                            modVendorsDB.LoadVendorRecord()

                            sBodyText = sBodyText & "<table>" & vbNewLine
                            ' The red border separates the vendor section from the equipment
                            ' details above it.
                            sBorderImage = sRedBorderLg
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Vendor Details</div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Name:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            ' The Name row prints udtEquipment.Source, not a field of udtVendor.
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Source & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Location:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            ' City and State are joined with a non-breaking space, so the two
                            ' always stay on one line.
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtVendor.City & "&nbsp;" & udtVendor.State & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Telephone:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtVendor.Telephone & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                        End If

                        ' Quantity starts each row as "0", so this test fails only if
                        ' LoadEquipmentRecord sets it to an empty string. When the setting is on
                        ' and the load leaves "0", the purchase section prints with Quantity 0.
                        If udtEquipment.Quantity <> "" And udtEquipmentSettings.Quantity Then
                            ' The gray border opens the purchase section.
                            sBorderImage = sGrayBorderLg
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Purchase Details</div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Quantity:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Quantity & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Quantity Left:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.QtyLeft & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Price:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.Price & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textLabel300"">Date Purchased:</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            ' DatePurchased is concatenated with &, so its text form depends on
                            ' how that field is typed and filled.
                            sBodyText = sBodyText & "<div class=""textData400"">" & udtEquipment.DatePurchased & "</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                        End If

                        ' Closes the table opened for this record. The images table below is built
                        ' separately after it.
                        sBodyText = sBodyText & "</table>"
                        ' And binds tighter than Or, so this reads as (Image1 set and enabled) Or
                        ' (Image2 set and enabled). For example, an empty Image1 with "b.jpg" in
                        ' Image2 and Image2 enabled still opens the section. The Image 1 heading
                        ' is then written, but no Image 1 picture follows.
                        If udtEquipment.Image1 <> "" And udtEquipmentSettings.Image1 Or udtEquipment.Image2 <> "" And udtEquipmentSettings.Image2 Then
                            ' Called only when an image may be printed. The sImagePath it supplies
                            ' is put in front of each image file name below.
                            Call GetReportsFilePath("Equipment", sReportPath, sImagePath)

                            sBodyText = sBodyText & "<table>" & vbNewLine
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""5"">" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>"
                            sBodyText = sBodyText & "<div><img src=""" & sRedBorderLg & """class=""center""alt="""""" /></div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>"
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textTabs"" colspan=""3"">Images</div>" & vbNewLine
                            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            sBodyText = sBodyText & "</tr>" & vbNewLine

                            ' The heading row always labels Image 1. The picture row after it
                            ' places cells in the same order, so that each image falls under its
                            ' heading.
                            sBodyText = sBodyText & "<tr>" & vbNewLine
                            sBodyText = sBodyText & "<td>" & vbNewLine
                            sBodyText = sBodyText & "<div class=""textImage"">Image 1</div>" & vbNewLine
                            sBodyText = sBodyText & "</td>" & vbNewLine
                            ' The Image 2 heading needs Image2 to be non-empty and its setting on. It
                            ' does not check whether the file exists.
                            If udtEquipment.Image2 <> "" And udtEquipmentSettings.Image2 Then
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div class=""textImage"">Image 2</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                            End If

                            ' When Image1 is empty, this names the folder itself. File.Exists
                            ' returns False for a folder, so nothing is written. Nothing is
                            ' written either when the Image1 setting is off.
                            sImageName = sImagePath & udtEquipment.Image1
                            If udtEquipmentSettings.Image1 AndAlso File.Exists(sImageName) Then
                                ' The bitmap is loaded only to read its pixel size for the img
                                ' width and height attributes. It is disposed right after its size
                                ' is read, so the image file is not kept open.
                                Dim jpg As New Bitmap(sImageName.Replace("\", "/"))
                                sBodyText = sBodyText & "<tr>" & vbNewLine
                                sBodyText = sBodyText & "<td align=""center"">" & vbNewLine
                                ' The src attribute keeps the path exactly as sImageName holds it.
                                ' Only the path given to Bitmap has its backslashes swapped for
                                ' forward slashes.
                                sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center"" width=""" & jpg.Width & """ height=""" & jpg.Height & """ /></div>" & vbNewLine
                                jpg.Dispose()
                                sBodyText = sBodyText & "</td>" & vbNewLine
                            End If

                            ' The same rule applies as for Image1: an empty name, a missing file or
                            ' the Image2 setting off writes no cell.
                            sImageName = sImagePath & udtEquipment.Image2
                            If udtEquipmentSettings.Image2 AndAlso File.Exists(sImageName) Then
                                ' When both images print, a blank spacer cell sits between them.
                                ' This matches the spacer cell in the heading row, so Image 2
                                ' lines up under its heading.
                                Dim jpg As New Bitmap(sImageName.Replace("\", "/"))
                                sBodyText = sBodyText & "<td>" & vbNewLine
                                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbNewLine
                                sBodyText = sBodyText & "</td>" & vbNewLine
                                sBodyText = sBodyText & "<td align=""center"">" & vbNewLine
                                sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center"" width=""" & jpg.Width & """ height=""" & jpg.Height & """ /></div>" & vbNewLine
                                jpg.Dispose()
                                sBodyText = sBodyText & "</td>" & vbNewLine
                            End If
                            ' Closes the picture row and the images table for this record,
                            ' whatever the two image checks decided.
                            sBodyText = sBodyText & "</tr>" & vbNewLine
                            sBodyText = sBodyText & "</table>" & vbNewLine
                        End If
                    End If
                End If
            End If
            ' This runs for every row, whether it was printed or not. The row lookup at the top
            ' depends on that.
            i += 1
        Next row
        ' Puts back the value of udtEquipment saved before the loop, which every printed record
        ' had overwritten.
        udtEquipment = udtOpenEquipment

        sBodyText = sBodyText & "</body>" & vbNewLine
        sBodyText = sBodyText & "</html>" & vbNewLine
        ' False means the file is overwritten, not appended to. StreamWriter uses UTF-8 by
        ' default, which matches the charset declared in the page header. WriteLine adds one more
        ' line break after the closing html tag.
        Using writer As StreamWriter = New StreamWriter(sHTMLName, False)
            Dim text As String
            text = sBodyText
            writer.WriteLine(text)

        End Using

    End Sub
End Module
