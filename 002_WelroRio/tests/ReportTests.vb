Imports System.IO

' The report editor: a fabric record's report viewed, edited, saved, reopened, printed and regenerated.
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly sFolder As String = OpenFromWelcome()

    Private R As frmReport

    Public Sub New()
        Forms.frmWelcome.btnFabrics.PerformClick()
        udtFabric = New NewMaterial With {.Name = "Denim", .Active = True, .Construction = "Woven", .Description = "Dark blue twill", .Width = "45"}
        SaveFabricRecord()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>The fabric's report as frmFabrics' Print opens it.</summary>
    Private Sub OpenFabricReport()
        Dim sReportPath As String = "", sImagePath As String = "", sHTMLName As String = ""
        giWelcomeFlag = 0 : giReportType = 0
        GetReportsFilePath("Fabric", sReportPath, sImagePath)
        GetHTMLPath("Fabric", sHTMLName)
        PrintFabricRecordHTML(sHTMLName)
        gsReportDocLoad = sHTMLName
        gsReportDocSave = sReportPath & udtFabric.Name
        R = Forms.frmReport
        R.MdiParent = Forms.frmMain
        R.Show()
        Pump()
    End Sub

    <Fact>
    Public Sub FabricReportOpensWithTheRecordAndThePageFooter()
        OpenFabricReport()
        Assert.Contains("Fabric Record: Denim", R.rtfEdit.Text)
        Assert.Contains("Dark blue twill", R.rtfEdit.Text)
        Assert.Matches("\{\\footer .*Denim \{\\field\{\\\*\\fldinst PAGE\}", R.rtfEdit.RtfText)
        ' Inches: Letter paper, 0.5 in margins.
        Assert.Equal(DevExpress.Drawing.Printing.DXPaperKind.Letter, R.rtfEdit.Document.Sections(0).Page.PaperKind)
        Assert.Equal(0.5F, R.rtfEdit.Document.Sections(0).Margins.Left)
    End Sub

    <Fact>
    Public Sub ToolbarFormatsUndoesAndSetsUpThePage()
        OpenFabricReport()
        Dim iStart As Integer = R.rtfEdit.Text.IndexOf("Dark blue twill")
        R.rtfEdit.Select(iStart, 4)
        R.ToggleFontItalicItem1.PerformClick()
        Assert.Contains("\i\cf1 Dark}", R.rtfEdit.RtfText)
        R.UndoItem1.PerformClick()
        Assert.DoesNotContain("\i\cf1 Dark}", R.rtfEdit.RtfText)

        R.SetLandscapePageOrientationItem1.PerformClick()
        R.ChangeSectionPaperKindItem1.LinksPersistInfo.First(Function(l) l.Item.Caption.StartsWith("A4")).Item.PerformClick()
        Assert.True(R.rtfEdit.Document.Sections(0).Page.Landscape)
        Assert.Equal(DevExpress.Drawing.Printing.DXPaperKind.A4, R.rtfEdit.Document.Sections(0).Page.PaperKind)
        R.rtfEdit.Select(0, 0)
        R.InsertPageBreakItem1.PerformClick()
        Assert.Equal(ChrW(12), R.rtfEdit.Text(0))
    End Sub

    <Fact>
    Public Sub SavesWriteRtfPdfAndRptThatOpenAgain()
        OpenFabricReport()
        Using oAnswer As New DialogAnswerer("btn1")
            R.btnSaveRTF.PerformClick()
            R.btnSavePDF.PerformClick()
            R.btnSaveRPT.PerformClick()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("saved as an RTF file") AndAlso s.Contains("Open Report in Word?"))
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("saved as a PDF file"))
        End Using
        Assert.Matches("^\{\\rtf1.*Dark blue twill", File.ReadAllText(sFolder & "/Fabrics/Denim.rtf").Replace(vbCrLf, ""))
        Using oPdf = PdfSharp.Pdf.IO.PdfReader.Open(sFolder & "/Fabrics/Denim.pdf", PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            Assert.Equal(1, oPdf.PageCount)
            Assert.True(PdfSharp.Pdf.Content.ContentReader.ReadContent(oPdf.Pages(0)).OfType(Of PdfSharp.Pdf.Content.Objects.COperator).Count(Function(o) o.OpCode.Name = "Tj") > 20)
        End Using

        For Each sFile In {"Denim.rtf", "Denim.rpt"}
            R.rtfEdit.Text = ""
            Using New FileDialogAnswer(sFolder & "/Fabrics/" & sFile)
                R.btnOpen.PerformClick()
            End Using
            Assert.Contains("Dark blue twill", R.rtfEdit.Text)
        Next
    End Sub

    <Fact>
    Public Sub PhotoAndBorderPicturesReachTheRtfAndThePdf()
        Dim F As frmFabrics = Forms.frmFabrics
        F.txtName.Text = "Silk"
        AddPhoto(F.btnPicOpen1)
        F.cboConstruction.Text = "Woven"
        F.btnAddType.PerformClick()
        F.txtWidth.Text = "45"
        F.btnSave.PerformClick()
        F.btnPrint.PerformClick()
        Pump()
        R = Forms.frmReport
        Using New DialogAnswerer("btn1")
            R.btnSaveRTF.PerformClick()
            R.btnSavePDF.PerformClick()
        End Using
        ' The photo (its path joined with backslashes, 265 x 199 px) and the section borders (600 x 4 px).
        Dim sRtf As String = File.ReadAllText(sFolder & "/Fabrics/Silk.rtf")
        Assert.Contains("{\pict\pngblip\picw265\pich199", sRtf)
        Assert.Contains("{\pict\pngblip\picw600\pich4", sRtf)
        Using oPdf = PdfSharp.Pdf.IO.PdfReader.Open(sFolder & "/Fabrics/Silk.pdf", PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            Dim oImages = oPdf.Internals.GetAllObjects().OfType(Of PdfSharp.Pdf.PdfDictionary).Where(Function(d) d.Elements.GetName("/Subtype") = "/Image")
            Assert.Contains(265, oImages.Select(Function(d) d.Elements.GetInteger("/Width")))
        End Using
    End Sub

    <Fact>
    Public Sub PrintShowsThePagesInThePreview()
        OpenFabricReport()
        Dim iPages As Integer = 0
        Using New FormAction(Of DevExpress.XtraPrinting.PrintPreviewFormEx)(
            Sub(oPreview)
                Dim oPage = DirectCast(oPreview.Controls.OfType(Of FlowLayoutPanel).Single().Controls(0), PictureBox).Image
                iPages = oPreview.Controls.OfType(Of FlowLayoutPanel).Single().Controls.Count
                Assert.Equal(1224, oPage.Width) ' Letter, 8.5 in at 144 dpi
                Assert.True(Enumerable.Range(0, 300).Any(Function(y) DirectCast(oPage, Bitmap).GetPixel(150 + y, 100 + y).GetBrightness() < 0.5), "text drawn")
                oPreview.Close()
            End Sub)
            R.btnPrint.PerformClick()
        End Using
        Assert.Equal(1, iPages)
    End Sub

    <Fact>
    Public Sub MetricUnitsPrintOnA4()
        udtGlobal.iUnits = PrintUnit.Metric
        Try
            OpenFabricReport()
            Assert.Equal(DevExpress.Drawing.Printing.DXPaperKind.A4, R.rtfEdit.Document.Sections(0).Page.PaperKind)
            Assert.Equal(13, R.rtfEdit.Document.Sections(0).Margins.Left, 3)
        Finally
            udtGlobal.iUnits = PrintUnit.Inches
        End Try
    End Sub

    <Fact>
    Public Sub SettingsSaveChangesWhatTheRegeneratedReportHolds()
        OpenFabricReport()
        Using New FormAction(Of frmFabricSettings)(Sub(oSettings)
                                                        oSettings.chkSet11.Checked = False
                                                        oSettings.btnSave.PerformClick()
                                                    End Sub)
            R.btnSettings.PerformClick()
        End Using
        Assert.Contains("Fabric Record: Denim", R.rtfEdit.Text)
        Assert.DoesNotContain("Dark blue twill", R.rtfEdit.Text)
        udtFabricSettings.Description = True
        LoadFabricPrintSettings()
        Assert.False(udtFabricSettings.Description)
    End Sub

    <Fact>
    Public Sub SettingsCancelLeavesTheSettingAndTheRegeneratedReport()
        OpenFabricReport()
        Using New FormAction(Of frmFabricSettings)(Sub(oSettings)
                                                        oSettings.chkSet11.Checked = False
                                                        oSettings.btnCancel.PerformClick()
                                                    End Sub)
            R.btnSettings.PerformClick()
        End Using
        Assert.True(udtFabricSettings.Description)
        Assert.Contains("Dark blue twill", R.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub ShowBordersHelpAndDone()
        OpenFabricReport()
        R.chkBorders.PerformClick()
        Assert.False(R.chkBorders.Checked)
        Assert.False(udtGlobal.Borders)
        Assert.Contains("Dark blue twill", R.rtfEdit.Text)
        Assert.Matches("\{\\footer .*Denim \{\\field\{\\\*\\fldinst PAGE\}", R.rtfEdit.RtfText)
        R.btnHelp.PerformClick()
        Pump()
        Assert.True(Forms.frmHelp.Visible)
        R.btnDone.PerformClick()
        Assert.True(R.IsDisposed)
    End Sub

    <Fact>
    Public Sub EquipmentRowsAfterATableOpenedBetweenRowsStayOnTheirOwnLines()
        Dim sDir As String = OpenFromWelcome(Sub() Forms.frmWelcome.btnEquipment.PerformClick())
        udtVendor = New NewVendor With {.Name = "Acme", .City = "Paris", .Telephone = "555-0101", .VendorActive = True}
        SaveVendorRecord()
        LoadVendorsComboBox()
        Dim F As frmEquipment = Forms.frmEquipment
        F.txtName.Text = "Loom" : F.cboType.Text = "Sewing" : F.txtMfg.Text = "Brother"
        F.cboVendors.SelectedIndex = F.cboVendors.Properties.Items.IndexOf("Acme")
        F.txtQtyBought.Text = "2" : F.txtQtyLeft.Text = "1" : F.txtPrice.Text = "120"
        F.btnSave.PerformClick()
        AssertReportShows(F.btnPrint, sDir & "/Equipment/Equipment.htm", "Vendor Details")
        Dim sLines = Forms.frmReport.rtfEdit.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).ToList()
        Assert.Contains("Vendor Details", sLines)
        Assert.Contains("Name:" & vbTab & "Acme", sLines)
        Assert.Contains("Telephone:" & vbTab & "555-0101", sLines)
        Assert.Contains("Quantity:" & vbTab & "2", sLines)
        Assert.Contains("Price:" & vbTab & "120", sLines)
    End Sub

    <Fact>
    Public Sub WelcomeReportEditorOpensABlankEditorAndDoneReturns()
        Forms.frmFabrics.Dispose()
        Forms.frmWelcome.MdiParent = Forms.frmMain
        Forms.frmWelcome.Show()
        Forms.frmWelcome.btnEditor.PerformClick()
        Pump()
        R = Forms.frmReport
        Assert.True(R.Visible)
        Assert.Equal("", R.rtfEdit.Text)
        Assert.False(R.btnSettings.Enabled)
        R.btnDone.PerformClick()
        Pump()
        Assert.True(Forms.frmWelcome.Visible)
    End Sub

End Class
