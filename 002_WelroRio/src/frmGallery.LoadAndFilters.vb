' Drives a gallery form that renders the stash catalog as an HTML file and shows it in an embedded
' browser. On load it resets every udtShow filter to "All", fills the filter combo boxes, picks
' default stash kind, view, size and width, and renders the first page. After that, each toolbar
' change, Active toggle and filter combo updates the shared state (sStashType, sView, sSize,
' sWidth, udtShow) and calls GenerateCatalogHTML again. The browser then re-navigates to the same
' sHTMLName file. bIsLoading is raised during load so that combo events fired while the lists are
' being filled do not overwrite the "All" defaults.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.IO

Partial Public Class frmGallery
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The flag is raised before anything else, and the filters are reset before the combos are
    ''' filled. Combo SelectedIndexChanged handlers can fire while the lists load, and they read
    ''' bIsLoading to decide whether to copy their text into udtShow.
    ''' </summary>
    Private Sub frmGallery_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            udtShow.ShowColorFamily = "All"
            udtShow.ShowCompany = "All"
            udtShow.ShowCategory = "All"
            udtShow.ShowConstruction = "All"
            udtShow.ShowType = "All"
            udtShow.ShowBodyType = "All"
            udtShow.ShowAuthor = "All"
            udtShow.ShowPublisher = "All"
            udtShow.ShowSubject = "All"
            udtShow.ShowFormats = "All"
            ' The views arrays are loaded before the combos, so any combo loader that relies on
            ' them finds them ready.
            LoadGalleryViewsArrays()
            LoadGalleryEmbroideryCategoriesCombo()
            LoadGalleryEmbroideryCompaniesCombo()
            LoadGalleryEmbroideryColorFamiliesCombo()
            LoadGalleryEquipmentTypesCombo()
            LoadGalleryFabricsColorFamiliesCombo()
            LoadGalleryFabricsConstructionTypesCombo()
            LoadGalleryNotionsTypesCombo()
            LoadGalleryNotionsColorFamilyCombo()
            LoadGalleryNotionsConstructionCombo()
            LoadGalleryPatternCompaniesCombo()
            LoadGalleryPatternCategoriesCombo()
            LoadGalleryPatternBodyTypesCombo()
            LoadGalleryProjectTypesCombo()
            LoadGalleryBookCategoriesCombo()
            LoadGalleryBookAuthorsCombo()
            LoadGalleryBookSubjectsCombo()
            LoadGalleryBookPublishersCombo()
            LoadGalleryBookFormatsCombo()

            ' Every filter group box is moved to this one point when shown. Only one group is
            ' visible at a time, so they can all share the same spot.
            grpBoxLocation.X = 20
            grpBoxLocation.Y = 20
            ' These defaults feed the first render directly. The toolbar edit values are not read
            ' until the user changes one of them.
            sStashType = "All"
            sView = "Show All"
            sSize = "Medium"
            sWidth = "Wide"
            ' Every handler in this form regenerates and navigates to this one file, so the
            ' browser always shows the latest render.
            sHTMLName = gsSystemPath + "\Contents\HTML\gallery.htm"
            GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
            ' If no file is present, the browser is simply not navigated and nothing else happens.
            If File.Exists(sHTMLName) Then
                webCatalog.Navigate(sHTMLName)
            End If
        Catch ex As Exception
            ' The error is reported under this method's name, and the Finally block still clears
            ' bIsLoading so later combo events are not ignored.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()

    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnDone.ItemClick

        ' The gallery is disposed before the welcome form is shown as an MDI child of the main
        ' form. The remaining lines still run because they only touch other forms.
        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

    Private Sub btnPrint_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnPrint.ItemClick

        ' Both locals start empty and are handed to GetReportsFilePath to be filled.
        Dim sReportPath As String = ""
        Dim sReportFileNameWithExtension As String = ""

        GetReportsFilePath("Gallery", sReportPath, sReportFileNameWithExtension)
        If File.Exists(sHTMLName) Then
            ' The current catalog file is also loaded into the separate webPrint browser, so the
            ' print path uses the page exactly as last rendered.
            webPrint.Navigate(sHTMLName)
        End If
        GetHTMLPath("Gallery", gsReportDocLoad)
        ' No separator is inserted here, so sReportPath must already end with one. For example,
        ' "C:\Reports\" becomes "C:\Reports\Gallery".
        gsReportDocSave = (sReportPath & "Gallery")
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub

    Private Sub btnStash_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnStash.EditValueChanged

        ' All three toolbar values are re-read, not just the stash kind, so the render matches
        ' whatever the toolbar currently shows.
        sStashType = btnStash.EditValue.ToString

        sSize = btnSize.EditValue.ToString
        sWidth = btnWidth.EditValue.ToString
        ' Filters chosen for the previous stash kind do not carry over, so every udtShow field
        ' goes back to "All". The combo boxes themselves are not changed here.
        udtShow.ShowColorFamily = "All"
        udtShow.ShowCompany = "All"
        udtShow.ShowCategory = "All"
        udtShow.ShowConstruction = "All"
        udtShow.ShowType = "All"
        udtShow.ShowBodyType = "All"
        udtShow.ShowAuthor = "All"
        udtShow.ShowPublisher = "All"
        udtShow.ShowSubject = "All"
        udtShow.ShowFormats = "All"
        ' All groups are hidden first so that at most one filter group is showing afterwards.
        grpFabrics.Visible = False
        grpNotions.Visible = False
        grpEmbroidery.Visible = False
        grpEquipment.Visible = False
        grpPatterns.Visible = False
        grpPublications.Visible = False
        grpProjects.Visible = False
        ' "All", or any value not listed, leaves every group hidden.
        Select Case sStashType
            Case "Fabrics"
                grpFabrics.Location = grpBoxLocation
                grpFabrics.Visible = True
            Case "Notions"
                grpNotions.Location = grpBoxLocation
                grpNotions.Visible = True
            Case "Embroidery"
                grpEmbroidery.Location = grpBoxLocation
                grpEmbroidery.Visible = True
            Case "Equipment"
                grpEquipment.Location = grpBoxLocation
                grpEquipment.Visible = True
            Case "Patterns"
                grpPatterns.Location = grpBoxLocation
                grpPatterns.Visible = True
            Case "Publications"
                grpPublications.Location = grpBoxLocation
                grpPublications.Visible = True
            Case "Projects"
                grpProjects.Location = grpBoxLocation
                grpProjects.Visible = True
        End Select

        ' The view string comes from bShowActive, which only chkActive sets. Changing the stash
        ' kind therefore keeps the Active choice.
        If bShowActive = True Then
            sView = "Show Active Only"
        Else
            sView = "Show All"
        End If

        ' The "All" kind has no per-kind filter dialog, so the Views button is disabled for it.
        Select Case sStashType
            Case "All"
                btnViews.Enabled = False
            Case Else
                btnViews.Enabled = True
        End Select

        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub btnViews_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnViews.ItemClick

        ' The chosen kind's filter dialog sets the udtShow fields the catalog reads.
        Select Case sStashType
            Case "Fabrics"
                frmFabricViews.ShowDialog()
            Case "Notions"
                frmNotionViews.ShowDialog()
            Case "Embroidery"
                frmEmbroideryViews.ShowDialog()
            Case "Equipment"
                frmEquipmentViews.ShowDialog()
            Case "Patterns"
                frmPatternViews.ShowDialog()
            Case "Publications"
                frmPublicationViews.ShowDialog()
            Case "Projects"
                frmProjectViews.ShowDialog()
        End Select

        ' ShowDialog is modal, so this render runs only after the dialog closes and sees whatever
        ' filters it set.
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub btnSize_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnSize.EditValueChanged

        ' As in the stash handler, all three toolbar values are re-read. Unlike it, the udtShow
        ' filters and group visibility are left untouched.
        sStashType = btnStash.EditValue.ToString
        sSize = btnSize.EditValue.ToString
        sWidth = btnWidth.EditValue.ToString

        ' sView is recomputed so the render keeps honouring the current Active setting.
        If bShowActive = True Then
            sView = "Show Active Only"
        Else
            sView = "Show All"
        End If

        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub btnWidth_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnWidth.EditValueChanged

        ' This mirrors the size handler: it re-reads all three toolbar values and keeps the
        ' existing filters.
        sStashType = btnStash.EditValue.ToString
        sSize = btnSize.EditValue.ToString
        sWidth = btnWidth.EditValue.ToString

        If bShowActive = True Then
            sView = "Show Active Only"
        Else
            sView = "Show All"
        End If

        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If


    End Sub

    Private Sub chkActive_CheckedChanged(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles chkActive.ItemClick

        ' The whole handler is skipped during load, so bShowActive keeps its prior value until the
        ' user clicks.
        If bIsLoading = False Then
            ' Other handlers derive sView from bShowActive, so storing it here makes the Active
            ' choice persist across stash, size and width changes.
            bShowActive = chkActive.Checked

            If bShowActive = True Then
                sView = "Show Active Only"
            Else
                sView = "Show All"
            End If
            sStashType = btnStash.EditValue.ToString
            sSize = btnSize.EditValue.ToString
            sWidth = btnWidth.EditValue.ToString
            GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
            If File.Exists(sHTMLName) Then
                webCatalog.Navigate(sHTMLName)
            End If
        End If

    End Sub

    Private Sub cboEMBShowCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboEMBShowCompany.SelectedIndexChanged

        ' Only the udtShow assignment is guarded by bIsLoading, and the render still runs during
        ' load. ShowCompany is shared with the pattern company combo. This works because only one
        ' kind's group is visible, and switching kinds resets all filters.
        If bIsLoading = False Then udtShow.ShowCompany = cboEMBShowCompany.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboEMBShowCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboEMBShowCategory.SelectedIndexChanged

        ' ShowCategory is shared by the embroidery, pattern and publication category combos.
        If bIsLoading = False Then udtShow.ShowCategory = cboEMBShowCategory.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboEMBShowColorFamily_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboEMBShowColorFamily.SelectedIndexChanged

        ' ShowColorFamily is shared by the embroidery, fabric and notion colour family combos.
        If bIsLoading = False Then udtShow.ShowColorFamily = cboEMBShowColorFamily.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboEQUShowType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboEQUShowType.SelectedIndexChanged

        ' ShowType is shared by the equipment, notion and project type combos.
        If bIsLoading = False Then udtShow.ShowType = cboEQUShowType.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboFABShowConstruction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFABShowConstruction.SelectedIndexChanged

        ' ShowConstruction is shared by the fabric and notion construction combos.
        If bIsLoading = False Then udtShow.ShowConstruction = cboFABShowConstruction.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboFABShowColorFamily_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFABShowColorFamily.SelectedIndexChanged

        ' This follows the same pattern as the other combos: the filter is guarded during load,
        ' then the page is re-rendered and reloaded.
        If bIsLoading = False Then udtShow.ShowColorFamily = cboFABShowColorFamily.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboNOTShowConstruction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboNOTShowConstruction.SelectedIndexChanged

        ' This writes the same ShowConstruction field as the fabric construction combo.
        If bIsLoading = False Then udtShow.ShowConstruction = cboNOTShowConstruction.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboNOTShowType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboNOTShowType.SelectedIndexChanged

        ' This writes the same ShowType field as the equipment and project type combos.
        If bIsLoading = False Then udtShow.ShowType = cboNOTShowType.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboNOTShowColorFamily_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboNOTShowColorFamily.SelectedIndexChanged

        ' This writes the same ShowColorFamily field as the embroidery and fabric colour combos.
        If bIsLoading = False Then udtShow.ShowColorFamily = cboNOTShowColorFamily.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPATShowCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPATShowCompany.SelectedIndexChanged

        ' This writes the same ShowCompany field as the embroidery company combo.
        If bIsLoading = False Then udtShow.ShowCompany = cboPATShowCompany.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPATShowCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPATShowCategory.SelectedIndexChanged

        ' This writes the same ShowCategory field as the embroidery and publication category
        ' combos.
        If bIsLoading = False Then udtShow.ShowCategory = cboPATShowCategory.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPATShowBodyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPATShowBodyType.SelectedIndexChanged

        ' ShowBodyType is written only by this combo.
        If bIsLoading = False Then udtShow.ShowBodyType = cboPATShowBodyType.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPRJShowType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPRJShowType.SelectedIndexChanged

        ' This writes the same ShowType field as the equipment and notion type combos.
        If bIsLoading = False Then udtShow.ShowType = cboPRJShowType.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPUBShowAuthors_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPUBShowAuthors.SelectedIndexChanged

        ' ShowAuthor is written only by this publications combo.
        If bIsLoading = False Then udtShow.ShowAuthor = cboPUBShowAuthors.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPUBShowCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPUBShowCategory.SelectedIndexChanged

        ' This writes the same ShowCategory field as the embroidery and pattern category combos.
        If bIsLoading = False Then udtShow.ShowCategory = cboPUBShowCategory.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPUBShowPublisher_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPUBShowPublisher.SelectedIndexChanged

        ' ShowPublisher is written only by this publications combo.
        If bIsLoading = False Then udtShow.ShowPublisher = cboPUBShowPublisher.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPUBShowSubject_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPUBShowSubject.SelectedIndexChanged

        ' ShowSubject is written only by this publications combo.
        If bIsLoading = False Then udtShow.ShowSubject = cboPUBShowSubject.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub

    Private Sub cboPUBShowFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPUBShowFormat.SelectedIndexChanged

        ' ShowFormats is written only by this publications combo, and load resets it to "All" like
        ' the rest.
        If bIsLoading = False Then udtShow.ShowFormats = cboPUBShowFormat.Text
        GenerateCatalogHTML(sStashType, sView, sSize, sWidth)
        If File.Exists(sHTMLName) Then
            webCatalog.Navigate(sHTMLName)
        End If

    End Sub


End Class
