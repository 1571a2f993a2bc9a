' Builds a project record report as one HTML page and writes it to the file named by the caller.
' The data comes from the shared udtProject record, and the print flags come from
' udtProjectSettings. Both routines clear the module-wide sBodyText buffer, append every tag to it
' in order, and write the whole buffer to disk at the end. The filled-in routine shows each field
' only when it has a value and its flag is on. It then adds a second table of up to four photos,
' looking up the image folder and reading each photo's pixel size from disk. The blank routine
' writes the same heading and field labels with no values and no images.
Imports System.IO
Imports WelroRio.modConstants
Imports WelroRio.modEnumerations
Imports WelroRio.modFileAccess
Imports WelroRio.modFilePaths
Imports WelroRio.modStructures
Imports DevExpress.XtraEditors
Imports DevExpress.RichEdit.Export.Html

Partial Module modGenerateHTML

#Region "Module Level Constants"

    ' report text

    ' File paths

    ' File paths

#End Region

#Region "Global Constants"

    ' CSS path

#End Region

#Region "Project HTML"

    ''' <summary>
    ''' create the project record html text
    ''' </summary>
    ''' <param name="sHTMLName">string containing the html template file name</param>
    ''' <remarks></remarks>
    Friend Sub PrintProjectRecordHTML(sHTMLName As String)

        ' create variables
        Dim iIndex As Integer = 0

        ' build report
        sBodyText = ""
        ' Clearing sBodyText just above matters because it is shared module state and every line
        ' below appends to it with &=. Without the reset, a previous report's markup would be left
        ' in front of this one in the written file.
        sBodyText &= "<!doctype html>" & vbNewLine
        sBodyText &= "<html>" & vbNewLine
        sBodyText &= "<head>" & vbNewLine
        ' The project name goes into both the page title and the heading row exactly as stored.
        ' The title line ends without a newline, so the first meta tag follows it on the same line
        ' of the file.
        sBodyText &= "<title>Project Record: " & udtProject.Name & "</title>"
        sBodyText &= "<meta http-equiv=" & DQ & "X-UA-Compatible" & DQ & " content=" & DQ & "IE=edge,chrome=1" & DQ & " >" & vbNewLine
        ' This charset declaration agrees with the file written at the end, because a StreamWriter
        ' created from a path encodes as UTF-8 by default.
        sBodyText &= "<meta http-equiv=" & DQ & "Content-Type" & DQ & " content=" & DQ & "text/html; charset=utf-8" & DQ & ">" & vbNewLine
        ' The stylesheet location is the shared sCSS value, placed as it stands after href=.
        sBodyText &= "<link href=" & sCSS & " rel=" & DQ & "stylesheet" & DQ & " type=" & DQ & "text/css" & DQ & ">" & vbNewLine
        sBodyText &= "</head>" & vbNewLine
        sBodyText &= "<body>" & vbNewLine

        ' sBorderImage is shared state, so this assignment also leaves the large blue border in it
        ' for any later code that reads it. Here it is used only for the title row; the notes and
        ' image sections use sRedBorderLg directly.
        sBorderImage = sBlueBorderLg

        ' The details table holds the title row, the optional Project Details header, and
        ' label/value rows of two cells each. Border and header rows use colspan to stretch across
        ' the row.
        sBodyText &= "<table>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=" & DQ & "3" & DQ & ">" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textHeader" & DQ & ">Project Record: " & udtProject.Name & "</div>" & vbNewLine
        sBodyText &= "<div><img src=" & DQ & sBorderImage & DQ & "class=" & DQ & "center" & DQ & "alt=" & DQ & "" & DQ & """ /></div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' any project details flags set to print?
        If udtProjectSettings.Type Or
                    udtProjectSettings.Start Or
                    udtProjectSettings.Finish Or
                    udtProjectSettings.Pattern Or
                    udtProjectSettings.ProjectSize Or
                    udtProjectSettings.Fabric1 Or
                    udtProjectSettings.Fabric2 Or
                    udtProjectSettings.Color Or
                    udtProjectSettings.Cost Then

            ' add section header
            sBodyText &= "<tr>" & vbNewLine
            ' This header row is written when any of the nine detail flags is on, whether or not
            ' the matching values are filled. For example, with only the Cost flag on and Cost
            ' empty, the Project Details header appears with no rows under it.
            sBodyText &= "<td colspan=" & DQ & "3" & DQ & ">" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textTabs" & DQ & " colspan=" & DQ & "3" & DQ & ">Project Details</div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            ' type
            If udtProject.Type <> "" And udtProjectSettings.Type Then

                ' Each detail row needs both a non-empty value and its print flag. VB string
                ' comparison treats Nothing as equal to "", so a missing value is skipped the same
                ' way as an empty one.
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Type:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Type & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' start
            If udtProject.Start <> "" And udtProjectSettings.Start Then

                ' Start and Finish are printed as the text stored on the project; no date
                ' formatting is applied here.
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Start:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Start & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' finish
            If udtProject.Finish <> "" And udtProjectSettings.Finish Then

                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Finish:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Finish & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' pattern
            If udtProject.Pattern <> "" And udtProjectSettings.Pattern Then

                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Pattern:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Pattern & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' size
            If udtProject.ProjectSize <> "" And udtProjectSettings.ProjectSize Then

                ' The label reads Size: while the value comes from ProjectSize.
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Size:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.ProjectSize & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' fabric 1
            If udtProject.Fabric1 <> "" And udtProjectSettings.Fabric1 Then

                ' Both fabric fields print under the same Fabric: label. When both are present,
                ' the Fabric1 row always comes first, which is the only way to tell them apart on
                ' the page.
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Fabric:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Fabric1 & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' fabric 2
            If udtProject.Fabric2 <> "" And udtProjectSettings.Fabric2 Then

                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Fabric:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Fabric2 & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' color
            If udtProject.Color <> "" And udtProjectSettings.Color Then

                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Color:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Color & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' cost
            If udtProject.Cost <> "" And udtProjectSettings.Cost Then

                ' Cost is inserted as stored text, with no currency or number formatting done in
                ' this routine.
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Cost:</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Cost & "</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

            End If

        End If

        ' inspiration
        If udtProject.Inspiration <> "" And udtProjectSettings.Inspiration Then

            ' Inspiration, Description, Embellishment and Notes are tested outside the Project
            ' Details guard. They can therefore print even when all nine detail flags are off and
            ' no section header was written; in that case they follow the title row directly.
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Inspiration :</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Inspiration & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

        ' description
        If udtProject.Description <> "" And udtProjectSettings.Description Then

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Description:</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            ' Description and Notes are the only rows that add the textJustify class alongside
            ' textData400, since they hold the longer free-text values.
            sBodyText &= "<div class=" & DQ & "textData400 textJustify" & DQ & ">" & udtProject.Description & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

        ' embellishment
        If udtProject.Embellishment <> "" And udtProjectSettings.Embellishment Then

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Embellishment:</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textData400" & DQ & ">" & udtProject.Embellishment & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

        ' notes
        If udtProject.Notes <> "" And udtProjectSettings.Notes Then

            ' add border
            sBodyText &= "<tr>" & vbNewLine
            ' The red border row before Notes is written only when Notes itself prints, so a
            ' record without notes has no second border in this table. The colspan of 5 is wider
            ' than the two cells in the surrounding rows.
            sBodyText &= "<td colspan=" & DQ & "5" & DQ & ">" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "<div><img src=" & DQ & sRedBorderLg & DQ & "class=" & DQ & "center" & DQ & "alt=" & DQ & "" & DQ & """ /></div>" & vbNewLine
            sBodyText &= "<div>&nbsp;</div>"
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

            ' The Notes label and value row follows directly after its border row.
            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Notes:</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "<td>" & vbNewLine
            sBodyText &= "<div class=" & DQ & "textData400 textJustify" & DQ & ">" & udtProject.Notes & "</div>" & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

        ' The details table is closed before any images, so the photos go into a separate table
        ' whose columns do not depend on the label/value layout.
        sBodyText &= "</table>" & vbNewLine

        ' check if any project images available
        If udtProject.Image1 <> "" Or
                    udtProject.Image2 <> "" Or
                    udtProject.Image3 <> "" Or
                    udtProject.Image4 <> "" Then

            ' The image table opens when any of the four image names is non-empty, regardless of
            ' print flags. With names present but every image flag off, the page gets an empty
            ' table. The folder lookup just below runs only in this case, and the sImagePath it
            ' supplies is prefixed to every image name, so stored names are relative to that
            ' folder.
            sBodyText &= "<table>"

            ' get the reports & image folder paths
            GetReportsFilePath("Project", sReportPath, sImagePath)

            ' check that at least one image to be printed
            If (udtProject.Image1 <> "" And udtProjectSettings.Image1) Or
                    (udtProject.Image2 <> "" And udtProjectSettings.Image2) Then

                ' add border
                sBodyText &= "<tr>" & vbNewLine
                ' The first-pair block runs when Image1 or Image2 has both a name and its flag on.
                ' Its red border and Images header are written once, before either photo is
                ' considered.
                sBodyText &= "<td colspan=" & DQ & "5" & DQ & ">" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>"
                sBodyText &= "<div><img src=" & DQ & sRedBorderLg & DQ & "class=" & DQ & "center" & DQ & "alt=" & DQ & "" & DQ & """ /></div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>"
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

                ' add section header
                sBodyText &= "<tr>" & vbNewLine
                ' The Images section header appears only in this block. When only Image3 or Image4
                ' print, the later pair gets a border and headings but no section header.
                sBodyText &= "<td colspan=" & DQ & "3" & DQ & ">" & vbNewLine
                sBodyText &= "<div class=" & DQ & "textTabs" & DQ & " colspan=" & DQ & "3" & DQ & ">Images</div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

                ' add headings
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                ' The Front Image heading is written whenever this block runs, even when Image1
                ' will not print, for example when Image2 is printable and Image1's flag is off.
                sBodyText &= "<div class=" & DQ & "textImage" & DQ & ">Front Image</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                ' The spacer and Back Image heading depend on Image2 having a name and its print
                ' flag on, not on the file existing.
                If udtProject.Image2 <> "" And udtProjectSettings.Image2 Then
                    sBodyText &= "<td>" & vbNewLine
                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                    sBodyText &= "</td>" & vbNewLine
                    sBodyText &= "<td>" & vbNewLine
                    sBodyText &= "<div class=" & DQ & "textImage" & DQ & ">Back Image</div>" & vbNewLine
                    sBodyText &= "</td>" & vbNewLine
                End If
                ' This closes the headings row and opens the row that will hold the first pair of
                ' photos; that row is closed after both photos have been considered.
                sBodyText &= "</tr>" & vbNewLine
                sBodyText &= "<tr>" & vbNewLine

                ' squeeze first image into template
                sImageName = sImagePath & udtProject.Image1
                ' A photo is placed only when its print flag is on and the file exists on disk;
                ' AndAlso skips the disk check when the flag is off. A named file that is missing
                ' adds no cell, so the photo row can hold fewer cells than the headings row above
                ' it.
                If udtProjectSettings.Image1 AndAlso File.Exists(sImageName) Then

                    ' get image dimensions
                    Dim original As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                    ' The row holding the first pair of photos is opened after the headings row.
                    sBodyText &= "<td align=" & DQ & "center" & DQ & ">" & vbNewLine
                    ' The Bitmap is opened only to read its pixel size, so an 800 by 600 photo is
                    ' written as width="800" height="600" and shown at its native size. The src
                    ' attribute keeps sImageName with its original separators; only the load uses
                    ' forward slashes.
                    sBodyText &= "<div><img src=" & DQ & sImageName & DQ & "class=" & DQ & "center" & DQ & " width=" & DQ & original.Width & DQ & " height=" & DQ & original.Height & DQ & " /></div>" & vbNewLine
                    ' Disposing right after reading the size releases the handle and file lock
                    ' that a file-loaded Bitmap holds until it is disposed. If the file cannot be
                    ' decoded, the constructor throws, and the method ends before anything is
                    ' written to sHTMLName.
                    original.Dispose()
                    sBodyText &= "</td>" & vbNewLine

                End If

                ' squeeze second image into template
                sImageName = sImagePath & udtProject.Image2
                ' Inside this block each photo is placed when its own print flag is on and its
                ' file exists.
                If udtProjectSettings.Image2 AndAlso File.Exists(sImageName) Then

                    ' get image dimensions
                    Dim original As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                    ' The second photo is preceded by a blank spacer cell, matching the spacer in
                    ' the headings row. The spacer is written only together with this photo.
                    sBodyText &= "<td>" & vbNewLine
                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                    sBodyText &= "</td>" & vbNewLine
                    sBodyText &= "<td align=" & DQ & "center" & DQ & ">" & vbNewLine
                    ' Size is taken from the file in the same way as for the first photo, so each
                    ' photo in the pair keeps its own dimensions.
                    sBodyText &= "<div><img src=" & DQ & sImageName & DQ & "class=" & DQ & "center" & DQ & " width=" & DQ & original.Width & DQ & " height=" & DQ & original.Height & DQ & " /></div>" & vbNewLine
                    original.Dispose()
                    sBodyText &= "</td>" & vbNewLine

                End If

                ' The photo row is closed even when neither file was found, which leaves an empty
                ' row under the headings.
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' check that at least one image to be printed
            If (udtProject.Image3 <> "" And udtProjectSettings.Image3) Or
                        (udtProject.Image4 <> "" And udtProjectSettings.Image4) Then

                ' add border
                sBodyText &= "<tr>" & vbNewLine
                ' The second pair follows the same rules as the first, using Image3 and Image4. It
                ' has its own red border but no section header.
                sBodyText &= "<td colspan=" & DQ & "5" & DQ & ">" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>"
                sBodyText &= "<div><img src=" & DQ & sRedBorderLg & DQ & "class=" & DQ & "center" & DQ & "alt=" & DQ & "" & DQ & """ /></div>" & vbNewLine
                sBodyText &= "<div>&nbsp;</div>"
                sBodyText &= "</td>" & vbNewLine
                sBodyText &= "</tr>" & vbNewLine

                ' add headings
                sBodyText &= "<tr>" & vbNewLine
                sBodyText &= "<td>" & vbNewLine
                ' Both headings in this pair read just Image, with no front or back wording.
                sBodyText &= "<div class=" & DQ & "textImage" & DQ & ">Image</div>" & vbNewLine
                sBodyText &= "</td>" & vbNewLine
                ' As with the first pair, the second heading needs Image4's name and print flag.
                If udtProject.Image4 <> "" And udtProjectSettings.Image4 Then
                    sBodyText &= "<td>" & vbNewLine
                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                    sBodyText &= "</td>" & vbNewLine
                    sBodyText &= "<td>" & vbNewLine
                    sBodyText &= "<div class=" & DQ & "textImage" & DQ & ">Image</div>" & vbNewLine
                    sBodyText &= "</td>" & vbNewLine
                End If
                sBodyText &= "</tr>" & vbNewLine
                sBodyText &= "<tr>" & vbNewLine

                ' squeeze first image into template
                sImageName = sImagePath & udtProject.Image3
                ' As with Image1, the photo needs both its flag and an existing file before a cell
                ' is written.
                If udtProjectSettings.Image3 AndAlso File.Exists(sImageName) Then

                    ' get image dimensions
                    Dim original As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                    ' The row holding the later pair is opened after the headings row.
                    sBodyText &= "<td align=" & DQ & "center" & DQ & ">" & vbNewLine
                    ' The width and height come from the pixel size of the Image3 file, as above.
                    sBodyText &= "<div><img src=" & DQ & sImageName & DQ & "class=" & DQ & "center" & DQ & " width=" & DQ & original.Width & DQ & " height=" & DQ & original.Height & DQ & " /></div>" & vbNewLine
                    original.Dispose()
                    sBodyText &= "</td>" & vbNewLine

                End If

                ' squeeze second image into template
                sImageName = sImagePath & udtProject.Image4
                ' Image4 gets a spacer and a photo cell only when its flag is on and its file
                ' exists.
                If udtProjectSettings.Image4 AndAlso File.Exists(sImageName) Then

                    ' get image dimensions
                    Dim original As Bitmap = New Bitmap(sImageName.Replace("\", "/"))

                    sBodyText &= "<td>" & vbNewLine
                    sBodyText &= "<div>&nbsp;</div>" & vbNewLine
                    sBodyText &= "</td>" & vbNewLine
                    sBodyText &= "<td align=" & DQ & "center" & DQ & ">" & vbNewLine
                    sBodyText &= "<div><img src=" & DQ & sImageName & DQ & "class=" & DQ & "center" & DQ & " width=" & DQ & original.Width & DQ & " height=" & DQ & original.Height & DQ & " /></div>" & vbNewLine
                    original.Dispose()
                    sBodyText &= "</td>" & vbNewLine

                End If

                ' The row is closed whether or not any later photo was placed.
                sBodyText &= "</tr>" & vbNewLine

            End If

            ' No newline follows this closing tag, so </body> lands on the same line of the file.
            sBodyText &= "</table>"

        End If

        sBodyText &= "</body>" & vbNewLine
        sBodyText &= "</html>" & vbNewLine

        ' create the project section
        Using sw As New StreamWriter(sHTMLName, False)

            ' The StreamWriter was opened with append set to False, so it creates the file or
            ' replaces its contents. WriteLine adds one more newline after the final one already
            ' in the buffer, and the Using block closes and flushes the file even if the write
            ' throws.
            sw.WriteLine(sBodyText)

        End Using

    End Sub

    ''' <summary>
    ''' builds the HTML text with place holders for a blank project
    ''' </summary>
    ''' <param name="sHTMLName"></param>
    ''' <remarks></remarks>
    Friend Sub PrintBlankProjectRecordHTML(sHTMLName As String)

        ' build report
        sBodyText = ""
        ' The same buffer reset is needed here. This routine reads nothing from udtProject and no
        ' print flags, so its output changes between calls only through the shared sCSS and border
        ' image values.
        sBodyText &= "<!doctype html>" & vbNewLine
        sBodyText &= "<html>" & vbNewLine
        sBodyText &= "<head>" & vbNewLine
        ' The title and heading omit the project name, giving a generic Project Record page.
        sBodyText &= "<title>Project Record</title>"
        sBodyText &= "<meta http-equiv=" & DQ & "X-UA-Compatible" & DQ & " content=" & DQ & "IE=edge,chrome=1" & DQ & " >" & vbNewLine
        sBodyText &= "<meta http-equiv=" & DQ & "Content-Type" & DQ & " content=" & DQ & "text/html; charset=utf-8" & DQ & ">" & vbNewLine
        sBodyText &= "<link href=" & sCSS & " rel=" & DQ & "stylesheet" & DQ & " type=" & DQ & "text/css" & DQ & ">" & vbNewLine
        sBodyText &= "</head>" & vbNewLine
        sBodyText &= "<body>" & vbNewLine

        ' This is the same shared border assignment as in the filled-in routine, leaving the large
        ' blue border in sBorderImage.
        sBorderImage = sBlueBorderLg

        sBodyText &= "<table>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=" & DQ & "3" & DQ & ">" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textHeader" & DQ & ">Project Record</div>" & vbNewLine
        sBodyText &= "<div><img src=" & DQ & sBorderImage & DQ & "class=" & DQ & "center" & DQ & "alt=" & DQ & "" & DQ & """ /></div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' add section header
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=" & DQ & "3" & DQ & ">" & vbNewLine
        ' The Project Details header is written unconditionally here, since there are no flags to
        ' test.
        sBodyText &= "<div class=" & DQ & "textTabs" & DQ & " colspan=" & DQ & "3" & DQ & ">Project Details</div>" & vbNewLine
        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' type
        sBodyText &= "<tr>" & vbNewLine
        ' Each label row has a single cell and no value cell, so the right-hand side of every row
        ' is left empty.
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Type:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' start
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Start:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' finish
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Finish:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' pattern
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Pattern:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' size
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Size:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' fabric 1
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Fabric:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' fabric 2
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        ' As in the filled-in report, both fabric rows carry the same Fabric: label.
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Fabric:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' color
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Color:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' cost
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Cost:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' inspiration
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Inspiration :</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' description
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Description:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' embellishment
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Embellishment:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' notes
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td>" & vbNewLine
        ' Unlike the filled-in report, Notes has no red border row before it, and no image table
        ' follows the labels.
        sBodyText &= "<div class=" & DQ & "textLabel300" & DQ & ">Notes:</div>" & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine

        ' The table, body and document are closed in one statement, each tag followed by a
        ' newline.
        sBodyText &= "</table>" & vbNewLine & "</body>" & vbNewLine & "</html>" & vbNewLine
        ' File.WriteAllText creates or replaces the file and writes UTF-8 without a byte order
        ' mark, which matches the charset declared in the head. Unlike WriteLine in the filled-in
        ' routine, it adds no extra trailing newline.
        File.WriteAllText(sHTMLName, sBodyText)

    End Sub

#End Region

End Module
