Imports System.IO

Partial Module modGenerateHTML
    ''' <summary>
    ''' These are module-level, so their values persist between calls. Only sBodyText is reset at
    ''' the start of each page. The others are reassigned where a section needs them.
    ''' </summary>
    Private sBodyText As String = ""
    ''' <summary>
    ''' Passed to GetReportsFilePath together with sImagePath, and only inside the image section.
    ''' Nothing in this method reads it after that call, so outside that section it keeps whatever
    ''' an earlier page left in it.
    ''' </summary>
    Private sReportPath As String = ""
    ''' <summary>
    ''' This is the prefix for both picture file names. It is handed to GetReportsFilePath only when
    ''' at least one image is both named and enabled, and the picture code that reads it sits inside
    ''' that same branch, so that call must stay ahead of every use.
    ''' </summary>
    Private sImagePath As String = ""
    ''' <summary>
    ''' Holds the divider image for the section being written. Each divider reads it right after the
    ''' section assigns it. The palette and image dividers name their borders directly instead, so
    ''' after a page this keeps the last of blue, gold, red or gray that was set.
    ''' </summary>
    Private sBorderImage As String = ""
    ''' <summary>
    ''' Reused for the front picture and then the back picture. Each File.Exists test and img tag
    ''' reads the value assigned just before it, so the two assignments and their checks must stay
    ''' in that order.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' A relative href resolves against the folder of the written HTML file, not the working
    ''' directory. The stylesheet must therefore sit at this relative location from wherever the
    ''' page is saved.
    ''' </summary>
    Private ReadOnly sCSS As String = "../Contents/HTML/style.css"
    ''' <summary>
    ''' Builds the whole page in sBodyText from the current udtFabric and udtFabricSettings, then
    ''' writes it to sHTMLName. udtFabric must already hold the fabric to print. Besides the file,
    ''' it changes udtVendor, udtColor, sBorderImage, sImageName and, when images are shown,
    ''' sReportPath and sImagePath.
    ''' </summary>
    Friend Sub PrintFabricRecordHTML(ByVal sHTMLName As String)
        ' Stays 0 unless the palette section runs. There it becomes NumColors capped at 5.
        Dim intBorderWidth As Integer = 0       'The designated border width

        '===============================================================================================
        'HTML Head
        sBodyText = ""
        ' sBodyText is module-level and was emptied just above, so text from an earlier page never
        ' carries into this one.
        sBodyText &= "<!doctype html>" & vbCrLf
        sBodyText &= "<html>" & vbCrLf
        sBodyText &= "<head>" & vbCrLf
        ' The fabric name appears both here and in the header div, so changing the page label
        ' means editing two places. No line break follows the title, so the next meta tag starts
        ' on the same output line, which browsers ignore.
        sBodyText &= "<title>" & "Fabric Record: " & udtFabric.Name & "</title>"
        ' IE=edge asks Internet Explorer to render with its newest document mode rather than a
        ' compatibility mode.
        sBodyText &= "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" _
           & Chr(34) & " >" & vbCrLf
        ' The declared charset describes the bytes the StreamWriter produces at the end of this
        ' method. Changing the writer's encoding would need this value changed to match.
        sBodyText &= "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
        ' sCSS is written without surrounding quotes. HTML accepts that only while the path has no
        ' spaces, quotes, equals signs or angle brackets.
        sBodyText &= "<link href=" & sCSS & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
        ' Everything from here on goes into the body. The head is complete once this tag is
        ' appended.
        sBodyText &= "</head>" & vbCrLf

        '===============================================================================================
        'HTML Body
        sBodyText &= "<body>" & vbCrLf

        '===============================================================================================
        'Main Header - border
        sBorderImage = sBlueBorderLg
        ' This outer table holds the header, details, characteristics, vendor and purchase
        ' sections. It is closed before the palette, which starts a table of its own. Header and
        ' divider rows span three columns, while each field row uses only a label cell and a data
        ' cell.
        sBodyText &= "<table>" & vbCrLf
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' The textHeader class is used only for this page title. Section titles further down use
        ' textTabs.
        sBodyText &= "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">" & "Fabric Record: " & _
             udtFabric.Name & "</div>" & vbCrLf
        ' The blue divider is the only border placed inside the title cell, directly under the
        ' fabric name. The other sections put their border in a separate row of its own.
        sBodyText &= "<div>" & "<img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) _
                    & " />" & "</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        '===============================================================================================
        'Details Header
        sBodyText &= "<tr>" & vbCrLf
        sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' Every section title below repeats this textTabs div inside a full-width cell, so the
        ' sections look alike.
        sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" _
                & Chr(34) & ">" & "Fabric Details" & "</div>" & vbCrLf
        ' A div holding a non-breaking space works as a one-line vertical spacer. An empty div
        ' would collapse to zero height, so the &nbsp; is what gives the gap.
        sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
        sBodyText &= "</td>" & vbCrLf
        sBodyText &= "</tr>" & vbCrLf

        '===============================================================================================
        If udtFabricSettings.Construction Then
            ' This row is written whenever the flag is on. An empty Construction still gives a
            ' labelled row with an empty data cell.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Each field row pairs a textLabel300 label cell with a textData400 value cell. Every
            ' detail, characteristic, vendor and purchase row repeats this shape, so widths and
            ' fonts are governed by those stylesheet classes rather than by markup here.
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Construction:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Construction _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabricSettings.Direction Then
            ' Like Construction, this row depends only on the setting flag. A blank Direction
            ' still prints its label.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Direction:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Direction _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabricSettings.ColorFamily Then
            ' Color Family is gated by its flag alone. Any value held in ColorFamily, including an
            ' empty one, is written into the data cell.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Color Family:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.ColorFamily _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabricSettings.SpreadType Then
            ' The label reads Layout Type, while the value comes from the SpreadType field and its
            ' flag.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Layout Type:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.SpreadType _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabricSettings.Storage Then
            ' Storage is the last of the five rows that need only their flag. The rows after it
            ' also require a non-empty value.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Storage:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Storage _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabric.Description <> "" And udtFabricSettings.Description Then
            ' Unlike the five rows above, this row and the next three also require a non-empty
            ' value. An enabled but blank field therefore leaves no row at all, not an empty one.
            ' VB's And evaluates both sides, which only reads two values here.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                     & "Description:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Description _
                     & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabric.Fibers <> "" And udtFabricSettings.Fibers Then
            ' Fibers is written only when it is both enabled and non-empty.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Fiber Content:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Fibers _
                     & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabric.Care <> "" And udtFabricSettings.Care Then
            ' Care follows the same two-part test as Description and Fibers.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Care:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Care _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        If udtFabric.Colors <> "" And udtFabricSettings.Colors Then
            ' Colors is the last row inside the Fabric Details block. The text list printed here
            ' is separate from the palette swatches built later from ColorName.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Colors:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Colors _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        'Characteristics Header
        If udtFabricSettings.Width Or udtFabricSettings.Weight Or udtFabricSettings.TopSelvage _
            Or udtFabricSettings.BottomSelvage Or udtFabricSettings.HStretch Or udtFabricSettings.VStretch Then
            ' Each section sets sBorderImage to its own border before writing the divider row, so
            ' the order of sections decides which border each divider uses.
            sBorderImage = sGoldBorderLg
            ' A divider row is a full-width cell with a spacer div, the border image, and another
            ' spacer div. The vendor and purchase sections build theirs the same way.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "<img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) _
                        & " />" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            'Characteristics Header
            sBodyText &= "<tr>" & vbCrLf
            ' This title is written only when the enclosing test found at least one of the six
            ' characteristic flags on. With all six off, neither the divider nor this title
            ' appears.
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" _
                    & Chr(34) & ">" & "Fabric Characteristics" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            If udtFabricSettings.Width Then
                ' Each row still needs its own flag, because the enclosing test only proves that
                ' at least one of the six is on. Values are not checked for emptiness in this
                ' section, so an enabled blank field prints a label with an empty cell.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Width:" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Width _
                    & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If

            '===============================================================================================
            If udtFabricSettings.Weight Then
                ' Weight follows the same rule as Width: the flag alone decides.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                        & "Weight:" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Weight _
                        & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If

            '===============================================================================================
            If udtFabricSettings.TopSelvage Then
                ' Top Selvage row, flag only.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                        & "Top Selvage:" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.TopSelvage _
              & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If

            '===============================================================================================
            If udtFabricSettings.BottomSelvage Then
                ' Bottom Selvage row, flag only.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                        & "Bottom Selvage:" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.BottomSelvage _
                    & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If

            '===============================================================================================
            If udtFabricSettings.HStretch Then
                ' Horizontal stretch row. The label text is written exactly as it appears in the
                ' string.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                        & "Horizontal_Stretch:" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.HStretch _
                    & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If

            '===============================================================================================
            If udtFabricSettings.VStretch Then
                ' Vertical stretch is the last characteristics row. The section's closing End If
                ' follows it.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                        & "Vertical Stretch:" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.VStretch _
                        & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "</tr>" & vbCrLf
            End If
        End If

        '===============================================================================================
        'Vendor Header
        If udtFabric.Source <> "" And udtFabricSettings.Source Then
            ' The vendor name is stored in the shared udtVendor before LoadVendorRecord is called,
            ' which takes no arguments. City, State and Telephone below are read from udtVendor
            ' after that call, so udtVendor is changed as a side effect of printing.
            udtVendor.Name = udtFabric.Source
            ' The vendor record must be loaded before any vendor row is built, because the
            ' Location and Telephone rows read udtVendor. Moving this call below those rows would
            ' print the vendor from an earlier load.
            Call modVendorsDB.LoadVendorRecord()

            ' The whole vendor section appears only when Source is non-empty and its flag is on.
            ' Its divider uses the red border, which the image section also uses.
            sBorderImage = sRedBorderLg
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "<img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) _
                        & " />" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            'Vendor Details Header 
            sBodyText &= "<tr>" & vbCrLf
            ' Vendor Details title, built in the same textTabs pattern as the other section
            ' titles.
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" _
                & Chr(34) & ">" & "Vendor Details" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Name, Location and Telephone are written together, with no per-field flags. Once the
            ' section shows, all three rows appear even when their values are blank.
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Name:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' The name shown is the fabric's Source, the same value used to load the vendor
            ' record.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Source _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' The Location row combines two vendor fields into one data cell.
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Location:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' City and State are joined by a non-breaking space. With both empty, the cell holds
            ' only that space.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtVendor.City _
                  & "&nbsp;" & udtVendor.State & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Telephone comes from udtVendor as the load left it.
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                   & "Telephone:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" _
                   & udtVendor.Telephone & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If


        '===============================================================================================
        'Purchase Details Header
        If udtFabric.Quantity <> "" And udtFabricSettings.Quantity Then
            ' The purchase section is gated on Quantity being non-empty and its flag. Quantity
            ' Left, Price and Date Purchased have no flags of their own and always follow inside
            ' it, even if blank.
            sBorderImage = sGrayBorderLg
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "<img src=" & Chr(34) & sBorderImage & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) _
                        & " />" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" _
                    & Chr(34) & ">" & "Purchase Details" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                 & "Quantity:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Quantity and Units are joined by a non-breaking space so they never wrap apart. For
            ' example, Quantity "3" and Units "yards" give 3&nbsp;yards, shown as "3 yards" on one
            ' line. An empty Units leaves a trailing space.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Quantity _
                    & "&nbsp;" & udtFabric.Units & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
            & "Quantity Left:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Quantity Left is written as stored, with no units appended, unlike the Quantity row.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.QuantityLeft _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
            & "Price:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Price is inserted exactly as held in the fabric record. No currency formatting is
            ' applied here.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.Price _
                & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textLabel300" & Chr(34) & ">" _
                    & "Date Purchased:" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "<td>" & vbCrLf
            ' Date Purchased is the final row of the outer table, which is closed right after this
            ' section.
            sBodyText &= "<div class=" & Chr(34) & "textData400" & Chr(34) & ">" & udtFabric.DatePurchased _
                    & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf
        End If

        '===============================================================================================
        sBodyText &= "</table>"

        '===============================================================================================
        'Color Palette
        If udtFabric.ColorName <> "" And udtFabricSettings.ColorPalette Then
            ' strColor is reused by both swatch loops. Each iteration overwrites it before use.
            Dim strColor As String
            ' The color name is stored in the shared udtColor before LoadColorRecord is called,
            ' which takes no arguments. NumColors, ColorCode, ColorName and Color below are read
            ' from udtColor after the load.
            udtColor.Name = udtFabric.ColorName
            Call modColorPalettes.LoadColorRecord()

            ' The palette gets its own five-column table, separate from the outer one that was
            ' already closed. That way its cell widths do not fight the two-cell field layout
            ' above.
            sBodyText &= "<table>"
            sBodyText &= "<tr>" & vbCrLf
            ' The divider cell spans all five palette columns.
            sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>"
            ' The green border is written directly instead of through sBorderImage, so
            ' sBorderImage keeps the value from the last section that set it.
            sBodyText &= "<div>" & "<img src=" & Chr(34) & sGreenBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) _
                        & " />" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>"
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbCrLf
            ' Palette title, spanning all five columns like the divider above it.
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "5" _
                & Chr(34) & ">" & "Color Palette" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            If udtColor.NumColors > 5 Then
                ' Caps the count at the five columns of the first row. NumColors 8 gives 5, and
                ' NumColors 3 gives 3.
                intBorderWidth = 5
            Else
                intBorderWidth = udtColor.NumColors
            End If

            '===============================================================================================
            'Color Code and Description 
            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            ' ColorCode, ColorName and Color are read at indexes 0 to 4 whatever NumColors holds,
            ' so all three must have at least five entries. This first row always has five cells.
            For iLoop As Integer = 0 To 4
                ' Each label cell holds the code, a space, then the name. A code "A1" with name
                ' "Red" becomes "A1 Red".
                sBodyText &= "<td" & " class=" & Chr(34) & "text175" & Chr(34) & ">" & "<div>" _
                      & udtColor.ColorCode(iLoop) & " " & udtColor.ColorName(iLoop) & "</div>" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
            Next
            ' The first label row ends here. Swatches for the same five indexes follow in the next
            ' row, so each swatch sits directly under its label.
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            ' Same fixed range of 0 to 4 as the label row, so the five swatches line up under the
            ' five labels.
            For iLoop As Integer = 0 To 4
                ' ToHtml drops the alpha channel. A named color comes back as its name and any
                ' other as "#RRGGBB", e.g. FromArgb(255, 128, 0) gives "#FF8000". An empty color
                ' gives "", which leaves bgcolor blank.
                strColor = System.Drawing.ColorTranslator.ToHtml(udtColor.Color(iLoop))
                ' The swatch color comes from the bgcolor attribute. The cell has no text, only
                ' the two spacer divs that give it height.
                sBodyText &= "<td" & " class=" & Chr(34) & "textColors" & Chr(34) & " bgcolor=" & Chr(34) & strColor & Chr(34) & ">" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
            Next
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            'Color Code and Description 
            '===============================================================================================
            sBodyText &= "<tr align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
            ' Indexes 5 to NumColors - 1 fill the second palette row. With NumColors 8 that is
            ' indexes 5, 6 and 7, giving three cells. With NumColors of 5 or less the loop runs
            ' zero times and the row stays empty.
            For iLoop As Integer = 5 To udtColor.NumColors - 1
                ' Labels for the sixth and later colors go here, one cell per index. With
                ' NumColors 10, indexes 5 to 9 fill all five columns of this row.
                sBodyText &= "<td" & " class=" & Chr(34) & "text175" & Chr(34) & ">" & vbCrLf
                sBodyText &= "<div>" & udtColor.ColorCode(iLoop) & " " & udtColor.ColorName(iLoop) & "</div>" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
            Next
            ' With NumColors of 5 or less this closes an empty row.
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            'write out the color palette chart
            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            ' This range must match the one in the label row above, so each swatch sits in the
            ' same column as its code and name.
            For iLoop As Integer = 5 To udtColor.NumColors - 1
                ' Uses the same conversion as the first swatch row, so a color renders identically
                ' in either row.
                strColor = System.Drawing.ColorTranslator.ToHtml(udtColor.Color(iLoop))
                sBodyText &= "<td" & " class=" & Chr(34) & "textColors" & Chr(34) & " bgcolor=" & Chr(34) & strColor & Chr(34) & ">" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
            Next
            sBodyText &= "</tr>" & vbCrLf
            ' The palette table is closed inside the If, so the table exists only when the palette
            ' section was written.
            sBodyText &= "</table>" & vbCrLf

        End If

        '===============================================================================================
        'Images
        '===============================================================================================
        If (udtFabric.Image1 <> "" And udtFabricSettings.Image1) _
            Or (udtFabric.Image2 <> "" And udtFabricSettings.Image2) Then
            ' Image names are joined to sImagePath by plain concatenation below, so sImagePath
            ' must already end with a directory separator.
            Call modFilePaths.GetReportsFilePath("Fabric", sReportPath, sImagePath)
            '==============================================================================================
            'Images Header
            sBodyText &= "<table>" & vbCrLf
            ' The image section opens a third table. The divider spans five columns, while the
            ' title row below spans three.
            sBodyText &= "<tr>" & vbCrLf
            sBodyText &= "<td colspan=" & Chr(34) & "5" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>"
            sBodyText &= "<div>" & "<img src=" & Chr(34) & sRedBorderLg & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & Chr(34) _
                   & " />" & "</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>"
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            'Images Title
            sBodyText &= "<tr>" & vbCrLf
            ' Images title, built like the other section titles.
            sBodyText &= "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textTabs" & Chr(34) & " colspan=" & Chr(34) & "3" _
                  & Chr(34) & ">Images</div>" & vbCrLf
            sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            sBodyText &= "</tr>" & vbCrLf

            '===============================================================================================
            sBodyText &= "<tr>" & vbCrLf
            ' The Front Image label is written whenever either image qualifies. It appears even
            ' when only the back picture is named and enabled.
            sBodyText &= "<td>" & vbCrLf
            sBodyText &= "<div class=" & Chr(34) & "textImage" & Chr(34) & ">" & "Front Image" & "</div>" & vbCrLf
            sBodyText &= "</td>" & vbCrLf
            '===============================================================================================
            If udtFabric.Image2 <> "" And udtFabricSettings.Image2 Then
                ' A spacer cell sits between the two labels, so Front Image lands in the first
                ' column and Back Image in the third.
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div class=" & Chr(34) & "textImage" & Chr(34) & ">" & "Back Image" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
            End If

            '===============================================================================================
            sImageName = sImagePath & udtFabric.Image1

            ' File.Exists returns False for a missing file and for a directory. An empty Image1
            ' leaves sImageName equal to sImagePath, so the front picture cell is simply omitted,
            ' with no error.
            If udtFabricSettings.Image1 AndAlso File.Exists(sImageName) Then

                ' The Bitmap is opened only to read its pixel width and height for the img tag. A
                ' file that exists but is not a readable image makes this constructor throw, and
                ' the page is never written.
                Dim Picture As New Bitmap(sImageName.Replace("\", "/"))

                ' The front picture cell opens here. It is written only if the file exists and its
                ' flag is on.
                sBodyText &= "<tr>" & vbCrLf
                sBodyText &= "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf
                ' Width and height are the bitmap's pixel size. A 640 by 480 file gives
                ' width="640" height="480". The src keeps the path exactly as built, while the
                ' Bitmap was opened from a copy with forward slashes.
                sBodyText &= "<div>" & "<img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) _
                & " width=" & Chr(34) & Picture.Width & Chr(34) & " height=" & Chr(34) & Picture.Height _
                & Chr(34) & " />" & "</div>" & vbCrLf
                ' Dispose releases the file handle the Bitmap holds. Without it the image file
                ' could stay locked until garbage collection.
                Picture.Dispose()
                sBodyText &= "</td>" & vbCrLf
            End If

            '===============================================================================================
            sImageName = sImagePath & udtFabric.Image2
            ' The spacer cell before the back picture puts it in the third column, under the Back
            ' Image label.
            If udtFabricSettings.Image2 AndAlso File.Exists(sImageName) Then
                ' The back picture is loaded the same way as the front one, only to read its
                ' dimensions.
                Dim Picture As New Bitmap(sImageName.Replace("\", "/"))

                ' A spacer cell placed before the back picture's cell.
                sBodyText &= "<td>" & vbCrLf
                sBodyText &= "<div>" & "&nbsp;" & "</div>" & vbCrLf
                sBodyText &= "</td>" & vbCrLf
                sBodyText &= "<td align=" & Chr(34) & "center" & Chr(34) & ">" & vbCrLf

                ' Width and height come from the back picture's Bitmap, read the same way as for
                ' the front.
                sBodyText &= "<div>" & "<img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) _
                & " width=" & Chr(34) & Picture.Width & Chr(34) & " height=" & Chr(34) & Picture.Height _
                & Chr(34) & " />" & "</div>" & vbCrLf
                ' Releases the back image file once its dimensions have been copied into the tag.
                Picture.Dispose()

                sBodyText &= "</td>" & vbCrLf
            End If
            ' Closes the last row of the image section, whether or not either picture cell was
            ' added to it.
            sBodyText &= "</tr>" & vbCrLf
            ' The image table is closed inside its If, so it exists only when at least one image
            ' qualified.
            sBodyText &= "</table>" & vbCrLf
        End If

        '===============================================================================================
        'HTML Body
        sBodyText &= "</body>"
        ' These closing tags end the page, and sBodyText is complete once they are appended. It is
        ' written out only after this point.
        sBodyText &= "</html>"

        '===============================================================================================
        Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(sHTMLName, False)
        ' The writer was opened with append set to False, so an existing file is replaced.
        ' StreamWriter's default encoding is UTF-8 without a byte order mark, which matches the
        ' charset declared in the head. If the folder is missing or the file is locked, the
        ' constructor throws before this block, and nothing is written.
        With sw
            ' Finally closes the file even if WriteLine fails. With no Catch, the error still
            ' reaches the caller.
            Try
                ' WriteLine adds one line break after the closing html tag, and the whole page
                ' goes out in a single write.
                .WriteLine(sBodyText)
            Finally
                ' Dispose flushes any buffered text and then closes the file. Skipping it could
                ' leave part of the page unwritten.
                .Dispose()
            End Try
        End With
        ' Clearing the variable after the With block has no further effect, since the writer was
        ' already disposed inside it.
        sw = Nothing

    End Sub

End Module
