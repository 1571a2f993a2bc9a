Imports System.IO

' The Equipment screen: frmEquipment and modEquipment, opened from the Welcome screen.
Public Class EquipmentTests
    Implements IDisposable

    Private sDir As String
    Private f As frmEquipment

    Public Sub New()
        sDir = OpenFromWelcome(Sub() Forms.frmWelcome.btnEquipment.PerformClick())
        f = Forms.frmEquipment
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Sub SaveRecord(sName As String, Optional sType As String = "Sewing", Optional bActive As Boolean = True)
        f.txtName.Text = sName : f.cboType.Text = sType : f.txtMfg.Text = "Brother"
        udtEquipment.Active = bActive
        f.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub SaveAddsTheRecordAndAnEditUpdatesIt()
        SaveRecord("Loom")
        Assert.Equal("LOOM", String.Join(",", NodeNames(f.tvEquipment)))
        Assert.Equal("Type: Sewing", f.tvEquipment.Nodes(0).Nodes(0).Text)
        f.txtMfg.Text = "Singer"
        f.btnSave.PerformClick()
        udtEquipment.Mfg = ""
        LoadEquipmentRecord()
        Assert.Equal("Singer", udtEquipment.Mfg)
        Assert.Equal(1, GetEquipmentRecordCount())
    End Sub

    <Fact>
    Public Sub EvaluationRefusesAFourthRecord()
        For Each s In {"A", "B", "C", "D"}
            Using oAnswer As New DialogAnswerer()
                SaveRecord(s)
                Assert.Equal(s = "D", oAnswer.Messages.Any(Function(m) m.Contains("evaluation mode")))
            End Using
        Next
        Assert.Equal("A,B,C", String.Join(",", NodeNames(f.tvEquipment)))
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheRecordByItsUpperCasedNameAndWritesThePreview()
        SaveRecord("Loom")
        AddPhoto(f.btnPicOpen1)
        f.btnSave.PerformClick()
        ClickNode(f.tvEquipment, f.tvEquipment.Nodes(0).Nodes(0), True)
        Assert.Equal("LOOM", f.txtName.Text)
        Assert.Equal("Brother", f.txtMfg.Text)
        Assert.Equal("Sewing", f.cboType.Text)
        Assert.NotNull(f.picPhoto1.Image)
        Assert.Contains("Loom_1.jpg", File.ReadAllText(sDir & "/Equipment/Equipment.htm"))
    End Sub

    <Fact>
    Public Sub OpenButtonOpensTheClickedNode()
        SaveRecord("Loom")
        ClickNode(f.tvEquipment, f.tvEquipment.Nodes(0), False)
        f.txtMfg.Text = ""
        f.btnOpen.PerformClick()
        Assert.Equal("Brother", f.txtMfg.Text)
    End Sub

    <Fact>
    Public Sub ShowActiveOnlyHidesAnInactiveRecord()
        SaveRecord("Kept")
        SaveRecord("Retired", bActive:=False)
        Assert.Equal("KEPT,RETIRED", String.Join(",", NodeNames(f.tvEquipment)))
        f.cboShowView.SelectedIndex = 1
        Assert.Equal("KEPT", String.Join(",", NodeNames(f.tvEquipment)))
    End Sub

    <Fact>
    Public Sub TypeFilterShowsOnlyItsRecords()
        SaveRecord("Loom", "Weaving")
        SaveRecord("Serger")
        f.cboType.Text = "Weaving" : f.btnAddType.PerformClick()
        f.cboShowType.SelectedIndex = f.cboShowType.Properties.Items.IndexOf("Weaving")
        Assert.Equal("LOOM", String.Join(",", NodeNames(f.tvEquipment)))
    End Sub

    <Fact>
    Public Sub ExpandDetailsOpensEveryNode()
        SaveRecord("Loom")
        f.chkExpand.Checked = True
        Assert.True(f.tvEquipment.Nodes(0).IsExpanded)
        f.chkExpand.Checked = False
        Assert.False(f.tvEquipment.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub NewClearsTheScreenOnlyWhenConfirmed()
        SaveRecord("Loom")
        Using New DialogAnswerer("btn1")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("Loom", f.txtName.Text)
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtName.Text & f.cboType.Text & f.txtMfg.Text)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        SaveRecord("Loom")
        ClickNode(f.tvEquipment, f.tvEquipment.Nodes(0), False)
        File.WriteAllText(sDir & "/Equipment/LOOM.pdf", "x")
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal("", String.Join(",", NodeNames(f.tvEquipment)))
        Assert.Equal(0, GetEquipmentRecordCount())
        Assert.False(File.Exists(sDir & "/Equipment/LOOM.pdf"))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditor()
        SaveRecord("Loom")
        AssertReportShows(f.btnPrint, sDir & "/Equipment/Equipment.htm", "Brother")
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsListsTheRecordsThatPassTheFilters()
        SaveRecord("Loom")
        f.txtName.Text = "Serger" : AddPhoto(f.btnPicOpen1)
        SaveRecord("Serger")
        AssertReportShows(f.btnPrintAll, sDir & "/Equipment/Equipment.htm", "Serger")
        Assert.Contains("Serger_1.jpg", File.ReadAllText(sDir & "/Equipment/Equipment.htm"))
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsPutsNoGoldSeparatorAboveTheFirstRecordShown()
        SaveRecord("Retired", bActive:=False)
        SaveRecord("Loom")
        f.cboShowView.SelectedIndex = 1
        AssertReportShows(f.btnPrintAll, sDir & "/Equipment/Equipment.htm", "Loom")
        Assert.DoesNotContain("grdGoldLg.png", File.ReadAllText(sDir & "/Equipment/Equipment.htm"))
    End Sub

    <Fact>
    Public Sub PrintBlankFormOpensTheReportEditor()
        AssertReportShows(f.btnBlankReport, sDir & "/Equipment/Equipment.htm", "Model")
    End Sub

    <Fact>
    Public Sub PreviewTabWritesThePage()
        SaveRecord("Loom")
        f.tabMain.SelectedTabPage = f.tabSummary
        Assert.Contains("Brother", File.ReadAllText(sDir & "/Equipment/Equipment.htm"))
    End Sub

    <Fact>
    Public Sub PhotoIsAddedInBothSizesShownFullSizeAndCleared()
        f.txtName.Text = "Loom"
        f.tabAll.SelectedTabPage = f.tabBack
        AddPhoto(f.btnPicOpen2)
        Assert.Equal("Loom_2.jpg", udtEquipment.Image2)
        Assert.Equal(265, WidthOf(sDir & "/Equipment/Images/Loom_2.jpg"))
        Assert.Equal(400, WidthOf(sDir & "/Equipment/Images/Original/Loom_2.jpg"))
        f.btnPicZoom2.PerformClick()
        Pump()
        Assert.NotNull(Forms.frmFullSize.picPhoto.Image)
        Forms.frmFullSize.Dispose()
        f.btnPicClear2.PerformClick()
        Assert.Null(f.picPhoto2.Image)
        Assert.False(File.Exists(sDir & "/Equipment/Images/Loom_2.jpg"))
    End Sub

    <Fact>
    Public Sub CancelledPhotoDialogLeavesZoomDisabled()
        f.txtName.Text = "Loom"
        f.btnPicClear1.PerformClick()
        Using New WhenShown(Function(o) o.GetType().Name = "DialogForm", Sub(o) Descendants(o).OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick())
            f.btnPicOpen1.PerformClick()
        End Using
        Assert.False(f.btnPicZoom1.Enabled)
    End Sub

    <Fact>
    Public Sub TypesAreAddedAndDeletedWithConfirmation()
        f.cboType.Text = "Weaving"
        f.btnAddType.PerformClick()
        Assert.Contains("Weaving", f.cboType.Properties.Items.Cast(Of String))
        Using New DialogAnswerer("btn1")
            f.btnDeleteType.PerformClick()
        End Using
        Assert.Contains("Weaving", f.cboShowType.Properties.Items.Cast(Of String))
        Using oAnswer As New DialogAnswerer("btn2")
            f.btnDeleteType.PerformClick()
            Assert.Contains("Delete equipment type Weaving?", oAnswer.Messages.Single)
        End Using
        Assert.DoesNotContain("Weaving", f.cboType.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub VendorsOpenAsADialogAndTheScreenStillOpensRecords()
        SaveRecord("Loom")
        Using New WhenShown(Function(o) TypeOf o Is frmVendors, Sub(o) CType(o, frmVendors).btnDone.PerformClick())
            f.btnVendors.PerformClick()
        End Using
        ClickNode(f.tvEquipment, f.tvEquipment.Nodes(0), True)
        Assert.Equal("Brother", f.txtMfg.Text)
    End Sub

    <Fact>
    Public Sub NotesAreCopiedClearedAndPasted()
        f.XtraTabControl1.SelectedTabPage = f.tabNotes
        f.rtfNotes.Text = "oil monthly"
        f.btnCopyNotes.PerformClick()
        f.btnClearNotes.PerformClick()
        Assert.Equal("", f.rtfNotes.Text)
        f.btnPaste.PerformClick()
        Assert.Equal("oil monthly", f.rtfNotes.Text)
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
