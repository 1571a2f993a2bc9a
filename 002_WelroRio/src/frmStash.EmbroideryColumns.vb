Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.XtraGrid

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the designs grid in a fixed order: fill the four pick lists, create the columns from
    ''' the data source, then set each column by position. Any exception is logged and the routine
    ''' returns normally, so the caller cannot tell that setup stopped part way.
    ''' </summary>
    Friend Sub SetEmbroideryColumns()

        ' Columns set up before a failure keep their settings, and the ones after it keep the
        ' defaults from PopulateColumns.
        Try
            'load combo boxs for grid
            'all comboboxes are autocompletesearch and not editable for data integrity

            'ie, Category Column
            Dim itmComboCategory As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Every Load routine refills the same shared gsGridItems buffer and giGridItemsCount,
            ' so the copy loop must run straight after its own load, before the next load
            ' overwrites them.
            LoadGridEmbroideryCategoriesCombo()     'load the combobox items in the global structure

            Dim i As Integer
            ' When the count is 0 the loop runs 0 To -1 and does nothing, which leaves the pick
            ' list empty rather than raising an error. gsGridItems must hold at least
            ' giGridItemsCount entries.
            For i = 0 To giGridItemsCount - 1

                itmComboCategory.Items.Add(gsGridItems(i))

            Next

            ' With the text editor hidden, a cell can only take a value from the list. A value
            ' that is not in the list can still be shown, but the user cannot type one in.
            itmComboCategory.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            itmComboCategory.AppearanceFocused.BorderColor = Color.Blue
            itmComboCategory.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            itmComboCategory.ImmediatePopup = True
            ' The repository items are registered with the grid control here, before the columns
            ' that use them are created further down.
            tblStash.RepositoryItems.Add(itmComboCategory)


            'ie, Company Column
            Dim itmComboCategoryCompany As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Company values come from the same shared buffer, refilled by this load call.
            LoadGridEmbroideryCompaniesCombo()     'load the combobox items in the global structure

            For i = 0 To giGridItemsCount - 1

                itmComboCategoryCompany.Items.Add(gsGridItems(i))

            Next

            itmComboCategoryCompany.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            itmComboCategoryCompany.AppearanceFocused.BorderColor = Color.Blue
            itmComboCategoryCompany.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            itmComboCategoryCompany.ImmediatePopup = True
            tblStash.RepositoryItems.Add(itmComboCategoryCompany)

            'ie, color family col
            Dim itmComboColorFamily As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' The shared buffer is refilled again, so the company items copied above are not
            ' affected.
            LoadGridColorFamiliesCombo()     'load the list of color families in the global structure

            For i = 0 To giGridItemsCount - 1

                itmComboColorFamily.Items.Add(gsGridItems(i))

            Next

            itmComboColorFamily.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            itmComboColorFamily.AppearanceFocused.BorderColor = Color.Blue
            itmComboColorFamily.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            itmComboColorFamily.ImmediatePopup = True
            tblStash.RepositoryItems.Add(itmComboColorFamily)

            'source col
            Dim itmComboSource As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Vendor names fill the source pick list. This is the last use of the shared buffer in
            ' this routine.
            LoadGridVendorsComboBox()     'load the combobox items in the global structure

            For i = 0 To giGridItemsCount - 1

                itmComboSource.Items.Add(gsGridItems(i))

            Next

            itmComboSource.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            itmComboSource.AppearanceFocused.BorderColor = Color.Blue
            itmComboSource.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            itmComboSource.ImmediatePopup = True
            tblStash.RepositoryItems.Add(itmComboSource)

            'force the control to initialize its repositoryItems collection
            Me.tblStash.ForceInitialize()

            'create the columns from the data source
            Me.GridView1.PopulateColumns()

            'Allow multiselect, show the view caption
            Me.GridView1.OptionsView.ShowViewCaption = True
            Me.GridView1.ViewCaption = sTableName
            Me.GridView1.OptionsSelection.MultiSelect = True

            ' Without auto width, the Width values below and the best fit at the end decide the
            ' column sizes. The grid can then scroll sideways instead of squeezing every column
            ' onto the screen.
            Me.GridView1.OptionsView.ColumnAutoWidth = False    'dont use this or else all the columns fit on the screen
            Me.GridView1.OptionsView.ShowGroupPanel = False
            Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
            Me.GridView1.OptionsCustomization.AllowColumnMoving = False
            Me.GridView1.OptionsCustomization.AllowColumnResizing = True
            Me.GridView1.OptionsCustomization.AllowSort = True

            'name
            'set the column widths and captions here
            Dim colName As DevExpress.XtraGrid.Columns.GridColumn
            ' Each column is found by its position in the data source, not by its field name. If
            ' the source fields are reordered, added or removed, every index here points at the
            ' wrong field. A source with fewer than 18 fields makes the later lookups fail, and
            ' the routine stops at the catch.
            colName = GridView1.Columns(0)

            ' VisibleIndex sets the display order, which is different from the source position. In
            ' this example, source field 13 is shown second.
            colName.VisibleIndex = 0
            colName.Width = 200
            ' The Name column is the only data column that the user cannot edit.
            colName.OptionsColumn.AllowEdit = False
            colName.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colName.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colName.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colName.AppearanceHeader.Font = New Font(colName.AppearanceHeader.Font, FontStyle.Regular)

            ' Name and Active are always shown. The other columns follow the saved preferences
            ' in udtEmbroiderySettings.
            colName.Visible = True

            'active
            Dim colActive As DevExpress.XtraGrid.Columns.GridColumn
            ' Source position 13 is shown second, right after the Name.
            colActive = GridView1.Columns(13)

            colActive.VisibleIndex = 1
            colActive.Width = 50
            colActive.OptionsColumn.AllowEdit = True
            colActive.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colActive.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colActive.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colActive.AppearanceHeader.Font = New Font(colActive.AppearanceHeader.Font, FontStyle.Regular)

            colActive.Visible = True

            'category
            Dim colCategory As DevExpress.XtraGrid.Columns.GridColumn
            colCategory = GridView1.Columns(1)

            colCategory.VisibleIndex = 2
            colCategory.Width = 85
            colCategory.OptionsColumn.AllowEdit = True
            colCategory.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colCategory.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colCategory.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colCategory.AppearanceHeader.Font = New Font(colCategory.AppearanceHeader.Font, FontStyle.Regular)

            ' Visible is assigned after VisibleIndex so that the saved preference decides last
            ' whether the column appears.
            colCategory.Visible = udtEmbroiderySettings.Category

            'use the combobox
            colCategory.ColumnEdit = itmComboCategory       'category combo
            'display combobox down arrow button
            colCategory.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            'company
            Dim colCompany As DevExpress.XtraGrid.Columns.GridColumn
            colCompany = GridView1.Columns(3)

            colCompany.VisibleIndex = 3
            colCompany.Width = 75
            colCompany.OptionsColumn.AllowEdit = True
            colCompany.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colCompany.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colCompany.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colCompany.AppearanceHeader.Font = New Font(colCompany.AppearanceHeader.Font, FontStyle.Regular)

            colCompany.Visible = udtEmbroiderySettings.Company

            'use the combobox
            colCompany.ColumnEdit = itmComboCategoryCompany     'company dropdown combobox
            'display combobox down arrow button
            colCompany.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            'color family
            Dim colColorFamily As DevExpress.XtraGrid.Columns.GridColumn
            colColorFamily = GridView1.Columns(18)

            colColorFamily.VisibleIndex = 4
            colColorFamily.Width = 100
            colColorFamily.OptionsColumn.AllowEdit = True
            colColorFamily.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colColorFamily.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colColorFamily.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colColorFamily.AppearanceHeader.Font = New Font(colColorFamily.AppearanceHeader.Font, FontStyle.Regular)

            colColorFamily.Visible = udtEmbroiderySettings.ColorFamily

            'use the combobox
            colColorFamily.ColumnEdit = itmComboColorFamily  'color family combo
            'display combobox down arrow button
            colColorFamily.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            'artist
            Dim colArtist As DevExpress.XtraGrid.Columns.GridColumn
            colArtist = GridView1.Columns(2)

            colArtist.VisibleIndex = 5
            colArtist.Width = 75
            colArtist.OptionsColumn.AllowEdit = True
            colArtist.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colArtist.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colArtist.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colArtist.AppearanceHeader.Font = New Font(colArtist.AppearanceHeader.Font, FontStyle.Regular)

            colArtist.Visible = udtEmbroiderySettings.Artist

            'source
            Dim colWhereBought As DevExpress.XtraGrid.Columns.GridColumn
            colWhereBought = GridView1.Columns(10)

            colWhereBought.VisibleIndex = 6
            colWhereBought.Width = 75
            colWhereBought.OptionsColumn.AllowEdit = True
            colWhereBought.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colWhereBought.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colWhereBought.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colWhereBought.AppearanceHeader.Font = New Font(colWhereBought.AppearanceHeader.Font, FontStyle.Regular)

            colWhereBought.Visible = udtEmbroiderySettings.Source

            'use the combobox
            colWhereBought.ColumnEdit = itmComboSource      'source combobox
            'display combobox down arrow button
            colWhereBought.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            'dimensions
            Dim colDimensions As DevExpress.XtraGrid.Columns.GridColumn
            colDimensions = GridView1.Columns(6)

            colDimensions.VisibleIndex = 7
            colDimensions.Width = 75
            colDimensions.OptionsColumn.AllowEdit = True

            colDimensions.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colDimensions.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colDimensions.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colDimensions.AppearanceHeader.Font = New Font(colDimensions.AppearanceHeader.Font, FontStyle.Regular)

            colDimensions.Visible = udtEmbroiderySettings.Dimensions

            'stitches
            Dim colStitches As DevExpress.XtraGrid.Columns.GridColumn
            colStitches = GridView1.Columns(7)

            colStitches.VisibleIndex = 8
            colStitches.Width = 100
            colStitches.OptionsColumn.AllowEdit = True
            colStitches.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colStitches.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colStitches.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colStitches.AppearanceHeader.Font = New Font(colStitches.AppearanceHeader.Font, FontStyle.Regular)

            colStitches.Visible = udtEmbroiderySettings.StitchCount

            'formats
            Dim colFormat As DevExpress.XtraGrid.Columns.GridColumn
            colFormat = GridView1.Columns(9)

            colFormat.VisibleIndex = 9
            colFormat.Width = 75
            colFormat.OptionsColumn.AllowEdit = True
            colFormat.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colFormat.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colFormat.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colFormat.AppearanceHeader.Font = New Font(colFormat.AppearanceHeader.Font, FontStyle.Regular)

            colFormat.Visible = udtEmbroiderySettings.Formats

            'no of colors
            Dim colColors As DevExpress.XtraGrid.Columns.GridColumn
            colColors = GridView1.Columns(5)

            colColors.VisibleIndex = 10
            colColors.Width = 50
            colColors.OptionsColumn.AllowEdit = True
            colColors.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colColors.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colColors.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colColors.AppearanceHeader.Font = New Font(colColors.AppearanceHeader.Font, FontStyle.Regular)

            colColors.Visible = udtEmbroiderySettings.Colors

            'no of color stops
            Dim colColorStops As DevExpress.XtraGrid.Columns.GridColumn
            colColorStops = GridView1.Columns(8)

            colColorStops.VisibleIndex = 11
            colColorStops.Width = 100
            colColorStops.OptionsColumn.AllowEdit = True
            colColorStops.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colColorStops.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colColorStops.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colColorStops.AppearanceHeader.Font = New Font(colArtist.AppearanceHeader.Font, FontStyle.Regular)

            colColorStops.Visible = udtEmbroiderySettings.ColorStops

            'design description
            Dim colDescription As DevExpress.XtraGrid.Columns.GridColumn
            colDescription = GridView1.Columns(4)

            colDescription.VisibleIndex = 12
            colDescription.Width = 75
            colDescription.OptionsColumn.AllowEdit = True
            colDescription.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colDescription.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colDescription.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colDescription.AppearanceHeader.Font = New Font(colDescription.AppearanceHeader.Font, FontStyle.Regular)

            colDescription.Visible = udtEmbroiderySettings.Description

            'notes
            Dim colNotes As DevExpress.XtraGrid.Columns.GridColumn
            colNotes = GridView1.Columns(12)

            colNotes.VisibleIndex = 13
            colNotes.Width = 75
            colNotes.OptionsColumn.AllowEdit = True
            colNotes.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colNotes.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colNotes.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colNotes.AppearanceHeader.Font = New Font(colNotes.AppearanceHeader.Font, FontStyle.Regular)

            colNotes.Visible = udtEmbroiderySettings.Notes

            'color name
            Dim colColorName As DevExpress.XtraGrid.Columns.GridColumn
            colColorName = GridView1.Columns(15)

            colColorName.VisibleIndex = 14
            colColorName.Width = 100
            colColorName.OptionsColumn.AllowEdit = True

            colColorName.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colColorName.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colColorName.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colColorName.AppearanceHeader.Font = New Font(colColorName.AppearanceHeader.Font, FontStyle.Regular)

            ' ColorName is hidden whatever the saved settings say.
            colColorName.Visible = False

            'image 1
            Dim colImage2 As DevExpress.XtraGrid.Columns.GridColumn
            ' Source position 16 gets the caption Image 1, and its visibility follows the Image2
            ' preference. Caption and preference must be changed together if either one moves.
            colImage2 = GridView1.Columns(16)

            'change the caption
            colImage2.Caption = "Image 1"

            colImage2.VisibleIndex = 15
            colImage2.Width = 100
            colImage2.OptionsColumn.AllowEdit = False      'make the column value not editable by the user
            colImage2.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colImage2.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colImage2.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colImage2.AppearanceHeader.Font = New Font(colImage2.AppearanceHeader.Font, FontStyle.Regular)

            ' This pairs the Image 1 caption with the Image2 setting.
            colImage2.Visible = udtEmbroiderySettings.Image2

            'image 2
            Dim colImage1 As DevExpress.XtraGrid.Columns.GridColumn
            ' Source position 14 gets the caption Image 2, and its visibility follows the Image1
            ' preference.
            colImage1 = GridView1.Columns(14)

            'change the caption
            colImage1.Caption = "Image 2"

            colImage1.VisibleIndex = 16
            colImage1.Width = 100
            colImage1.OptionsColumn.AllowEdit = False      'make the column value not editable by the user
            colImage1.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colImage1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colImage1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colImage1.AppearanceHeader.Font = New Font(colImage1.AppearanceHeader.Font, FontStyle.Regular)

            ' This pairs the Image 2 caption with the Image1 setting.
            colImage1.Visible = udtEmbroiderySettings.Image1

            'price
            Dim colPrice As DevExpress.XtraGrid.Columns.GridColumn
            ' Price is set up in full but always hidden.
            colPrice = GridView1.Columns(11)

            colPrice.VisibleIndex = 17
            colPrice.Width = 100
            colPrice.OptionsColumn.AllowEdit = True
            colPrice.SortOrder = DevExpress.Data.ColumnSortOrder.None
            'align the text
            colPrice.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center        'set the values of this column to be centered

            'align the column caption to the center
            colPrice.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            'make the column caption non bold
            colPrice.AppearanceHeader.Font = New Font(colPrice.AppearanceHeader.Font, FontStyle.Regular)

            ' Price is hidden whatever the saved settings say.
            colPrice.Visible = False

            'upgraded
            Dim colUpgraded As DevExpress.XtraGrid.Columns.GridColumn
            ' Upgraded only gets an order slot and is then hidden. It keeps its default width,
            ' alignment and edit settings.
            colUpgraded = GridView1.Columns(17)

            ' 18 is the last display slot, so hidden columns take the end positions 14, 17 and 18.
            colUpgraded.VisibleIndex = 18

            colUpgraded.Visible = False

            ' The view is attached only after every column has been configured.
            Me.tblStash.MainView = GridView1

            'clear current selection if any
            Me.GridView1.ClearSelection()

            GridView1.OptionsPrint.AutoWidth = False
            ' Best fit recalculates column widths from their content, so the Width values set
            ' above are only starting sizes. Print auto width is turned off first, so the printed
            ' layout keeps these widths too.
            GridView1.BestFitColumns()      'make sure the columns are not too wide to fit on screen


            'allow filtering
            Me.GridView1.OptionsCustomization.AllowFilter = True
            'autofilter row
            Me.GridView1.OptionsView.ShowAutoFilterRow = True
            'disable the built in filter editor
            Me.GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' The routine name comes from reflection, so the log entry stays correct if the method
            ' is renamed.
            Dim sCurrentRoutine As String

            sCurrentRoutine = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentRoutine, ex)   'log the error
        End Try

    End Sub

End Class
