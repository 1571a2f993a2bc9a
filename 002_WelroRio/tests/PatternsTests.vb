Imports System.IO

' The Patterns screen, opened from the Welcome screen as a user does, in evaluation mode.
Public Class PatternsTests
    Implements IDisposable

    Private ReadOnly sDir As String = OpenFromWelcome(Sub() Forms.frmWelcome.btnPatterns.PerformClick(), 200)
    Private ReadOnly f As frmPatterns

    Public Sub New()
        f = Forms.frmPatterns
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Sub Save(sName As String, Optional sCompany As String = "Simplicity", Optional bActive As Boolean = True)
        f.txtName.Text = sName
        f.cboCompany.Text = sCompany
        f.btnAddCompany.PerformClick()
        f.cboCategory.Text = "Tops"
        f.cboBodyType.Text = "Misses"
        f.chkPatternActive.Checked = Not bActive
        f.chkPatternActive.Checked = bActive
        f.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub TreeListsDetailsFiltersByCompanyAndExpands()
        Save("Blouse")
        Save("Skirt", "Vogue")
        Assert.Equal({"BLOUSE", "SKIRT"}, NodeNames(f.tvPatterns))
        Assert.Equal({"Company: Simplicity", "Category: Tops", "Body Type: Misses"},
                     f.tvPatterns.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        f.cboShowCompany.EditValue = "Vogue"
        Assert.Equal({"SKIRT"}, NodeNames(f.tvPatterns))
        f.chkExpand.Checked = Not f.chkExpand.Checked
        Assert.Equal(f.chkExpand.Checked, f.tvPatterns.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub ShowActiveOnlyHidesAnInactiveRecord()
        Save("Blouse")
        Save("Skirt", bActive:=False)
        f.cboShowView.EditValue = "Show Active Only"
        Assert.Equal({"BLOUSE"}, NodeNames(f.tvPatterns))
        f.cboShowView.EditValue = "Show All"
        Assert.Equal(2, f.tvPatterns.Nodes.Count)
    End Sub

    <Fact>
    Public Sub ClickAndOpenOrDoubleClickFillsFormPictureAndPreview()
        f.txtName.Text = "Blouse"
        AddPhoto(f.btnPicOpen1)
        Save("Blouse")
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        ClickNode(f.tvPatterns, f.tvPatterns.Nodes(0).Nodes(1), False)
        f.btnOpen.PerformClick()
        Assert.Equal("Simplicity", f.cboCompany.Text)
        Assert.NotNull(f.picPhoto1.Image)
        Assert.True(f.btnPicZoom1.Enabled)
        Assert.Contains("Pattern Record: BLOUSE", File.ReadAllText(sDir & "/Patterns/Pattern.htm"))
        f.cboCompany.Text = ""
        ClickNode(f.tvPatterns, f.tvPatterns.Nodes(0), True)
        Assert.Equal("Tops", f.cboCategory.Text)
    End Sub

    <Fact>
    Public Sub NewClearsTheFormOnlyAfterYes()
        f.txtName.Text = "Blouse"
        Using oAnswer As New DialogAnswerer("btn1")
            f.btnNew.PerformClick()
            Assert.Equal("Blouse", f.txtName.Text)
            Assert.Contains("Clear the pattern record?", oAnswer.Messages.Single())
        End Using
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtName.Text)
    End Sub

    <Fact>
    Public Sub SaveInsertsANewRecordWithAllFieldsAndReloadsTree()
        f.txtNumber.Text = "S-101"
        f.txtDescription.Text = "A loose blouse"
        Save("Blouse")
        Assert.Equal({"BLOUSE"}, NodeNames(f.tvPatterns))
        udtPattern = New NewPatternInfo With {.Name = "Blouse"}
        LoadPatternRecord()
        Assert.Equal({"S-101", "A loose blouse", "Tops", "Misses"}, {udtPattern.Num, udtPattern.Description, udtPattern.Category, udtPattern.BodyType})
    End Sub

    <Fact>
    Public Sub ARecordSavedAfterNewKeepsNothingOfTheOpenedOne()
        f.txtSizeRange.Text = "8-16"
        Save("Blouse")
        ClickNode(f.tvPatterns, f.tvPatterns.Nodes(0), True)
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Save("Skirt")
        udtPattern = New NewPatternInfo With {.Name = "Skirt"}
        LoadPatternRecord()
        Assert.Equal("", udtPattern.SizeRange)
    End Sub

    <Fact>
    Public Sub EditOfARecordOpenedByItsUpperCasedNameUpdatesIt()
        Save("Blouse")
        ClickNode(f.tvPatterns, f.tvPatterns.Nodes(0), True)
        f.txtStorage.Text = "Box 4"
        f.btnSave.PerformClick()
        Assert.Equal(1, GetPatternsRecordCount())
        udtPattern.Storage = ""
        LoadPatternRecord()
        Assert.Equal("Box 4", udtPattern.Storage)
    End Sub

    <Fact>
    Public Sub EvaluationModeRefusesAFourthRecord()
        For Each s In {"A", "B", "C"}
            Save(s)
        Next
        Using oAnswer As New DialogAnswerer("btn0")
            Save("D")
            Assert.Contains("not save more than three pattern records", oAnswer.Messages.Single())
        End Using
        Assert.Equal(3, GetPatternsRecordCount())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        Save("Blouse")
        ClickNode(f.tvPatterns, f.tvPatterns.Nodes(0), False)
        For Each sExt In {".rtf", ".pdf", ".htm"}
            File.WriteAllText(sDir & "/Patterns/" & udtPattern.Name & sExt, "report")
        Next
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal(0, GetPatternsRecordCount())
        Assert.Empty(f.tvPatterns.Nodes)
        Assert.Empty(Directory.GetFiles(sDir & "/Patterns"))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditorWithTheRecord()
        Save("Blouse")
        f.btnPrint.PerformClick()
        Pump(100)
        Assert.True(Forms.frmReport.Visible)
        Assert.Contains("Pattern Record: Blouse", Forms.frmReport.rtfEdit.Text)
        Assert.Contains("Misses", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsReportsOnlyRecordsPassingTheFilters()
        Save("Blouse")
        Save("Skirt", "Vogue")
        f.cboShowCompany.EditValue = "Vogue"
        f.btnPrintAll.PerformClick()
        Pump(100)
        Assert.Contains("Pattern Record: Skirt", Forms.frmReport.rtfEdit.Text)
        Assert.DoesNotContain("Blouse", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintBlankFormWritesAnEmptySheet()
        Save("Blouse")
        f.btnBlankReport.PerformClick()
        Pump(100)
        Assert.DoesNotContain("Blouse", File.ReadAllText(sDir & "/Patterns/Pattern.htm"))
        Assert.Contains("Body Type:", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PreviewTabWritesTheRecordPage()
        f.txtName.Text = "Blouse"
        udtPattern.Name = "Blouse"
        f.tabMain.SelectedTabPage = f.tabMain.TabPages(1)
        Assert.Contains("Pattern Record: Blouse", File.ReadAllText(sDir & "/Patterns/Pattern.htm"))
    End Sub

    <Fact>
    Public Sub AddPhotoWritesOriginalAndResizedCopyAndClearRemovesIt()
        f.txtName.Text = "Blouse"
        f.tabAll.SelectedTabPage = f.tabImage2
        AddPhoto(f.btnPicOpen4)
        Assert.Equal("Blouse_4.jpg", udtPattern.Image4)
        Assert.NotNull(f.picPhoto4.Image)
        Assert.Equal(400, Image.FromFile(sDir & "/Patterns/Images/Original/Blouse_4.jpg").Width)
        Assert.Equal(265, Image.FromFile(sDir & "/Patterns/Images/Blouse_4.jpg").Width)
        f.btnPicClear4.PerformClick()
        Assert.Null(f.picPhoto4.Image)
        Assert.Equal("", udtPattern.Image4)
        Assert.False(File.Exists(sDir & "/Patterns/Images/Blouse_4.jpg"))
        File.Copy(MakePhoto(), sDir & "/PHOTO.PNG")
        Using New FileDialogAnswer(sDir & "/PHOTO.PNG")
            f.btnPicOpen4.PerformClick()
        End Using
        Assert.Equal(265, WidthOf(sDir & "/Patterns/Images/Blouse_4.PNG"))
    End Sub

    <Fact>
    Public Sub ZoomShowsTheOriginalFullSize()
        f.txtName.Text = "Blouse"
        f.tabAll.SelectedTabPage = f.tabBack
        AddPhoto(f.btnPicOpen2)
        Dim oShown As Image = Nothing
        Using New WhenShown(Function(x) TypeOf x Is frmFullSize,
                            Sub(x)
                                oShown = CType(x, frmFullSize).picPhoto.Image
                                CType(x, frmFullSize).btnDone.PerformClick()
                            End Sub)
            f.btnPicZoom2.PerformClick()
        End Using
        Assert.Equal(400, oShown.Width)
    End Sub

    <Fact>
    Public Sub LookupValuesAreAddedAndDeletedOnlyAfterYes()
        For Each t In {(f.cboCompany, f.btnAddCompany, f.btnDeleteCompany),
                       (f.cboCategory, f.btnAddCategory, f.btnDeleteCategory),
                       (f.cboBodyType, f.btnAddType, f.btnDeleteType)}
            t.Item1.Text = "Petite 2"
            t.Item2.PerformClick()
            Assert.Contains("Petite_2", t.Item1.Properties.Items.Cast(Of String))
            Using New DialogAnswerer("btn1")
                t.Item3.PerformClick()
            End Using
            Assert.Contains("Petite_2", t.Item1.Properties.Items.Cast(Of String))
            Using New DialogAnswerer("btn2")
                t.Item3.PerformClick()
            End Using
            Assert.DoesNotContain("Petite_2", t.Item1.Properties.Items.Cast(Of String))
        Next
    End Sub

    <Fact>
    Public Sub VendorsOpensAsADialogAndRefreshesTheVendorList()
        Using New WhenShown(Function(x) TypeOf x Is frmVendors,
                            Sub(x)
                                Dim v = CType(x, frmVendors)
                                v.txtVendorName.Text = "Fabric Mart"
                                v.btnSave.PerformClick()
                                v.btnDone.PerformClick()
                            End Sub)
            f.btnVendors.PerformClick()
        End Using
        Assert.Contains("Fabric_Mart", f.cboVendors.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub NotesButtonsCopyClearAndPaste()
        f.XtraTabControl1.SelectedTabPage = f.tabNotes
        f.rtfNotes.Text = "Lengthen sleeves 2 cm"
        For Each oStep In {(f.btnCopyNotes, "Lengthen sleeves 2 cm"), (f.btnClearNotes, ""), (f.btnPaste, "Lengthen sleeves 2 cm")}
            oStep.Item1.PerformClick()
            Assert.Equal(oStep.Item2, f.rtfNotes.Text)
        Next
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpCenter()
        f.btnHelp.PerformClick()
        Pump(100)
        Assert.True(Forms.frmHelp.Visible)
    End Sub

    <Fact>
    Public Sub DoneStoresTheExpandChoiceAndReturnsToWelcome()
        Dim bExpand = Not f.chkExpand.Checked
        f.chkExpand.Checked = bExpand
        f.btnDone.PerformClick()
        Pump(100)
        Assert.True(f.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
        udtShow.TreeExpand = Not bExpand
        LoadSettings()
        Assert.Equal(bExpand, udtShow.TreeExpand)
    End Sub

End Class
