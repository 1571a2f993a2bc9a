' Renders vendor information as standalone HTML pages. One writer formats the single vendor
' already held in the module-level udtVendor record. The other reads every row of the Sources
' table and formats each active vendor in turn. Both build the page by appending to the shared
' module string sBodyText, which is cleared at the start of each call, and then write it in one
' step to the given path, replacing any existing file. Each vendor is laid out as a table with a
' header cell spanning three columns, followed by label/value rows: Name, Date and Active always
' appear, and the other fields add a row only when non-empty. The list writer sets udtVendor.Name
' and calls LoadVendorRecord for each active row, so udtVendor is changed after it returns.
Imports System.IO
Imports System.Data.SqlServerCe

Partial Module modGenerateHTML

#Region "Vendors"
    ''' <summary>
    ''' Expects udtVendor to be filled before the call, because this method reads no data itself and
    ''' formats only what the record already holds. The page goes to sHTMLName, and the finished
    ''' text also stays in sBodyText after the call returns.
    ''' </summary>
    Friend Sub PrintVendorHTML(ByVal sHTMLName As String)

        ' Clearing first is required because sBodyText is shared module state. Without it, this
        ' page would be appended to whatever the previous report left in the string.
        sBodyText = ""

        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Vendor Record: " & udtVendor.Name & "</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        ' sCSS is inserted directly after href= with no quotes added here, so the stored value
        ' must already carry any quoting the attribute needs.
        sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText += "</head>" & vbCrLf

        sBodyText += "<body>" & vbCrLf

        ' Assigning sBorderImage changes the module-level value, which PrintActiveVendorsHTML also
        ' uses for its per-vendor border because that method does not set it.
        sBorderImage = sBlueBorderLg

        sBodyText += "<table>"

        ' Header row: its cell spans three columns, wider than the two-cell label/value rows
        ' below, so the title and border image sit across the whole table.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td colspan=""3"">" & vbCrLf
        sBodyText += "<div class=""textHeader"">" & "Vendor Record: " & udtVendor.Name & "</div>" & vbCrLf
        sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        ' Name and Date rows are emitted unconditionally, so they appear even when the value is
        ' empty, unlike the fields tested below.
        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=""textClientLabel"">" & "Name:" & "</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=""textClientData"">" & udtVendor.Name & "</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=""textClientLabel"">" & "Date:" & "</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=""textClientData"">" & udtVendor.DateEntered & "</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        ' Each optional field follows the same pattern: a row is added only when the string is
        ' non-empty. VB string comparison treats Nothing as equal to "", so a Nothing field is
        ' skipped as well. For example, a vendor with only Telephone set produces five rows:
        ' header, Name, Date, Telephone and Active.
        If udtVendor.ContactName <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Contact Name:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.ContactName & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Address1 <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Address:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Address1 & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        ' Address2 reuses the label "Address:", so a two-line address shows as two consecutive
        ' rows with the same label, and a lone Address2 still reads as an address.
        If udtVendor.Address2 <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Address:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Address2 & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.City <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "City:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.City & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.State <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "State:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.State & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Zip <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Zip/Postal Code:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Zip & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Country <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Country:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Country & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Telephone <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Telephone:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Telephone & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Fax <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Fax:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Fax & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Email <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Email:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Email & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.URL <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Website:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.URL & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        If udtVendor.Notes <> "" Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientLabel"">" & "Notes:" & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "<td>" & vbCrLf
            sBodyText += "<div class=""textClientData"">" & udtVendor.Notes & "</div>" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
        End If

        sBodyText += "<tr>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        sBodyText += "<div class=""textClientLabel"">" & "Active:" & "</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "<td>" & vbCrLf
        ' Active is always printed, with the boolean VendorActive turned into display text by
        ' GetYesNo.
        sBodyText += "<div class=""textClientData"">" & GetYesNo(udtVendor.VendorActive) & "</div>" & vbCrLf
        sBodyText += "</td>" & vbCrLf
        sBodyText += "</tr>" & vbCrLf

        ' These closing tags are appended without line breaks. The only trailing newline comes
        ' from WriteLine after the whole page.
        sBodyText += "</table>"
        sBodyText += "</body>"
        sBodyText += "</html>"

        ' The False argument opens the file for overwrite rather than append, so repeated calls
        ' with the same path keep only the latest page. Using disposes the writer, flushing and
        ' closing the file, even if the write throws.
        Using outputText = New StreamWriter(sHTMLName, False)
            Dim sTempText As String = sBodyText
            outputText.WriteLine(sTempText)
        End Using

    End Sub

    ''' <summary>
    ''' Builds one page listing every active vendor in the Sources table, in whatever order the
    ''' query returns rows, since no ORDER BY is given. Unlike PrintVendorHTML, it overwrites
    ''' udtVendor while working, so a vendor held there before the call is replaced.
    ''' </summary>
    Friend Sub PrintActiveVendorsHTML(ByVal sHTMLName As String)
        ' The connection is never opened explicitly. SqlCeDataAdapter.Fill opens a closed
        ' connection for the query and closes it again afterwards.
        Dim conMaterials As New SqlCeConnection(gsMaterialsData)

        Dim sSql As String = ""
        Dim daSources As SqlCeDataAdapter
        Dim dtSources As New DataTable
        Dim drSources As DataRow
        Dim i As Integer = 0
        Dim iPrinted As Integer = 0

        sBodyText = ""

        sBodyText += "<!doctype html>" & vbCrLf
        sBodyText += "<html>" & vbCrLf
        sBodyText += "<head>" & vbCrLf
        sBodyText += "<title>Vendor Records</title>"
        sBodyText += "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        sBodyText += "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText += "<link href=" & sCSS & " rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText += "</head>" & vbCrLf

        sBodyText += "<body>" & vbCrLf

        ' Every column of every row is read, including inactive vendors. Filtering by Active
        ' happens in the loop rather than in SQL.
        sSql = "SELECT * FROM Sources"

        daSources = New SqlCeDataAdapter(sSql, conMaterials)
        daSources.Fill(dtSources)

        ' i counts rows in step with the For Each enumeration, so Rows(i) below refers to the same
        ' row the loop is already on. This holds only while i advances exactly once per row,
        ' active or not.
        For Each drSources In dtSources.Rows
            drSources = dtSources.Rows(i)

            ' The string fields are blanked for every row before the Active test. This keeps the
            ' non-empty checks below from showing a value carried over from an earlier vendor in
            ' case the loaded record leaves that field unset.
            udtVendor.DateEntered = ""
            udtVendor.Name = ""
            udtVendor.ContactName = ""
            udtVendor.Address1 = ""
            udtVendor.Address2 = ""
            udtVendor.City = ""
            udtVendor.Zip = ""
            udtVendor.State = ""
            udtVendor.Country = ""
            udtVendor.Telephone = ""
            udtVendor.Fax = ""
            udtVendor.Email = ""
            udtVendor.URL = ""
            udtVendor.Notes = ""

            ' A NULL Active value skips the vendor. Testing for DBNull first is needed because
            ' CBool on DBNull.Value throws an InvalidCastException.
            If DBNull.Value.Equals(drSources("Active")) = False Then
                If CBool(drSources("Active")) Then
                    ' Only Name is taken from the row here. LoadVendorRecord is then called with
                    ' udtVendor.Name set, and every field printed below is read from udtVendor
                    ' after it returns. A NULL Name would make CStr throw and stop the whole page.
                    udtVendor.Name = CStr(drSources("Name"))
                    LoadVendorRecord()

                    ' Each vendor gets its own table, so the page body is a sequence of tables
                    ' rather than one combined table.
                    sBodyText += "<table>"

                    sBodyText += "<tr>" & vbCrLf
                    sBodyText += "<td colspan=""3"">" & vbCrLf
                    ' iPrinted counts vendors already printed, so the spacer and gold border
                    ' appear only between vendors and never above the first vendor shown.
                    If iPrinted > 0 Then
                        sBodyText += "<div>" & "&nbsp;" & "</div>" & vbCrLf
                        sBodyText += "<div>" & "&nbsp;" & "</div>" & vbCrLf
                        sBodyText += "<div>" & "&nbsp;" & "</div>" & vbCrLf
                        sBodyText += "<div><img src=""" & sGoldBorderLg & """class=""center""alt="""""" /></div>" & vbCrLf
                    End If
                    ' With three active vendors, iPrinted is 0, 1 and 2 at the test above, so the
                    ' spacer and gold separator are emitted twice.
                    iPrinted += 1
                    sBodyText += "<div class=""textHeader"">" & "Vendor Record: " & udtVendor.Name & "</div>" & vbCrLf
                    ' sBorderImage is not assigned in this method, so it holds the module-level
                    ' value at call time, for example sBlueBorderLg after PrintVendorHTML has run.
                    sBodyText += "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "</tr>" & vbCrLf

                    sBodyText += "<tr>" & vbCrLf
                    sBodyText += "<td>" & vbCrLf
                    sBodyText += "<div class=""textClientLabel"">" & "Name:" & "</div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "<td>" & vbCrLf
                    sBodyText += "<div class=""textClientData"">" & udtVendor.Name & "</div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "</tr>" & vbCrLf

                    sBodyText += "<tr>" & vbCrLf
                    sBodyText += "<td>" & vbCrLf
                    sBodyText += "<div class=""textClientLabel"">" & "Date:" & "</div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "<td>" & vbCrLf
                    sBodyText += "<div class=""textClientData"">" & udtVendor.DateEntered & "</div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "</tr>" & vbCrLf

                    ' The optional rows mirror PrintVendorHTML. Each is added only when its field
                    ' is non-empty after the reset and LoadVendorRecord.
                    If udtVendor.ContactName <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Contact Name:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.ContactName & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Address1 <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Address:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Address1 & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Address2 <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Address:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Address2 & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.City <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "City:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.City & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.State <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "State:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.State & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Zip <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Zip/Postal Code:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Zip & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Country <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Country:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Country & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Telephone <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Telephone:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Telephone & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Fax <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Fax:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Fax & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Email <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Email:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Email & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.URL <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Website:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.URL & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    If udtVendor.Notes <> "" Then
                        sBodyText += "<tr>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientLabel"">" & "Notes:" & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "<td>" & vbCrLf
                        sBodyText += "<div class=""textClientData"">" & udtVendor.Notes & "</div>" & vbCrLf
                        sBodyText += "</td>" & vbCrLf
                        sBodyText += "</tr>" & vbCrLf
                    End If

                    sBodyText += "<tr>" & vbCrLf
                    sBodyText += "<td>" & vbCrLf
                    sBodyText += "<div class=""textClientLabel"">" & "Active:" & "</div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "<td>" & vbCrLf
                    sBodyText += "<div class=""textClientData"">" & GetYesNo(udtVendor.VendorActive) & "</div>" & vbCrLf
                    sBodyText += "</td>" & vbCrLf
                    sBodyText += "</tr>" & vbCrLf

                    sBodyText += "</table>"

                End If
            End If

            ' Incremented outside both If blocks, so inactive and NULL-Active rows still advance
            ' the index that Rows(i) relies on.
            i += 1
        Next

        ' If no row is active, the body stays empty and the file holds only the head section and
        ' these closing tags.
        sBodyText += "</body>" & vbCrLf
        sBodyText += "</html>" & vbCrLf

        ' Same overwrite-and-close behaviour as in PrintVendorHTML. The whole accumulated page is
        ' written with a single WriteLine.
        Using outputText = New StreamWriter(sHTMLName, False)
            Dim sTempText As String = sBodyText
            outputText.WriteLine(sTempText)
        End Using

    End Sub

#End Region

End Module
