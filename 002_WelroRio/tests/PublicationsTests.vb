Imports System.IO

' The Publications screen, opened from the Welcome screen as a user does, in evaluation mode.
Public Class PublicationsTests
    Implements IDisposable

    Private ReadOnly sDir As String = OpenFromWelcome(Sub() Forms.frmWelcome.btnPublications.PerformClick(), 200)
    Private ReadOnly f As frmPublications

    Public Sub New()
        f = Forms.frmPublications
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Sub Save(sTitle As String, Optional sAuthor As String = "Ann Smith", Optional bActive As Boolean = True)
        f.txtTitle1.Text = sTitle
        f.cboCategory.Text = "Book"
        f.cboPublisher.Text = "Dover"
        f.cboAuthor.Text = sAuthor
        f.btnAddAuthor.PerformClick()
        f.cboSubject.Text = "Quilting"
        f.cboFormat.Text = "Paperback"
        f.chkPublicationActive.Checked = Not bActive
        f.chkPublicationActive.Checked = bActive
        f.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub TreeListsDetailsFiltersByAuthorAndExpands()
        Save("Quilts")
        Save("Knits", "Bo Lee")
        Assert.Equal({"KNITS", "QUILTS"}, NodeNames(f.tvPublications))
        Assert.Equal({"Category: Book", "Author: Ann_Smith", "Publisher: Dover", "Subject: Quilting", "Format: Paperback"},
                     f.tvPublications.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        f.cboShowAuthors.EditValue = "Bo_Lee"
        Assert.Equal({"KNITS"}, NodeNames(f.tvPublications))
        f.chkExpand.Checked = Not f.chkExpand.Checked
        Assert.Equal(f.chkExpand.Checked, f.tvPublications.Nodes(0).IsExpanded)
    End Sub

    <Fact>
    Public Sub ShowActiveOnlyHidesAnInactiveRecord()
        Save("Quilts")
        Save("Knits", bActive:=False)
        f.cboShowView.EditValue = "Show Active Only"
        Assert.Equal({"QUILTS"}, NodeNames(f.tvPublications))
        f.cboShowView.EditValue = "Show All"
        Assert.Equal(2, f.tvPublications.Nodes.Count)
    End Sub

    <Fact>
    Public Sub ClickAndOpenOrDoubleClickFillsFormPictureAndPreview()
        f.txtTitle1.Text = "Quilts"
        AddPhoto(f.btnPicOpen1)
        Save("Quilts")
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        ClickNode(f.tvPublications, f.tvPublications.Nodes(0).Nodes(2), False)
        f.btnOpen.PerformClick()
        Assert.Equal("Dover", f.cboPublisher.Text)
        Assert.NotNull(f.picPhoto1.Image)
        Assert.True(f.btnPicZoom1.Enabled)
        Assert.Contains("Publication Record: QUILTS", File.ReadAllText(sDir & "/Publications/Publication.htm"))
        f.cboPublisher.Text = ""
        ClickNode(f.tvPublications, f.tvPublications.Nodes(0), True)
        Assert.Equal("Paperback", f.cboFormat.Text)
    End Sub

    <Fact>
    Public Sub NewClearsTheFormOnlyAfterYes()
        f.txtTitle1.Text = "Quilts"
        Using oAnswer As New DialogAnswerer("btn1")
            f.btnNew.PerformClick()
            Assert.Equal("Quilts", f.txtTitle1.Text)
            Assert.Contains("Clear the publication record?", oAnswer.Messages.Single())
        End Using
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtTitle1.Text)
    End Sub

    <Fact>
    Public Sub SaveInsertsANewRecordWithAllFieldsAndReloadsTree()
        f.txtISBN.Text = "978-0"
        f.rtfNotes.Text = "Signed copy"
        Save("Quilts")
        Assert.Equal({"QUILTS"}, NodeNames(f.tvPublications))
        udtBook = New NewBook With {.Name = "Quilts"}
        LoadBookRecord()
        Assert.Equal({"978-0", "Signed copy", "Dover", "Quilting", "Paperback"}, {udtBook.ISBN, udtBook.Notes, udtBook.Publisher, udtBook.Subject, udtBook.Format})
    End Sub

    <Fact>
    Public Sub EditOfARecordOpenedByItsUpperCasedNameUpdatesIt()
        Save("Quilts")
        ClickNode(f.tvPublications, f.tvPublications.Nodes(0), True)
        f.txtStorage.Text = "Shelf 2"
        f.btnSave.PerformClick()
        Assert.Equal(1, GetBookRecordCount())
        udtBook.Storage = ""
        LoadBookRecord()
        Assert.Equal("Shelf 2", udtBook.Storage)
    End Sub

    <Fact>
    Public Sub EvaluationModeRefusesAFourthRecord()
        For Each s In {"A", "B", "C"}
            Save(s)
        Next
        Using oAnswer As New DialogAnswerer("btn0")
            Save("D")
            Assert.Contains("not save more than three publication records", oAnswer.Messages.Single())
        End Using
        Assert.Equal(3, GetBookRecordCount())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        Save("Quilts")
        ClickNode(f.tvPublications, f.tvPublications.Nodes(0), False)
        For Each sExt In {".rtf", ".pdf", ".htm"}
            File.WriteAllText(sDir & "/Publications/" & udtBook.Name & sExt, "report")
        Next
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal(0, GetBookRecordCount())
        Assert.Empty(f.tvPublications.Nodes)
        Assert.Empty(Directory.GetFiles(sDir & "/Publications"))
    End Sub

    <Fact>
    Public Sub PrintRecordOpensTheReportEditorWithTheRecord()
        Save("Quilts")
        f.btnPrint.PerformClick()
        Pump(100)
        Assert.True(Forms.frmReport.Visible)
        Assert.Contains("Publication Record: Quilts", Forms.frmReport.rtfEdit.Text)
        Assert.Contains("Paperback", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintRecordLeavesOutTheBackPhotoAndItsLabelWhenItsSettingIsOff()
        f.txtTitle1.Text = "Quilts"
        f.tabAll.SelectedTabPage = f.tabFront : AddPhoto(f.btnPicOpen1)
        f.tabAll.SelectedTabPage = f.tabBack : AddPhoto(f.btnPicOpen2)
        Save("Quilts")
        AssertReportShows(f.btnPrint, sDir & "/Publications/Publication.htm", "Quilts")
        Using New FormAction(Of frmPublicationSettings)(Sub(oSettings)
                                                             oSettings.chkSet16.Checked = False
                                                             oSettings.btnSave.PerformClick()
                                                         End Sub)
            Forms.frmReport.btnSettings.PerformClick()
        End Using
        Dim sHtml As String = File.ReadAllText(sDir & "/Publications/Publication.htm")
        Assert.Contains("Quilts_1.jpg", sHtml)
        Assert.DoesNotContain("Quilts_2.jpg", sHtml)
        Assert.DoesNotContain("Back Image", sHtml)
    End Sub

    <Fact>
    Public Sub PrintSelectedViewsReportsOnlyRecordsPassingTheFilters()
        Save("Quilts")
        Save("Knits", "Bo Lee")
        f.cboShowAuthors.EditValue = "Bo_Lee"
        f.btnPrintAll.PerformClick()
        Pump(100)
        Assert.Contains("Publication Record: Knits", Forms.frmReport.rtfEdit.Text)
        Assert.DoesNotContain("Quilts", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PrintBlankFormWritesAnEmptySheet()
        f.txtISBN.Text = "0-486-23"
        Save("Quilts")
        f.btnBlankReport.PerformClick()
        Pump(100)
        Assert.DoesNotContain("Quilts", File.ReadAllText(sDir & "/Publications/Publication.htm"))
        Assert.DoesNotContain("0-486-23", File.ReadAllText(sDir & "/Publications/Publication.htm"))
        Assert.Contains("Publisher:", Forms.frmReport.rtfEdit.Text)
    End Sub

    <Fact>
    Public Sub PreviewTabWritesTheRecordPage()
        udtBook.Name = "Quilts"
        f.tabMain.SelectedTabPage = f.tabMain.TabPages(1)
        Assert.Contains("Publication Record: Quilts", File.ReadAllText(sDir & "/Publications/Publication.htm"))
    End Sub

    <Fact>
    Public Sub AddPhotoWritesOriginalAndResizedCopyAndClearRemovesIt()
        f.txtTitle1.Text = "Quilts"
        f.tabAll.SelectedTabPage = f.tabImage2
        AddPhoto(f.btnPicOpen4)
        Assert.Equal("Quilts_4.jpg", udtBook.Image4)
        Assert.NotNull(f.picPhoto4.Image)
        Assert.Equal(400, Image.FromFile(sDir & "/Publications/Images/Original/Quilts_4.jpg").Width)
        Assert.Equal(265, Image.FromFile(sDir & "/Publications/Images/Quilts_4.jpg").Width)
        f.btnPicClear4.PerformClick()
        Assert.Null(f.picPhoto4.Image)
        Assert.Equal("", udtBook.Image4)
        Assert.False(File.Exists(sDir & "/Publications/Images/Quilts_4.jpg"))
    End Sub

    <Fact>
    Public Sub ZoomShowsTheOriginalFullSize()
        f.txtTitle1.Text = "Quilts"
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
        For Each t In {(f.cboCategory, f.btnAddCategory, f.btnDeleteCategory),
                       (f.cboAuthor, f.btnAddAuthor, f.btnDeleteAuthor),
                       (f.cboPublisher, f.btnAddPublisher, f.btnDeletePublisher),
                       (f.cboSubject, f.btnAddSubject, f.btnDeleteSubject),
                       (f.cboFormat, f.btnAddFormat, f.btnDeleteFormat)}
            t.Item1.Text = "Large Print"
            t.Item2.PerformClick()
            Assert.Contains("Large_Print", t.Item1.Properties.Items.Cast(Of String))
            Using New DialogAnswerer("btn1")
                t.Item3.PerformClick()
            End Using
            Assert.Contains("Large_Print", t.Item1.Properties.Items.Cast(Of String))
            Using New DialogAnswerer("btn2")
                t.Item3.PerformClick()
            End Using
            Assert.DoesNotContain("Large_Print", t.Item1.Properties.Items.Cast(Of String))
        Next
    End Sub

    <Fact>
    Public Sub VendorsOpensAsADialogAndRefreshesTheVendorList()
        Using New WhenShown(Function(x) TypeOf x Is frmVendors,
                            Sub(x)
                                Dim v = CType(x, frmVendors)
                                v.txtVendorName.Text = "Book Barn"
                                v.btnSave.PerformClick()
                                v.btnDone.PerformClick()
                            End Sub)
            f.btnVendors.PerformClick()
        End Using
        Assert.Contains("Book_Barn", f.cboVendors.Properties.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub NotesPasteCopyAndClear()
        f.XtraTabControl1.SelectedTabPage = f.tabNotes
        Clipboard.SetText("From the clipboard")
        f.btnPaste.PerformClick()
        Assert.Equal("From the clipboard", f.rtfNotes.Text)
        f.rtfNotes.Text = "Lent to Mary"
        f.btnCopyNotes.PerformClick()
        Assert.Equal("Lent to Mary", Clipboard.GetText())
        f.btnClearNotes.PerformClick()
        Assert.Equal("", f.rtfNotes.Text)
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
