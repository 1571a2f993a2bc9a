' Loads an RTF file into the rtfEdit control, sets its page size and margins, adds a page-numbered
' footer and shows the document built by ctrlPrintLink in a print preview. RTFLoadDocument does
' its page work in a separate RichEditDocumentServer, drops a blank last page and passes the
' result to rtfEdit as an RTF stream. SetRTFPageStyle and RTFAddPaginationFooter then edit
' rtfEdit's first section. The footer code picks the top margin for later sections from the
' document unit that SetRTFPageStyle chose. Each routine catches its own exceptions and passes
' them to GeneralErrorNoDialog instead of rethrowing, so callers always continue.
Imports System.IO
Imports System.Math
Imports DevExpress.Office
Imports DevExpress.Office.Utils
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports FocusedTextBox
Imports DevExpress.XtraPrinting

Module modPrintHTML

    ''' <summary>
    ''' When bModal is True the preview opens as a blocking dialog. When it is False the preview
    ''' form becomes an MDI child of frmMain and opens without blocking.
    ''' </summary>
    Friend Sub PrintRTFDocument(ByVal bModal As Boolean)

        ' Select Case compares bModal against this constant, so the first case matches exactly
        ' when bModal is True.
        Dim bModalDlg As Boolean = True

        Try

            '-------------------------------------------------------------------
            '   General formatting setup.
            '-------------------------------------------------------------------
            With ctrlPrintSys.PreviewFormEx

                .AllowFormSkin = True
                .LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                ' The preview form stays out of the taskbar and has no minimise or maximise box.
                ' Windows Forms only shows the caption Help button when both boxes are hidden.
                .MinimizeBox = False
                .MaximizeBox = False
                .ShowInTaskbar = False
                .HelpButton = True

            End With

            '-------------------------------------------------------------------
            '   Build the RTF document.
            '-------------------------------------------------------------------
            ctrlPrintLink.CreateDocument()

            '-------------------------------------------------------------------
            '   Highlight the first page by default.
            '-------------------------------------------------------------------
            ctrlPrintLink.PrintingSystem.ExecCommand(PrintingSystemCommand.ShowOnePage)

            '-------------------------------------------------------------------
            '   Display in a modal window or in a floating window.
            '-------------------------------------------------------------------
            Select Case bModal

                Case bModalDlg
                    ctrlPrintLink.ShowPreviewDialog()

                Case Else
                    ' MdiParent is set before ShowPreview so the floating form opens inside
                    ' frmMain. The modal branch leaves MdiParent unchanged.
                    ctrlPrintSys.PreviewFormEx.MdiParent = frmMain
                    ctrlPrintLink.ShowPreview()

            End Select

        Catch ex As Exception
            ' The failing routine's name is read by reflection and the error is reported without a
            ' dialog. The exception goes no further.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Sets the first section's unit, paper and margins from udtGlobal.iUnits. Inches gives Letter
    ''' with 0.5 inch margins and a 0.75 inch bottom. Metric gives A4 with 13 mm margins and a 19 mm
    ''' bottom. Any other iUnits value leaves the document untouched.
    ''' </summary>
    Friend Sub SetRTFPageStyle()

        Const fMargin_0_5 As Single = 0.5
        Const fMargin_0_75 As Single = 0.75
        Const fMargin_13 As Single = 13
        Const fMargin_19 As Single = 19

        Dim left As Single = fMargin_0_5
        Dim right As Single = fMargin_0_5
        Dim top As Single = fMargin_0_5
        Dim bottom As Single = fMargin_0_75

        Try

            With udtGlobal
                Select Case .iUnits
                    Case PrintUnit.Inches
                        ' The unit is set before the margins because the margin numbers are read
                        ' in whatever unit the document holds at that moment.
                        rtfEdit.Document.Unit = DocumentUnit.Inch
                        rtfEdit.Document.Sections(0).Page.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Letter
                        rtfEdit.Document.Sections(0).Margins.Left = left
                        rtfEdit.Document.Sections(0).Margins.Right = right
                        rtfEdit.Document.Sections(0).Margins.Top = top
                        rtfEdit.Document.Sections(0).Margins.Bottom = bottom

                    Case PrintUnit.Metric
                        ' The metric branch overwrites the inch defaults before applying them.
                        left = fMargin_13 : right = fMargin_13 : top = fMargin_13 : bottom = fMargin_19
                        rtfEdit.Document.Unit = DocumentUnit.Millimeter
                        rtfEdit.Document.Sections(0).Page.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
                        rtfEdit.Document.Sections(0).Margins.Left = left
                        rtfEdit.Document.Sections(0).Margins.Right = right
                        rtfEdit.Document.Sections(0).Margins.Top = top
                        rtfEdit.Document.Sections(0).Margins.Bottom = bottom

                End Select

            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Page counting and trimming happen in a RichEditDocumentServer that is not on screen, so
    ''' rtfEdit only receives the finished document. A missing or unreadable file ends in the error
    ''' handler and leaves rtfEdit as it was.
    ''' </summary>
    Friend Sub RTFLoadDocument(ByVal filePath As String)

        Try

            '-----------------------------------------------------------------------
            '   Create a new document.
            '-----------------------------------------------------------------------
            Dim srv As New DevExpress.XtraRichEdit.RichEditDocumentServer

            '-----------------------------------------------------------------------
            '   Load the RTF document.
            '-----------------------------------------------------------------------
            srv.LoadDocument(filePath)

            '-----------------------------------------------------------------------
            '   Detect the number of pages using DocumentLayout.
            '-----------------------------------------------------------------------
            Dim iPage As Integer = 0
            ' GetPage returns Nothing past the last page, so the loop ends with iPage equal to the
            ' page count. For example, three pages end with iPage = 3, and the last page is index
            ' 2.
            Dim lPage As DevExpress.XtraRichEdit.API.Layout.LayoutPage = srv.DocumentLayout.GetPage(iPage)

            Do While lPage IsNot Nothing
                iPage = iPage + 1
                lPage = srv.DocumentLayout.GetPage(iPage)
            Loop

            '-----------------------------------------------------------------------
            '   Remove the last page if it is blank.
            '-----------------------------------------------------------------------
            If iPage > 1 Then
                '-----------------------------------------------------------------------
                '   Obtain the page area for the last page. If there are no characters
                '   on the page, it is blank.
                '-----------------------------------------------------------------------
                Dim lPageAreas As DevExpress.XtraRichEdit.API.Layout.LayoutPageAreaCollection = srv.DocumentLayout.GetPage(iPage - 1).PageAreas
                ' The range starts one position before the last page's first area and ends where
                ' its last area ends, so it also takes the character just before the page.
                ' Example: a single area starting at 100 with length 3 gives start 99 and length
                ' 100 + 3 - 100 + 1 = 4, covering positions 99 to 102. A document of one page is
                ' never trimmed.
                Dim lrPageRange As DevExpress.XtraRichEdit.API.Native.DocumentRange = srv.Document.CreateRange(lPageAreas(0).Range.Start - 1, lPageAreas(lPageAreas.Count - 1).Range.Start + lPageAreas(lPageAreas.Count - 1).Range.Length - lPageAreas(0).Range.Start + 1)
                Dim sPageText As String = srv.Document.GetText(lrPageRange)

                '-----------------------------------------------------------------------
                '   Delete the blank document page.
                '-----------------------------------------------------------------------
                If sPageText.Replace(vbCr, "").Replace(vbLf, "").Trim() = "" Then
                    ' Text made only of carriage returns, line feeds and whitespace counts as
                    ' blank. Deleting it also removes the character before the page.
                    srv.Document.Delete(lrPageRange)
                End If

            End If

            '----------------------------------------------------------------------------
            '   Load the newly edited document into the control.
            '----------------------------------------------------------------------------
            Using stream As New MemoryStream()
                ' The edited document goes through RTF in memory. The stream must be rewound after
                ' saving, otherwise LoadDocument would start reading at its end.
                srv.SaveDocument(stream, DevExpress.XtraRichEdit.DocumentFormat.Rtf)
                stream.Seek(0, SeekOrigin.Begin)
                rtfEdit.LoadDocument(stream, DevExpress.XtraRichEdit.DocumentFormat.Rtf)
            End Using

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Appends sFooter, a space and a PAGE field to the end of section 0's footer, then styles the
    ''' whole footer. The logo is added only when bWatermark is set and the file exists. Because
    ''' text is always added at the footer's end, calling this twice gives two copies.
    ''' </summary>
    Friend Sub RTFAddPaginationFooter(ByVal sFooter As String, ByVal bWatermark As Boolean)

        Try

            '-----------------------------------------------------------
            '   Logo to place on the footer.
            '-----------------------------------------------------------
            Dim sLogo As String = gsSystemPath & "\Contents\HTML\Images\wg-logo.png"

            ' BeginUpdate holds back redrawing of the footer edits until the matching EndUpdate
            ' below.
            rtfEdit.BeginUpdate()

            Dim s As DevExpress.XtraRichEdit.API.Native.Section = rtfEdit.Document.Sections(0)
            Dim footerSub As DevExpress.XtraRichEdit.API.Native.SubDocument = s.BeginUpdateFooter()

            ' Each insert uses the footer's current end, so the text, the page field and the logo
            ' appear in that order.
            Dim dru As DevExpress.XtraRichEdit.API.Native.DocumentRange = footerSub.InsertText(footerSub.CreatePosition(footerSub.Range.End.ToInt), sFooter & " ")
            Dim fld As DevExpress.XtraRichEdit.API.Native.Field = footerSub.Fields.Create(footerSub.CreatePosition(footerSub.Range.End.ToInt), "PAGE")

            If bWatermark Then
                If File.Exists(sLogo) Then
                    Dim w As DevExpress.XtraRichEdit.API.Native.Shape = footerSub.Shapes.InsertPicture(footerSub.CreatePosition(footerSub.Range.End.ToInt), Image.FromFile(sLogo.Replace("\", "/")))
                    ' CLng rounds each offset to a whole number in the document's unit. On Letter
                    ' paper in inches, 8.5 - 1.5 gives 7, and 11 - 0.5 = 10.5 rounds to 10 under
                    ' banker's rounding.
                    w.Offset = New PointF(CLng(s.Page.Width - 1.5), CLng(s.Page.Height - 0.5))
                End If
            End If

            ' The character and paragraph formatting cover the whole footer range, so any earlier
            ' footer content is restyled too.
            Dim cp As DevExpress.XtraRichEdit.API.Native.CharacterProperties = footerSub.BeginUpdateCharacters(footerSub.Range)
            cp.Bold = True
            cp.FontSize = 8
            cp.FontName = "Verdana"
            cp.ForeColor = Color.DarkSlateGray
            footerSub.EndUpdateCharacters(cp)

            Dim pp As DevExpress.XtraRichEdit.API.Native.ParagraphProperties = footerSub.BeginUpdateParagraphs(footerSub.Range)
            pp.Alignment = DevExpress.XtraRichEdit.API.Native.ParagraphAlignment.Center
            footerSub.EndUpdateParagraphs(pp)

            ' With DifferentFirstPage off, page one uses this footer as well.
            s.DifferentFirstPage = False

            ' Fields are updated before EndUpdateFooter so that the PAGE field holds a computed
            ' page number.
            footerSub.Fields.Update()
            s.EndUpdateFooter(footerSub)

            rtfEdit.EndUpdate()

            ' Section 0 already holds the footer, so later sections link to it rather than
            ' building their own. Their top margin is a quarter inch, 6.35 in millimetres.
            For i As Integer = 1 To rtfEdit.Document.Sections.Count - 1
                Dim sec As DevExpress.XtraRichEdit.API.Native.Section = rtfEdit.Document.Sections(i)
                sec.Margins.Top = If(rtfEdit.Document.Unit = DocumentUnit.Millimeter, 6.35F, 0.25F)
                sec.LinkFooterToPrevious()
                sec.DifferentFirstPage = False
            Next

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

End Module
