''' <summary>
''' Builds folder and page paths under the application's install folder from a category name such as
''' "Fabric" or "Book". Both routines return their results through ByRef arguments, so callers must
''' pass variables to be filled. Neither has a Case Else, and the match is case-sensitive, so an
''' unknown or differently capitalised type leaves the caller's variables unchanged.
''' </summary>
Module modFilePaths

    ''' <summary>
    ''' Each path ends with a backslash, so callers can append a file name directly.
    ''' </summary>
    Friend Sub GetReportsFilePath(ByVal sReportType As String, ByRef sReportPath As String, ByRef sImagePath As String)

        'This was NOT the best idea, but I was new to programming when I decided to make the reports live in their
        'associated folder.  Oops!  No don't take all 400 reports & HTML pages and put them in one folder.
        'The path is determined by what screen is for. (Fabrics, patterns, tools, needlework, books, projects, or stash)

        Select Case sReportType
            Case Is = "Fabric"
                sReportPath = gsSystemPath & "\Fabrics\"
                sImagePath = gsSystemPath & "\Fabrics\Images\"
            Case Is = "Pattern"
                sReportPath = gsSystemPath & "\Patterns\"
                sImagePath = gsSystemPath & "\Patterns\Images\"
            Case Is = "Notion"
                sReportPath = gsSystemPath & "\Notions\"
                sImagePath = gsSystemPath & "\Notions\Images\"
            Case Is = "Embroidery"
                sReportPath = gsSystemPath & "\Embroidery\"
                sImagePath = gsSystemPath & "\Embroidery\Images\"
            Case Is = "Book"
                sReportPath = gsSystemPath & "\Publications\"
                sImagePath = gsSystemPath & "\Publications\Images\"
            Case Is = "Equipment"
                sReportPath = gsSystemPath & "\Equipment\"
                sImagePath = gsSystemPath & "\Equipment\Images\"
            Case Is = "Project"
                sReportPath = gsSystemPath & "\Projects\"
                sImagePath = gsSystemPath & "\Projects\Images\"
            Case Is = "Stash"
                sReportPath = gsSystemPath & "\Stash\"
                sImagePath = gsSystemPath & "\Stash\Images\"
            ' Source and Gallery set only the report path, so sImagePath keeps whatever value the
            ' caller passed in.
            Case Is = "Source"
                sReportPath = gsSystemPath & "\Sources\"
            Case Is = "Gallery"
                sReportPath = gsSystemPath & "\Contents\HTML\"

        End Select


    End Sub

    ''' <summary>
    ''' Gives one fixed page per category, in the same folder GetReportsFilePath returns. For
    ''' example, "Book" maps to the Publications folder and its page is Publication.htm.
    ''' </summary>
    Friend Sub GetHTMLPath(ByVal sReportType As String, ByRef sHTMLName As String)

        Select Case sReportType
            Case Is = "Fabric"
                sHTMLName = gsSystemPath & "\Fabrics\" & "Fabric.htm"
            Case Is = "Notion"
                sHTMLName = gsSystemPath & "\Notions\" & "Notion.htm"
            Case Is = "Book"
                sHTMLName = gsSystemPath & "\Publications\" & "Publication.htm"
            Case Is = "Embroidery"
                sHTMLName = gsSystemPath & "\Embroidery\" & "Embroidery.htm"
            Case Is = "Equipment"
                sHTMLName = gsSystemPath & "\Equipment\" & "Equipment.htm"
            Case Is = "Project"
                sHTMLName = gsSystemPath & "\Projects\" & "Project.htm"
            Case Is = "Pattern"
                sHTMLName = gsSystemPath & "\Patterns\" & "Pattern.htm"
            Case Is = "Stash"
                sHTMLName = gsSystemPath & "\Stash\" & "Stash.htm"
            Case Is = "Source"
                sHTMLName = gsSystemPath & "\Sources\" & "Source.htm"
            Case Is = "Gallery"
                ' The Gallery page is in the shared Contents\HTML folder, the same folder as
                ' gsHelpHTML.
                sHTMLName = gsSystemPath & "\Contents\HTML\" & "gallery.htm"
        End Select

    End Sub

End Module
