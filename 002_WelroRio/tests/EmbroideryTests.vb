Imports System.IO

' The Embroidery screen: frmEmbroidery and modEmbroidery, opened from the Welcome screen.
Public Class EmbroideryTests
    Implements IDisposable

    Private sDir As String
    Private f As frmEmbroidery

    Public Sub New()
        sDir = OpenFromWelcome(Sub() Forms.frmWelcome.btnEmbroidery.PerformClick())
        f = Forms.frmEmbroidery
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Sub SaveRecord(sName As String, Optional sCompany As String = "Acme", Optional bActive As Boolean = True)
        f.txtName.Text = sName : f.cboCategory.Text = "Flowers" : f.cboCompany.Text = sCompany : f.txtArtist.Text = "Ann"
        f.cboColorFamily.SelectedIndex = f.cboColorFamily.Properties.Items.IndexOf("Blue")
        udtEmbroidery.Active = bActive
        f.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub SaveAddsTheRecordAndAnEditUpdatesIt()
        SaveRecord("Rose")
        Assert.Equal("ROSE", String.Join(",", NodeNames(f.tvEmbroidery)))
        Assert.Equal("Color Family: Blue", f.tvEmbroidery.Nodes(0).Nodes(2).Text)
        f.txtArtist.Text = "Bea"
        f.btnSave.PerformClick()
        udtEmbroidery.Artist = ""
        LoadEmbroideryRecord()
        Assert.Equal("Bea", udtEmbroidery.Artist)
        Assert.Equal(1, GetEmbroideryRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthRecord()
        For Each s In {"A", "B", "C", "D"}
            Using oAnswer As New DialogAnswerer()
                SaveRecord(s)
                Assert.Equal(s = "D", oAnswer.Messages.Any(Function(m) m.Contains("evaluation mode")))
            End Using
        Next
        Assert.Equal("A,B,C", String.Join(",", NodeNames(f.tvEmbroidery)))
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheRecordByItsUpperCasedNameAndWritesThePreview()
        SaveRecord("Rose")
        AddPhoto(f.btnPicOpen1)
        f.btnSave.PerformClick()
        ClickNode(f.tvEmbroidery, f.tvEmbroidery.Nodes(0).Nodes(1), True)
        Assert.Equal("ROSE", f.txtName.Text)
        Assert.Equal("Ann", f.txtArtist.Text)
        Assert.Equal("Acme", f.cboCompany.Text)
        Assert.NotNull(f.picPhoto1.Image)
        Assert.Contains("Rose_1.jpg", File.ReadAllText(sDir & "/Embroidery/Embroidery.htm"))
    End Sub

    <Fact>
    Public Sub OpenButtonOpensTheClickedNode()
        SaveRecord("Rose")
        ClickNode(f.tvEmbroidery, f.tvEmbroidery.Nodes(0), False)
        f.txtArtist.Text = ""
        f.btnOpen.PerformClick()
        Assert.Equal("Ann", f.txtArtist.Text)
    End Sub

    <Fact>
    Public Sub ShowActiveOnlyHidesAnInactiveRecord()
        SaveRecord("Kept")
        SaveRecord("Retired", bActive:=False)
        Assert.Equal("KEPT,RETIRED", String.Join(",", NodeNames(f.tvEmbroidery)))
        f.cboShowView.SelectedIndex = 1
        Assert.Equal("KEPT", String.Join(",", NodeNames(f.tvEmbroidery)))
    End Sub

    <Fact>
    Public Sub CategoryAndCompanyFiltersShowOnlyTheirRecords()
        SaveRecord("One", "Acme")
        SaveRecord("Two", "Bolt")
        f.cboCompany.Text = "Bolt" : f.btnAddCompany.PerformClick()
        f.cboShowCompany.SelectedIndex = f.cboShowCompany.Properties.Items.IndexOf("Bolt")
        Assert.Equal("TWO", String.Join(",", NodeNames(f.tvEmbroidery)))
        f.cboShowCompany.SelectedIndex = 0
        f.cboShowCategory.SelectedIndex = 0
        Assert.Equal("ONE,TWO", String.Join(",", NodeNames(f.tvEmbroidery)))
    End Sub

    <Fact>
    Public Sub ExpandDetailsOpensEveryNode()
        SaveRecord("One")
        f.chkExpand.Checked = True
        Assert.True(f.tvEmbroidery.Nodes(0).IsExpanded)
        f.chkExpand.Checked = False
        Assert.False(f.tvEmbroidery.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub NewClearsTheScreenOnlyWhenConfirmed()
        SaveRecord("One")
        Using New DialogAnswerer("btn1")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("ONE", f.txtName.Text.ToUpper)
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtName.Text & f.cboCompany.Text & f.txtArtist.Text)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        SaveRecord("One")
        ClickNode(f.tvEmbroidery, f.tvEmbroidery.Nodes(0), False)
        File.WriteAllText(sDir & "/Embroidery/ONE.rtf", "x")
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal("", String.Join(",", NodeNames(f.tvEmbroidery)))
        Assert.Equal(0, GetEmbroideryRecordCount())
        Assert.False(File.Exists(sDir & "/Embroidery/ONE.rtf"))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditor()
        SaveRecord("Rose")
        AssertReportShows(f.btnPrint, sDir & "/Embroidery/Embroidery.htm", "Ann")
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsListsTheRecordsThatPassTheFilters()
        SaveRecord("Rose")
        f.txtName.Text = "Tulip" : AddPhoto(f.btnPicOpen1)
        SaveRecord("Tulip")
        AssertReportShows(f.btnPrintAll, sDir & "/Embroidery/Embroidery.htm", "Tulip")
        Assert.Contains("Tulip_1.jpg", File.ReadAllText(sDir & "/Embroidery/Embroidery.htm"))
    End Sub

    <Fact>
    Public Sub PrintBlankFormOpensTheReportEditor()
        AssertReportShows(f.btnBlankReport, sDir & "/Embroidery/Embroidery.htm", "Company")
    End Sub

    <Fact>
    Public Sub PreviewTabWritesThePage()
        SaveRecord("Rose")
        f.tabMain.SelectedTabPage = f.tabSummary
        Assert.Contains("Ann", File.ReadAllText(sDir & "/Embroidery/Embroidery.htm"))
    End Sub

    <Fact>
    Public Sub PhotoIsAddedInBothSizesShownFullSizeAndCleared()
        f.txtName.Text = "Rose"
        f.tabAll.SelectedTabPage = f.tabBack
        AddPhoto(f.btnPicOpen2)
        Assert.Equal("Rose_2.jpg", udtEmbroidery.Image2)
        Assert.Equal(265, WidthOf(sDir & "/Embroidery/Images/Rose_2.jpg"))
        Assert.Equal(400, WidthOf(sDir & "/Embroidery/Images/Original/Rose_2.jpg"))
        f.btnPicZoom2.PerformClick()
        Pump()
        Assert.NotNull(Forms.frmFullSize.picPhoto.Image)
        Forms.frmFullSize.Dispose()
        f.btnPicClear2.PerformClick()
        Assert.Null(f.picPhoto2.Image)
        Assert.False(File.Exists(sDir & "/Embroidery/Images/Rose_2.jpg"))
    End Sub

    <Fact>
    Public Sub CompaniesAreAddedAndDeletedWithConfirmation()
        f.cboCompany.Text = "Bolt"
        f.btnAddCompany.PerformClick()
        Assert.Contains("Bolt", f.cboShowCompany.Properties.Items.Cast(Of String))
        Using oAnswer As New DialogAnswerer("btn2")
            f.btnDeleteCompany.PerformClick()
            Assert.Contains("Delete company Bolt?", oAnswer.Messages.Single)
        End Using
        Assert.DoesNotContain("Bolt", f.cboCompany.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub CategoriesAreAddedAndDeletedWithConfirmation()
        f.cboCategory.Text = "Birds"
        f.btnAddCategory.PerformClick()
        Assert.Contains("Birds", f.cboCategory.Properties.Items.Cast(Of String))
        Using New DialogAnswerer("btn1")
            f.btnDeleteCategory.PerformClick()
        End Using
        Assert.Contains("Birds", f.cboCategory.Properties.Items.Cast(Of String))
        Using New DialogAnswerer("btn2")
            f.btnDeleteCategory.PerformClick()
        End Using
        Assert.DoesNotContain("Birds", f.cboShowCategory.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub ColourFamiliesAreAddedAndDeletedWithConfirmation()
        f.cboColorFamily.Text = "Teal"
        f.btnAddColorFamily.PerformClick()
        Assert.Contains("Teal", f.cboColorFamily.Properties.Items.Cast(Of String))
        Using New DialogAnswerer("btn2")
            f.btnDeleteColorFamily.PerformClick()
        End Using
        Assert.DoesNotContain("Teal", f.cboShowColorFamily.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub VendorsOpenAsADialog()
        Using New WhenShown(Function(o) TypeOf o Is frmVendors, Sub(o) CType(o, frmVendors).btnDone.PerformClick())
            f.btnVendors.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ColourPaletteIsAppliedToTheRecord()
        Using New WhenShown(Function(o) TypeOf o Is frmColors,
                            Sub(o)
                                udtColor.Name = "Spring" : udtColor.NumColors = 1 : udtColor.Color(0) = Color.Teal
                                udtColor.ColorCode(0) = "7" : udtColor.ColorName(0) = "Teal"
                                CType(o, frmColors).btnDone.PerformClick()
                            End Sub)
            f.btnColors.PerformClick()
        End Using
        Assert.Equal(Color.Teal.ToArgb, f.picColor0.BackColor.ToArgb)
        Assert.Equal("7-Teal;", f.txtColors.Text)
        Assert.Equal("Spring", udtEmbroidery.ColorName)
        ' The record's report shows the palette's heading on its own line and its swatch.
        SaveRecord("Rose")
        AssertReportShows(f.btnPrint, sDir & "/Embroidery/Embroidery.htm", "7 Teal")
        Dim sLines = Forms.frmReport.rtfEdit.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).ToList()
        Assert.Contains("Color Palette", sLines)
        Assert.Contains("\pict", Forms.frmReport.rtfEdit.RtfText)
    End Sub

    <Fact>
    Public Sub HelpAndDone()
        f.btnHelp.PerformClick()
        Pump()
        Assert.True(Forms.frmHelp.Visible)
        f.btnDone.PerformClick()
        Pump()
        Assert.True(f.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
    End Sub

End Class

