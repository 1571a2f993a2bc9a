' Builds the stash grid's layout for notions. It first fills four drop-down editors: three from
' lookup lists and one from a fixed list of construction kinds. It then generates one grid column
' per data field and places each column by its field position, giving each a screen position,
' width, alignment, edit rule and visibility. The notion settings decide which columns show. The
' three lookup loaders all hand their items back through the shared pair gsGridItems and
' giGridItemsCount, so each loader's copy loop must follow it directly. Any exception stops the
' remaining setup and goes to GeneralError.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

#Region "UserDefinedFunctions"

#Region "Grid Setup"

    ''' <summary>
    ''' Must run after tblStash has its data source, because the columns are generated from that
    ''' source's fields. It also needs udtNotionSettings and sTableName to be set first, since they
    ''' supply column visibility and the caption.
    ''' </summary>
    Friend Sub SetNotionColumns()

        ' One handler covers the whole setup. If a step throws partway, the steps after it never
        ' run and the grid is left half configured.
        Try

            ' Editor for the Type column, filled from the notion types lookup.
            Dim editor As New RepositoryItemComboBox()

            'Load Notion Grid comboboxes

            LoadGridNotionsTypesCombo()
            ' The upper bound is the count minus one, so a count of zero adds no items and leaves
            ' an empty drop-down. The loop reads the shared buffer just after
            ' LoadGridNotionsTypesCombo, before the next loader is called.
            For i As Integer = 0 To giGridItemsCount - 1
                editor.Items.Add(gsGridItems(i))
            Next
            ' With the text box disabled, a cell can only take a value picked from the list;
            ' typing is blocked.
            editor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            editor.AppearanceFocused.BorderColor = Color.Blue
            ' A single click opens the list, and ImmediatePopup opens it as soon as the editor
            ' activates, so a value can be chosen in one click.
            editor.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            editor.ImmediatePopup = True
            ' Registering the editor with the grid control lets a column point to it through
            ' ColumnEdit further down.
            tblStash.RepositoryItems.Add(editor)

            'Construction
            Dim Construction As New RepositoryItemComboBox()
            ' A fixed list that does not depend on any lookup. Adding a construction kind means
            ' adding a line here.
            Construction.Items.Add("Fabric")
            Construction.Items.Add("Metal")
            Construction.Items.Add("Plastic")
            Construction.Items.Add("Braid")
            Construction.Items.Add("Knit")
            Construction.Items.Add("Crochet")
            Construction.Items.Add("Other")
            Construction.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Construction.AppearanceFocused.BorderColor = Color.Blue
            Construction.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            Construction.ImmediatePopup = True
            tblStash.RepositoryItems.Add(Construction)

            'Color Family
            Dim ColorFamily As New RepositoryItemComboBox()
            ' Same pattern as the Type editor, but for colour families. This loop must stay right
            ' after its own loader, or it would copy whatever list was loaded last.
            LoadGridColorFamiliesCombo()
            For i As Integer = 0 To giGridItemsCount - 1
                ColorFamily.Items.Add(gsGridItems(i))
            Next
            ColorFamily.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            ColorFamily.AppearanceFocused.BorderColor = Color.Blue
            ColorFamily.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            ColorFamily.ImmediatePopup = True
            tblStash.RepositoryItems.Add(ColorFamily)

            'Add Vendors
            Dim Vendor As New RepositoryItemComboBox()
            ' Vendors are loaded the same way. The Source column, not a Vendor column, uses this
            ' editor.
            LoadGridVendorsComboBox()
            For i As Integer = 0 To giGridItemsCount - 1
                Vendor.Items.Add(gsGridItems(i))
            Next
            Vendor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Vendor.AppearanceFocused.BorderColor = Color.Blue
            Vendor.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            Vendor.ImmediatePopup = True
            tblStash.RepositoryItems.Add(Vendor)

            ' Forcing initialization lets PopulateColumns see the data source's fields right away
            ' rather than at first paint.
            tblStash.ForceInitialize()
            ' Creates one column per field in data-source order. Every Columns.Item(n) below
            ' depends on that order, so reordering or removing fields in the source changes which
            ' column each block configures. If there are fewer than 24 fields, a lookup here
            ' throws and the catch ends the setup.
            GridView1.PopulateColumns()
            GridView1.OptionsView.ShowViewCaption = True
            ' The caption appears only because ShowViewCaption is switched on just above.
            GridView1.ViewCaption = sTableName
            ' Multi-select lets several rows be selected at once; ClearSelection near the end
            ' starts with none selected.
            GridView1.OptionsSelection.MultiSelect = True

            ' With auto width off, columns keep their own widths, and the grid scrolls sideways
            ' when they are wider than the control.
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True

            ' Moving is disabled, so users cannot change the column order set below; resizing and
            ' sorting stay allowed.
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            ' The Name column is pinned first and is read-only, so users cannot edit the key.
            Dim colName As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(0)
            ' Screen positions are given as 0 through 23 in the order of these blocks, independent
            ' of field positions.
            colName.VisibleIndex = 0
            colName.Width = 200
            colName.OptionsColumn.AllowEdit = False
            colName.SortOrder = ColumnSortOrder.None
            colName.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colName.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            ' Building a new Font from the header's current font with FontStyle.Regular keeps its
            ' family and size but drops any bold styling. The same is done for every visible
            ' column.
            colName.AppearanceHeader.Font = New Font(colName.AppearanceHeader.Font, FontStyle.Regular)
            colName.Visible = True

            ' Data position and display position differ. Field 15 appears second on screen, just
            ' after the Name at field 0.
            Dim colActive As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(15)
            ' Active has no settings switch and stays editable, unlike Name.
            colActive.VisibleIndex = 1
            colActive.Width = 50
            colActive.OptionsColumn.AllowEdit = True
            colActive.SortOrder = ColumnSortOrder.None
            colActive.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colActive.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colActive.AppearanceHeader.Font = New Font(colActive.AppearanceHeader.Font, FontStyle.Regular)
            colActive.Visible = True

            ' This column is shown by the Construction setting and edited with the fixed
            ' Construction list.
            Dim colConstruction As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(1)
            colConstruction.VisibleIndex = 2
            colConstruction.Width = 85
            colConstruction.OptionsColumn.AllowEdit = True
            colConstruction.SortOrder = ColumnSortOrder.None
            colConstruction.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colConstruction.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colConstruction.AppearanceHeader.Font = New Font(colConstruction.AppearanceHeader.Font, FontStyle.Regular)
            ' Visibility comes from the saved notion settings. A hidden column drops out and the
            ' columns after it close the gap. For example, with Construction off, Type shows
            ' third, right after Name and Active.
            colConstruction.Visible = udtNotionSettings.Construction
            ' Ties the column to the fixed-list editor registered above. ShowAlways then draws its
            ' drop-down button on every row, not only on the focused cell.
            colConstruction.ColumnEdit = Construction
            colConstruction.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            ' Field 7 is captioned Type and edited with the lookup-filled editor created first.
            Dim colType As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(7)
            colType.Caption = "Type"
            colType.VisibleIndex = 3
            colType.Width = 75
            colType.OptionsColumn.AllowEdit = True
            colType.SortOrder = ColumnSortOrder.None
            colType.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colType.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colType.AppearanceHeader.Font = New Font(colType.AppearanceHeader.Font, FontStyle.Regular)
            colType.Visible = udtNotionSettings.Type
            colType.ColumnEdit = editor
            colType.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            ' Field 23 holds the colour family and gets its own lookup editor. It is shown fifth
            ' even though it comes last in the data.
            Dim colColorFamily As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(23)
            colColorFamily.VisibleIndex = 4
            colColorFamily.Width = 100
            colColorFamily.OptionsColumn.AllowEdit = True
            colColorFamily.SortOrder = ColumnSortOrder.None
            colColorFamily.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colColorFamily.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colColorFamily.AppearanceHeader.Font = New Font(colColorFamily.AppearanceHeader.Font, FontStyle.Regular)
            colColorFamily.Visible = udtNotionSettings.ColorFamily
            colColorFamily.ColumnEdit = ColorFamily
            colColorFamily.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            ' This column and the following ones up to Care are plain text editors. Each is shown
            ' or hidden by its own switch in the notion settings.
            Dim colStorage As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(6)
            colStorage.VisibleIndex = 5
            colStorage.Width = 75
            colStorage.OptionsColumn.AllowEdit = True
            colStorage.SortOrder = ColumnSortOrder.None
            colStorage.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colStorage.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colStorage.AppearanceHeader.Font = New Font(colStorage.AppearanceHeader.Font, FontStyle.Regular)
            colStorage.Visible = udtNotionSettings.Storage

            Dim colWidth As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(8)
            colWidth.VisibleIndex = 6
            colWidth.Width = 75
            colWidth.OptionsColumn.AllowEdit = True
            colWidth.SortOrder = ColumnSortOrder.None
            colWidth.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colWidth.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colWidth.AppearanceHeader.Font = New Font(colWidth.AppearanceHeader.Font, FontStyle.Regular)
            colWidth.Visible = udtNotionSettings.Width

            Dim colWeight As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(10)
            colWeight.VisibleIndex = 7
            colWeight.Width = 50
            colWeight.OptionsColumn.AllowEdit = True
            colWeight.SortOrder = ColumnSortOrder.None
            colWeight.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colWeight.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colWeight.AppearanceHeader.Font = New Font(colWeight.AppearanceHeader.Font, FontStyle.Regular)
            colWeight.Visible = udtNotionSettings.Weight

            Dim colSize As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(9)
            colSize.Caption = "Size"
            colSize.VisibleIndex = 8
            colSize.Width = 50
            colSize.OptionsColumn.AllowEdit = True
            colSize.SortOrder = ColumnSortOrder.None
            colSize.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colSize.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colSize.AppearanceHeader.Font = New Font(colSize.AppearanceHeader.Font, FontStyle.Regular)
            colSize.Visible = udtNotionSettings.Size

            Dim colLength As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(14)
            colLength.VisibleIndex = 9
            colLength.Width = 75
            colLength.OptionsColumn.AllowEdit = True
            colLength.SortOrder = ColumnSortOrder.None
            colLength.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colLength.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colLength.AppearanceHeader.Font = New Font(colLength.AppearanceHeader.Font, FontStyle.Regular)
            colLength.Visible = udtNotionSettings.Length

            Dim colDesc As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(2)
            colDesc.VisibleIndex = 10
            colDesc.Width = 100
            colDesc.OptionsColumn.AllowEdit = True
            colDesc.SortOrder = ColumnSortOrder.None
            colDesc.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colDesc.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colDesc.AppearanceHeader.Font = New Font(colDesc.AppearanceHeader.Font, FontStyle.Regular)
            colDesc.Visible = udtNotionSettings.Description

            Dim colFibers As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(18)
            colFibers.VisibleIndex = 11
            colFibers.Width = 75
            colFibers.OptionsColumn.AllowEdit = True
            colFibers.SortOrder = ColumnSortOrder.None
            colFibers.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colFibers.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colFibers.AppearanceHeader.Font = New Font(colFibers.AppearanceHeader.Font, FontStyle.Regular)
            colFibers.Visible = udtNotionSettings.Fibers

            Dim colColors As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(3)
            colColors.VisibleIndex = 12
            colColors.Width = 75
            colColors.OptionsColumn.AllowEdit = True
            colColors.SortOrder = ColumnSortOrder.None
            colColors.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colColors.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colColors.AppearanceHeader.Font = New Font(colColors.AppearanceHeader.Font, FontStyle.Regular)
            colColors.Visible = udtNotionSettings.Colors

            Dim colCare As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(19)
            colCare.VisibleIndex = 13
            colCare.Width = 100
            colCare.OptionsColumn.AllowEdit = True
            colCare.SortOrder = ColumnSortOrder.None
            colCare.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colCare.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colCare.AppearanceHeader.Font = New Font(colCare.AppearanceHeader.Font, FontStyle.Regular)
            colCare.Visible = udtNotionSettings.Care

            ' Source is edited with the Vendor list, so only a vendor from that lookup can be
            ' chosen.
            Dim colSource As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(4)
            colSource.VisibleIndex = 14
            colSource.Width = 100
            colSource.OptionsColumn.AllowEdit = True
            colSource.SortOrder = ColumnSortOrder.None
            colSource.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colSource.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colSource.AppearanceHeader.Font = New Font(colSource.AppearanceHeader.Font, FontStyle.Regular)
            colSource.Visible = udtNotionSettings.Source
            colSource.ColumnEdit = Vendor
            colSource.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim colBought As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(11)
            colBought.Caption = "Qty Bought"
            colBought.VisibleIndex = 15
            colBought.Width = 75
            colBought.OptionsColumn.AllowEdit = True
            colBought.SortOrder = ColumnSortOrder.None
            colBought.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colBought.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colBought.AppearanceHeader.Font = New Font(colBought.AppearanceHeader.Font, FontStyle.Regular)
            ' Qty Bought and Units both follow the single Quantity switch, so they always appear
            ' or disappear together.
            colBought.Visible = udtNotionSettings.Quantity

            Dim colUnits As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(16)
            colUnits.Caption = "Units"
            colUnits.VisibleIndex = 16
            colUnits.Width = 75
            colUnits.OptionsColumn.AllowEdit = True
            colUnits.SortOrder = ColumnSortOrder.None
            colUnits.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colUnits.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colUnits.AppearanceHeader.Font = New Font(colUnits.AppearanceHeader.Font, FontStyle.Regular)
            colUnits.Visible = udtNotionSettings.Quantity

            ' Quantity left has its own switch, separate from Quantity, so it can show even when
            ' both bought-quantity columns are hidden.
            Dim colLeft As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(12)
            colLeft.VisibleIndex = 17
            colLeft.Width = 75
            colLeft.OptionsColumn.AllowEdit = True
            colLeft.SortOrder = ColumnSortOrder.None
            colLeft.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colLeft.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colLeft.AppearanceHeader.Font = New Font(colLeft.AppearanceHeader.Font, FontStyle.Regular)
            colLeft.Visible = udtNotionSettings.QuantityLeft

            Dim colPrice As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(13)
            colPrice.VisibleIndex = 18
            colPrice.Width = 75
            colPrice.OptionsColumn.AllowEdit = True
            colPrice.SortOrder = ColumnSortOrder.None
            colPrice.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colPrice.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colPrice.AppearanceHeader.Font = New Font(colPrice.AppearanceHeader.Font, FontStyle.Regular)
            colPrice.Visible = udtNotionSettings.Price

            ' Field 5, the purchase date, is placed near the end at position 19, after Price.
            Dim colDateBought As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(5)
            colDateBought.VisibleIndex = 19
            colDateBought.Width = 75
            colDateBought.OptionsColumn.AllowEdit = True
            colDateBought.SortOrder = ColumnSortOrder.None
            colDateBought.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colDateBought.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colDateBought.AppearanceHeader.Font = New Font(colDateBought.AppearanceHeader.Font, FontStyle.Regular)
            colDateBought.Visible = udtNotionSettings.DatePurchased

            Dim colColorName As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(17)
            colColorName.VisibleIndex = 20
            colColorName.Width = 100
            colColorName.OptionsColumn.AllowEdit = True
            colColorName.SortOrder = ColumnSortOrder.None
            colColorName.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colColorName.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colColorName.AppearanceHeader.Font = New Font(colColorName.AppearanceHeader.Font, FontStyle.Regular)
            ' ColorName stays hidden whatever the saved notion settings say.
            colColorName.Visible = False

            Dim colImage1 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(20)
            colImage1.Caption = "Front Image"
            colImage1.VisibleIndex = 21
            colImage1.Width = 100
            ' Both image columns are read-only, so their cells cannot be edited in the grid.
            ' Whether they show depends on the Image1 and Image2 settings.
            colImage1.OptionsColumn.AllowEdit = False
            colImage1.SortOrder = ColumnSortOrder.None
            colImage1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colImage1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colImage1.AppearanceHeader.Font = New Font(colImage1.AppearanceHeader.Font, FontStyle.Regular)
            colImage1.Visible = udtNotionSettings.Image1

            Dim colImage2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(21)
            colImage2.Caption = "Back Image"
            colImage2.VisibleIndex = 22
            colImage2.Width = 100
            colImage2.OptionsColumn.AllowEdit = False
            colImage2.SortOrder = ColumnSortOrder.None
            colImage2.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            colImage2.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colImage2.AppearanceHeader.Font = New Font(colImage2.AppearanceHeader.Font, FontStyle.Regular)
            colImage2.Visible = udtNotionSettings.Image2

            ' The Upgraded flag keeps a position in the order but is always hidden.
            Dim colUpgraded As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns.Item(22)
            ' Only position and visibility are set here, since the column is never displayed.
            colUpgraded.VisibleIndex = 23
            colUpgraded.Visible = False

            ' The view becomes the grid's main view only after all columns are configured.
            tblStash.MainView = GridView1
            GridView1.ClearSelection()

            ' With print auto width off, printed columns keep their on-screen widths instead of
            ' being squeezed to fit the page.
            GridView1.OptionsPrint.AutoWidth = False
            ' Best fit runs after the fixed widths, so each visible column is resized to its
            ' contents and the Width values above may be replaced.
            GridView1.BestFitColumns()
            GridView1.OptionsCustomization.AllowFilter = True
            ' The filter row gives each column an inline filter cell, while the full filter editor
            ' dialog is turned off below.
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' Passes the running method's name, SetNotionColumns, to GeneralError along with the
            ' exception.
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

#End Region

#End Region

End Class
