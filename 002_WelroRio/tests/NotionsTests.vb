Imports System.IO

' The Notions screen: every job as the user runs it from the Welcome screen. The shapes
' are those of Fabrics (FabricsTests), so each test here is kept to its job's own steps.
Public Class NotionsTests
    Implements IDisposable

    Private ReadOnly sFolder As String = OpenFromWelcome()

    Private ReadOnly N As frmNotions

    Public Sub New()
        Forms.frmNotions.Dispose()
        Forms.frmWelcome.btnNotions.PerformClick()
        Pump()
        N = Forms.frmNotions
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Sub SaveNotion(sName As String, Optional sType As String = "Zipper", Optional bActive As Boolean = True)
        N.txtName.Text = sName
        N.cboConstruction.Text = "Metal"
        N.cboType.Text = sType
        N.btnAddType.PerformClick()
        N.chkNotionActive.Checked = bActive
        N.btnSave.PerformClick()
    End Sub

    Private Function Items(oCombo As DevExpress.XtraEditors.ComboBoxEdit) As IEnumerable(Of String)
        Return oCombo.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString())
    End Function

    <Fact>
    Public Sub TreeListsFiltersAndExpandsDetails()
        SaveNotion("Zip")
        SaveNotion("Button", "Buttons", False)
        Assert.Equal({"BUTTON", "ZIP"}, NodeNames(N.tvNotions))
        Assert.False(N.tvNotions.Nodes(0).IsExpanded)
        N.cboShowView.Text = "Show Active Only"
        Assert.Equal({"ZIP"}, NodeNames(N.tvNotions))
        N.cboShowView.Text = "Show All"
        N.cboShowNType.Text = "Buttons"
        Assert.Equal({"BUTTON"}, NodeNames(N.tvNotions))
        N.chkExpand.Checked = True
        Assert.True(N.tvNotions.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub OpenFillsTheFormFromTheTreeAndWritesThePreview()
        N.txtName.Text = "Zip"
        AddPhoto(N.btnPicOpen1)
        SaveNotion("Zip")
        Using New DialogAnswerer("btn2")
            N.btnNew.PerformClick()
        End Using
        ClickNode(N.tvNotions, N.tvNotions.Nodes(0), True)
        Assert.Equal("Zip", N.txtName.Text)
        Assert.NotNull(N.picPhoto1.Image)
        Assert.Contains("Notion Record: Zip", File.ReadAllText(sFolder & "/Notions/Notion.htm"))
    End Sub

    <Fact>
    Public Sub NewClearsTheScreenAfterConfirmation()
        N.txtName.Text = "Zip"
        Using New DialogAnswerer("btn2")
            N.btnNew.PerformClick()
        End Using
        Assert.Equal("", N.txtName.Text)
    End Sub

    <Fact>
    Public Sub SaveStoresANewRecordAndAnEdit()
        SaveNotion("Zip")
        N.txtDescription.Text = "Brass"
        N.btnSave.PerformClick()
        Assert.Equal({"ZIP"}, NodeNames(N.tvNotions))
        udtNotion.Name = "Zip"
        LoadNotionsRecord()
        Assert.Equal("Brass", udtNotion.Description)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        SaveNotion("Zip")
        File.WriteAllText(sFolder & "/Notions/Zip.pdf", "x")
        Using New DialogAnswerer("btn2")
            N.btnDelete.PerformClick()
        End Using
        Assert.Equal(0, GetNotionsRecordCount())
        Assert.False(File.Exists(sFolder & "/Notions/Zip.pdf"))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditor()
        SaveNotion("Zip")
        N.btnPrint.PerformClick()
        Pump()
        Assert.Contains("Notion Record: Zip", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsReportsTheFilteredRecords()
        SaveNotion("Zip")
        SaveNotion("Button", "Buttons")
        N.cboShowNType.Text = "Buttons"
        N.btnPrintAll.PerformClick()
        Pump()
        Assert.Contains("Notion Record: Button", Forms.frmReport.rtfEdit.Text)
        Assert.DoesNotContain("Zip", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsReportsAPhotoItCannotRead()
        N.txtName.Text = "Zip"
        AddPhoto(N.btnPicOpen1)
        SaveNotion("Zip")
        File.WriteAllText(sFolder & "/Notions/Images/Zip_1.jpg", "not a picture")
        Using oAnswer As New DialogAnswerer()
            N.btnPrintAll.PerformClick()
            Pump()
            Assert.Contains(oAnswer.Messages, Function(m) m.Contains("PrintActiveNotionRecordHTML"))
        End Using
        File.Delete(sFolder & "/error.txt")
    End Sub

    <Fact>
    Public Sub PrintBlankFormOpensTheReportEditor()
        N.btnBlankReport.PerformClick()
        Pump()
        Assert.Contains("Construction", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PreviewTabWritesThePage()
        SaveNotion("Zip")
        N.tabMain.SelectedTabPage = N.tabSummary
        Assert.Contains("Notion Record: Zip", File.ReadAllText(sFolder & "/Notions/Notion.htm"))
    End Sub

    <Fact>
    Public Sub PhotoIsAddedShownFullSizeAndCleared()
        N.txtName.Text = "Zip"
        N.tabAll.SelectedTabPage = N.tabBack
        AddPhoto(N.btnPicOpen2)
        Assert.True(File.Exists(sFolder & "/Notions/Images/Original/Zip_2.jpg"))
        Assert.True(File.Exists(sFolder & "/Notions/Images/Zip_2.jpg"))
        N.btnPicZoom2.PerformClick()
        Pump()
        Assert.NotNull(Forms.frmFullSize.picPhoto.Image)
        N.btnPicClear2.PerformClick()
        Assert.Null(N.picPhoto2.Image)
        Assert.False(File.Exists(sFolder & "/Notions/Images/Zip_2.jpg"))
    End Sub

    <Fact>
    Public Sub NotionTypesAreAddedAndDeletedAfterConfirmation()
        N.cboType.Text = "Lace"
        N.btnAddType.PerformClick()
        Assert.Contains("Lace", Items(N.cboShowNType))
        Using New DialogAnswerer("btn2")
            N.btnDeleteType.PerformClick()
        End Using
        Assert.DoesNotContain("Lace", Items(N.cboType))
    End Sub

    <Fact>
    Public Sub ColourFamiliesAreAddedAndDeletedAfterConfirmation()
        N.cboColorFamily.Text = "Teal"
        N.btnAddColorFamily.PerformClick()
        Assert.Contains("Teal", Items(N.cboShowColorFamily))
        Using New DialogAnswerer("btn2")
            N.btnDeleteColorFamily.PerformClick()
        End Using
        Assert.DoesNotContain("Teal", Items(N.cboColorFamily))
    End Sub

    <Fact>
    Public Sub VendorsDialogAddsAVendorToTheList()
        Using New FormAction(Of frmVendors)(Sub(oVendors)
                                                 oVendors.txtVendorName.Text = "Barn"
                                                 oVendors.btnSave.PerformClick()
                                                 oVendors.btnDone.PerformClick()
                                             End Sub)
            N.btnVendors.PerformClick()
        End Using
        Assert.Contains("Barn", Items(N.cboVendors))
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
            N.btnColors.PerformClick()
        End Using
        Assert.Equal(Color.Teal.ToArgb(), N.picColor0.BackColor.ToArgb())
        Assert.Equal("Sea", udtNotion.ColorName)
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpCenter()
        N.btnHelp.PerformClick()
        Pump()
        Assert.True(Forms.frmHelp.Visible)
    End Sub

    <Fact>
    Public Sub DoneReturnsToWelcome()
        N.btnDone.PerformClick()
        Pump()
        Assert.True(N.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
    End Sub

    <Fact>
    Public Sub EvaluationModeRefusesAFourthRecord()
        SaveNotion("A") : SaveNotion("B") : SaveNotion("C")
        Using oAnswer As New DialogAnswerer()
            SaveNotion("D")
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("evaluation mode"))
        End Using
        Assert.Equal(3, GetNotionsRecordCount())
    End Sub

    <Fact>
    Public Sub UpperCasedNameFindsTheStoredRecord()
        SaveNotion("Zip")
        SaveNotion("ZIP", "Buttons")
        Assert.Equal(1, GetNotionsRecordCount())
    End Sub

End Class
