''' <summary>
''' Builds a standalone HTML help page for one named topic and writes it to the file named by
''' gsHelpHTML. GenerateHelpHTML clears the shared buffer, appends the head and banner, lets
''' GetHelpItem add the topic's text and screenshots, then closes the page and saves it.
''' PlaceHelpImageBelow appends screenshots straight to the module field sBodyText, so they join the
''' topic text only because GenerateHelpHTML passes that same field to GetHelpItem by reference. The
''' border image choice is also module state: GenerateHelpHTML sets it at the start and
''' PlaceHalfSizeHelpImageBelow overwrites it.
''' </summary>
Module modHelp
    ''' <summary>
    ''' Shared by GenerateHelpHTML, by GetHelpItem through its ByRef parameter, and by both image
    ''' routines. It holds the whole page, from the doctype to the closing html tag, and is emptied
    ''' at the start of every GenerateHelpHTML call, so two page builds must not run interleaved.
    ''' </summary>
    Dim sBodyText As String = "" ' accumulates body html text

    ''' <summary>
    ''' Source of the border images in the banner rows. GenerateHelpHTML sets it to sBlueBorderLg
    ''' before using it, and PlaceHalfSizeHelpImageBelow switches it to sGreenBorderLg, which lasts
    ''' until the next GenerateHelpHTML call; PlaceHelpImageBelow never reads it and uses
    ''' sGreenBorderLg directly.
    ''' </summary>
    Dim sBorderImage As String = ""

    ' ***************************************************************************************************************
    ' *
    ' *   Procedure: Genenerate HelpHTML
    ' *
    ' *  Parameters: 
    ' *
    ' ***************************************************************************************************************
    '
    Friend Sub GenerateHelpHTML(sHelpItem As String)

        Dim sImageName As String = ""
        Dim sImagePath As String = ""

        ' Emptying the buffer first keeps the previous topic's page out of this one. Every later
        ' append, including the ones made inside the image routines, builds on this empty string.
        sBodyText = ""

        ' Reset on every call because PlaceHalfSizeHelpImageBelow may have left the green border
        ' in this field; both banner border rows below read it.
        sBorderImage = sBlueBorderLg

        sBodyText = ""
        ' The head links help.css through a relative href, so the stylesheet is looked up next to
        ' the written file. All class names used on the page (center, textHeader, textStepBody,
        ' textFooter, list-body and the arrow classes) depend on it.
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>Wild Things Help</title>" & vbCrLf
        ' Asks Internet Explorer based renderers to use their newest document mode instead of a
        ' legacy compatibility mode.
        sBodyText = sBodyText & "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge,chrome=1"" >" & vbCrLf
        ' The declared UTF-8 charset matches the default encoding of the StreamWriter used for the
        ' save, which matters for non-ASCII characters such as the curly apostrophe in the Back Up
        ' Files text.
        sBodyText = sBodyText & "<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & vbCrLf
        sBodyText = sBodyText & "<link href=help.css rel=""stylesheet"" type=""text/css"">" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf
        sBodyText = sBodyText & "<body>" & vbCrLf
        ' The page is a single table whose rows each hold one cell spanning two columns: banner,
        ' topic content, spacer and footer, in that order. No line break follows this tag, which
        ' only changes how the source looks.
        sBodyText = sBodyText & "<table>"

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=""2"">" & vbCrLf
        ' The concatenation yields src="..."class="center"alt="" /> with no spaces between the
        ' attributes; the same border line is written above and below the heading text.
        sBodyText = sBodyText & "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
        ' Fixed banner heading, styled by the textHeader class.
        sBodyText = sBodyText & "<div class=""textHeader"">Stitch-n-Stash Help</div>" & vbCrLf
        sBodyText = sBodyText & "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        ' The content cell opens here and closes only after GetHelpItem returns, so everything the
        ' topic appends, image rows included, ends up inside this one cell.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf

        ' sBodyText here is the module field, and a field passed ByRef is passed as its own
        ' storage, so GetHelpItem's parameter and the field the image routines write to are the
        ' same string. Passing a local copy instead would put the text and the images into
        ' different strings.
        GetHelpItem(sHelpItem, sBodyText)

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        ' Spacer row; the non-breaking space keeps the otherwise empty div from collapsing,
        ' leaving a gap between the content and the footer.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textStepBody"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        ' Footer row with fixed notice text, styled by textFooter.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td class=""textFooter"" colspan=""2"">" & vbCrLf
        sBodyText = sBodyText & "<div>Copyright: 1995-Present Example Software, Inc.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        ' The closing tags are appended without line breaks, so the page ends on one line.
        sBodyText = sBodyText & "</table>"
        sBodyText = sBodyText & "</body>"
        ' After this, the whole buffer is written to gsHelpHTML with append set to False, so an
        ' earlier file is replaced rather than extended. WriteLine adds one trailing line break,
        ' and the Using block closes the file even if the write throws.
        sBodyText = sBodyText & "</html>"

        ' Create a new text file.
        Using sw As New IO.StreamWriter(gsHelpHTML, False)

            ' Add some text To the file.
            sw.WriteLine(sBodyText)

        End Using
    End Sub

    ''' <summary>
    ''' Appends a heading, the topic's fixed HTML text and its screenshots. Some cases call
    ''' PlaceHelpImageBelow directly for extra images, and every case that leaves a path in
    ''' sImageName gets that last image from the shared call after End Select. Each direct call
    ''' comes after the case's text, so screenshots always follow the text wherever sImageName was
    ''' assigned. Image rows reach the parameter only when it is the module field, as when called
    ''' from GenerateHelpHTML.
    ''' </summary>
    Friend Sub GetHelpItem(sHelpItem As String, ByRef sBodyText As String)
        Dim sImageName As String = ""
        Dim sImagePath As String = ""

        ' Screenshots are looked up under gsSystemPath. For example, with gsSystemPath = C:\App
        ' the Welcome1 image becomes C:\App\Help\Images\Index\Welcome1.png.
        sImagePath = gsSystemPath & "\" & "Help\Images\Index\"
        Dim sTemp As String = ""

        ' Body Heading
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        ' The topic name goes into the heading as given. A Nothing argument concatenates as an
        ' empty string, and the Select below then falls through to Case Else.
        sBodyText = sBodyText & "<div><b>" & sHelpItem & "</b></div>" & vbCrLf

        ' The topic string is compared with each Case label in turn and the first match wins.
        ' Under Option Compare Binary, a name that differs from every label, even only in
        ' capitalisation, lands in Case Else.
        Select Case sHelpItem
            ' sImageName is only set here; the image itself is emitted by the shared call after
            ' End Select, below the text.
            Case "Stitch-n-Stash"
                sImageName = sImagePath & "Welcome1.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>The Welcome screen provides links to all program functions, technical support, and updates.</div>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div></div>" & vbCrLf

            ' This case sets no image, so sImageName stays empty and the shared call after End
            ' Select adds nothing.
            Case "Technical Support"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>As a registered user, you are entitled to technical support provided free of charge.</div>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>We would greatly appreciate that you take the time to contact us before you become frustrated.  We can often solve the problem in a matter of minutes.  We are definitely here to help you!</div>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Available support methods include:</div>" & vbCrLf

                ' Bullet lists rely on help.css: list-body styles the list, and the colour arrow
                ' classes pick each item's marker.
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Telephone support: 555.010.0199 (all other international customers)</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""red-arrow"">E-mail support: support@examplesoftware.example </li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""green-arrow"">Website: www.examplesoftware.example</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf
            ' One screenshot, placed after the text by the shared call.
            Case "System Tools"
                sImageName = sImagePath & "Welcome2.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>System Tools provides access to the back up utility, program updates, and product deactivation.</div>" & vbCrLf

            ' The text runs as one long div followed by a four-item list with a different arrow
            ' colour on each item.
            Case "Back Up Files"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Back Up backs up the databases and folders that house your data and image files.  We highly recommend that you back up your program files on a regular  basis. To avoid losing your data, choose System Tools from the Welcome screen and click on the Back Up tab.  To back up your files...</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Browse to the location where you wish to save the files.  This location can be another drive, floppy disk, or CD depending upon your computer’s capabilities.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""red-arrow"">Once you have specified the back up location, press the Back Up button.  The Databases and Images and Reports folders will be copied to the specified location.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""green-arrow"">To restore the back up file, open Windows Explorer or My Computer and browse to the location where you saved the files.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""pink-arrow"">Copy and paste the Databases, Reports and Images folders into the correct Stitch-n-Stash folder making certain to overwrite the existing folders.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                ' Two screenshots: BackUp.png is placed right after the list, then sImageName is
                ' reassigned to a second file that the shared call adds below it.
                sImageName = sImagePath & "BackUp.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "SNS7Restore.png"

            Case "Program Updates"
                sImageName = sImagePath & "Updates.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Stitch-n-Stash automatically checks for new updates if you have an internet connection.  If it detects a new update, you will be prompted to download and install the update.  If you choose to install the update later, you can access the update by launching the program and choosing System Tools from the Welcome screen.  Click on the Updates tab.</div>" & vbCrLf

            ' Two topic names share one page; the heading still shows whichever name was passed,
            ' because it was written before the Select.
            Case "Product Activation", "Moving to New Computer"
                sImageName = sImagePath & "Activation.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>The Product Activation screen provides access to all product activation functions including activating new modules and libraries, moving your program to a new computer, and generating an RMA # to return your program for a refund if you are within the guarantee time period.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Launch Stitch-n-Stash, click on Program Help, and then click on Product Activation.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To activate new modules or libraries, enter your Product Key and press Activate.  If your computer is not connected to the internet, you will need to follow the on-screen instructions for activating manually via telephone or email.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To move Stitch-n-Stash to a new computer, click on the Move to New Computer tab. Enter your Product Key and press the Lock button.  Install the program on your new computer and use the Product Key to activate it.  </li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow""><b>NOTE:</b> Once you have locked your program, it cannot be unlocked on the same computer without reinstalling.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

            ' The text comes first, then UpgradeWizard1.png is placed directly and
            ' UpgradeWizard2.png is left for the shared call.
            Case "Upgrade Wizard"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>The Stitch-n-Stash Upgrade Wizard copies the database and images from Stitch-n-Stash v2 to Stitch-n-Stash v7.</div>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>We highly recommend you complete the steps in the order listed below to ensure that your data is upgraded correctly.</div>" & vbCrLf
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Download and install the final Stitch-n-Stash v2 update.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Back up the Stitch-n-Stash v2 SNS.sdf file and the Embroidery, Equipment, Fabrics, Notions, Patterns, Projects, Publications, Projects, Sources, and Stash folders in the root Stitch-n-Stash folder.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Run the Stitch-n-Stash v2 to v7 Upgrade Wizard BEFORE adding new entries to Stitch-n-Stash v7.</li>" & vbCrLf

                sBodyText = sBodyText & "<li class=""blue-arrow"">To run the Stitch-n-Stash Upgrade Wizard, launch the Stitch-n-Stash v7 Upgrade Wizard from the Settings screen.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow""><b>Be certain Stitch-n-Stash v2 is closed prior to running the Stitch-n-Stash Upgrade Wizard.</b></li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Browse to select the location of the Stitch-n-Stash v2 program, if different from C:\ObviLin2.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the desired items and press the Upgrade button.  Depending upon the amount of data, this process may take several minutes.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">After running the Upgrade Wizard, launch Stitch-n-Stash v7 and review your data and images BEFORE adding new items to Stitch-n-Stash v7.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow""><b>Contact Technical Support if there are any issues with upgrading your data and patterns from Stitch-n-Stash v2 to Stitch-n-Stash v7 prior to adding new items in Stitch-n-Stash v7.</b></li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "UpgradeWizard1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "UpgradeWizard2.png"


            ' Single screenshot assigned after the list; where the assignment sits does not change
            ' where the image appears.
            Case "Catalog Your Stash"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>To begin cataloging your stash, choose one of the Stash Types from the Welcome screen.  You can choose from:</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Fabrics</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Notions</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Patterns</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Embroidery</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Equipment</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Publications</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Projects</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Sources</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


                sImageName = sImagePath & "Welcome3.png"


            ' This topic ends with SelectViews.png, the same file the Select Views topic shows, so
            ' both pages share that screenshot.
            Case "Enter Data"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>To create a stash record:</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Enter the desired information.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Items with an asterisk are required.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To paste data from the Windows Clipboard, right mouse click in the text field and choose Paste from the pop up menu.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To make the record active or inactive, check or uncheck the Active box as desired.  A green check mark will appear next to active items.  A red X will appear next to inactive items.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "EnterData.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "SelectViews.png"

            ' The image is assigned before the text but is still rendered after it by the shared
            ' call.
            Case "Select Views"
                sImageName = sImagePath & "SelectViews.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>To change the items displayed in the list boxes:</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the desired views from the Views drop down boxes.  You can select to show all records for the stash type or only those marked as active.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">You can also show by other fields such as construction, type, category, etc.  The views available will vary among the stash types. </li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


            ' CustomizeLists.png goes below the list through the shared call.
            Case "Customize Lists"
                sImageName = sImagePath & "CustomizeLists.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Drop down lists boxes with the plus and minus sign buttons next to them can be customized.  To change the items displayed in these drop down boxes:</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Enter the item you wish to appear each time in the drop down box.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Plus sign next to the drop down box and the item will be saved and displayed each time you drop down the box list.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To delete an item from a list, select it in the drop down list.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Minus sign next to the drop down box.  The selected item will be removed from the list of options. </li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Please NOTE, the item will not be removed from any saved records.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

            ' The <b> tags inside the items mark the menu command names; MenuFunctions.png follows
            ' the list.
            Case "Menu Functions"
                sImageName = sImagePath & "MenuFunctions.png"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>The commands for each stash type can be found on the top menu bar.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To enter a new record, press <b>New</b> on the top menu.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the <b>Save</b> button to add the record to the database.  You must enter a name for the record and data for any fields marked with an asterisk.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To open an existing record, select the name from the list box on the left and press the <b>Open</b> button OR double click on the name in the list box.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To delete an existing record, select the name from the list box and press the <b>Delete</b> button.  This command CANNOT be undone.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

            ' Settings1.png is placed directly and Settings2.png through the shared call; View
            ' Stash also ends with Settings2.png.
            Case "Settings"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>To simplify reports, you can change the fields that are displayed and printed on the reports.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To change the fields that are displayed on the reports, press the Settings button on the Report Editor menu.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The settings screen for the current stash type will appear.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Uncheck the boxes next to any fields you do not wish to print on the report.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Save button to save the settings.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "Settings1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Settings2.png"

            ' Print1.png then Print2.png; Report Editor reuses Print2.png as its first image.
            Case "Print Record"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>To create, print, and save reports, press the Print menu.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The selected record can be printed or saved to a report or all records representing the current styles views selected can be printed or saved to a report.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Reports can be created and saved in the Word .RTF and Acrobat Reader .PDF file formats.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">You can also create, save, and print a blank report.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the desired report view and the Report Editor will open.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "Print1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Print2.png"

            ' Four direct placements plus the shared call give five screenshots, Print2 through
            ' Print5 in file order.
            Case "Report Editor"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>The Report Editor provides basic word processing functions for editing your stash reports.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The Report Editor will open when you choose Print from any Stash entry screen.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">You can also access the Report Editor from the Welcome screen.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Reports can be saved to the .RPT native format, the .RTF Word document format, and the .PDF Adobe Acrobat format.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The Report Editor functions as most any word processor.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">You can cut, copy, and paste text, insert and delete images, edit fonts, font size and color, and make page changes such margins and portrait or landscape orientation.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">For more extensive editing tools, save the report to the .RTF Word document format and open the report in Microsoft Word.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Reports are displayed with table borders by default.  To change the display of table borders, toggle the Show Borders check box on the Page menu.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press Print on the Report Editor screen once you have completed any editing changes.  The Print Preview screen will open.  Select the desired page layout, paper size, etc. and the press Print to print the report.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To open a report, choose Open from the top menu.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Browse to the location of the report file to open and select it. </li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To save a report, press the Save As drop down menu, select the desired report type and press Save.  Reports will be saved in the Stitch-n-Stash folder corresponding to the selected stash type (Fabrics, Notions, Patterns, etc.). </li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Please NOTE, to open and edit reports in the Report Editor, you must save them in the native .RPT format.  Reports saved in the .RTF format can only be opened in Word. Reports saved in the .PDF format will open in Adobe Acrobat Reader. </li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "Print2.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Print3.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Print4.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Print5.png"


            ' Text only: no list and no image, so sImageName stays empty and nothing follows the
            ' sentence.
            Case "Images"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Images can be saved with each stash record.  The number of images will vary among the stash types.</div>" & vbCrLf

            ' Unlike most topics, this one starts straight with the list, without the leading
            ' spacer div; its images go Images1.png, then Images3.png.
            Case "Open Image"
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To add an image, press the Open button on the Images tab.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Browse to location of the desired file.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Windows .bmp, .png, and .jpg file formats can be opened.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Once the image is selected a copy of it is resized to fit in the viewing window and saved in the Stitch-n-Stash Images folder corresponding to the current stash type.  A copy of the full size original is placed in the Images\Original folder.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "Images1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Images3.png"

            ' Images4.png, assigned first, is still placed after the list by the shared call.
            Case "Clear Image"
                sImageName = sImagePath & "Images4.png"

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To clear the image, press the Clear button on the Images tab.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Both the copies of the image in the Images and Images\Original folder will be deleted.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">This command cannot be undone.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

            ' Images5.png is placed before Images2.png, so the order on the page follows the
            ' calls, not the file numbers.
            Case "Full Size"
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To view the image at the original size, press the Full Size button on the Images tab.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">A window will pop up displaying the image at its original size.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


                sImageName = sImagePath & "Images5.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Images2.png"


            ' Colors1.png is placed directly and Colors2.png through the shared call.
            Case "Color Palettes"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Color palettes can be created for any record and displayed on the record.  Color palette are saved separately from the stash record.  If a stash record is deleted, the Color Palette will still exist and may be chosen for another record.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Colors button on the data entry screen to create a color palette.  The Color Palettes screen will appear.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Enter the number of colors.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Enter a name for the color palette.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the color from the drop down box for each color.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Enter a color code and color name for each color.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Save button to save the color palette.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press Done to add the selected color palette to the Style Sheet.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Cancel button to leave Color Palettes without adding a palette to the record.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


                sImageName = sImagePath & "Colors1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Colors2.png"


            ' Stash1.png, then Settings2.png reused from the Settings topic.
            Case "View Stash"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>View Stash provides spreadsheet view of all entries in your stash.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To view your stash, choose View Stash from the Welcome screen.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To change the stash type, click on the drop down box next to Stash Type and select the desired stash type to view.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To change the columns in the table, press the Settings button on the menu bar.  Select the desired fields to display and press Save.  The grid will change to show only those selected fields.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Built in filters allow you to search your stash and show specifically selected records.  See Search Stash.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The stash table can be printed or exported to a report in the .RPT, .RTF, .PDF, .HTML, .XLS, .TXT, and other formats.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


                sImageName = sImagePath & "Stash1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Settings2.png"

            ' Three methods are written as bold headings, each with its own list. Five images
            ' follow in the order Search5, Search1, Search2, Search3, Search4, the last one by the
            ' shared call.
            Case "Search Stash"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>You can filter your stash and show, save, and print only selected records.  You can filter multiple columns at once and build comparison filters. You can also sort columns in ascending or descending order by clicking on the column header. </div>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div><b>Method 1</b></div>" & vbCrLf
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Place your cursor in the empty box between the column header and the first row of data.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Begin typing and the table will filter records as you type.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">You will also see a filter panel at the bottom of the table displaying the current filter(s).</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To clear the filter, erase the text in the box or press the X on the filter panel at the bottom of the screen.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div><b>Method 2</b></div>" & vbCrLf
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To filter on a specific column, hover over the header and a small filter symbol will appear.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Click the filter symbol to show the filter drop down box.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the desired item from the box and the table will update to show only those records.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">You can select from any values in the column, or to show only records with no blanks, or records with all blanks.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To reset the column, choose All from the drop down box or press the X on the filter panel at the bottom of the screen.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div><b>Method 3</b></div>" & vbCrLf
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To create a filter to compare values in the column, choose Text Filter from the filter drop down box.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the operator, enter a value and press the OK button.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To reset the filter, choose All from the drop down box or press the X on the filter panel at the bottom of the screen.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


                sImageName = sImagePath & "Search5.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Search1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Search2.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Search3.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Search4.png"

            ' The empty div after the spacer shows no text; the images are StashPrint1.png, then
            ' StashPrint3.png.
            Case "Print Stash"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div></div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To print the selected stash records, press the Print button the View Stash screen.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The Print Preview window will appear.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The table will be broken up into multiple pages as needed to fit the entire table across the page.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Make any desired printer, paper, and layout settings.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press the Print button to send the document to your printer.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf


                sImageName = sImagePath & "StashPrint1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "StashPrint3.png"

            ' StashPrint2.png is placed directly and StashPrint4.png by the shared call, so the
            ' print and export pages split the four StashPrint files between them.
            Case "Export Stash"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Your selected stash records can be exported to a variety of common file formats including .RTF, .PDF, and .XLS and can be opened in Word, Acrobat Reader and Excel.</div>" & vbCrLf

                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To export your stash table, press the Print button on the View Stash menu bar.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Click the Export Document drop down box and choose the desired file format.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To email your document, press the Email button.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The document will be converted to a PDF file and sent as an attachment to the email address entered.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "StashPrint2.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "StashPrint4.png"

            ' The gallery images appear as Gallery1, Gallery3, Gallery2.
            Case "Image Gallery"
                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>To view all of the images in your records, choose Image Gallery from the Welcome screen. </div>" & vbCrLf
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the desired Stash Type from the Stash drop down box.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Additional category filter options will appear next to the gallery images.  Select the desired categories to filter the images to display.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Check the Active box to view all images for only active records.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the image size - small, medium, or large.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Select the desired page width - narrow, medium, or wide.  The narrow width setting has been designed to be viewable on an iPhone or other smart phone.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To print or export the selected images, press the Print button on the menu bar.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">The Report Editor will open.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "Gallery1.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Gallery3.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Gallery2.png"

            ' Sources2.png comes before Sources.png on the page.
            Case "Sources"

                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Source purchasing information can be entered and stored.  Source information is not required for Stitch-n-Stash to function.</div>" & vbCrLf
                sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">To add a Source, press the Source button next to the Sources drop down box on the data entry screens our choose Sources from the Welcome screen.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Enter the desired information.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">Press Save to save the record.</li>" & vbCrLf
                sBodyText = sBodyText & "<li class=""blue-arrow"">All active source records will appear in the Sources drop down box on the data entry screens.</li>" & vbCrLf
                sBodyText = sBodyText & "</ul>" & vbCrLf

                sImageName = sImagePath & "Sources2.png"

                If sImageName <> "" Then
                    PlaceHelpImageBelow(sImageName)
                End If

                sImageName = sImagePath & "Sources.png"

            ' Any unmatched topic, including an empty string, gets a welcome screenshot and a
            ' prompt to pick an item; the heading above still shows the unmatched name.
            Case Else
                sImageName = sImagePath & "Stitch-n-StashWelcome.png"


                sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
                sBodyText = sBodyText & "<div>Please select an item from the list.</div>" & vbCrLf

        End Select

        ' Shared tail: places whatever image the chosen case left in sImageName. Cases that never
        ' set it keep the initial empty string, so nothing is added, and a path whose file is
        ' missing is skipped inside PlaceHelpImageBelow.
        If sImageName <> "" Then
            PlaceHelpImageBelow(sImageName)
        End If

    End Sub
    ''' <summary>
    ''' Appends a body skeleton to the ByRef argument: a spacer, an empty div, another spacer, a
    ''' five-item list of empty bullets and a five-item list whose bullets hold only a bold colon.
    ''' It adds no images.
    ''' </summary>
    Friend Sub GetTempHelpItem(sHelpItem As String, ByRef sBodyText As String)
        ' Blank item
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        sBodyText = sBodyText & "<div></div>" & vbCrLf
        sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf

        ' Each item concatenates an empty string between the tags, so the bullets render with no
        ' text.
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">" & "" & "</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">" & "" & "</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">" & "" & "</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">" & "" & "</li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow"">" & "" & "</li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf

        ' Empty Bulleted List
        sBodyText = sBodyText & "<ul class=""list-body"">" & vbCrLf
        ' Bold colons with nothing on either side of them.
        sBodyText = sBodyText & "<li class=""blue-arrow""><b>" & ":" & "</b></li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow""><b>" & ":" & "</b></li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow""><b>" & ":" & "</b></li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow""><b>" & ":" & "</b></li>" & vbCrLf
        sBodyText = sBodyText & "<li class=""blue-arrow""><b>" & ":" & "</b></li>" & vbCrLf
        sBodyText = sBodyText & "</ul>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Appends two table rows for one screenshot to the module field sBodyText: a green border row,
    ''' then the image scaled so its displayed width is at most 700 pixels. It adds nothing when the
    ''' file does not exist. Because it writes to the field, its output reaches GetHelpItem's string
    ''' only when that string is the field passed ByRef.
    ''' </summary>
    Friend Sub PlaceHelpImageBelow(sImageName As String)
        ' place an image under the text in help

        Dim myBitMap As Bitmap

        ' Divisor applied to both dimensions; 1 means native size.
        Dim iResize As Double

        iResize = 1

        ' A missing file is skipped without error. A file that exists but is not a readable image
        ' makes the Bitmap constructor throw, and the exception goes to the caller.
        If System.IO.File.Exists(sImageName) = True Then

            ' The bitmap is opened only to read its pixel width and height. Backslashes are
            ' swapped for forward slashes for this load, while the img src below keeps the
            ' original path; Windows accepts either separator.
            myBitMap = New Bitmap(sImageName.Replace("\", "/"))

            ' Each image is preceded by its own row holding the green border. These rows use
            ' colspan 3 and are appended inside the content cell that GenerateHelpHTML opened.
            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            sBodyText = sBodyText & "<div><img src=""" & sGreenBorderLg & """class=""center""alt="""""" /></div>" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            sBodyText = sBodyText & "<tr>" & vbCrLf

            ' The formula reduces to width / 700, so the divided width comes out at 700. Example:
            ' a 1050 x 601 image gives iResize = 350 / 700 + 1 = 1.5, shown at 700 x 401 after
            ' CInt rounds 400.67. An image exactly 700 wide fails the test and keeps iResize at 1.
            If myBitMap.Width > 700.0 Then
                iResize = (myBitMap.Width - 700.0) / 700.0 + 1
            End If

            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf

            ' The width and height attributes carry the scaled size, so the browser draws the full
            ' file smaller and the file on disk is untouched; CInt rounds halves to the nearest
            ' even number.
            sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(myBitMap.Width / iResize) & """ height=""" & CInt(myBitMap.Height / iResize) & """ /></div>" & vbCrLf
            ' Disposing releases the GDI+ bitmap, which keeps the image file locked while it is
            ' alive.
            myBitMap.Dispose()

            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

        End If


    End Sub

    ''' <summary>
    ''' Writes the same two rows as PlaceHelpImageBelow, but it reads the border from sBorderImage
    ''' after setting that field to sGreenBorderLg.
    ''' </summary>
    Friend Sub PlaceHalfSizeHelpImageBelow(sImageName As String, iResize As Double)
        ' place an image under the text in help

        Dim myBitMap As Bitmap

        ' As in PlaceHelpImageBelow, a missing file adds nothing.
        If System.IO.File.Exists(sImageName) = True Then

            myBitMap = New Bitmap(sImageName.Replace("\", "/"))
            ' The module field keeps this value after the call, until GenerateHelpHTML resets it
            ' to sBlueBorderLg at its next start.
            sBorderImage = sGreenBorderLg
            ' The scale starts at 1 here before the width test, so the divisor is worked out from
            ' the bitmap's width alone, just as in PlaceHelpImageBelow.
            iResize = 1

            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf
            sBodyText = sBodyText & "<div><img src=""" & sBorderImage & """class=""center""alt="""""" /></div>" & vbCrLf
            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

            ' Same 700-pixel cap: a 1400 x 900 image gives iResize 2 and is shown at 700 x 450.
            If myBitMap.Width > 700.0 Then
                iResize = (myBitMap.Width - 700.0) / 700.0 + 1
            End If

            sBodyText = sBodyText & "<tr>" & vbCrLf
            sBodyText = sBodyText & "<td colspan=""3"">" & vbCrLf

            sBodyText = sBodyText & "<div><img src=""" & sImageName & """class=""center""alt="""" width=""" & CInt(myBitMap.Width / iResize) & """ height=""" & CInt(myBitMap.Height / iResize) & """ /></div>" & vbCrLf
            ' Disposed as soon as its dimensions are in the markup, which releases the lock on the
            ' file.
            myBitMap.Dispose()

            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

        End If


    End Sub

End Module
