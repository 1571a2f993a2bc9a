' Manages fabric records on one form: it fills the filters and combos at startup, opens the record
' picked in the tree into the editors, writes the editors back into the shared udtFabric structure
' on save, deletes a record together with its report and image files, and builds HTML reports.
' udtFabric, udtColor and udtShow carry state between the handlers and the record routines. The
' flag bIsLoading keeps change handlers from copying control values while code is filling the
' controls. A tree click must set udtFabric.Name before any open or delete, and bMaterialSaved
' must be True before a single-record report is allowed.
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets up the form once: applies the skin, loads lookup arrays and combos, sets the filter
    ''' defaults and restores the tree expansion state.
    ''' </summary>
    Private Sub frmFabrics_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim bResult As Boolean = True

        Try

            ' Raised first so every CheckedChanged and SelectedIndexChanged handler below ignores
            ' the values set here; the Finally block clears it even when a step throws.
            bIsLoading = True

            ' Set the Looks
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Load arrays before the loading routine
            LoadFabricArrays()

            ' Identify report type -pass to report as soon as button clicked.
            giReportType = 0

            ' Each filter control's text and the matching udtShow field are set together so the
            ' two agree before LoadFabricListBox runs and before any handler can fire.
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")

            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"

            cboShowConstruction.Text = "All"
            udtShow.ShowConstruction = "All"

            cboShowColorFamily.Text = "All"
            udtShow.ShowColorFamily = "All"

            LoadFabricListBox()
            LoadVendorsComboBox()
            LoadConstructionTypesCombo()
            LoadFabricsColorFamiliesCombo()
            LoadSpreadTypes()
            LoadDirectionCombo()
            LoadFabricPrintSettings()
            LoadUnitsCombo()
            LoadStretchCombos()

            ' Set the tree expansion from the saved setting
            chkExpand.Checked = udtShow.TreeExpand
            ' Case bResult is Case True, so this is a two-way branch: False collapses the tree and
            ' True expands it. Setting chkExpand.Checked above does nothing here because its
            ' handler is muted while loading.
            Select Case udtShow.TreeExpand
                Case False
                    tvMaterials.CollapseAll()
                Case bResult
                    tvMaterials.ExpandAll()
            End Select

            ' Set initial active state
            udtFabric.Active = True

        Catch ex As Exception

            Dim sProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedureName, ex)

        Finally
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Ignores the change while loading, so OpenFabricRecord setting the checkbox from
    ''' udtFabric.Active does not write the same value back.
    ''' </summary>
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaterialActive.CheckedChanged
        If Not bIsLoading Then
            udtFabric.Active = chkMaterialActive.Checked
        End If
    End Sub

    ''' <summary>
    ''' Clears the editors only after a Yes. Setting bMaterialSaved to False then blocks the
    ''' single-record report until the record is saved or reopened.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        sMsg = "This command CANNOT be undone.  Clear the fabric record?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ClearFabricRecord()
            bMaterialSaved = False
        Else : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the record named in udtFabric.Name, which a tree click sets. ClearFabricRecord runs
    ''' before LoadFabricRecord; it blanks txtName but leaves udtFabric.Name alone, so the selected
    ''' name survives into the load.
    ''' </summary>
    Private Sub OpenFabricRecord()
        If udtFabric.Name = "" Then
            sMsg = "Please select a material record to load."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        ClearFabricRecord()
        LoadFabricRecord()

        ' Copies every loaded field into its editor. bIsLoading is False here, so the combo
        ' handlers fire and write the same values back into udtFabric, which has no effect.
        chkMaterialActive.Checked = udtFabric.Active
        txtName.Text = udtFabric.Name
        txtStorage.Text = udtFabric.Storage
        cboConstruction.Text = udtFabric.Construction
        cboDirection.Text = udtFabric.Direction
        cboSpreadType.Text = udtFabric.SpreadType
        cboColorFamily.Text = udtFabric.ColorFamily
        txtWidth.Text = udtFabric.Width
        txtWeight.Text = udtFabric.Weight
        txtTSelvage.Text = udtFabric.TopSelvage
        txtBSelvage.Text = udtFabric.BottomSelvage
        cboHStretch.Text = udtFabric.HStretch
        cboVStretch.Text = udtFabric.VStretch
        txtDescription.Text = udtFabric.Description
        txtColors.Text = udtFabric.Colors
        txtFibers.Text = udtFabric.Fibers
        txtCare.Text = udtFabric.Care
        cboVendors.Text = udtFabric.Source
        cboUnits.Text = udtFabric.Units
        txtPrice.Text = udtFabric.Price
        txtQtyBought.Text = udtFabric.Quantity
        txtQtyLeft.Text = udtFabric.QuantityLeft
        dtPicker1.EditValue = udtFabric.DatePurchased

        ' With a linked color record, only the first NumColors swatches are painted. For example,
        ' NumColors 3 paints picColors(0) to (2), and (3) to (9) keep the white that
        ' ClearFabricRecord set. Without a link, all ten are whitened and udtColor is reset.
        If udtFabric.ColorName <> "" Then
            udtColor.Name = udtFabric.ColorName
            LoadColorRecord()

            For i = 0 To udtColor.NumColors - 1
                picColors(i).BackColor = udtColor.Color(i)
            Next i
        Else
            For i = 0 To 9
                picColors(i).BackColor = Color.White
            Next i
            udtColor.Name = ""
            udtColor.NumColors = 0
        End If
        btnClearColors.Enabled = True
        btnColors.Enabled = True

        ' An image is shown only when its file exists under sImagePath. If it is missing, the
        ' picture stays empty and its zoom button stays disabled from ClearFabricRecord. The
        ' loaded path has its backslashes turned into forward slashes.
        If udtFabric.Image1 <> "" Then
            GetReportsFilePath("Fabric", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtFabric.Image1) Then
                picPhoto1.Load((sImagePath & udtFabric.Image1).Replace("\", "/"))
                picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom1.Enabled = True
            End If
        End If
        If udtFabric.Image2 <> "" Then
            GetReportsFilePath("Fabric", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtFabric.Image2) Then
                picPhoto2.Load((sImagePath & udtFabric.Image2).Replace("\", "/"))
                picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
                btnPicZoom2.Enabled = True
            End If
        End If

        ' Set flag for printing this record
        bMaterialSaved = True

        ' Get file name
        GetHTMLPath("Fabric", sHTMLName)
        ' Delete htm file
        If My.Computer.FileSystem.FileExists(sHTMLName) = True Then
            ' The old HTML file is removed before PrintFabricRecordHTML writes a new one, so the
            ' browser cannot show a previous record.
            Kill(sHTMLName)
        End If
        ' Create HTML doc
        PrintFabricRecordHTML(sHTMLName)
        ' Display in browser
        webPrint.Navigate(sHTMLName)

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        SaveMaterial()
    End Sub

    ''' <summary>
    ''' Evaluation mode refuses any save once the count is exactly three. This check runs before
    ''' CheckForFabricRecord, so it also blocks updates to records that already exist.
    ''' </summary>
    Private Sub SaveMaterial()
        If Not gbRetailMode Then
            If GetFabricRecordCount() = 3 Then
                sMsg = "This program is running in evaluation mode.  You may not save more than three fabric records."
                iResponse = CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
        End If

        ' Every optional field is reset first, so a blank editor stores "" or "0" and not a value
        ' left from the last record. For example, a blank txtWeight saves Weight as "0".
        udtFabric.Storage = ""
        udtFabric.Construction = ""
        udtFabric.Direction = ""
        udtFabric.SpreadType = ""
        udtFabric.Width = "0"
        udtFabric.Weight = "0"
        udtFabric.TopSelvage = "0"
        udtFabric.BottomSelvage = "0"
        udtFabric.HStretch = ""
        udtFabric.VStretch = ""
        udtFabric.Description = ""
        udtFabric.Fibers = ""
        udtFabric.Colors = ""
        udtFabric.Care = ""
        udtFabric.Source = ""
        udtFabric.Price = "0"
        udtFabric.Quantity = "0"
        udtFabric.Units = ""
        udtFabric.QuantityLeft = "0"

        ' Name, construction and width are required. Each failure shows a message, focuses the
        ' control and returns before anything is written. Name and construction pass through
        ' ReplaceInvalidSearchChars, while width is copied as typed.
        If txtName.Text = "" Then
            sMsg = "Please enter fabric name."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            txtName.Focus()
            Exit Sub
        Else
            udtFabric.Name = ReplaceInvalidSearchChars(txtName.Text)
        End If

        If cboConstruction.Text = "" Then
            sMsg = "Please enter construction type."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            cboConstruction.Focus()
            Exit Sub
        Else
            udtFabric.Construction = ReplaceInvalidSearchChars(cboConstruction.Text)
        End If

        If txtWidth.Text = "" Then
            sMsg = "Please enter fabric width."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            txtWidth.Focus()
            Exit Sub
        Else
            udtFabric.Width = txtWidth.Text
        End If

        If txtStorage.Text <> "" Then
            ' Free-text fields such as storage, description, colors, fibers and care are trimmed.
            ' Combo and numeric fields are copied exactly as entered.
            udtFabric.Storage = Trim(txtStorage.Text)
        End If

        If cboDirection.Text <> "" Then
            udtFabric.Direction = cboDirection.Text
        End If

        If cboSpreadType.Text <> "" Then
            udtFabric.SpreadType = cboSpreadType.Text
        End If

        If txtWeight.Text <> "" Then
            udtFabric.Weight = txtWeight.Text
        End If

        If txtTSelvage.Text <> "" Then
            udtFabric.TopSelvage = txtTSelvage.Text
        End If

        If txtBSelvage.Text <> "" Then
            udtFabric.BottomSelvage = txtBSelvage.Text
        End If

        If cboHStretch.Text <> "" Then
            udtFabric.HStretch = cboHStretch.Text
        End If

        If cboVStretch.Text <> "" Then
            udtFabric.VStretch = cboVStretch.Text
        End If

        If txtDescription.Text <> "" Then
            udtFabric.Description = Trim(txtDescription.Text)
        End If

        If txtColors.Text <> "" Then
            udtFabric.Colors = Trim(txtColors.Text)
        End If

        If txtFibers.Text <> "" Then
            udtFabric.Fibers = Trim(txtFibers.Text)
        End If

        If txtCare.Text <> "" Then
            udtFabric.Care = Trim(txtCare.Text)
        End If


        If txtPrice.Text <> "" Then
            udtFabric.Price = txtPrice.Text
        End If

        If txtQtyBought.Text <> "" Then
            udtFabric.Quantity = txtQtyBought.Text
        End If

        If txtQtyLeft.Text <> "" Then
            udtFabric.QuantityLeft = txtQtyLeft.Text
        End If

        If cboUnits.Text <> "" Then
            udtFabric.Units = cboUnits.Text
        End If

        If cboVendors.Text <> "" Then
            udtFabric.Source = cboVendors.Text
        End If

        ' The date picker value is stored as text through CStr, in the same string form as the
        ' other numeric fields.
        udtFabric.DatePurchased = CStr(dtPicker1.EditValue)

        ' CheckForFabricRecord decides between updating an existing record and inserting a new
        ' one. The list is then reloaded so a new name appears in the tree.
        If CheckForFabricRecord() Then
            UpdateFabricRecord()
        Else
            SaveFabricRecord()
        End If

        LoadFabricListBox()

        bMaterialSaved = True

    End Sub

    ''' <summary>
    ''' Does nothing until a tree node has set udtFabric.Name.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.ItemClick
        If udtFabric.Name <> "" Then
            OpenFabricRecord()
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, the record is loaded before deletion so Image1 and Image2 hold the file names
    ''' to remove. The .rtf, .pdf and .htm report files are named after the fabric under
    ''' sReportPath.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        sMsg = "This command CANNOT be undone.  Delete fabric record " & udtFabric.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            ' Delete fabric record from database 
            LoadFabricRecord()
            DeleteFabricRecord()

            GetReportsFilePath("Fabric", sReportPath, sImagePath)

            ' Delete rtf file
            If File.Exists(sReportPath & udtFabric.Name & ".rtf") Then
                Kill(sReportPath & udtFabric.Name & ".rtf")
            End If

            ' Delete pdf file
            If File.Exists(sReportPath & udtFabric.Name & ".pdf") Then
                Kill(sReportPath & udtFabric.Name & ".pdf")
            End If

            ' Delete htm file
            If File.Exists(sReportPath & udtFabric.Name & ".htm") Then
                Kill(sReportPath & udtFabric.Name & ".htm")
            End If

            ' Delete images
            If File.Exists(sImagePath & udtFabric.Image1) Then
                Kill(sImagePath & udtFabric.Image1)
            End If
            If File.Exists(sImagePath & udtFabric.Image2) Then
                Kill(sImagePath & udtFabric.Image2)
            End If

            ' Clear fabric fields in screen
            ClearFabricRecord()

            ' Blanks the embedded browser so it does not keep showing the deleted record's report.
            webPrint.Navigate("about:blank")

        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

    ''' <summary>
    ''' The code after Dispose still runs because this handler is already executing. "Show Active
    ''' Only" is turned back into "Show All" before UpdateSettings, and then the welcome form is
    ''' shown inside frmMain.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' Bye form
        Me.Dispose()

        'Set active only option to view all - return to date range view
        If udtShow.ShowView = "Show Active Only" Then
            udtShow.ShowView = "Show All"
        End If
        UpdateSettings()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

    End Sub

    ''' <summary>
    ''' A single click only records the node's Tag as the selected fabric name. Opening the record
    ''' is left to a double-click or the Open button.
    ''' </summary>
    Private Sub tvMaterials_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseClick
        If Not bIsLoading Then
            udtFabric.Name = ""
            udtFabric.Name = e.Node.Tag.ToString
        End If
    End Sub

    ''' <summary>
    ''' Opens the record, then expands the tree again when TreeExpand is set.
    ''' </summary>
    Private Sub tvMaterials_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvMaterials.NodeMouseDoubleClick
        If Not bIsLoading Then
            udtFabric.Name = ""
            udtFabric.Name = e.Node.Tag.ToString
            If udtFabric.Name <> "" Then
                OpenFabricRecord()
            End If
            If udtShow.TreeExpand Then
                tvMaterials.ExpandAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps udtShow.TreeExpand matched to the checkbox. As in the Load handler, Case bResult means
    ''' True.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        Dim bResult As Boolean = True

        If Not bIsLoading Then
            udtShow.TreeExpand = chkExpand.Checked
            Select Case udtShow.TreeExpand
                Case False
                    tvMaterials.CollapseAll()
                Case bResult
                    tvMaterials.ExpandAll()
            End Select
        End If

    End Sub

    Private Sub btnVendors_Click(sender As Object, e As EventArgs) Handles btnVendors.Click
        frmVendors.ShowDialog()
    End Sub

    Private Sub btnColors_Click(sender As Object, e As EventArgs) Handles btnColors.Click
        frmColors.ShowDialog()
    End Sub

    ''' <summary>
    ''' After a Yes, empties the color text, all ten swatches and udtColor's colors. udtColor.Name
    ''' and udtFabric.ColorName are left unchanged.
    ''' </summary>
    Private Sub btnClearColors_Click(sender As Object, e As EventArgs) Handles btnClearColors.Click
        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            txtColors.Text = ""
            udtColor.NumColors = 0

            For i = 0 To 9
                picColors(i).BackColor = Color.White
                udtColor.Color(i) = Nothing
            Next i
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets the editors, swatches, photos and udtFabric's detail fields to their defaults.
    ''' udtFabric.Name and Active are not touched, which OpenFabricRecord depends on. It also
    ''' deletes the preview HTML file and blanks the browser.
    ''' </summary>
    Private Sub ClearFabricRecord()
        txtName.Text = ""
        txtStorage.Text = ""
        cboConstruction.Text = ""
        cboDirection.Text = ""
        cboSpreadType.Text = ""
        cboColorFamily.Text = ""
        txtWidth.Text = ""
        txtWeight.Text = ""
        txtTSelvage.Text = ""
        txtBSelvage.Text = ""
        cboHStretch.Text = ""
        cboVStretch.Text = ""
        txtDescription.Text = ""
        txtColors.Text = ""
        txtFibers.Text = ""
        txtCare.Text = ""
        cboVendors.Text = ""
        txtPrice.Text = ""
        txtQtyBought.Text = ""
        txtQtyLeft.Text = ""
        cboUnits.Text = ""

        ' The purchase date defaults to today and not to an empty value.
        dtPicker1.DateTime = Today

        btnPicZoom1.Enabled = False
        btnPicZoom2.Enabled = False

        For i = 0 To 9
            picColors(i).BackColor = Color.White
        Next i

        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing

        ' Set persistent fields to defaults
        udtFabric.Storage = ""
        udtFabric.Construction = ""
        udtFabric.Direction = ""
        udtFabric.SpreadType = ""
        udtFabric.Width = "0"
        udtFabric.Weight = "0"
        udtFabric.TopSelvage = "0"
        udtFabric.BottomSelvage = "0"
        udtFabric.HStretch = ""
        udtFabric.VStretch = ""
        udtFabric.Description = ""
        udtFabric.Fibers = ""
        udtFabric.Colors = ""
        udtFabric.Care = ""
        udtFabric.Source = ""
        udtFabric.Price = "0"
        udtFabric.Quantity = "0"
        udtFabric.Units = ""
        udtFabric.QuantityLeft = "0"
        udtFabric.Image1 = ""
        udtFabric.Image2 = ""
        udtColor.Name = ""
        udtFabric.ColorName = ""

        GetHTMLPath("Fabric", sHTMLName)
        ' Delete old file name
        If My.Computer.FileSystem.FileExists(sHTMLName) = True Then
            Kill(sHTMLName)
        End If
        ' Display in browser
        webPrint.Navigate("about:blank")

    End Sub

    ''' <summary>
    ''' Each filter stores its choice in udtShow and reloads the list. Both are skipped while the
    ''' form is loading.
    ''' </summary>
    Private Sub cboShowView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowView.SelectedIndexChanged
        ' Check for user selecting Show, otherwise ignore
        If Not bIsLoading Then
            udtShow.ShowView = cboShowView.Text
            LoadFabricListBox()
        End If
    End Sub

    Private Sub cboShowConstruction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowConstruction.SelectedIndexChanged
        If Not bIsLoading Then
            udtShow.ShowConstruction = cboShowConstruction.Text
            LoadFabricListBox()
        End If
    End Sub

    ''' <summary>
    ''' These handlers copy a user's combo choice into udtFabric at once. SaveMaterial still resets
    ''' and copies these fields again, so the editors decide what is saved.
    ''' </summary>
    Private Sub cboHStretch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHStretch.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.HStretch = cboHStretch.Text
        End If
    End Sub

    Private Sub cboVStretch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVStretch.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.VStretch = cboVStretch.Text
        End If
    End Sub

    Private Sub cboDirection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDirection.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Direction = cboDirection.Text
        End If
    End Sub

    Private Sub cboConstruction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboConstruction.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Construction = cboConstruction.Text
        End If
    End Sub

    Private Sub cboVendors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVendors.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Source = cboVendors.Text
        End If
    End Sub

    Private Sub cboUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUnits.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.Units = cboUnits.Text
        End If
    End Sub

    Private Sub cboSpreadType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSpreadType.SelectedIndexChanged
        If Not bIsLoading Then
            udtFabric.SpreadType = cboSpreadType.Text
        End If
    End Sub

    ''' <summary>
    ''' Builds and shows the report for the current record only after it was loaded or saved.
    ''' giReportType 0 marks a single-record report.
    ''' </summary>
    Private Sub btnPrintFabric_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick

        If Not bMaterialSaved Then
            sMsg = "Please load or save the fabric record and then choose Report."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If

        giReportType = 0

        GetReportsFilePath("Fabric", sReportPath, sImagePath)

        ' Get file name
        GetHTMLPath("Fabric", sHTMLName)
        ' Delete file name
        If File.Exists(sHTMLName) Then
            Kill(sHTMLName)
        End If
        ' Create file name
        PrintFabricRecordHTML(sHTMLName)
        ' Display in browser
        If File.Exists(sHTMLName) Then
            webPrint.Navigate(sHTMLName)
        End If

        ' gsReportDocLoad gets the same HTML path just written. gsReportDocSave is the report
        ' folder plus the fabric name with no extension, the base name used when saving.
        GetHTMLPath("Fabric", gsReportDocLoad)
        gsReportDocSave = sReportPath & udtFabric.Name ' Set the Active Doc File for Saving

        ' Load RichEdit from html file
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub

    ''' <summary>
    ''' Builds a report of the active fabrics with giReportType 1. It needs no saved record and does
    ''' not delete an existing HTML file first.
    ''' </summary>
    Private Sub btnPrintAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrintAll.ItemClick

        giReportType = 1

        GetReportsFilePath("Fabric", sReportPath, sImagePath)

        ' Create HTML file name
        GetHTMLPath("Fabric", sHTMLName)

        ' Create file name
        PrintActiveFabricRecordsHTML(sHTMLName)

        ' Load RichEdit from html file
        GetHTMLPath("Fabric", gsReportDocLoad)
        ' "All Fabrics" serves as the base file name for saving this combined report.
        gsReportDocSave = sReportPath & "All Fabrics" ' Set the Active Doc File for Saving
        frmReport.MdiParent = frmMain
        frmReport.Show()

    End Sub

End Class
