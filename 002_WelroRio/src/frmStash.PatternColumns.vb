Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base


Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    '============================================================================================================================================================================
    '=--------------=
    '= Form Level =
    '=--------------=

#Region "Helper Methods"

    'Setup columns based on Grid Pattern Maker Settings  frmGridPattern.vb
    Friend Sub SetPatternColumns()
        ' Sets up the pattern grid: fills four drop-down editors, builds the columns from the data
        ' source, then orders, sizes, aligns and shows or hides each one. Any exception stops the
        ' setup wherever it happens, so the grid can be left half configured.
        Try
            '--------------
            '= Company =
            '--------------
            Dim rCompany As New RepositoryItemComboBox                                  'Declare
            LoadGridPatternCompaniesCombo()                                             'Need to get combo values
            ' The loop reads the shared gsGridItems and giGridItemsCount that the call just above
            ' fills. It must stay right after its own Load call; if another Load call runs in
            ' between, this list gets the other list's values. A count of zero gives an empty
            ' drop-down list.
            For i As Integer = 0 To giGridItemsCount - 1 : rCompany.Items.Add(gsGridItems(i)) : Next i   'Populate combobox with values from db.table
            ' Typing is disabled, so a cell edited through this combo can only take one of the
            ' listed values.
            rCompany.TextEditStyle = TextEditStyles.DisableTextEditor                   'Disables editing the text box area.  Drop down only
            rCompany.AppearanceFocused.BorderColor = Color.Blue                         'Border color when focused
            rCompany.ShowDropDown = ShowDropDown.SingleClick                            'Onscreen up/dn arrows toggles list to show/hide)
            rCompany.ImmediatePopup = True                                              'When clicked (single) the item is selected.
            ' Registering the editor with the grid lets it be assigned to a column's ColumnEdit
            ' further down. Company, Category, BodyType and Source are the only columns that get
            ' one.
            tblStash.RepositoryItems.Add(rCompany)                                      'Add to grid

            '--------------
            '= Category =
            '--------------
            Dim rCategory As New RepositoryItemComboBox                                 'Declare
            LoadGridPatternCategoriesCombo()                                            'Need to get combo values
            For i As Integer = 0 To giGridItemsCount - 1 : rCategory.Items.Add(gsGridItems(i)) : Next i   'Populate combobox with values from db.table
            rCategory.TextEditStyle = TextEditStyles.DisableTextEditor                  'Disables editing the text box area.  Drop down only
            rCategory.AppearanceFocused.BorderColor = Color.Blue                        'Border color when focused
            rCategory.ShowDropDown = ShowDropDown.SingleClick                           'Onscreen up/dn arrows toggles list to show/hide)
            rCategory.ImmediatePopup = True                                             'When clicked (single) the item is selected.
            tblStash.RepositoryItems.Add(rCategory)                                     'Add to grid

            '--------------
            '= BodyType =
            '--------------
            Dim rBodyType As New RepositoryItemComboBox                                 'Declare
            LoadGridBodyTypesCombo()                                                    'Need to get combo values
            For i As Integer = 0 To giGridItemsCount - 1 : rBodyType.Items.Add(gsGridItems(i)) : Next i   'Populate combobox with values from db.table
            rBodyType.TextEditStyle = TextEditStyles.DisableTextEditor                  'Disables editing the text box area.  Drop down only
            rBodyType.AppearanceFocused.BorderColor = Color.Blue                        'Border color when focused
            rBodyType.ShowDropDown = ShowDropDown.SingleClick                           'Onscreen up/dn arrows toggles list to show/hide)
            rBodyType.ImmediatePopup = True                                             'When clicked (single) the item is selected.
            tblStash.RepositoryItems.Add(rBodyType)                                     'Add to grid

            '--------------
            '= Source =
            '--------------
            Dim rSource As New RepositoryItemComboBox                                   'Declare
            LoadGridVendorsComboBox()                                                   'Need to get combo values
            For i As Integer = 0 To giGridItemsCount - 1 : rSource.Items.Add(gsGridItems(i)) : Next i   'Populate combobox with values from db.table
            rSource.TextEditStyle = TextEditStyles.DisableTextEditor                    'Disables editing the text box area.  Drop down only
            rSource.AppearanceFocused.BorderColor = Color.Blue                          'Border color when focused
            rSource.ShowDropDown = ShowDropDown.SingleClick                             'Onscreen up/dn arrows toggles list to show/hide)
            rSource.ImmediatePopup = True                                               'When clicked (single) the item is selected.
            tblStash.RepositoryItems.Add(rSource)                                       'Add to grid

            '-------------------
            '= Build out grid =
            '-------------------
            tblStash.ForceInitialize()
            ' PopulateColumns builds the columns from the bound data source, so it has to run
            ' after ForceInitialize and before any Columns(n) lookup below. Every index used later
            ' counts columns in the order it creates them.
            GridView1.PopulateColumns()
            GridView1.OptionsView.ShowViewCaption = True
            ' The view caption shows the current table name held at form level.
            GridView1.ViewCaption = sTableName
            ' Several rows can be selected at once, which the ClearSelection call at the end
            ' relies on.
            GridView1.OptionsSelection.MultiSelect = True                               'Allow selecting multiple rows
            ' With auto width off, the grid keeps the widths set below instead of squeezing every
            ' column into the grid's width. Extra columns scroll sideways.
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            ' Colours the even rows differently, so the rows alternate in colour.
            GridView1.OptionsView.EnableAppearanceEvenRow = True                        'Alternate row colors
            ' Column moving is off, so the order given by the VisibleIndex values below is the
            ' order the user always sees.
            GridView1.OptionsCustomization.AllowColumnMoving = False                    'Do not rearrange grid
            GridView1.OptionsCustomization.AllowColumnResizing = True                   'Allow resizing
            GridView1.OptionsCustomization.AllowSort = True

            '===============================================
            '            Pattern Maker Settings
            '===============================================
            Dim colName As GridColumn = GridView1.Columns(0)                            'Name
            ' The name is always column 0, always shown and read-only. Unlike most columns,
            ' it does not depend on the saved settings.
            colName.VisibleIndex = 0 : colName.Width = 200                              'Size
            colName.OptionsColumn.AllowEdit = False                                     'Disallow editing in grid
            ' Clears any sort on this column. The grid still allows sorting by header click,
            ' because AllowSort is on.
            colName.SortOrder = ColumnSortOrder.None                                    'Sort
            colName.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colName.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            ' Builds a new font from the header's current one but in Regular style, so this header
            ' is not shown bold. The same is done for every column.
            colName.AppearanceHeader.Font = New Font(colName.AppearanceHeader.Font, FontStyle.Regular)
            colName.Visible = True                                                      'Show

            'Col.1 - Active
            Dim colActive As GridColumn = GridView1.Columns(21)                         'Active
            ' The Active flag comes from source index 21 but always shows in the second place.
            ' Like the name, it ignores the saved settings.
            colActive.VisibleIndex = 1 : colActive.Width = 50                           'Size
            colActive.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colActive.SortOrder = ColumnSortOrder.None                                  'Sort
            colActive.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colActive.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colActive.AppearanceHeader.Font = New Font(colActive.AppearanceHeader.Font, FontStyle.Regular)
            colActive.Visible = True                                                    'Show

            'Col.2 - Num
            Dim colNum As GridColumn = GridView1.Columns(1)                             'Num
            colNum.VisibleIndex = 2 : colNum.Width = 85                                 'Size
            colNum.OptionsColumn.AllowEdit = True                                       'Allow editing in grid
            colNum.SortOrder = ColumnSortOrder.None                                     'Sort
            colNum.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center         'Align
            colNum.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colNum.AppearanceHeader.Font = New Font(colNum.AppearanceHeader.Font, FontStyle.Regular)
            ' Visibility comes from the saved pattern settings. A hidden column drops out of the
            ' order, and the columns after it keep their relative places.
            colNum.Visible = udtPatternSettings.Num                                     'Show

            'Col.3 - Company
            Dim colCompany As GridColumn = GridView1.Columns(15)                        'Company
            colCompany.VisibleIndex = 3 : colCompany.Width = 75                         'Size
            colCompany.OptionsColumn.AllowEdit = True                                   'Allow editing in grid
            colCompany.SortOrder = ColumnSortOrder.None                                 'Sort
            colCompany.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center     'Align
            colCompany.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colCompany.AppearanceHeader.Font = New Font(colCompany.AppearanceHeader.Font, FontStyle.Regular)
            colCompany.Visible = udtPatternSettings.Company                             'Show
            ' Assigning the combo makes edits in this column choose from the company list loaded
            ' above.
            colCompany.ColumnEdit = rCompany                                            'Add combobox
            ' The drop-down button shows on every row, not only on the focused cell, so it is
            ' clear the column is picked from a list.
            colCompany.ShowButtonMode = ShowButtonModeEnum.ShowAlways                   'Add dropdown button

            'Col.4 - Catagory
            Dim colCategory As GridColumn = GridView1.Columns(19)                       'Category
            colCategory.VisibleIndex = 4 : colCategory.Width = 75                       'Size
            colCategory.OptionsColumn.AllowEdit = True                                  'Allow editing in grid
            colCategory.SortOrder = ColumnSortOrder.None                                'Sort
            colCategory.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center    'Align
            colCategory.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colCategory.AppearanceHeader.Font = New Font(colCategory.AppearanceHeader.Font, FontStyle.Regular)
            colCategory.Visible = udtPatternSettings.Category                           'Show
            colCategory.ColumnEdit = rCategory                                          'Add combobox
            colCategory.ShowButtonMode = ShowButtonModeEnum.ShowAlways                  'Add dropdown button

            'Col.5 - BodyType
            Dim colBodyType As GridColumn = GridView1.Columns(20)                       'BodyType
            colBodyType.VisibleIndex = 5 : colBodyType.Width = 75                       'Size
            colBodyType.OptionsColumn.AllowEdit = True                                  'Allow editing in grid
            colBodyType.SortOrder = ColumnSortOrder.None                                'Sort
            colBodyType.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center    'Align
            colBodyType.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colBodyType.AppearanceHeader.Font = New Font(colBodyType.AppearanceHeader.Font, FontStyle.Regular)
            colBodyType.Visible = udtPatternSettings.BodyType                           'Show
            colBodyType.ColumnEdit = rBodyType                                          'Add combobox
            colBodyType.ShowButtonMode = ShowButtonModeEnum.ShowAlways                  'Add dropdown button

            'Col.6 - Storage
            Dim colStore As GridColumn = GridView1.Columns(5)                           'Storage
            colStore.VisibleIndex = 6 : colStore.Width = 75                             'Size
            colStore.OptionsColumn.AllowEdit = True                                     'Allow editing in grid
            colStore.SortOrder = ColumnSortOrder.None                                   'Sort
            colStore.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center       'Align
            colStore.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colStore.AppearanceHeader.Font = New Font(colStore.AppearanceHeader.Font, FontStyle.Regular)
            colStore.Visible = udtPatternSettings.Storage                               'Show

            'Col.7
            Dim colSize As GridColumn = GridView1.Columns(2)                            'SizeRange
            ' The caption overrides the header taken from the field name.
            colSize.Caption = "Size Range"                                              'Correct name
            colSize.VisibleIndex = 7 : colSize.Width = 75                               'Size
            colSize.OptionsColumn.AllowEdit = True                                      'Allow editing in grid
            colSize.SortOrder = ColumnSortOrder.None                                    'Sort
            colSize.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colSize.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colSize.AppearanceHeader.Font = New Font(colSize.AppearanceHeader.Font, FontStyle.Regular)
            colSize.Visible = udtPatternSettings.SizeRange                              'Show

            'Col.8
            Dim colPrice As GridColumn = GridView1.Columns(26)                          'Price
            colPrice.VisibleIndex = 8 : colPrice.Width = 75                             'Size
            colPrice.OptionsColumn.AllowEdit = True                                     'Allow editing in grid
            colPrice.SortOrder = ColumnSortOrder.None                                   'Sort
            colPrice.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center       'Align
            colPrice.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colPrice.AppearanceHeader.Font = New Font(colPrice.AppearanceHeader.Font, FontStyle.Regular)
            colPrice.Visible = udtPatternSettings.Price                                 'Show

            'Col.9
            Dim colSource As GridColumn = GridView1.Columns(18)                         'Source
            colSource.VisibleIndex = 9 : colSource.Width = 100                          'Size
            colSource.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colSource.SortOrder = ColumnSortOrder.None                                  'Sort
            colSource.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colSource.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colSource.AppearanceHeader.Font = New Font(colSource.AppearanceHeader.Font, FontStyle.Regular)
            colSource.Visible = udtPatternSettings.Source                               'Show
            colSource.ColumnEdit = rSource                                              'Add combobox
            colSource.ShowButtonMode = ShowButtonModeEnum.ShowAlways                    'Add dropdown button

            'Col.10
            Dim colFabrics As GridColumn = GridView1.Columns(10)                        'Fabrics
            colFabrics.VisibleIndex = 10 : colFabrics.Width = 100                       'Size
            colFabrics.OptionsColumn.AllowEdit = True                                   'Allow editing in grid
            colFabrics.SortOrder = ColumnSortOrder.None                                 'Sort
            colFabrics.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center     'Align
            colFabrics.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colFabrics.AppearanceHeader.Font = New Font(colFabrics.AppearanceHeader.Font, FontStyle.Regular)
            colFabrics.Visible = udtPatternSettings.Fabrics                             'Show

            'Col.11
            Dim colWidth1 As GridColumn = GridView1.Columns(11)                         'Width
            ' The caption and VisibleIndex share one line with the width. The first Width and Qty
            ' pair sits at places 11 and 12.
            colWidth1.Caption = "Width" : colWidth1.VisibleIndex = 11 : colWidth1.Width = 50                            'Size
            colWidth1.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colWidth1.SortOrder = ColumnSortOrder.None                                  'Sort
            colWidth1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colWidth1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colWidth1.AppearanceHeader.Font = New Font(colWidth1.AppearanceHeader.Font, FontStyle.Regular)
            colWidth1.Visible = udtPatternSettings.Width1                               'Show

            'Col.12
            Dim colQty1 As GridColumn = GridView1.Columns(12)                           'Qty
            colQty1.Caption = "Qty" : colQty1.VisibleIndex = 12 : colQty1.Width = 50                           'Size
            colQty1.OptionsColumn.AllowEdit = True                                      'Allow editing in grid
            colQty1.SortOrder = ColumnSortOrder.None                                    'Sort
            colQty1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colQty1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colQty1.AppearanceHeader.Font = New Font(colQty1.AppearanceHeader.Font, FontStyle.Regular)
            colQty1.Visible = udtPatternSettings.Qty1                                   'Show

            'Col.13
            Dim colWidth2 As GridColumn = GridView1.Columns(13)                         'Width2          'Named wrong thats why used caption not fldname
            ' This column gets the same caption as Width1 (Col.11), so the two headers match.
            ' Users can tell them apart only by where they sit, 11 versus 13.
            colWidth2.Caption = "Width" : colWidth2.VisibleIndex = 13 : colWidth2.Width = 50                           'Size
            colWidth2.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colWidth2.SortOrder = ColumnSortOrder.None                                  'Sort
            colWidth2.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colWidth2.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colWidth2.AppearanceHeader.Font = New Font(colWidth2.AppearanceHeader.Font, FontStyle.Regular)
            colWidth2.Visible = udtPatternSettings.Width2                               'Show

            'Col.14
            Dim colQty2 As GridColumn = GridView1.Columns(14)                           'Qty2
            ' Same caption as Qty1 (Col.12). It is told apart only by sitting at place 14, after
            ' the second Width.
            colQty2.Caption = "Qty" : colQty2.VisibleIndex = 14 : colQty2.Width = 50                           'Size
            colQty2.OptionsColumn.AllowEdit = True                                      'Allow editing in grid
            colQty2.SortOrder = ColumnSortOrder.None                                    'Sort
            colQty2.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colQty2.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colQty2.AppearanceHeader.Font = New Font(colQty2.AppearanceHeader.Font, FontStyle.Regular)
            colQty2.Visible = udtPatternSettings.Qty2                                   'Show

            'Col.15
            Dim colNotion As GridColumn = GridView1.Columns(25)                         'Notions
            ' The caption is set from code here rather than taken from the field name.
            colNotion.Caption = "Notions" : colNotion.VisibleIndex = 15 : colNotion.Width = 75                      'Size
            colNotion.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colNotion.SortOrder = ColumnSortOrder.None                                  'Sort
            colNotion.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colNotion.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colNotion.AppearanceHeader.Font = New Font(colNotion.AppearanceHeader.Font, FontStyle.Regular)
            colNotion.Visible = udtPatternSettings.Notions                              'Show

            'Col.16
            Dim colZip As GridColumn = GridView1.Columns(6)                             'Zippers
            colZip.VisibleIndex = 16 : colZip.Width = 50                                'Size
            colZip.OptionsColumn.AllowEdit = True                                       'Allow editing in grid
            colZip.SortOrder = ColumnSortOrder.None                                     'Sort
            colZip.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center         'Align
            colZip.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colZip.AppearanceHeader.Font = New Font(colZip.AppearanceHeader.Font, FontStyle.Regular)
            colZip.Visible = udtPatternSettings.Zippers                                 'Show

            'Col.17
            Dim colButtons As GridColumn = GridView1.Columns(7)                         'Buttons
            colButtons.VisibleIndex = 17 : colButtons.Width = 75                        'Size
            colButtons.OptionsColumn.AllowEdit = True                                   'Allow editing in grid
            colButtons.SortOrder = ColumnSortOrder.None                                 'Sort
            colButtons.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center     'Align
            colButtons.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colButtons.AppearanceHeader.Font = New Font(colButtons.AppearanceHeader.Font, FontStyle.Regular)
            colButtons.Visible = udtPatternSettings.Buttons                             'Show

            'Col.18
            Dim colHook As GridColumn = GridView1.Columns(9)                            'Hooks
            colHook.VisibleIndex = 18 : colHook.Width = 50                              'Size
            colHook.OptionsColumn.AllowEdit = True                                      'Allow editing in grid
            colHook.SortOrder = ColumnSortOrder.None                                    'Sort
            colHook.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colHook.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colHook.AppearanceHeader.Font = New Font(colHook.AppearanceHeader.Font, FontStyle.Regular)
            colHook.Visible = udtPatternSettings.Hooks                                  'Show

            'Col.19
            Dim colSnap As GridColumn = GridView1.Columns(8)                            'Snaps
            colSnap.VisibleIndex = 19 : colSnap.Width = 50                              'Size
            colSnap.OptionsColumn.AllowEdit = True                                      'Allow editing in grid
            colSnap.SortOrder = ColumnSortOrder.None                                    'Sort
            colSnap.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colSnap.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colSnap.AppearanceHeader.Font = New Font(colSnap.AppearanceHeader.Font, FontStyle.Regular)
            colSnap.Visible = udtPatternSettings.Snaps                                  'Show

            'Col.20
            Dim colDesc As GridColumn = GridView1.Columns(3)                            'Description
            colDesc.VisibleIndex = 20 : colDesc.Width = 75                              'Size
            colDesc.OptionsColumn.AllowEdit = True                                      'Allow editing in grid
            colDesc.SortOrder = ColumnSortOrder.None                                    'Sort
            colDesc.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'Align
            colDesc.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colDesc.AppearanceHeader.Font = New Font(colDesc.AppearanceHeader.Font, FontStyle.Regular)
            colDesc.Visible = udtPatternSettings.Description                            'Show

            'Col.21
            Dim colNotes As GridColumn = GridView1.Columns(4)                           'Notes
            colNotes.VisibleIndex = 21 : colNotes.Width = 75                            'Size
            colNotes.OptionsColumn.AllowEdit = True                                     'Allow editing in grid
            colNotes.SortOrder = ColumnSortOrder.None                                   'Sort
            colNotes.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center       'Align
            colNotes.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colNotes.AppearanceHeader.Font = New Font(colNotes.AppearanceHeader.Font, FontStyle.Regular)
            colNotes.Visible = udtPatternSettings.Notes                                 'Show

            'Col.22
            Dim colImage1 As GridColumn = GridView1.Columns(16)                         'Front Image
            ' The front and back images come from source indexes 16 and 17. They show at places 22
            ' and 23 with captions set here.
            colImage1.Caption = "Front Image"
            colImage1.VisibleIndex = 22 : colImage1.Width = 100                         'Size
            colImage1.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colImage1.SortOrder = ColumnSortOrder.None                                  'Sort
            colImage1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colImage1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colImage1.AppearanceHeader.Font = New Font(colImage1.AppearanceHeader.Font, FontStyle.Regular)
            colImage1.Visible = udtPatternSettings.Image1                               'Show

            'Col.23
            Dim colImage2 As GridColumn = GridView1.Columns(17)                         'Back Image
            colImage2.Caption = "Back Image"
            colImage2.VisibleIndex = 23 : colImage2.Width = 100                         'Size
            colImage2.OptionsColumn.AllowEdit = True                                    'Allow editing in grid
            colImage2.SortOrder = ColumnSortOrder.None                                  'Sort
            colImage2.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colImage2.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colImage2.AppearanceHeader.Font = New Font(colImage2.AppearanceHeader.Font, FontStyle.Regular)
            colImage2.Visible = udtPatternSettings.Image2                               'Show

            'Col.24
            Dim colImage3 As GridColumn = GridView1.Columns(22)                         'Image 1
            colImage3.Caption = "Image 1"
            colImage3.VisibleIndex = 24 : colImage3.Width = 100                         'Size
            ' Image 1 and Image 2 (source indexes 22 and 23) are read-only in the grid. The front
            ' and back images stay editable.
            colImage3.OptionsColumn.AllowEdit = False                                   'Disallow editing in grid
            colImage3.SortOrder = ColumnSortOrder.None                                  'Sort
            colImage3.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colImage3.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colImage3.AppearanceHeader.Font = New Font(colImage3.AppearanceHeader.Font, FontStyle.Regular)
            colImage3.Visible = udtPatternSettings.Image3                               'Show

            'Col.25
            Dim colImage4 As GridColumn = GridView1.Columns(23)                         'Image 2
            colImage4.Caption = "Image 2"
            colImage4.VisibleIndex = 25 : colImage4.Width = 100                         'Size
            colImage4.OptionsColumn.AllowEdit = False                                   'Disallow editing in grid
            colImage4.SortOrder = ColumnSortOrder.None                                  'Sort
            colImage4.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center      'Align
            colImage4.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            colImage4.AppearanceHeader.Font = New Font(colImage4.AppearanceHeader.Font, FontStyle.Regular)
            colImage4.Visible = udtPatternSettings.Image4                               'Show

            'Hide last column of grid.
            Dim colUpgraded As GridColumn = GridView1.Columns(24)                       'Upgraded
            ' Its VisibleIndex of 26 puts it after Image 2 (25), but Visible False takes it out of
            ' view whatever the saved settings say.
            colUpgraded.VisibleIndex = 26 : colUpgraded.Visible = False                 'Visible

            'Init Grid
            tblStash.MainView = GridView1                                           'Need stacked into Source Grid
            ' MultiSelect is on, so this starts the grid with no rows selected. A click then
            ' selects or deselects a single record.
            GridView1.ClearSelection()                                              'This line allows selecting/deslecting a record by clicking on it.
            ' When printing, the columns keep their on-screen widths rather than being shrunk to
            ' fit the page.
            GridView1.OptionsPrint.AutoWidth = False                                'Disallow autofit
            ' BestFitColumns sizes the visible columns to their content, so it must stay after the
            ' Width assignments above. If it ran earlier, those fixed widths would replace the
            ' fitted ones.
            GridView1.BestFitColumns()                                              'Source New Boundaries to GridSize
            'Enable filtering.  (Same feature as data filtering)
            GridView1.OptionsCustomization.AllowFilter = True
            ' The auto-filter row under the headers is the only way to filter here, because the
            ' filter editor dialog is turned off on the next line.
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView1.OptionsFilter.AllowFilterEditor = False
            '______________________________________________________________________________
        Catch ex As Exception
            ' Takes the method name by reflection, so the error report names this routine even if
            ' it is renamed.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is passed to the general handler and not raised again. The caller goes on
            ' with whatever setup got done before the failure.
            GeneralError(sProcName, ex)
        End Try
    End Sub

#End Region

End Class
