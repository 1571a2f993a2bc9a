''' <summary>
''' Shows a generated report in the DevExpress rich-edit control rtfEdit and lets the user print it,
''' save it as RTF, PDF or HTML under an .rpt extension, reopen a saved file, or change report
''' settings and rebuild. The global giWelcomeFlag picks the record category throughout: in Load it
''' chooses which settings to read, in ReloadDocument which HTML generator runs (giReportType then
''' picks among current, active and blank), and in SetPageStyleAndFooter which record name goes in
''' the footer. A rebuild deletes the category's HTML file, regenerates it, shows it in webPrint,
''' then points gsReportDocLoad at it and reloads it into rtfEdit. gsReportDocSave holds a path with
''' no extension, and each save button appends its own. bIsLoading keeps the borders check from
''' rebuilding during Load, and bDocSaved keeps the save buttons idle until Load or btnOpen has
''' loaded a document.
''' </summary>
Public Class frmReport
    ''' <summary>
    ''' Scratch values for the save handlers' message boxes; each handler sets the ones it uses
    ''' before showing the box.
    ''' </summary>
    Dim sMsg As String = ""
    Dim sMsg1 As String = ""
    Dim iResponse As Integer = 0

    ''' <summary>
    ''' Starts True and is cleared only in the Finally of frmReport_Load, so
    ''' chkBorders_CheckedChanged ignores changes until Load has ended, even if Load failed.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    ''' <summary>
    ''' Passed to GetReportsFilePath on each rebuild; sReportPath then becomes the prefix of
    ''' gsReportDocSave.
    ''' </summary>
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    ''' <summary>
    ''' Path of the category's generated HTML file, resolved through GetHTMLPath and used to delete,
    ''' regenerate and display that file.
    ''' </summary>
    Dim sHTMLName As String = ""
    ''' <summary>
    ''' Becomes True only when frmReport_Load or btnOpen_ItemClick loads a document; while it is
    ''' False the three save handlers do nothing.
    ''' </summary>
    Dim bDocSaved As Boolean = False

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Load the report printing arrays
            LoadReportControlArrays()

            ' Each category value loads its own settings before any document is shown; a value
            ' with no branch, such as 7, loads nothing and leaves btnSettings enabled.
            Select Case giWelcomeFlag
                Case 0
                    ' LOAD FABRIC SETTINGS
                    LoadFabricPrintSettings()

                Case 1
                    ' LOAD NOTION SETTINGS
                    LoadNotionsSettings()

                Case 2
                    ' LOAD PATTERN SETTINGS
                    LoadPatternSettings()

                Case 3
                    ' LOAD BOOK SETTINGS
                    LoadBookSettings()

                Case 4
                    ' LOAD EMBROIDERY SETTINGS
                    LoadEmbroiderySettings()

                Case 5
                    ' LOAD EQUIPMENT SETTINGS
                    LoadEquipmentSettings()

                Case 6
                    ' LOAD PROJECT SETTINGS
                    LoadProjectSettings()

                Case 10
                    ' btnSettings_ItemClick has no dialog for value 10, so the button is disabled
                    ' instead of offering a rebuild with no settings step.
                    btnSettings.Enabled = False

            End Select

            ' Load the saved HTML file 
            If gsReportDocLoad <> "" Then
                ' The file is read as HTML whatever its extension; an empty gsReportDocLoad skips
                ' loading and leaves bDocSaved False.
                Me.rtfEdit.LoadDocument(gsReportDocLoad, DevExpress.XtraRichEdit.DocumentFormat.Html)

                ' Style and footer must come after the load, because LoadDocument replaces the
                ' whole document, sections and footers included.
                SetPageStyleAndFooter()

                bDocSaved = True

            End If

            SetNarrowSectionPageMarginsItem1.Checked = True

        Catch ex As Exception
            ' Errors from any step go to GeneralError with this method's name instead of stopping
            ' the form; the Finally still clears bIsLoading after a failure.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            bIsLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Sets landscape on section 0 from gbLandscapeMode and writes fixed margin values into
    ''' sections 0 through 6. The indexing needs at least seven sections: with fewer, the first
    ''' missing index throws, the settings made before it remain, and GeneralError reports it.
    ''' </summary>
    Private Sub SetPageStyle()
        Try
            Me.rtfEdit.Document.Sections(0).Page.Landscape = gbLandscapeMode
            Me.rtfEdit.Document.Sections(0).Margins.Top = 150
            Me.rtfEdit.Document.Sections(0).Margins.Bottom = 150


            Me.rtfEdit.Document.Sections(1).Margins.Top = 150
            Me.rtfEdit.Document.Sections(1).Margins.Bottom = 150

            Me.rtfEdit.Document.Sections(2).Margins.Top = 150
            Me.rtfEdit.Document.Sections(2).Margins.Bottom = 150

            Me.rtfEdit.Document.Sections(3).Margins.Top = 150
            Me.rtfEdit.Document.Sections(3).Margins.Bottom = 150

            Me.rtfEdit.Document.Sections(4).Margins.Top = 150
            Me.rtfEdit.Document.Sections(4).Margins.Bottom = 150

            Me.rtfEdit.Document.Sections(5).Margins.Top = 150
            Me.rtfEdit.Document.Sections(5).Margins.Bottom = 150

            Me.rtfEdit.Document.Sections(6).Margins.Top = 150
            Me.rtfEdit.Document.Sections(6).Margins.Bottom = 150

            Me.rtfEdit.Document.Sections(0).Margins.Left = 200
            Me.rtfEdit.Document.Sections(1).Margins.Left = 200
            Me.rtfEdit.Document.Sections(2).Margins.Left = 200
            Me.rtfEdit.Document.Sections(3).Margins.Left = 200
            Me.rtfEdit.Document.Sections(5).Margins.Left = 200
            Me.rtfEdit.Document.Sections(6).Margins.Left = 200

            Me.rtfEdit.Document.Sections(0).Margins.Right = 200
            Me.rtfEdit.Document.Sections(1).Margins.Right = 200
            Me.rtfEdit.Document.Sections(2).Margins.Right = 200
            Me.rtfEdit.Document.Sections(3).Margins.Right = 200
            Me.rtfEdit.Document.Sections(4).Margins.Right = 200
            Me.rtfEdit.Document.Sections(5).Margins.Right = 200
            Me.rtfEdit.Document.Sections(6).Margins.Right = 200

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form is disposed first; the check that follows reads only the global flag, so for value
    ''' 10 it still shows frmWelcome again as an MDI child of frmMain.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Me.Dispose()

        If giWelcomeFlag = 10 Then
            frmWelcome.MdiParent = frmMain
            frmWelcome.Show()
        End If


    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    Private Sub btnSaveRTF_Click(sender As Object, e As EventArgs) Handles btnSaveRTF.ItemClick
        ' The file written is gsReportDocSave plus .rtf: a save path of Reports\Blue gives
        ' Reports\Blue.rtf, while the message shows the path without the extension.
        If bDocSaved Then
            ' Save file as RTF
            Me.rtfEdit.SaveDocument(gsReportDocSave & ".rtf", DevExpress.XtraRichEdit.DocumentFormat.Rtf)

            sMsg = "The document has been saved as an RTF file to " & gsReportDocSave & vbCrLf & vbCrLf
            sMsg1 = "Open Report in Word?"
            iResponse = CustomBox(sMsg & sMsg1, MsgBoxYesNo)

            ' A Yes hands the saved file to Process.Start, which opens it with the application the
            ' system associates with .rtf.
            If iResponse = MsgYes Then
                Process.Start(gsReportDocSave & ".rtf")
            End If
        End If
    End Sub

    Private Sub btnSavePDF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSavePDF.ItemClick
        ' ExportToPdf writes the editor's current content, edits included; the PDF lands beside
        ' any RTF or RPT copy because all three share the gsReportDocSave prefix.
        If bDocSaved Then

            ' Save File as PDF
            Me.rtfEdit.ExportToPdf(gsReportDocSave & ".pdf")

            sMsg = "The document has been saved as a PDF file to " & gsReportDocSave & vbCrLf & vbCrLf
            sMsg1 = "Open Report in Acrobat Reader?"
            iResponse = CustomBox(sMsg & sMsg1, MsgBoxYesNo)

            If iResponse = MsgYes Then
                Process.Start(gsReportDocSave & ".pdf")
            End If

        End If

    End Sub

    Private Sub btnSaveRPT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaveRPT.ItemClick
        ' The .rpt file is HTML under another extension; btnOpen_ItemClick reads .rpt back as
        ' HTML, so the two must stay in step.
        If bDocSaved Then
            ' SAVE FILE AS RPT
            Me.rtfEdit.SaveDocument(gsReportDocSave & ".rpt", DevExpress.XtraRichEdit.DocumentFormat.Html)

            sMsg = "The document has been saved as a Stitch-n-Stash Report .RPT file to " & gsReportDocSave
            iResponse = CustomBox(sMsg, MsgBoxOk)
        End If

    End Sub

    Private Sub btnOpen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
        Dim sFileExt As String = ""

        ' Open File
        Me.CD1.DefaultExt = ".rpt"
        Me.CD1.InitialDirectory = gsSystemPath
        Me.CD1.Filter = "Stitch-n-Stash Report (*.rpt)|*.rpt|Word Document (*.rtf)|*.rtf|HTML (*.htm)|*.htm"
        Me.CD1.AddExtension = True
        Me.CD1.FileName = ""

        If Me.CD1.ShowDialog() = DialogResult.OK Then
            ' The extension picks the load format, with .rpt and .htm both loading as HTML; .doc
            ' and .txt are handled though the filter does not list them. An extension matching no
            ' branch loads nothing, yet the save prefix and bDocSaved are still updated.
            sFileExt = GetFileExtension(Me.CD1.FileName)
            ' The save prefix becomes the opened path minus its extension, so opening
            ' Reports\Blue.rpt and then saving RPT overwrites that same file, while saving PDF
            ' writes Reports\Blue.pdf.
            gsReportDocSave = RemoveFileExtension(Me.CD1.FileName)

            Select Case sFileExt
                Case Is = ".rpt"
                    Me.rtfEdit.LoadDocument(Me.CD1.FileName, DevExpress.XtraRichEdit.DocumentFormat.Html)
                Case Is = ".rtf"
                    Me.rtfEdit.LoadDocument(Me.CD1.FileName, DevExpress.XtraRichEdit.DocumentFormat.Rtf)
                Case Is = ".htm"
                    Me.rtfEdit.LoadDocument(Me.CD1.FileName, DevExpress.XtraRichEdit.DocumentFormat.Html)
                Case Is = ".doc"
                    Me.rtfEdit.LoadDocument(Me.CD1.FileName, DevExpress.XtraRichEdit.DocumentFormat.Doc)
                Case Is = ".txt"
                    Me.rtfEdit.LoadDocument(Me.CD1.FileName, DevExpress.XtraRichEdit.DocumentFormat.PlainText)
            End Select

            bDocSaved = True

        End If
    End Sub

    Private Sub chkBorders_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkBorders.CheckedChanged
        ' Changes raised while bIsLoading is True are ignored, so no rebuild runs before Load has
        ' finished.
        If bIsLoading Then Exit Sub

        ' The new value is stored in udtGlobal.Borders before ReloadDocument runs, so it is
        ' already in place when the report HTML is regenerated.
        udtGlobal.Borders = chkBorders.Checked

        ReloadDocument()
    End Sub

    Private Sub btnSettings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSettings.ItemClick
        ' Each category opens its own settings dialog modally; the rebuild below runs once the
        ' dialog closes, whichever button closed it, and also for flag values that have no dialog.
        Select Case giWelcomeFlag
            Case 0
                frmFabricSettings.ShowDialog()

            Case 1
                frmNotionSettings.ShowDialog()

            Case 2
                frmPatternSettings.ShowDialog()

            Case 3
                frmPublicationSettings.ShowDialog()

            Case 4
                frmEmbroiderySettings.ShowDialog()

            Case 5
                frmEquipmentSettings.ShowDialog()

            Case 6
                frmProjectSettings.ShowDialog()

        End Select

        ReloadDocument()

    End Sub

    Private Sub ReloadDocument()
        ' The editor is emptied first, so if gsReportDocLoad turns out empty nothing of the
        ' previous report stays on screen.
        Me.rtfEdit.Text = ""

        ' Every branch runs the same sequence: resolve the report folder, resolve the HTML path,
        ' delete the old HTML, generate by giReportType, show it in webPrint, then set
        ' gsReportDocLoad and the extension-less gsReportDocSave. A flag with no branch, such as
        ' 10, leaves both globals as they were and reloads whatever gsReportDocLoad already names.
        Select Case giWelcomeFlag
            Case 0
                ' Assign the report document load path
                GetReportsFilePath("Fabric", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Fabric", sHTMLName)

                ' Deleting first means the Exists check after generation passes only if the
                ' generator wrote a new file, so a stale report from an earlier run is never
                ' displayed.
                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                ' A giReportType outside 0 to 2 calls no generator, so no file exists afterwards
                ' and webPrint is not navigated.
                Select Case giReportType
                    ' Print Current Fabric Record
                    Case = 0
                        PrintFabricRecordHTML(sHTMLName)

                        ' Print Active Fabric Records
                    Case = 1
                        PrintActiveFabricRecordsHTML(sHTMLName)

                        ' Print Blank Fabric Record
                    Case = 2
                        PrintBlankFabricRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                ' gsReportDocLoad is resolved with the same category key as sHTMLName, and the
                ' editor load at the end of this method reads from it.
                GetHTMLPath("Fabric", gsReportDocLoad)

                ' Assign the save path :: NO FILE EXTENSION SUCH AS .RPT
                gsReportDocSave = sReportPath & udtFabric.Name


            Case 1
                ' Assign the report document load path
                GetReportsFilePath("Notion", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Notion", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Notion Record
                    Case = 0
                        PrintNotionRecordHTML(sHTMLName)

                        ' Print Active Notion Records
                    Case = 1
                        PrintActiveNotionRecordHTML(sHTMLName)

                        ' Print Blank Notion Record
                    Case = 2
                        PrintBlankNotionRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Notion", gsReportDocLoad)
                ' With sReportPath Reports\ and a notion named Blue, gsReportDocSave becomes
                ' Reports\Blue, to which the save buttons add .rtf, .pdf or .rpt.
                gsReportDocSave = sReportPath & udtNotion.Name

            Case 2
                ' Assign the report document load path
                GetReportsFilePath("Pattern", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Pattern", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Pattern Record
                    Case = 0
                        PrintPatternRecordHTML(sHTMLName)

                        ' Print Active Pattern Records
                    Case = 1
                        PrintActivePatternRecordHTML(sHTMLName)

                        ' Print Blank Pattern Record
                    Case = 2
                        PrintBlankPatternRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Pattern", gsReportDocLoad)
                gsReportDocSave = sReportPath & udtPattern.Name

            Case 3
                ' Assign the report document load path
                GetReportsFilePath("Book", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Book", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Book Record
                    Case = 0
                        PrintBookRecordHTML(sHTMLName)

                        ' Print Active Book Records
                    Case = 1
                        PrintActiveBookRecordHTML(sHTMLName)

                        ' Print Blank Book Record
                    Case = 2
                        PrintBlankBookRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Book", gsReportDocLoad)
                gsReportDocSave = sReportPath & udtBook.Name

            Case 4
                ' Assign the report document load path
                GetReportsFilePath("Embroidery", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Embroidery", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Embroidery Record
                    Case = 0
                        PrintEmbroideryRecordHTML(sHTMLName)

                        ' Print Active Embroidery Records
                    Case = 1
                        PrintActiveEmbroideryRecordHTML(sHTMLName)

                        ' Print Blank Embroidery Record
                    Case = 2
                        PrintBlankEmbroideryRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Embroidery", gsReportDocLoad)
                gsReportDocSave = sReportPath & udtEmbroidery.Name

            Case 5
                ' Assign the report document load path
                GetReportsFilePath("Equipment", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Equipment", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Equipment Record
                    Case = 0
                        PrintEquipmentRecordHTML(sHTMLName)

                        ' Print Active Equipment Records
                    Case = 1
                        PrintActiveEquipmentRecordHTML(sHTMLName)

                        ' Print Blank Equipment Record
                    Case = 2
                        PrintBlankEquipmentRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Equipment", gsReportDocLoad)
                gsReportDocSave = sReportPath & udtEquipment.Name

            Case 6
                ' Assign the report document load path
                GetReportsFilePath("Project", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Project", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Project Record
                    Case = 0
                        PrintProjectRecordHTML(sHTMLName)

                        ' Print Active Project Records
                    Case = 1
                        PrintActiveProjectRecordHTML(sHTMLName)

                        ' Print Blank Project Record
                    Case = 2
                        PrintBlankProjectRecordHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Project", gsReportDocLoad)
                gsReportDocSave = sReportPath & udtProject.Name

            ' This branch has only two report types, so a giReportType of 2 generates nothing
            ' here; the save path and footer use udtVendor.Name.
            Case 7
                ' Assign the report document load path
                GetReportsFilePath("Source", sReportPath, sImagePath)

                ' Assign the path to where the files will be saved
                GetHTMLPath("Source", sHTMLName)

                If IO.File.Exists(sHTMLName) Then
                    Kill(sHTMLName)
                End If

                Select Case giReportType
                    ' Print Current Vendor Record
                    Case = 0
                        PrintVendorHTML(sHTMLName)

                        ' Print Active Vendor Records
                    Case = 1
                        PrintActiveVendorsHTML(sHTMLName)

                End Select

                If IO.File.Exists(sHTMLName) Then
                    webPrint.Navigate(sHTMLName)
                End If

                GetHTMLPath("Source", gsReportDocLoad)
                gsReportDocSave = sReportPath & udtVendor.Name

        End Select

        ' The regenerated HTML replaces the cleared editor content, and page style and footer are
        ' applied again because the load discards the previous ones.
        If gsReportDocLoad <> "" Then
            Me.rtfEdit.LoadDocument(gsReportDocLoad, DevExpress.XtraRichEdit.DocumentFormat.Html)

            SetPageStyleAndFooter()

        End If

    End Sub

    ''' <summary>
    ''' Applies the page style and the pagination footer to the document just loaded, on opening
    ''' and on every rebuild.
    ''' </summary>
    Private Sub SetPageStyleAndFooter()
        SetRTFPageStyle()

        ' Reformat the footer
        Select Case giWelcomeFlag
            ' The footer carries the name from the same record structure that names the save file,
            ' so footer and file name match; a flag with no branch, such as 10, gets the page
            ' style but no footer.
            Case 0
                RTFAddPaginationFooter(udtFabric.Name, True)
            Case 1
                RTFAddPaginationFooter(udtNotion.Name, True)
            Case 2
                RTFAddPaginationFooter(udtPattern.Name, True)
            Case 3
                RTFAddPaginationFooter(udtBook.Name, True)
            Case 4
                RTFAddPaginationFooter(udtEmbroidery.Name, True)
            Case 5
                RTFAddPaginationFooter(udtEquipment.Name, True)
            Case 6
                RTFAddPaginationFooter(udtProject.Name, True)
            Case 7
                RTFAddPaginationFooter(udtVendor.Name, True)
        End Select
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' Printing goes through PrintRTFDocument and, unlike the save buttons, is not gated on
        ' bDocSaved.
        PrintRTFDocument(True)

    End Sub

End Class
