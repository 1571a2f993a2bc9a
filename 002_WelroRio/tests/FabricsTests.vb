Imports System.IO

' The Fabrics screen: every job as the user runs it from the Welcome screen.
Public Class FabricsTests
    Implements IDisposable

    Private ReadOnly sFolder As String = OpenFromWelcome()

    Private ReadOnly F As frmFabrics

    Public Sub New()
        Forms.frmFabrics.Dispose() ' an instance another test left behind is not the screen Welcome opens
        Forms.frmWelcome.btnFabrics.PerformClick()
        Pump()
        F = Forms.frmFabrics
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ' Types a fabric into the screen (adding its construction type) and saves it as the user does.
    Private Sub SaveFabric(sName As String, Optional sConstruction As String = "Woven", Optional bActive As Boolean = True,
                           Optional sFamily As String = "")
        F.txtName.Text = sName
        F.cboConstruction.Text = sConstruction
        F.btnAddType.PerformClick()
        F.cboColorFamily.Text = sFamily
        F.txtWidth.Text = "45"
        F.chkMaterialActive.Checked = bActive
        F.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub TreeListsFiltersAndExpandsDetails()
        SaveFabric("Denim", "Woven", True, "Blue")
        SaveFabric("Jersey", "Knit", False, "Red")
        Assert.Equal({"DENIM", "JERSEY"}, NodeNames(F.tvMaterials))
        Assert.Contains("Construction: Woven", F.tvMaterials.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.False(F.tvMaterials.Nodes(0).IsExpanded)

        F.cboShowView.Text = "Show Active Only"
        Assert.Equal({"DENIM"}, NodeNames(F.tvMaterials))
        F.cboShowView.Text = "Show All"
        F.cboShowConstruction.Text = "Knit"
        Assert.Equal({"JERSEY"}, NodeNames(F.tvMaterials))
        F.cboShowConstruction.Text = "All"
        F.cboShowColorFamily.Text = "Blue"
        Assert.Equal({"DENIM"}, NodeNames(F.tvMaterials))

        F.chkExpand.Checked = True
        Assert.True(F.tvMaterials.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub FabricsWithoutAColourFamilyAreListedWithTheOthers()
        ' The upgrade adds ColorFamily as an empty (NULL) column to fabrics saved before it.
        SaveFabric("Denim") : SaveFabric("Jersey")
        Dim cn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        cn.Open()
        For Each sSql In {"ALTER TABLE Fabrics DROP COLUMN ColorFamily", "ALTER TABLE Fabrics ADD ColorFamily NVARCHAR(100) NULL"}
            Call New SqlServerCe.SqlCeCommand(sSql, cn).ExecuteNonQuery()
        Next
        cn.Close()
        SaveFabric("Linen", sFamily:="Blue")
        Assert.Equal({"DENIM", "JERSEY", "LINEN"}, NodeNames(F.tvMaterials))
    End Sub

    <Fact>
    Public Sub OpenFillsTheFormFromTheTreeAndWritesThePreview()
        F.txtName.Text = "Denim"
        AddPhoto(F.btnPicOpen1)
        SaveFabric("Denim", "Woven", True, "Blue")
        Using New DialogAnswerer("btn2")
            F.btnNew.PerformClick()
        End Using
        ClickNode(F.tvMaterials, F.tvMaterials.Nodes(0), False)
        F.btnOpen.PerformClick()
        Assert.Equal("Denim", F.txtName.Text)
        Assert.Equal("Woven", F.cboConstruction.Text)
        Assert.NotNull(F.picPhoto1.Image)
        Assert.Contains("Denim_1.jpg""class=""center"" width=""265""", File.ReadAllText(sFolder & "/Fabrics/Fabric.htm"))

        Using New DialogAnswerer("btn2")
            F.btnNew.PerformClick()
        End Using
        ClickNode(F.tvMaterials, F.tvMaterials.Nodes(0).Nodes(1), True)
        Assert.Equal("Blue", F.cboColorFamily.Text)
    End Sub

    <Fact>
    Public Sub NewClearsTheScreenOnlyAfterConfirmation()
        F.txtName.Text = "Denim"
        Using New DialogAnswerer("btn1")
            F.btnNew.PerformClick()
            Assert.Equal("Denim", F.txtName.Text)
        End Using
        Using oAnswer As New DialogAnswerer("btn2")
            F.btnNew.PerformClick()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("Clear the fabric record?"))
        End Using
        Assert.Equal("", F.txtName.Text)
    End Sub

    <Fact>
    Public Sub SaveStoresANewRecordAndAnEditAndReloadsTheTree()
        SaveFabric("Denim")
        Assert.Equal({"DENIM"}, NodeNames(F.tvMaterials))
        F.txtDescription.Text = "Dark blue"
        F.btnSave.PerformClick()
        Assert.Equal(1, GetFabricRecordCount())
        udtFabric.Name = "Denim"
        LoadFabricRecord()
        Assert.Equal("Dark blue", udtFabric.Description)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        SaveFabric("Denim")
        File.WriteAllText(sFolder & "/Fabrics/Denim.rtf", "x")
        File.WriteAllText(sFolder & "/Fabrics/Denim.htm", "x")
        Using New DialogAnswerer("btn2")
            F.btnDelete.PerformClick()
        End Using
        Assert.Equal(0, GetFabricRecordCount())
        Assert.Empty(NodeNames(F.tvMaterials))
        Assert.False(File.Exists(sFolder & "/Fabrics/Denim.rtf"))
        Assert.False(File.Exists(sFolder & "/Fabrics/Denim.htm"))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditor()
        SaveFabric("Denim")
        F.btnPrint.PerformClick()
        Pump()
        Assert.True(Forms.frmReport.Visible)
        Assert.Contains("Fabric Record: Denim", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsReportsEveryRecordPassingTheFilters()
        SaveFabric("Denim")
        SaveFabric("Jersey", "Knit")
        F.cboShowConstruction.Text = "Knit"
        F.btnPrintAll.PerformClick()
        Pump()
        Assert.Contains("Fabric Record: Jersey", Forms.frmReport.rtfEdit.Text)
        Assert.DoesNotContain("Denim", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintBlankFormOpensTheReportEditor()
        F.btnPrintBlank.PerformClick()
        Pump()
        Assert.True(Forms.frmReport.Visible)
        Assert.Contains("Construction", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PreviewTabWritesThePage()
        SaveFabric("Denim")
        F.tabMain.SelectedTabPage = F.tabSummary
        Assert.Contains("Fabric Record: Denim", File.ReadAllText(sFolder & "/Fabrics/Fabric.htm"))
    End Sub

    <Fact>
    Public Sub PhotoIsAddedShownFullSizeAndCleared()
        F.txtName.Text = "Denim"
        AddPhoto(F.btnPicOpen1)
        Assert.Equal("Denim_1.jpg", udtFabric.Image1)
        Assert.NotNull(F.picPhoto1.Image)
        Assert.True(File.Exists(sFolder & "/Fabrics/Images/Original/Denim_1.jpg"))
        Using oResized As New Bitmap(sFolder & "/Fabrics/Images/Denim_1.jpg")
            Assert.Equal(265, oResized.Width)
        End Using

        Using New FormAction(Of frmFullSize)(Sub(oFull)
                                                  Assert.NotNull(oFull.picPhoto.Image)
                                                  oFull.btnDone.PerformClick()
                                              End Sub)
            F.btnPicZoom1.PerformClick()
        End Using

        F.btnPicClear1.PerformClick()
        Assert.Null(F.picPhoto1.Image)
        Assert.Equal("", udtFabric.Image1)
        Assert.False(File.Exists(sFolder & "/Fabrics/Images/Denim_1.jpg"))
    End Sub

    <Fact>
    Public Sub ConstructionTypesAreAddedAndDeletedAfterConfirmation()
        F.cboConstruction.Text = "Woven"
        F.btnAddType.PerformClick()
        Assert.Contains("Woven", F.cboConstruction.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Assert.Contains("Woven", F.cboShowConstruction.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Using New DialogAnswerer("btn1")
            F.btnDeleteType.PerformClick()
        End Using
        Assert.True(CheckForConstructionTypeRecord())
        Using New DialogAnswerer("btn2")
            F.btnDeleteType.PerformClick()
        End Using
        Assert.False(CheckForConstructionTypeRecord())
        Assert.DoesNotContain("Woven", F.cboConstruction.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub

    <Fact>
    Public Sub ColourFamiliesAreAddedAndDeletedAfterConfirmation()
        F.cboColorFamily.Text = "Teal"
        F.btnAddColorFamily.PerformClick()
        Assert.Contains("Teal", F.cboShowColorFamily.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Using New DialogAnswerer("btn2")
            F.btnDeleteColorFamily.PerformClick()
        End Using
        Assert.DoesNotContain("Teal", F.cboColorFamily.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub

    <Fact>
    Public Sub VendorsDialogAddsAVendorToTheList()
        Using New FormAction(Of frmVendors)(Sub(oVendors)
                                                 oVendors.txtVendorName.Text = "Barn"
                                                 oVendors.btnSave.PerformClick()
                                                 oVendors.btnDone.PerformClick()
                                             End Sub)
            F.btnVendors.PerformClick()
        End Using
        Assert.Contains("Barn", F.cboVendors.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub

    <Fact>
    Public Sub ColourPaletteDialogPaintsTheSwatches()
        Using New FormAction(Of frmColors)(Sub(oColors)
                                                oColors.txtName.Text = "Sea"
                                                oColors.txtNumColors.Text = "1"
                                                Raise(oColors.txtNumColors, "OnLeave")
                                                oColors.cboColor0.Color = Color.Teal
                                                oColors.txtCode0.Text = "T1"
                                                oColors.txtName0.Text = "Teal"
                                                oColors.btnSave.PerformClick()
                                                oColors.btnDone.PerformClick()
                                            End Sub)
            F.btnColors.PerformClick()
        End Using
        Assert.Equal(Color.Teal.ToArgb(), F.picColor0.BackColor.ToArgb())
        Assert.Equal("T1-Teal;", F.txtColors.Text)
        Assert.Equal("Sea", udtFabric.ColorName)
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpCenter()
        F.btnHelp.PerformClick()
        Pump()
        Assert.True(Forms.frmHelp.Visible)
    End Sub

    <Fact>
    Public Sub DoneReturnsToWelcome()
        F.btnDone.PerformClick()
        Pump()
        Assert.True(F.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
    End Sub

    <Fact>
    Public Sub EvaluationModeRefusesAFourthRecord()
        SaveFabric("A") : SaveFabric("B") : SaveFabric("C")
        Using oAnswer As New DialogAnswerer()
            SaveFabric("D")
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("evaluation mode"))
        End Using
        Assert.Equal(3, GetFabricRecordCount())
    End Sub

    <Fact>
    Public Sub DatePurchasedPickedFromTheCalendarIsSaved()
        Descendants(F.dtPicker1).OfType(Of Button).Single().PerformClick()
        Pump()
        Dim oCalendar As MonthCalendar = ShownCalendar()
        Dim oDay As New Point(oCalendar.Width \ 2, oCalendar.Height \ 2)
        Assert.Equal(MonthCalendar.HitArea.Date, oCalendar.HitTest(oDay).HitArea)
        Dim dDay As Date = oCalendar.HitTest(oDay).Time
        oDay = oCalendar.PointToScreen(oDay)
        Dim oName As Point = F.txtName.PointToScreen(New Point(5, 5))
        ' The user's own mouse and keyboard (xdotool): the day, then another field and a key, taken by
        ' the program's message loop (Application.Run) as in the running program.
        Using oXdotool = Process.Start("xdotool", String.Format("mousemove {0} {1} click 1 mousemove {2} {3} click 1 key Tab", oDay.X, oDay.Y, oName.X, oName.Y))
            oXdotool.WaitForExit()
        End Using
        Using oLoop As New ApplicationContext(), oEnd As New Timer With {.Interval = 500}
            AddHandler oEnd.Tick, Sub() oLoop.ExitThread()
            oEnd.Start()
            Application.Run(oLoop)
        End Using
        Assert.Equal(dDay, F.dtPicker1.EditValue)
        SaveFabric("Denim")
        udtFabric.Name = "Denim"
        LoadFabricRecord()
        Assert.Equal(dDay, CDate(udtFabric.DatePurchased))
    End Sub

    ' The calendar in the open drop-down, which Mono keeps as Application.KeyboardCapture.
    Private Shared Function ShownCalendar() As MonthCalendar
        Dim oDrop = CType(GetType(Application).GetProperty("KeyboardCapture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), ToolStrip)
        Return CType(CType(oDrop.Items(0), ToolStripControlHost).Control, MonthCalendar)
    End Function

    <Fact>
    Public Sub UpperCasedNameFindsTheStoredRecord()
        SaveFabric("Denim")
        SaveFabric("DENIM", "Knit")
        Assert.Equal(1, GetFabricRecordCount())
        udtFabric.Name = "DENIM"
        LoadFabricRecord()
        Assert.Equal("Knit", udtFabric.Construction)
    End Sub

End Class

