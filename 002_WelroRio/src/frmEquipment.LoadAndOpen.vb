' Runs the equipment form: on load it applies the skin, fills the arrays, list, vendor and type
' combos and settings, then expands or collapses the tree to match the saved setting. The
' bIsLoading flag is raised throughout loading so the Active checkbox handler ignores changes made
' by code. OpenEquipmentRecord clears the screen, loads the selected record into udtEquipment,
' copies its fields into the controls, shows any photos whose files exist, marks the record saved,
' and rebuilds an HTML printout shown in the shared web browser control. New clears the screen
' after a Yes confirmation, and Save hands off to SaveEquipment.
Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmEquipment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Holds True, so the second Case matches when TreeExpand is True.
        Dim bEXPAND As Boolean = True

        Try
            ' The Finally block resets this flag even if a load step throws, so the checkbox
            ' handler works again afterwards.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadEquipmentArrays()

            giReportType = 0

            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"

            cboShowType.Text = "All"
            udtShow.ShowType = "All"

            LoadEquipmentListBox()
            LoadVendorsComboBox()
            LoadEquipmentTypesCombo()
            LoadEquipmentSettings()

            chkExpand.Checked = udtShow.TreeExpand
            ' False collapses the tree and True expands it, keeping the tree in step with
            ' chkExpand.
            Select Case udtShow.TreeExpand
                Case False : tvEquipment.CollapseAll()
                Case bEXPAND : tvEquipment.ExpandAll()
            End Select

            ' A blank form starts with its record marked active.
            udtEquipment.Active = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            bIsLoading = False

        End Try
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkEquipmentActive.CheckedChanged
        ' Skips updates caused by code during loading, so only user clicks change
        ' udtEquipment.Active.
        If bIsLoading = True Then Exit Sub
        udtEquipment.Active = chkEquipmentActive.Checked
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        sMsg = "This command CANNOT be undone.  Clear the screen?"
        iResponse = CustomBox(sMsg, CustomBoxStyle.YesNoOnly)
        ' Only a Yes answer clears the screen, and the cleared record is then flagged as unsaved.
        If iResponse = MsgYes Then
            ClearEquipmentRecord()
            bEquipmentSaved = False
        End If
    End Sub

    Private Sub OpenEquipmentRecord()
        ' An empty name means nothing is selected, so the method stops before clearing the current
        ' screen.
        If udtEquipment.Name = "" Then
            sMsg = "Please select a record to load."
            iResponse = CustomBox(sMsg, CustomBoxStyle.OkOnly)
            Exit Sub
        End If

        Call ClearEquipmentRecord()
        Call LoadEquipmentRecord()

        chkEquipmentActive.Checked = udtEquipment.Active
        txtName.Text = udtEquipment.Name
        txtStorage.Text = udtEquipment.Storage
        cboType.Text = udtEquipment.Type
        txtMfg.Text = udtEquipment.Mfg
        txtModel.Text = udtEquipment.Model
        txtSerialNum.Text = udtEquipment.Serial
        txtWarranty.Text = udtEquipment.Warranty
        txtDescription.Text = udtEquipment.Description
        txtAccessories.Text = udtEquipment.Accessories
        txtDimensions.Text = udtEquipment.Dimensions
        rtfNotes.Text = udtEquipment.Notes
        cboVendors.Text = udtEquipment.Source
        txtPrice.Text = udtEquipment.Price
        txtQtyBought.Text = udtEquipment.Quantity
        txtQtyLeft.Text = udtEquipment.QtyLeft
        dtPicker1.EditValue = udtEquipment.DatePurchased

        If udtEquipment.Image1 <> "" Then
            Call GetReportsFilePath("Equipment", sReportPath, sImagePath)
            ' A photo whose file is missing is skipped without raising an error.
            If My.Computer.FileSystem.FileExists(sImagePath & udtEquipment.Image1) Then
                ' The joined path has its backslashes turned into forward slashes before it is
                ' loaded.
                picPhoto1.Load((sImagePath & udtEquipment.Image1).Replace("\", "/"))
                picPhoto1.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If

        If udtEquipment.Image2 <> "" Then
            Call GetReportsFilePath("Equipment", sReportPath, sImagePath)
            If My.Computer.FileSystem.FileExists(sImagePath & udtEquipment.Image2) Then
                picPhoto2.Load((sImagePath & udtEquipment.Image2).Replace("\", "/"))
                picPhoto2.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If

        ' Marks the record as saved because the screen now matches the loaded data.
        bEquipmentSaved = True

        Call GetHTMLPath("Equipment", sHTMLName)
        ' Any earlier HTML file at this path is deleted before the new printout is written and
        ' shown.
        If My.Computer.FileSystem.FileExists(sHTMLName) = True Then Kill(sHTMLName)
        Call PrintEquipmentRecordHTML(sHTMLName)
        modControlArrays.webPrint.Navigate(sHTMLName)

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick
        SaveEquipment()

    End Sub

End Class
