Imports System.IO

' The Projects screen: frmProjects and modProjects, opened from the Welcome screen.
Public Class ProjectsTests
    Implements IDisposable

    Private sDir As String
    Private f As frmProjects

    Public Sub New()
        sDir = OpenFromWelcome(Sub() Forms.frmWelcome.btnProjects.PerformClick())
        f = Forms.frmProjects
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Sub SaveRecord(sName As String, Optional sType As String = "Quilt", Optional bActive As Boolean = True)
        f.txtName.Text = sName : f.cboType.Text = sType : f.txtColor.Text = "Indigo"
        udtProject.Active = bActive
        f.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub SaveAddsTheRecordAndAnEditUpdatesIt()
        SaveRecord("Baby")
        Assert.Equal("BABY", String.Join(",", NodeNames(f.tvProjects)))
        Assert.Equal("Type: Quilt", f.tvProjects.Nodes(0).Nodes(0).Text)
        f.txtColor.Text = "Rust"
        f.btnSave.PerformClick()
        udtProject.Color = ""
        LoadProjectRecord()
        Assert.Equal("Rust", udtProject.Color)
        Assert.Equal(1, GetProjectsRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthRecord()
        For Each s In {"A", "B", "C", "D"}
            Using oAnswer As New DialogAnswerer()
                SaveRecord(s)
                Assert.Equal(s = "D", oAnswer.Messages.Any(Function(m) m.Contains("evaluation mode")))
            End Using
        Next
        Assert.Equal("A,B,C", String.Join(",", NodeNames(f.tvProjects)))
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheRecordWithItsFourPhotos()
        f.txtName.Text = "Baby"
        For Each oPage In {f.tabFront, f.tabBack, f.tabImage1, f.tabImage2}
            f.tabAll.SelectedTabPage = oPage
            AddPhoto(CType(Descendants(oPage).First(Function(c) c.Name.StartsWith("btnPicOpen")), Button))
        Next
        SaveRecord("Baby")
        ClickNode(f.tvProjects, f.tvProjects.Nodes(0).Nodes(0), True)
        Assert.Equal("BABY", f.txtName.Text)
        Assert.Equal("Indigo", f.txtColor.Text)
        Assert.Equal("Quilt", f.cboType.Text)
        Assert.All({f.picPhoto1, f.picPhoto2, f.picPhoto3, f.picPhoto4}, Sub(p) Assert.NotNull(p.Image))
        Assert.Contains("Baby_4.jpg", File.ReadAllText(sDir & "/Projects/Project.htm"))
    End Sub

    <Fact>
    Public Sub OpenButtonOpensTheClickedNode()
        SaveRecord("Baby")
        ClickNode(f.tvProjects, f.tvProjects.Nodes(0), False)
        f.txtColor.Text = ""
        f.btnOpen.PerformClick()
        Assert.Equal("Indigo", f.txtColor.Text)
    End Sub

    <Fact>
    Public Sub ShowActiveOnlyHidesAnInactiveRecord()
        SaveRecord("Kept")
        SaveRecord("Retired", bActive:=False)
        Assert.Equal("KEPT,RETIRED", String.Join(",", NodeNames(f.tvProjects)))
        f.cboShowView.SelectedIndex = 1
        Assert.Equal("KEPT", String.Join(",", NodeNames(f.tvProjects)))
    End Sub

    <Fact>
    Public Sub TypeFilterShowsOnlyItsRecords()
        SaveRecord("Baby", "Bag")
        SaveRecord("Coat")
        f.cboType.Text = "Bag" : f.btnAddType.PerformClick()
        f.cboShowType.SelectedIndex = f.cboShowType.Properties.Items.IndexOf("Bag")
        Assert.Equal("BABY", String.Join(",", NodeNames(f.tvProjects)))
    End Sub

    <Fact>
    Public Sub ExpandDetailsOpensEveryNode()
        SaveRecord("Baby")
        f.chkExpand.Checked = True
        Assert.True(f.tvProjects.Nodes(0).IsExpanded)
        f.chkExpand.Checked = False
        Assert.False(f.tvProjects.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub NewClearsTheScreenOnlyWhenConfirmed()
        SaveRecord("Baby")
        Using New DialogAnswerer("btn1")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("Baby", f.txtName.Text)
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtName.Text & f.cboType.Text & f.txtColor.Text)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        SaveRecord("Baby")
        ClickNode(f.tvProjects, f.tvProjects.Nodes(0), False)
        File.WriteAllText(sDir & "/Projects/BABY.htm", "x")
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal("", String.Join(",", NodeNames(f.tvProjects)))
        Assert.Equal(0, GetProjectsRecordCount())
        Assert.False(File.Exists(sDir & "/Projects/BABY.htm"))
    End Sub

    <Fact>
    Public Sub AnEndDateShownLetsNewOpenAndDeleteClearTheForm()
        f.txtDescription.Text = "Wool coat" : f.rtfNotes.Text = "Lined" : f.dtPicker2.EditValue = #3/1/2025#
        SaveRecord("Coat")
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
            SaveRecord("Vest")
            ClickNode(f.tvProjects, f.tvProjects.Nodes(0), True)
            ClickNode(f.tvProjects, f.tvProjects.Nodes(1), True)
            Assert.Equal("VEST", f.txtName.Text)
            ClickNode(f.tvProjects, f.tvProjects.Nodes(0), True)
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal({"VEST"}, NodeNames(f.tvProjects))
        udtProject.Name = "Vest" : LoadProjectRecord()
        Assert.Equal("||", String.Join("|", udtProject.Description, udtProject.Notes, udtProject.Finish))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditor()
        SaveRecord("Baby")
        AssertReportShows(f.btnPrint, sDir & "/Projects/Project.htm", "Indigo")
    End Sub

    <Fact>
    Public Sub PrintRecordLeavesOutTheFrontPhotoWhenItsSettingIsOff()
        f.txtName.Text = "Baby" : AddPhoto(f.btnPicOpen1)
        f.tabAll.SelectedTabPage = f.tabBack : AddPhoto(f.btnPicOpen2)
        SaveRecord("Baby")
        AssertReportShows(f.btnPrint, sDir & "/Projects/Project.htm", "Indigo")
        Using New FormAction(Of frmProjectSettings)(Sub(oSettings)
                                                         oSettings.chkSet13.Checked = False
                                                         oSettings.btnSave.PerformClick()
                                                     End Sub)
            Forms.frmReport.btnSettings.PerformClick()
        End Using
        Dim sHtml As String = File.ReadAllText(sDir & "/Projects/Project.htm")
        Assert.DoesNotContain("Baby_1.jpg", sHtml)
        Assert.Contains("Baby_2.jpg", sHtml)
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsListsTheRecordsThatPassTheFilters()
        SaveRecord("Baby")
        f.txtName.Text = "Coat" : AddPhoto(f.btnPicOpen1)
        SaveRecord("Coat")
        AssertReportShows(f.btnPrintAll, sDir & "/Projects/Project.htm", "Coat")
        Assert.Contains("Coat_1.jpg", File.ReadAllText(sDir & "/Projects/Project.htm"))
    End Sub

    <Fact>
    Public Sub PrintBlankFormOpensTheReportEditor()
        AssertReportShows(f.btnBlankReport, sDir & "/Projects/Project.htm", "Embellishment")
    End Sub

    <Fact>
    Public Sub BlankFormSavedFromTheReportLeavesTheActiveReportFile()
        SaveRecord("Baby")
        For Each oPrint In {f.btnPrintAll, f.btnBlankReport}
            oPrint.PerformClick()
            Pump()
            Using New DialogAnswerer("btn1")
                Forms.frmReport.btnSaveRTF.PerformClick()
            End Using
            Forms.frmReport.btnDone.PerformClick()
        Next
        Assert.Contains("Indigo", File.ReadAllText(sDir & "/Projects/Active Project.rtf"))
    End Sub

    <Fact>
    Public Sub PreviewTabWritesThePage()
        SaveRecord("Baby")
        f.tabMain.SelectedTabPage = f.tabSummary
        Assert.Contains("Indigo", File.ReadAllText(sDir & "/Projects/Project.htm"))
    End Sub

    <Fact>
    Public Sub PhotoIsAddedInBothSizesShownFullSizeAndCleared()
        f.txtName.Text = "Baby"
        f.tabAll.SelectedTabPage = f.tabImage1
        AddPhoto(f.btnPicOpen3)
        Assert.Equal(265, WidthOf(sDir & "/Projects/Images/Baby_3.jpg"))
        Assert.Equal(400, WidthOf(sDir & "/Projects/Images/Original/Baby_3.jpg"))
        Dim bShown As Boolean = False
        Using New WhenShown(Function(o) TypeOf o Is frmFullSize,
                            Sub(o)
                                bShown = CType(o, frmFullSize).picPhoto.Image IsNot Nothing
                                o.Dispose()
                            End Sub)
            f.btnPicZoom3.PerformClick()
        End Using
        Assert.True(bShown)
        f.btnPicClear3.PerformClick()
        Assert.Null(f.picPhoto3.Image)
        Assert.False(File.Exists(sDir & "/Projects/Images/Baby_3.jpg"))
    End Sub

    <Fact>
    Public Sub TypesAreAddedAndDeletedWithConfirmation()
        f.cboType.Text = "Bag"
        f.btnAddType.PerformClick()
        Assert.Contains("Bag", f.cboType.Properties.Items.Cast(Of String))
        Using New DialogAnswerer("btn1")
            f.btnDeleteType.PerformClick()
        End Using
        Assert.Contains("Bag", f.cboShowType.Properties.Items.Cast(Of String))
        Using oAnswer As New DialogAnswerer("btn2")
            f.btnDeleteType.PerformClick()
            Assert.Contains("Delete project type Bag?", oAnswer.Messages.Single)
        End Using
        Assert.DoesNotContain("Bag", f.cboType.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub NotesAreCopiedClearedAndPasted()
        f.XtraTabControl1.SelectedTabPage = f.tabNotes
        f.rtfNotes.Text = "bind last"
        f.btnCopyNotes.PerformClick()
        f.btnClearNotes.PerformClick()
        Assert.Equal("", f.rtfNotes.Text)
        f.btnPaste.PerformClick()
        Assert.Equal("bind last", f.rtfNotes.Text)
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
