' Configures the form's main book grid once its data is bound. Six drop-down editors are built
' from lookup lists. The grid's columns are then generated from the bound fields, and each column
' is given a caption, display position, width, edit permission and visibility. Each combo is
' filled from the shared gsGridItems array and giGridItemsCount counter right after its own load
' routine, so those two values are reused and overwritten for every list. Columns are reached by
' their position in the data source, and on-screen visibility comes from the udtBookSettings
' flags.
Imports System.Data.SqlServerCe
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The grid must already have source fields, because PopulateColumns builds columns from them;
    ''' if there are none, Columns.Item(0) throws and the catch reports it. Each call creates six
    ''' new combos and adds them to tblStash.RepositoryItems, so repeated calls keep adding editors.
    ''' </summary>
    Friend Sub SetPublicationColumns()
        ' One Try covers the whole setup. An exception at any step, such as a column index past
        ' the end of GridView1.Columns, skips every later step and leaves the grid partly
        ' configured.
        Try
            ' All six combos follow the same pattern: call a load routine, copy entries from
            ' gsGridItems into Items, set the same four display options, then register the editor
            ' with the grid control.
            Dim RepositoryItemComboBoxCategory As New RepositoryItemComboBox
            ' One counter serves all six copy loops; each For statement resets it to 0.
            Dim intAddItems As Integer
            ' The load call must stay directly before its loop. The loop reads gsGridItems and
            ' giGridItemsCount as they stand at that moment, and the next load replaces them, so
            ' reordering these blocks would put one list's values into another column's combo.
            LoadGridBookCategoriesCombo()
            ' The loop is zero-based and ends at count minus one. A count of 3 copies entries 0, 1
            ' and 2; a count of 0 gives the range 0 To -1, which runs no iterations and leaves the
            ' combo empty.
            For intAddItems = 0 To giGridItemsCount - 1
                RepositoryItemComboBoxCategory.Items.Add(gsGridItems(intAddItems))
            Next intAddItems
            ' HideTextEditor removes the text box, so a cell value can only be chosen from Items
            ' and not typed.
            RepositoryItemComboBoxCategory.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            RepositoryItemComboBoxCategory.AppearanceFocused.BorderColor = Color.Blue
            ' The list opens on a single click in the cell, without a separate press of the
            ' drop-down button.
            RepositoryItemComboBoxCategory.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            RepositoryItemComboBoxCategory.ImmediatePopup = True
            ' Adding the editor to the control's repository does not link it to any field;
            ' assigning it to a column's ColumnEdit further down does that.
            tblStash.RepositoryItems.Add(RepositoryItemComboBoxCategory)

            Dim RepositoryItemComboBoxAuthors As New RepositoryItemComboBox
            ' The authors list built here is attached later to source column 2.
            LoadGridBookAuthorsCombo()
            For intAddItems = 0 To giGridItemsCount - 1
                RepositoryItemComboBoxAuthors.Items.Add(gsGridItems(intAddItems))
            Next intAddItems
            RepositoryItemComboBoxAuthors.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            RepositoryItemComboBoxAuthors.AppearanceFocused.BorderColor = Color.Blue
            RepositoryItemComboBoxAuthors.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            RepositoryItemComboBoxAuthors.ImmediatePopup = True
            tblStash.RepositoryItems.Add(RepositoryItemComboBoxAuthors)

            Dim RepositoryItemComboBoxPublishers As New RepositoryItemComboBox
            ' The publishers list is attached later to source column 3.
            LoadGridBookPublishersCombo()
            For intAddItems = 0 To giGridItemsCount - 1
                RepositoryItemComboBoxPublishers.Items.Add(gsGridItems(intAddItems))
            Next intAddItems
            RepositoryItemComboBoxPublishers.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            RepositoryItemComboBoxPublishers.AppearanceFocused.BorderColor = Color.Blue
            RepositoryItemComboBoxPublishers.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            RepositoryItemComboBoxPublishers.ImmediatePopup = True
            tblStash.RepositoryItems.Add(RepositoryItemComboBoxPublishers)

            Dim RepositoryItemComboBoxSubject As New RepositoryItemComboBox
            ' The subjects list is attached later to source column 11.
            LoadGridBookSubjectsCombo()
            For intAddItems = 0 To giGridItemsCount - 1
                RepositoryItemComboBoxSubject.Items.Add(gsGridItems(intAddItems))
            Next intAddItems
            RepositoryItemComboBoxSubject.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            RepositoryItemComboBoxSubject.AppearanceFocused.BorderColor = Color.Blue
            RepositoryItemComboBoxSubject.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            RepositoryItemComboBoxSubject.ImmediatePopup = True
            tblStash.RepositoryItems.Add(RepositoryItemComboBoxSubject)

            Dim RepositoryItemComboBoxFormat As New RepositoryItemComboBox
            ' The formats list is attached later to source column 16.
            LoadGridBookFormatsCombo()
            For intAddItems = 0 To giGridItemsCount - 1
                RepositoryItemComboBoxFormat.Items.Add(gsGridItems(intAddItems))
            Next intAddItems
            RepositoryItemComboBoxFormat.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            RepositoryItemComboBoxFormat.AppearanceFocused.BorderColor = Color.Blue
            RepositoryItemComboBoxFormat.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            RepositoryItemComboBoxFormat.ImmediatePopup = True
            tblStash.RepositoryItems.Add(RepositoryItemComboBoxFormat)

            Dim RepositoryItemComboBoxSource As New RepositoryItemComboBox
            ' The vendors list fills the combo that is attached later to source column 10,
            ' grdSource.
            LoadGridVendorsComboBox()
            For intAddItems = 0 To giGridItemsCount - 1
                RepositoryItemComboBoxSource.Items.Add(gsGridItems(intAddItems))
            Next intAddItems
            RepositoryItemComboBoxSource.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            RepositoryItemComboBoxSource.AppearanceFocused.BorderColor = Color.Blue
            RepositoryItemComboBoxSource.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            RepositoryItemComboBoxSource.ImmediatePopup = True
            tblStash.RepositoryItems.Add(RepositoryItemComboBoxSource)


            'Next, I can go ahead and bind the data to the grid and user interface using PopulateColumns.
            'Note that once that is done there is not call to FillDataSet or ReloadGridData.
            tblStash.ForceInitialize()
            ' ForceInitialize on the line above makes the grid control set up its view and data
            ' link now, so PopulateColumns can see the bound fields. PopulateColumns replaces any
            ' existing columns with one column per field, in the source's order, and every
            ' Columns.Item index below refers to that order.
            GridView1.PopulateColumns()
            'Now that they are populated, and exist, I can set the properties for them so they are more user friendly.
            GridView1.OptionsView.ShowViewCaption = True
            ' Because ShowViewCaption is on, sTableName appears as a caption bar above the rows.
            GridView1.ViewCaption = sTableName

            ' Several rows can be selected at once; the ClearSelection call near the end makes the
            ' grid start with none selected.
            GridView1.OptionsSelection.MultiSelect = True

            'I disable automatic column width adjustment here and set the column widths myself.
            GridView1.OptionsView.ColumnAutoWidth = False    'Use manual column width fitting to set void to a minimum.
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            ' Column dragging is off, so users cannot change the display order set by the
            ' VisibleIndex values below. Resizing and sorting stay enabled.
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            'Next I start to set the Column Widths in order to remove the void as much as possible
            Dim grdBook As GridColumn
            ' Source column 0 is displayed first and is read-only. Every other column configured
            ' below allows editing except Upgraded; the edit setting of the RowIndex column is
            ' left unchanged.
            grdBook = GridView1.Columns.Item(0)
            grdBook.Caption = "Title"
            ' VisibleIndex sets the on-screen order and is independent of the source index. For
            ' example, source column 12 is shown second (VisibleIndex 1) and source column 1 is
            ' shown third (VisibleIndex 2).
            grdBook.VisibleIndex = 0
            grdBook.Width = 200
            grdBook.OptionsColumn.AllowEdit = False
            grdBook.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdBook.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdBook.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            ' Building a new Font from the header's current font with Regular style removes any
            ' bold or italic from the header text; every column below repeats this step.
            grdBook.AppearanceHeader.Font = New Font(grdBook.AppearanceHeader.Font, FontStyle.Regular)
            ' Title is the only data column that is always shown. The columns after it take
            ' Visible from a udtBookSettings flag, so a stored setting can hide them.
            grdBook.Visible = True

            Dim grdActive As GridColumn
            ' No Caption is set for this column, so its header keeps the text PopulateColumns gave
            ' it. The same applies to every column after column 1.
            grdActive = GridView1.Columns.Item(12) 'Active flag
            grdActive.VisibleIndex = 1
            grdActive.Width = 50
            grdActive.OptionsColumn.AllowEdit = True
            grdActive.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdActive.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdActive.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdActive.AppearanceHeader.Font = New Font(grdActive.AppearanceHeader.Font, FontStyle.Regular)
            grdActive.Visible = True

            Dim grdTitle2 As GridColumn
            grdTitle2 = GridView1.Columns.Item(1) 'Second line of the title
            ' This column gets the same header text as column 0, so two headers read Title when
            ' Name2 is on.
            grdTitle2.Caption = "Title"
            grdTitle2.VisibleIndex = 2
            grdTitle2.Width = 85
            grdTitle2.OptionsColumn.AllowEdit = True
            grdTitle2.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdTitle2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdTitle2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdTitle2.AppearanceHeader.Font = New Font(grdTitle2.AppearanceHeader.Font, FontStyle.Regular)
            ' When Name2 is False, the column is hidden even though it was given VisibleIndex 2
            ' above.
            grdTitle2.Visible = udtBookSettings.Name2

            Dim grdCategory As GridColumn
            grdCategory = GridView1.Columns.Item(8)
            grdCategory.VisibleIndex = 3
            grdCategory.Width = 75
            grdCategory.OptionsColumn.AllowEdit = True
            grdCategory.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdCategory.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdCategory.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdCategory.AppearanceHeader.Font = New Font(grdCategory.AppearanceHeader.Font, FontStyle.Regular)
            grdCategory.Visible = udtBookSettings.Category
            ' Attaching the category combo makes cells in source column 8 edit through the list
            ' built at the top of the method, limited to its items.
            grdCategory.ColumnEdit = RepositoryItemComboBoxCategory
            ' ShowAlways draws the drop-down button in every row, not only in the focused cell.
            ' Every column that receives a combo gets this same setting.
            grdCategory.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            Dim grdAuthors As GridColumn
            grdAuthors = GridView1.Columns.Item(2)
            grdAuthors.VisibleIndex = 4
            grdAuthors.Width = 75
            grdAuthors.OptionsColumn.AllowEdit = True
            grdAuthors.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdAuthors.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdAuthors.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdAuthors.AppearanceHeader.Font = New Font(grdAuthors.AppearanceHeader.Font, FontStyle.Regular)
            grdAuthors.Visible = udtBookSettings.Authors
            ' Source column 2 is edited through the authors list.
            grdAuthors.ColumnEdit = RepositoryItemComboBoxAuthors
            grdAuthors.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            Dim grdPublisher As GridColumn
            grdPublisher = GridView1.Columns.Item(3)
            grdPublisher.VisibleIndex = 5
            grdPublisher.Width = 75
            grdPublisher.OptionsColumn.AllowEdit = True
            grdPublisher.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdPublisher.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdPublisher.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdPublisher.AppearanceHeader.Font = New Font(grdPublisher.AppearanceHeader.Font, FontStyle.Regular)
            grdPublisher.Visible = udtBookSettings.Publisher
            ' Source column 3 is edited through the publishers list.
            grdPublisher.ColumnEdit = RepositoryItemComboBoxPublishers
            grdPublisher.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            Dim grdSubject As GridColumn
            grdSubject = GridView1.Columns.Item(11)
            grdSubject.VisibleIndex = 6
            grdSubject.Width = 75
            grdSubject.OptionsColumn.AllowEdit = True
            grdSubject.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdSubject.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdSubject.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdSubject.AppearanceHeader.Font = New Font(grdSubject.AppearanceHeader.Font, FontStyle.Regular)
            grdSubject.Visible = udtBookSettings.Subject
            ' Source column 11 is edited through the subjects list.
            grdSubject.ColumnEdit = RepositoryItemComboBoxSubject
            grdSubject.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            Dim grdFormat As GridColumn
            grdFormat = GridView1.Columns.Item(16)
            grdFormat.VisibleIndex = 7
            grdFormat.Width = 75
            grdFormat.OptionsColumn.AllowEdit = True
            grdFormat.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdFormat.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdFormat.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdFormat.AppearanceHeader.Font = New Font(grdFormat.AppearanceHeader.Font, FontStyle.Regular)
            grdFormat.Visible = udtBookSettings.Format
            ' Source column 16 is edited through the formats list.
            grdFormat.ColumnEdit = RepositoryItemComboBoxFormat
            grdFormat.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            Dim grdPubDate As GridColumn
            ' Publication date has no ColumnEdit, so it uses the grid's default editor for the
            ' type of its field, as do the other columns without a combo.
            grdPubDate = GridView1.Columns.Item(4)
            grdPubDate.VisibleIndex = 8
            grdPubDate.Width = 75
            grdPubDate.OptionsColumn.AllowEdit = True
            grdPubDate.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdPubDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdPubDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdPubDate.AppearanceHeader.Font = New Font(grdPubDate.AppearanceHeader.Font, FontStyle.Regular)
            grdPubDate.Visible = udtBookSettings.PubDate

            Dim grdBookCost As GridColumn
            grdBookCost = GridView1.Columns.Item(5)
            grdBookCost.VisibleIndex = 9
            grdBookCost.Width = 75
            grdBookCost.OptionsColumn.AllowEdit = True
            grdBookCost.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdBookCost.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdBookCost.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdBookCost.AppearanceHeader.Font = New Font(grdBookCost.AppearanceHeader.Font, FontStyle.Regular)
            grdBookCost.Visible = udtBookSettings.Cost

            Dim grdISBN As GridColumn
            grdISBN = GridView1.Columns.Item(15)
            grdISBN.VisibleIndex = 10
            ' ISBN starts narrower than most columns (50 rather than 75). All of these widths are
            ' starting values that BestFitColumns may change at the end.
            grdISBN.Width = 50
            grdISBN.OptionsColumn.AllowEdit = True
            grdISBN.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdISBN.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdISBN.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdISBN.AppearanceHeader.Font = New Font(grdISBN.AppearanceHeader.Font, FontStyle.Regular)
            grdISBN.Visible = udtBookSettings.ISBN

            Dim grdLoaned As GridColumn
            ' Source column 7 is displayed at position 11 and is shown only when the Loaned
            ' setting is on.
            grdLoaned = GridView1.Columns.Item(7)
            grdLoaned.VisibleIndex = 11
            grdLoaned.Width = 75
            grdLoaned.OptionsColumn.AllowEdit = True
            grdLoaned.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdLoaned.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdLoaned.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdLoaned.AppearanceHeader.Font = New Font(grdLoaned.AppearanceHeader.Font, FontStyle.Regular)
            grdLoaned.Visible = udtBookSettings.Loaned

            Dim grdStorage As GridColumn
            ' Source column 6 is displayed at position 12 and is controlled by the Storage
            ' setting.
            grdStorage = GridView1.Columns.Item(6)
            grdStorage.VisibleIndex = 12
            grdStorage.Width = 75
            grdStorage.OptionsColumn.AllowEdit = True
            grdStorage.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdStorage.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdStorage.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdStorage.AppearanceHeader.Font = New Font(grdStorage.AppearanceHeader.Font, FontStyle.Regular)
            grdStorage.Visible = udtBookSettings.Storage

            Dim grdSource As GridColumn
            ' Source column 10 is the only column after Format that gets a combo, the vendors
            ' list.
            grdSource = GridView1.Columns.Item(10)
            grdSource.VisibleIndex = 13
            grdSource.Width = 75
            grdSource.OptionsColumn.AllowEdit = True
            grdSource.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdSource.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdSource.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdSource.AppearanceHeader.Font = New Font(grdSource.AppearanceHeader.Font, FontStyle.Regular)
            grdSource.Visible = udtBookSettings.Source
            grdSource.ColumnEdit = RepositoryItemComboBoxSource
            grdSource.ShowButtonMode = ShowButtonModeEnum.ShowAlways

            Dim grdDescription As GridColumn
            ' Source index 14 and VisibleIndex 14 happen to match here; the two numbers are
            ' unrelated elsewhere.
            grdDescription = GridView1.Columns.Item(14)
            grdDescription.VisibleIndex = 14
            grdDescription.Width = 75
            grdDescription.OptionsColumn.AllowEdit = True
            grdDescription.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdDescription.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdDescription.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdDescription.AppearanceHeader.Font = New Font(grdDescription.AppearanceHeader.Font, FontStyle.Regular)
            grdDescription.Visible = udtBookSettings.Description

            Dim grdNotes As GridColumn
            ' Notes starts at width 50 and is controlled by the Notes setting.
            grdNotes = GridView1.Columns.Item(9)
            grdNotes.VisibleIndex = 15
            grdNotes.Width = 50
            grdNotes.OptionsColumn.AllowEdit = True
            grdNotes.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdNotes.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdNotes.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdNotes.AppearanceHeader.Font = New Font(grdNotes.AppearanceHeader.Font, FontStyle.Regular)
            grdNotes.Visible = udtBookSettings.Notes

            Dim grdImage1 As GridColumn
            ' The four image columns, source 17 through 20, fill visible positions 16 through 19.
            ' Each one is controlled by its own Image flag.
            grdImage1 = GridView1.Columns.Item(17)
            grdImage1.VisibleIndex = 16
            grdImage1.Width = 75
            grdImage1.OptionsColumn.AllowEdit = True
            grdImage1.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdImage1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage1.AppearanceHeader.Font = New Font(grdImage1.AppearanceHeader.Font, FontStyle.Regular)
            grdImage1.Visible = udtBookSettings.Image1

            Dim grdImage2 As GridColumn
            grdImage2 = GridView1.Columns.Item(18)
            grdImage2.VisibleIndex = 17
            grdImage2.Width = 50
            grdImage2.OptionsColumn.AllowEdit = True
            grdImage2.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdImage2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage2.AppearanceHeader.Font = New Font(grdImage2.AppearanceHeader.Font, FontStyle.Regular)
            grdImage2.Visible = udtBookSettings.Image2

            Dim grdImage3 As GridColumn
            grdImage3 = GridView1.Columns.Item(19)
            grdImage3.VisibleIndex = 18
            grdImage3.Width = 50
            grdImage3.OptionsColumn.AllowEdit = True
            grdImage3.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdImage3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage3.AppearanceHeader.Font = New Font(grdImage3.AppearanceHeader.Font, FontStyle.Regular)
            grdImage3.Visible = udtBookSettings.Image3

            Dim grdImage4 As GridColumn
            grdImage4 = GridView1.Columns.Item(20)
            grdImage4.VisibleIndex = 19
            grdImage4.Width = 75
            grdImage4.OptionsColumn.AllowEdit = True
            grdImage4.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdImage4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdImage4.AppearanceHeader.Font = New Font(grdImage4.AppearanceHeader.Font, FontStyle.Regular)
            grdImage4.Visible = udtBookSettings.Image4

            'This is moved to the very bottom of the grid for appearance, and it is hidden
            Dim grdUpgraded As GridColumn
            ' Source column 13 is read-only because AllowEdit is False, so it would stay
            ' uneditable even if it were made visible.
            grdUpgraded = GridView1.Columns.Item(13) 'Upgraded flag
            ' A VisibleIndex is assigned, but Visible = False below hides the column anyway. It
            ' keeps the Upgraded flag in the row data without showing it.
            grdUpgraded.VisibleIndex = 20
            grdUpgraded.Width = 100
            grdUpgraded.OptionsColumn.AllowEdit = False
            grdUpgraded.SortOrder = DevExpress.Data.ColumnSortOrder.None
            grdUpgraded.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdUpgraded.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            grdUpgraded.AppearanceHeader.Font = New Font(grdUpgraded.AppearanceHeader.Font, FontStyle.Regular)
            grdUpgraded.Visible = False

            'The remaining column is placed at the end of the grid and hidden.
            Dim grdRowIndex As GridColumn
            ' Index 21 is the highest used, so the data source needs at least 22 fields. With
            ' fewer fields this line throws, after all earlier settings have already been applied.
            grdRowIndex = GridView1.Columns.Item(21)
            ' Same as Upgraded: it gets a position, then is hidden by the next line.
            grdRowIndex.VisibleIndex = 21
            grdRowIndex.Visible = False

            ' Setting MainView makes GridView1, now fully configured, the view the control
            ' displays.
            tblStash.MainView = GridView1
            ' Because MultiSelect is on, clearing the selection here makes the grid open with no
            ' rows selected.
            GridView1.ClearSelection()

            GridView1.OptionsPrint.AutoWidth = False	  'The view will be printed as it is seen on the screen.
            ' BestFitColumns resizes the columns to fit their content, replacing the Width values
            ' set above. With ColumnAutoWidth off, the combined widths can exceed the view and the
            ' grid scrolls sideways.
            GridView1.BestFitColumns()
            GridView1.OptionsCustomization.AllowFilter = True	  'Filter the view
            ' The auto filter row adds an input cell above each column. Turning off
            ' AllowFilterEditor removes the filter-builder dialog, so filtering is done through
            ' that row and the column filters enabled on the line above.
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' GetCurrentMethod().Name gives "SetPublicationColumns", which is passed to
            ' GeneralError with the exception so the report names this routine without a
            ' hard-coded string.
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub
End Class
