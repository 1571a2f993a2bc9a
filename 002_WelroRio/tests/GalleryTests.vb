Imports System.IO
Imports System.Text.RegularExpressions

' The image gallery and its views, and the full-size picture.
Public Class GalleryTests

    ' A saved fabric as the fabric screen leaves it: the row, and its picture in Images\ and Images\Original\.
    Private Shared Sub AddFabric(sName As String, sConstruction As String, bActive As Boolean, Optional sImage As String = "")
        udtFabric = New NewMaterial With {.Name = sName, .Construction = sConstruction, .Active = bActive, .Image1 = sImage, .ColorFamily = "All"}
        SaveFabricRecord()
        If sImage = "" Then Return
        Using bm As New Bitmap(300, 200)
            bm.Save(Path.Combine(gsSystemPath, "Fabrics", "Images", sImage))
            bm.Save(Path.Combine(gsSystemPath, "Fabrics", "Images", "Original", sImage))
        End Using
    End Sub

    ' The pictures the page shows, the blank placeholder left out.
    Private Shared Function Pictures() As String()
        Dim sPage = File.ReadAllText(gsSystemPath & "\Contents\HTML\gallery.htm")
        Return Regex.Matches(sPage, "<img src=""[^""]*?([^""\\]+)""").Cast(Of Match).Select(Function(m) m.Groups(1).Value).Where(Function(s) s <> "Blank_256.png").ToArray()
    End Function

    Private Shared Function OpenGallery() As frmGallery
        NewProgramFolder()
        LoadSettings()
        LoadFabricArrays()
        For Each sType In {"Knit", "Woven"}
            udtFabric.Construction = sType
            SaveConstructionTypeRecord()
        Next
        AddFabric("Linen", "Woven", True, "linen.png")
        AddFabric("Jersey", "Knit", False, "jersey.png")
        AddFabric("Plain", "Woven", True)
        Forms.frmMain.Show()
        Forms.frmGallery.Show()
        Pump()
        Return Forms.frmGallery
    End Function

    <Fact>
    Public Sub GalleryShowsTheSavedPicturesAndActiveOnlyDropsInactiveOnes()
        Dim f = OpenGallery()
        Assert.Equal({"linen.png", "jersey.png"}, Pictures())
        Assert.Contains("width=""128"" height=""85.3", File.ReadAllText(gsSystemPath & "\Contents\HTML\gallery.htm"))
        f.chkActive.PerformClick()
        Assert.Equal({"linen.png"}, Pictures())
        f.btnStash.EditValue = "Patterns"
        Assert.Empty(Pictures())
        f.btnDone.PerformClick()
        Assert.True(Forms.frmWelcome.Visible)
        Forms.frmWelcome.Dispose()
        Forms.frmMain.Dispose()
    End Sub

    <Fact>
    Public Sub ViewsOpensTheKindsFilterAndItsChoiceNarrowsThePage()
        Dim f = OpenGallery()
        Assert.False(f.btnViews.Enabled)
        f.btnStash.EditValue = "Fabrics"
        Using oTimer As New Timer With {.Interval = 50}
            AddHandler oTimer.Tick, Sub()
                                        Dim oViews = Application.OpenForms.OfType(Of frmFabricViews).FirstOrDefault()
                                        If oViews Is Nothing OrElse Not oViews.Visible Then Return
                                        oTimer.Stop()
                                        oViews.cboShowConstruction.SelectedIndex = oViews.cboShowConstruction.Properties.Items.IndexOf("Knit")
                                        oViews.btnSelect.PerformClick()
                                    End Sub
            oTimer.Start()
            f.btnViews.PerformClick()
        End Using
        Assert.Equal("Knit", udtShow.ShowConstruction)
        Assert.Equal({"jersey.png"}, Pictures())
        f.Dispose()
        Forms.frmMain.Dispose()
    End Sub

    <Fact>
    Public Sub PrintOpensTheReportEditorWithThePage()
        Dim f = OpenGallery()
        Using New DialogAnswerer()
            f.btnPrint.PerformClick()
            Pump()
        End Using
        Assert.True(Forms.frmReport.Visible)
        Assert.Equal(gsSystemPath & "\Contents\HTML\gallery.htm", gsReportDocLoad)
        Assert.Equal(gsSystemPath & "\Contents\HTML\Gallery", gsReportDocSave)
        Assert.Contains("Image Gallery", Forms.frmReport.rtfEdit.Text)
        Forms.frmReport.Dispose()
        f.Dispose()
        Forms.frmMain.Dispose()
    End Sub

    ' A saved project and its pictures in Projects\Images; an empty name leaves that slot empty.
    Private Shared Sub AddProject(sName As String, sType As String, bActive As Boolean, ParamArray sImages() As String)
        udtProject = New NewProjectInfo With {.Name = sName, .Type = sType, .Active = bActive, .Image1 = sImages(0), .Image2 = sImages(1), .Image3 = sImages(2)}
        SaveProjectRecord()
        For Each sImage In sImages.Where(Function(s) s <> "")
            Using bm As New Bitmap(300, 200)
                bm.Save(Path.Combine(gsSystemPath, "Projects", "Images", sImage))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub FilterKeepsEveryPictureOfAFailingItemOffThePage()
        NewProgramFolder()
        LoadSettings()
        AddProject("Quilt A", "Quilt", True, "qa1.png", "qa2.png", "qa3.png")
        AddProject("Garment", "Garment", False, "ga1.png", "ga2.png", "ga3.png")
        AddProject("Quilt B", "Quilt", True, "qb1.png", "qb2.png", "")
        udtShow.ShowType = "Quilt"
        GenerateCatalogHTML("Projects", "Show Active Only", "Medium", "Wide")
        udtShow.ShowType = "All"
        Dim sPage = File.ReadAllText(gsSystemPath & "\Contents\HTML\gallery.htm")
        Assert.Equal({"qa1.png", "qa2.png", "qa3.png", "qb1.png", "qb2.png"}, Pictures())
        Assert.DoesNotContain("Garment", sPage)
        ' Quilt A's empty 4th slot keeps its one blank cell; Quilt B, with no 3rd picture, adds none.
        Assert.Equal(6, Regex.Matches(sPage, "<td ""colspan=1"">").Count)
    End Sub

    <Fact>
    Public Sub ViewsCancelKeepsTheFilterThePageHad()
        Dim f = OpenGallery()
        LoadProjectArrays()
        For Each sType In {"Quilt", "Garment"}
            udtProject.Type = sType
            SaveProjectTypeRecord()
        Next
        AddProject("Quilt A", "Quilt", True, "qa1.png", "", "")
        AddProject("Garment", "Garment", True, "ga1.png", "", "")
        f.btnStash.EditValue = "Projects"
        Using New FormAction(Of frmProjectViews)(Sub(oViews)
                                                      oViews.cboShowType.SelectedIndex = oViews.cboShowType.Properties.Items.IndexOf("Quilt")
                                                      oViews.btnCancel.PerformClick()
                                                  End Sub)
            f.btnViews.PerformClick()
        End Using
        Assert.Equal("All", udtShow.ShowType)
        Assert.Equal({"qa1.png", "ga1.png"}, Pictures())
        f.Dispose()
        Forms.frmMain.Dispose()
    End Sub

    <Fact>
    Public Sub FullSizeShowsTheOriginalOfTheClickedPicture()
        NewProgramFolder()
        LoadSettings()
        LoadFabricArrays()
        AddFabric("Linen", "Woven", True, "linen.png")
        udtFabric.Image1 = "linen.png"
        giWelcomeFlag = 0
        giImageClicked = 1
        Dim f = Forms.frmFullSize
        f.Show()
        Assert.Equal(New Size(300, 200), f.picPhoto.Image.Size)
        f.btnDone.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

End Class
