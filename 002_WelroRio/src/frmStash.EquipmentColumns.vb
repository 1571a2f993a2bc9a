' Sets up the stash grid to show equipment records. It first builds two drop-down editors, one for
' the type column and one for the vendor source column, and registers both with the grid. Both are
' filled from the same gsGridItems/giGridItemsCount buffer, which is read right after a different
' loader call each time, so each copy loop has to run before the next loader is called. It then
' creates columns from the bound data and maps each data column, by its position, to a fixed
' display position, width, edit right, alignment and visibility taken from udtEquipmentSettings.
' Any exception goes to GeneralError along with this method's name.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the editors before columns exist and binds them to columns only after
    ''' PopulateColumns. If the columns were populated again, the column settings below would be
    ''' lost and this method would need to run again.
    ''' </summary>
    Friend Sub SetEquipmentColumns()
        Try

            ' Becomes the editor for the type column (data index 2). Items are copied in order
            ' from 0 to giGridItemsCount - 1. When the count is 0 the loop does nothing and the
            ' list is empty.
            Dim repo As New RepositoryItemComboBox()
            LoadGridEquipmentTypesCombo()
            For i = 0 To giGridItemsCount - 1
                repo.Items.Add(gsGridItems(i))
            Next
            ' HideTextEditor stops the cell from taking typed text, so a value can only be picked
            ' from the list.
            repo.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            ' Set the focused cell’s BorderColor property to blue
            repo.AppearanceFocused.BorderColor = Color.Blue
            ' SingleClick opens the list on the first click. ImmediatePopup opens it as soon as
            ' the editor activates, so one click is enough to choose a value.
            repo.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            repo.ImmediatePopup = True
            ' Registering the editor in the grid's RepositoryItems collection lets a column's
            ' ColumnEdit refer to it, which happens further down.
            tblStash.RepositoryItems.Add(repo)

            ' Becomes the editor for data column 9. It is built the same way as the type editor
            ' but from the vendor list.
            Dim repoVendorSource As New RepositoryItemComboBox()
            ' This call loads the vendor list into the shared buffer that the type editor was just
            ' filled from. That is safe only because the type items were already copied into repo.
            LoadGridVendorsComboBox()
            For i = 0 To giGridItemsCount - 1
                repoVendorSource.Items.Add(gsGridItems(i))
            Next
            repoVendorSource.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            ' Set the focused cell’s BorderColor property to blue
            repoVendorSource.AppearanceFocused.BorderColor = Color.Blue
            repoVendorSource.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            repoVendorSource.ImmediatePopup = True
            tblStash.RepositoryItems.Add(repoVendorSource)

            ' ForceInitialize makes the grid bind its data first, so that PopulateColumns creates
            ' one column per data field. Every index used below depends on the field order of the
            ' bound data. If there are fewer than 20 fields, a lookup fails and the Catch skips
            ' the rest of the setup.
            tblStash.ForceInitialize()
            GridView1.PopulateColumns()
            GridView1.OptionsView.ShowViewCaption = True
            ' The view caption shows the current table name from sTableName.
            GridView1.ViewCaption = sTableName
            GridView1.OptionsSelection.MultiSelect = True
            ' With auto width off, the Width values below are not squeezed to fit the control, and
            ' a horizontal scroll bar appears when the columns are wider.
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            ' Column moving is off, so users cannot reorder the layout chosen here by
            ' VisibleIndex. Resizing and sorting stay allowed.
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            Dim colName As DevExpress.XtraGrid.Columns.GridColumn
            With GridView1
                ' Data column 0 is always first and always visible. It is read-only, so it cannot
                ' be edited in the grid.
                colName = GridView1.Columns(0)
                colName.VisibleIndex = 0
                colName.Width = 200
                colName.OptionsColumn.AllowEdit = False
                ' Setting SortOrder to None clears any sort left on the column. AllowSort still
                ' lets the user sort by clicking a header.
                colName.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colName.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colName.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                ' Derives a new font from the current header font with only the style changed to
                ' Regular. Size and family stay the same.
                colName.AppearanceHeader.Font = New Font(colName.AppearanceHeader.Font, FontStyle.Regular)
                colName.Visible = True
            End With

            With GridView1
                Dim colActive As DevExpress.XtraGrid.Columns.GridColumn
                ' The data order and the display order differ. For example, data column 14 goes to
                ' display slot 1 and data column 1 to slot 2. Changing a field's position in the
                ' data means changing the index here.
                colActive = GridView1.Columns(14) 'Active 
                colActive.VisibleIndex = 1
                colActive.Width = 50
                colActive.OptionsColumn.AllowEdit = True
                colActive.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colActive.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colActive.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colActive.AppearanceHeader.Font = New Font(colActive.AppearanceHeader.Font, FontStyle.Regular)
                colActive.Visible = True
            End With

            With GridView1
                Dim colStorage As DevExpress.XtraGrid.Columns.GridColumn
                colStorage = GridView1.Columns(1) 'Storage 
                colStorage.VisibleIndex = 2
                colStorage.Width = 85
                colStorage.OptionsColumn.AllowEdit = True
                colStorage.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colStorage.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colStorage.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colStorage.AppearanceHeader.Font = New Font(colStorage.AppearanceHeader.Font, FontStyle.Regular)
                ' This is the first column whose visibility comes from a settings flag. When a
                ' flag is False, the column drops out of the visible set, so the VisibleIndex
                ' values set here control relative order, not fixed screen slots.
                colStorage.Visible = udtEquipmentSettings.Storage
            End With

            Dim colEquipType As DevExpress.XtraGrid.Columns.GridColumn
            With GridView1
                colEquipType = GridView1.Columns(2) 'EquipType 
                colEquipType.VisibleIndex = 3
                colEquipType.Width = 75
                colEquipType.OptionsColumn.AllowEdit = True
                colEquipType.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colEquipType.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colEquipType.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colEquipType.AppearanceHeader.Font = New Font(colEquipType.AppearanceHeader.Font, FontStyle.Regular)
                colEquipType.Visible = udtEquipmentSettings.Type
                ' Attaching the shared repo makes the type cell a pick list of the loaded types.
                colEquipType.ColumnEdit = repo
                ' ShowAlways draws the drop-down button in every row, not just in the focused
                ' cell.
                colEquipType.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            End With

            With GridView1
                Dim colMfg As DevExpress.XtraGrid.Columns.GridColumn
                colMfg = GridView1.Columns(3) 'Mfg 
                colMfg.VisibleIndex = 4
                colMfg.Width = 75
                colMfg.OptionsColumn.AllowEdit = True
                colMfg.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colMfg.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colMfg.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colMfg.AppearanceHeader.Font = New Font(colEquipType.AppearanceHeader.Font, FontStyle.Regular)
                colMfg.Visible = udtEquipmentSettings.Mfg
            End With

            With GridView1
                Dim colModel As DevExpress.XtraGrid.Columns.GridColumn
                colModel = GridView1.Columns(4) 'Model 
                colModel.VisibleIndex = 5
                colModel.Width = 75
                colModel.OptionsColumn.AllowEdit = True
                colModel.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colModel.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colModel.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colModel.AppearanceHeader.Font = New Font(colModel.AppearanceHeader.Font, FontStyle.Regular)
                colModel.Visible = udtEquipmentSettings.Model
            End With

            With GridView1
                Dim colSerial As DevExpress.XtraGrid.Columns.GridColumn
                colSerial = GridView1.Columns(5) 'Serial 
                colSerial.VisibleIndex = 6
                colSerial.Width = 75
                colSerial.OptionsColumn.AllowEdit = True
                colSerial.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colSerial.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colSerial.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colSerial.AppearanceHeader.Font = New Font(colSerial.AppearanceHeader.Font, FontStyle.Regular)
                colSerial.Visible = udtEquipmentSettings.Serial
            End With

            With GridView1
                Dim colWarrantyExpires As DevExpress.XtraGrid.Columns.GridColumn
                ' Data column 18 is placed at slot 7, between Serial (data 5) and Description
                ' (data 6), even though it comes late in the data.
                colWarrantyExpires = GridView1.Columns(18) 'WarrantyExpires 
                colWarrantyExpires.VisibleIndex = 7
                colWarrantyExpires.Width = 100
                colWarrantyExpires.OptionsColumn.AllowEdit = True
                colWarrantyExpires.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colWarrantyExpires.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colWarrantyExpires.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colWarrantyExpires.AppearanceHeader.Font = New Font(colWarrantyExpires.AppearanceHeader.Font, FontStyle.Regular)
                colWarrantyExpires.Visible = udtEquipmentSettings.Warranty
            End With

            With GridView1
                Dim colDescription As DevExpress.XtraGrid.Columns.GridColumn
                colDescription = GridView1.Columns(6) 'Description 
                colDescription.VisibleIndex = 8
                colDescription.Width = 75
                colDescription.OptionsColumn.AllowEdit = True
                colDescription.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colDescription.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colDescription.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colDescription.AppearanceHeader.Font = New Font(colDescription.AppearanceHeader.Font, FontStyle.Regular)
                colDescription.Visible = udtEquipmentSettings.Description
            End With

            With GridView1
                Dim colDimensions As DevExpress.XtraGrid.Columns.GridColumn
                colDimensions = GridView1.Columns(7) 'Dimensions 
                colDimensions.VisibleIndex = 9
                colDimensions.Width = 75
                colDimensions.OptionsColumn.AllowEdit = True
                colDimensions.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colDimensions.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colDimensions.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colDimensions.AppearanceHeader.Font = New Font(colDimensions.AppearanceHeader.Font, FontStyle.Regular)
                colDimensions.Visible = udtEquipmentSettings.Dimensions
            End With

            With GridView1
                Dim colAccessories As DevExpress.XtraGrid.Columns.GridColumn
                colAccessories = GridView1.Columns(8) 'Accessories 
                colAccessories.VisibleIndex = 10
                colAccessories.Width = 100
                colAccessories.OptionsColumn.AllowEdit = True
                colAccessories.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colAccessories.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colAccessories.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colAccessories.AppearanceHeader.Font = New Font(colEquipType.AppearanceHeader.Font, FontStyle.Regular)
                colAccessories.Visible = udtEquipmentSettings.Accessories
            End With

            With GridView1
                Dim colSource As DevExpress.XtraGrid.Columns.GridColumn
                ' Data column 9 is the vendor source column. It gets the second drop-down editor
                ' below.
                colSource = GridView1.Columns(9)
                colSource.VisibleIndex = 11
                colSource.Width = 75
                colSource.OptionsColumn.AllowEdit = True
                colSource.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colSource.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colSource.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colSource.AppearanceHeader.Font = New Font(colSource.AppearanceHeader.Font, FontStyle.Regular)
                colSource.Visible = udtEquipmentSettings.Source
                ' Cells in this column can only take values from the vendor list loaded at setup
                ' time. Vendors added later will not appear until this method runs again.
                colSource.ColumnEdit = repoVendorSource
                ' As with the type column, the button is drawn in every row so users can see which
                ' cells are pick lists.
                colSource.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            End With

            With GridView1
                Dim colQuantity As DevExpress.XtraGrid.Columns.GridColumn
                colQuantity = GridView1.Columns(10) 'Quantity
                colQuantity.VisibleIndex = 12
                colQuantity.Width = 75
                colQuantity.OptionsColumn.AllowEdit = True
                colQuantity.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colQuantity.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colQuantity.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colQuantity.AppearanceHeader.Font = New Font(colQuantity.AppearanceHeader.Font, FontStyle.Regular)
                colQuantity.Visible = udtEquipmentSettings.Quantity
            End With

            With GridView1
                Dim colQtyLeft As DevExpress.XtraGrid.Columns.GridColumn
                colQtyLeft = GridView1.Columns(11) 'QtyLeft
                colQtyLeft.VisibleIndex = 13
                colQtyLeft.Width = 100
                colQtyLeft.OptionsColumn.AllowEdit = True
                colQtyLeft.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colQtyLeft.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colQtyLeft.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colQtyLeft.AppearanceHeader.Font = New Font(colQtyLeft.AppearanceHeader.Font, FontStyle.Regular)
                colQtyLeft.Visible = udtEquipmentSettings.QtyLeft
            End With

            With GridView1
                Dim colPrice As DevExpress.XtraGrid.Columns.GridColumn
                colPrice = GridView1.Columns(12) 'Price
                colPrice.VisibleIndex = 14
                colPrice.Width = 100
                colPrice.OptionsColumn.AllowEdit = True
                colPrice.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colPrice.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colPrice.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colPrice.AppearanceHeader.Font = New Font(colPrice.AppearanceHeader.Font, FontStyle.Regular)
                colPrice.Visible = udtEquipmentSettings.Price
            End With

            With GridView1
                Dim colDatePurchased As DevExpress.XtraGrid.Columns.GridColumn
                colDatePurchased = GridView1.Columns(13) 'DatePurchased 
                colDatePurchased.VisibleIndex = 15
                colDatePurchased.Width = 100
                colDatePurchased.OptionsColumn.AllowEdit = True
                colDatePurchased.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colDatePurchased.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colDatePurchased.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colDatePurchased.AppearanceHeader.Font = New Font(colDatePurchased.AppearanceHeader.Font, FontStyle.Regular)
                colDatePurchased.Visible = udtEquipmentSettings.DatePurchased
            End With

            With GridView1
                Dim colImage1 As DevExpress.XtraGrid.Columns.GridColumn
                colImage1 = GridView1.Columns(16) 'Image1
                ' The caption is set here because PopulateColumns builds captions from field
                ' names. The same applies to Image 2.
                colImage1.Caption = "Image 1"
                colImage1.VisibleIndex = 16
                colImage1.Width = 100
                ' Both image columns are read-only in the grid, so their values cannot be typed
                ' into cells.
                colImage1.OptionsColumn.AllowEdit = False
                colImage1.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colImage1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colImage1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colImage1.AppearanceHeader.Font = New Font(colImage1.AppearanceHeader.Font, FontStyle.Regular)
                colImage1.Visible = udtEquipmentSettings.Image1
            End With

            With GridView1
                Dim colImage2 As DevExpress.XtraGrid.Columns.GridColumn
                colImage2 = GridView1.Columns(17) 'Image2
                colImage2.Caption = "Image 2"
                colImage2.VisibleIndex = 17
                colImage2.Width = 100
                colImage2.OptionsColumn.AllowEdit = False
                colImage2.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colImage2.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colImage2.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colImage2.AppearanceHeader.Font = New Font(colImage2.AppearanceHeader.Font, FontStyle.Regular)
                colImage2.Visible = udtEquipmentSettings.Image2
            End With

            With GridView1
                Dim colNotes As DevExpress.XtraGrid.Columns.GridColumn
                ' Data column 15 is put last among the optional columns, at slot 18, after both
                ' image columns.
                colNotes = GridView1.Columns(15) 'Notes 
                colNotes.VisibleIndex = 18
                colNotes.Width = 100
                colNotes.OptionsColumn.AllowEdit = True
                colNotes.SortOrder = DevExpress.Data.ColumnSortOrder.None
                colNotes.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                colNotes.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                colNotes.AppearanceHeader.Font = New Font(colNotes.AppearanceHeader.Font, FontStyle.Regular)
                colNotes.Visible = udtEquipmentSettings.Notes
            End With
            'Upgraded is always hidden.
            Dim colUpgraded As DevExpress.XtraGrid.Columns.GridColumn
            ' Data column 19 is hidden whatever the settings say. The VisibleIndex set just before
            ' has no effect once Visible is False.
            colUpgraded = GridView1.Columns(19)
            colUpgraded.VisibleIndex = 19
            colUpgraded.Visible = False
            ' Makes GridView1 the view the grid displays. Its options were set on the view object
            ' itself, so they carry over.
            tblStash.MainView = GridView1
            ' With MultiSelect on, this clears any selection left from binding so that no rows
            ' start out selected.
            GridView1.ClearSelection()
            ' With print auto width off, printed columns keep their on-screen widths instead of
            ' being shrunk to fit the page.
            GridView1.OptionsPrint.AutoWidth = False
            ' Runs after all the Width settings, so the visible columns get widths based on their
            ' content. The fixed widths above serve only as starting values.
            GridView1.BestFitColumns()
            GridView1.OptionsCustomization.AllowFilter = True
            ' The auto filter row adds a typed filter cell above each column. The filter editor
            ' dialog is turned off below, so this row and the header menus are the only ways to
            ' filter.
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' The method name is read by reflection so that GeneralError reports this method.
            ' Every failure after the Try, including a missing column index, ends here without
            ' rethrowing.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try


    End Sub


End Class
