Imports System.IO
Imports System.Reflection

' The Embroidery screen (issue 10): frmEmbroidery and modEmbroidery, opened from the Welcome screen.
Public Class EmbroideryTests
    Inherits ItemScreenTests
    Implements IDisposable

    Private sDir As String
    Private f As frmEmbroidery

    Public Sub New()
        sDir = OpenFromWelcome(Sub() Forms.frmWelcome.btnEmbroidery.PerformClick())
        f = Forms.frmEmbroidery
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens(f)
    End Sub

    Private Sub SaveRecord(sName As String, Optional sCompany As String = "Acme", Optional bActive As Boolean = True)
        f.txtName.Text = sName : f.cboCategory.Text = "Flowers" : f.cboCompany.Text = sCompany : f.txtArtist.Text = "Ann"
        f.cboColorFamily.SelectedIndex = f.cboColorFamily.Properties.Items.IndexOf("Blue")
        udtEmbroidery.Active = bActive
        f.btnSave.PerformClick()
    End Sub

    Private Function NodeNames() As String
        Return String.Join(",", f.tvEmbroidery.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Function

    <Fact>
    Public Sub SaveAddsTheRecordAndAnEditUpdatesIt()
        SaveRecord("Rose")
        Assert.Equal("ROSE", NodeNames())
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
        Assert.Equal("A,B,C", NodeNames())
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
        Assert.Equal("KEPT,RETIRED", NodeNames())
        f.cboShowView.SelectedIndex = 1
        Assert.Equal("KEPT", NodeNames())
    End Sub

    <Fact>
    Public Sub CategoryAndCompanyFiltersShowOnlyTheirRecords()
        SaveRecord("One", "Acme")
        SaveRecord("Two", "Bolt")
        f.cboCompany.Text = "Bolt" : f.btnAddCompany.PerformClick()
        f.cboShowCompany.SelectedIndex = f.cboShowCompany.Properties.Items.IndexOf("Bolt")
        Assert.Equal("TWO", NodeNames())
        f.cboShowCompany.SelectedIndex = 0
        f.cboShowCategory.SelectedIndex = 0
        Assert.Equal("ONE,TWO", NodeNames())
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
        Assert.Equal("", NodeNames())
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
        Assert.True(ShowsModal(Sub() f.btnVendors.PerformClick(), Function(o) TypeOf o Is frmVendors, Sub(o) CType(o, frmVendors).btnDone.PerformClick()))
    End Sub

    <Fact>
    Public Sub ColourPaletteIsAppliedToTheRecord()
        Assert.True(ShowsModal(Sub() f.btnColors.PerformClick(), Function(o) TypeOf o Is frmColors,
                               Sub(o)
                                   udtColor.Name = "Spring" : udtColor.NumColors = 1 : udtColor.Color(0) = Color.Teal
                                   udtColor.ColorCode(0) = "7" : udtColor.ColorName(0) = "Teal"
                                   CType(o, frmColors).btnDone.PerformClick()
                               End Sub))
        Assert.Equal(Color.Teal.ToArgb, f.picColor0.BackColor.ToArgb)
        Assert.Equal("7-Teal;", f.txtColors.Text)
        Assert.Equal("Spring", udtEmbroidery.ColorName)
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

' What the three item screens' tests share: opening a screen from Welcome, tree clicks, the
' open-file dialog, modal dialogs and the report editor.
Public MustInherit Class ItemScreenTests

    Protected Shared Function OpenFromWelcome(oClick As Action) As String
        Dim sDir As String = NewProgramFolder()
        LoadSettings()
        Forms.frmMain.Show()
        Forms.frmWelcome.MdiParent = Forms.frmMain
        Forms.frmWelcome.Show()
        oClick()
        Pump()
        Return sDir
    End Function

    ' Closes what a test opened; the program caught no error meanwhile.
    Protected Shared Sub CloseScreens(f As Form)
        For Each o As Form In {f, Forms.frmReport, Forms.frmFullSize, Forms.frmHelp, Forms.frmWelcome, Forms.frmMain}
            o.Dispose()
        Next
        Dim sError As String = gsSystemPath & "/error.txt"
        Assert.False(File.Exists(sError), If(File.Exists(sError), File.ReadAllText(sError), ""))
    End Sub

    ' Raises the tree's click or double-click on a node as the mouse does.
    Protected Shared Sub ClickNode(tv As TreeView, oNode As TreeNode, bDouble As Boolean)
        Dim sMethod As String = If(bDouble, "OnNodeMouseDoubleClick", "OnNodeMouseClick")
        GetType(TreeView).GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tv, {New TreeNodeMouseClickEventArgs(oNode, MouseButtons.Left, If(bDouble, 2, 1), 0, 0)})
    End Sub

    ' Presses a picture's Open button and answers the file dialog with a 400 x 300 photo.
    Protected Shared Sub AddPhoto(oButton As Button)
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "eep-photo.jpg")
        Using oBitmap As New Bitmap(400, 300)
            oBitmap.Save(sFile, Imaging.ImageFormat.Jpeg)
        End Using
        Assert.True(ShowsModal(Sub() oButton.PerformClick(), Function(o) o.GetType().Name = "DialogForm",
                               Sub(o)
                                   Dim oBox = Descendants(o).OfType(Of ComboBox).First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                   oBox.Text = sFile
                                   Descendants(o).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                               End Sub))
    End Sub

    Protected Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ' Runs oAction, and while it runs answers the first modal form that oIs accepts with oAnswer.
    Protected Shared Function ShowsModal(oAction As Action, oIs As Func(Of Form, Boolean), oAnswer As Action(Of Form)) As Boolean
        Dim bSeen As Boolean = False
        Using oTimer As New Timer With {.Interval = 50}
            AddHandler oTimer.Tick, Sub()
                                        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If Not bSeen AndAlso o.Visible AndAlso o.Modal AndAlso oIs(o) Then
                                                bSeen = True
                                                oAnswer(o)
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oAction()
        End Using
        Return bSeen
    End Function

    Protected Shared Function WidthOf(sFile As String) As Integer
        Using o As Image = Image.FromFile(sFile)
            Return o.Width
        End Using
    End Function

    Protected Shared Sub AssertReportShows(oPrint As DevExpress.XtraBars.BarItem, sHtml As String, sText As String)
        Using New DialogAnswerer()
            oPrint.PerformClick()
            Pump()
        End Using
        Assert.True(File.Exists(sHtml))
        Assert.True(Forms.frmReport.Visible)
        Assert.Same(Forms.frmMain, Forms.frmReport.MdiParent)
        Assert.Contains(sText, Forms.frmReport.rtfEdit.Text)
    End Sub

End Class
