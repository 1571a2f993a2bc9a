' Builds the column layout of the stash grid for fabric records. It first creates five drop-down
' editors and registers them with tblStash: three are filled from lists loaded through the shared
' gsGridItems buffer, and two have fixed choices. It then generates GridView1's columns from the
' bound data and configures each one by its field position. Display order comes from VisibleIndex,
' and most columns take their visibility from a flag in udtFabricSettings. Any exception ends the
' setup early and is passed, with the method's name, to GeneralError.
Option Explicit On
Option Infer Off
Imports System.Data.SqlServerCe
Imports DevExpress.XtraRichEdit.Layout

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraRichEdit
Imports DevExpress.Data.Filtering
Imports System.Reflection
Imports DevExpress.XtraBars


Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Expects tblStash to be bound to data with at least 27 fields in a fixed order, because
    ''' columns are picked by positions 0 through 26. Expects udtFabricSettings to be filled before
    ''' the call, because its flags are read here to decide which columns are shown.
    ''' </summary>
    Private Sub SetFabricColumns()

        Try

            ' Each look-up editor is created, filled, styled and registered with the grid before
            ' any column is configured, because the column setup below attaches them through
            ' ColumnEdit.
            Dim comboConstruction As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Fills the shared gsGridItems array and giGridItemsCount with construction types. The
            ' loop must copy them out at once, because the next Load call writes into the same
            ' buffer.
            LoadGridConstructionTypesCombo()

            ' Copies items 0 through giGridItemsCount - 1. With a count of zero the body never
            ' runs and the combo stays empty.
            For i As Integer = 0 To giGridItemsCount - 1
                comboConstruction.Items.Add(gsGridItems(i))
            Next
            With comboConstruction
                ' These settings keep the user from typing free text, and ImmediatePopup with
                ' SingleClick opens the list as soon as the cell is clicked. The same four
                ' settings are repeated for every combo below.
                .TextEditStyle = TextEditStyles.HideTextEditor
                .AppearanceFocused.BorderColor = Color.Blue
                .ShowDropDown = ShowDropDown.SingleClick
                .ImmediatePopup = True
            End With
            ' Adding the item to the grid's RepositoryItems collection makes it belong to the
            ' grid, so a column can use it as its in-place editor.
            tblStash.RepositoryItems.Add(comboConstruction)

            Dim comboDirection As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Direction choices are fixed in code rather than loaded, so this list is the only
            ' place to change them.
            comboDirection.Items.Add("Any Way")
            comboDirection.Items.Add("One Way")
            comboDirection.Items.Add("Two Way")
            With comboDirection
                .TextEditStyle = TextEditStyles.HideTextEditor
                .AppearanceFocused.BorderColor = Color.Blue
                .ShowDropDown = ShowDropDown.SingleClick
                .ImmediatePopup = True
            End With
            tblStash.RepositoryItems.Add(comboDirection)

            Dim comboColorFamilies As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Overwrites the buffer left by the construction-types load. The construction combo
            ' keeps the copy it took in the loop above.
            LoadGridColorFamiliesCombo()
            ' Same copy as for construction types. A count of zero leaves this combo empty too.
            For i As Integer = 0 To giGridItemsCount - 1
                comboColorFamilies.Items.Add(gsGridItems(i))
            Next
            With comboColorFamilies
                .TextEditStyle = TextEditStyles.HideTextEditor
                .AppearanceFocused.BorderColor = Color.Blue
                .ShowDropDown = ShowDropDown.SingleClick
                .ImmediatePopup = True
            End With
            tblStash.RepositoryItems.Add(comboColorFamilies)

            Dim comboLayout As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Layout choices are fixed in code. This combo is later attached to field 3, whose
            ' visibility follows the SpreadType flag.
            comboLayout.Items.Add("Flat")
            comboLayout.Items.Add("Folded")
            comboLayout.Items.Add("Tube")
            comboLayout.Items.Add("Faced")
            With comboLayout
                .TextEditStyle = TextEditStyles.HideTextEditor
                .AppearanceFocused.BorderColor = Color.Blue
                .ShowDropDown = ShowDropDown.SingleClick
                .ImmediatePopup = True
            End With
            tblStash.RepositoryItems.Add(comboLayout)

            Dim comboVendor As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' Third and last use of the shared buffer, this time filled with vendors. The list
            ' ends up on the Source column (field 7).
            LoadGridVendorsComboBox()
            For i As Integer = 0 To giGridItemsCount - 1
                comboVendor.Items.Add(gsGridItems(i))
            Next
            With comboVendor
                .TextEditStyle = TextEditStyles.HideTextEditor
                .AppearanceFocused.BorderColor = Color.Blue
                .ShowDropDown = ShowDropDown.SingleClick
                .ImmediatePopup = True
            End With
            tblStash.RepositoryItems.Add(comboVendor)

            ' Makes the grid finish initializing and bind to its data now, so that PopulateColumns
            ' below can find the fields.
            tblStash.ForceInitialize()

            ' Creates one column per data field, in field order. This is why Columns(n) below
            ' means a field position, not a display position.
            GridView1.PopulateColumns()
            ' Set options that affect behavior and appearance
            GridView1.OptionsView.ShowViewCaption = True
            ' The caption bar turned on in the line above shows the text in sTableName.
            GridView1.ViewCaption = sTableName
            ' With MultiSelect on, several rows can be selected at once. ClearSelection later
            ' makes the grid start with none selected.
            GridView1.OptionsSelection.MultiSelect = True
            ' With auto width off, each column keeps its own width and the grid scrolls sideways
            ' instead of squeezing every column into the view.
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            ' Moving is off so that the order set through VisibleIndex below stays as set.
            ' Resizing and sorting remain available to the user.
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            ' Each variable is named after the field its Columns(n) index picks. For example,
            ' colActive is field 20 and is shown second, and colConstruction is field 1 and is
            ' shown third.
            Dim colName As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(0)
            ' VisibleIndex values run from 0 to 26 in the order of the blocks below and give the
            ' left-to-right order. A column whose Visible is set to False is hidden whatever its
            ' index.
            colName.VisibleIndex = 0
            colName.Width = 200
            ' The name column is read-only in the grid.
            colName.OptionsColumn.AllowEdit = False
            ' SortOrder None on each column clears any sort, so rows appear in the data source's
            ' order until the user sorts by a header.
            colName.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            ' New Font(font, style) keeps the header font's family and size and changes only its
            ' style to Regular. Every column below repeats this.
            colName.AppearanceHeader.Font = New Font(colName.AppearanceHeader.Font, FontStyle.Regular)
            ' Name and Active are always shown. The other columns take their visibility from
            ' udtFabricSettings, except the ones forced to stay hidden.
            colName.Visible = True

            ' Field 20 is placed second even though it comes late in field order, which shows how
            ' display position and field index differ.
            Dim colActive As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(20)
            colActive.VisibleIndex = 1
            colActive.Width = 75
            colActive.OptionsColumn.AllowEdit = True
            colActive.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colActive.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colActive.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colActive.AppearanceHeader.Font = New Font(colActive.AppearanceHeader.Font, FontStyle.Regular)
            colActive.Visible = True

            Dim colConstruction As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(1)
            colConstruction.VisibleIndex = 2
            colConstruction.Width = 85
            colConstruction.OptionsColumn.AllowEdit = True
            colConstruction.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colConstruction.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colConstruction.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colConstruction.AppearanceHeader.Font = New Font(colConstruction.AppearanceHeader.Font, FontStyle.Regular)
            ' Hidden when the Construction flag is False. The combo is attached either way, so it
            ' works whenever the column is shown.
            colConstruction.Visible = udtFabricSettings.Construction
            colConstruction.ColumnEdit = comboConstruction
            ' ShowAlways draws the drop-down button in every cell of the column, not only in the
            ' cell being edited. The other combo columns use the same setting.
            colConstruction.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim colDirection As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(2)
            colDirection.VisibleIndex = 3
            colDirection.Width = 75
            colDirection.OptionsColumn.AllowEdit = True
            colDirection.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colDirection.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDirection.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDirection.AppearanceHeader.Font = New Font(colDirection.AppearanceHeader.Font, FontStyle.Regular)
            colDirection.Visible = udtFabricSettings.Direction
            colDirection.ColumnEdit = comboDirection
            colDirection.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            ' Field 26 is the highest index used, so the data must have at least 27 fields. An
            ' index past the end raises an exception, which the Catch block reports, and the rest
            ' of the setup is skipped.
            Dim colColorFamily As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(26)
            colColorFamily.VisibleIndex = 4
            colColorFamily.Width = 100
            colColorFamily.OptionsColumn.AllowEdit = True
            colColorFamily.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colColorFamily.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colColorFamily.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colColorFamily.AppearanceHeader.Font = New Font(colColorFamily.AppearanceHeader.Font, FontStyle.Regular)
            colColorFamily.Visible = udtFabricSettings.ColorFamily
            colColorFamily.ColumnEdit = comboColorFamilies
            colColorFamily.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim colLayout As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(3)
            ' Caption replaces the header text that PopulateColumns took from the field name. Only
            ' Layout, Fibers, Qty Bought, Units, Front Image and Back Image get new captions.
            colLayout.Caption = "Layout"
            colLayout.VisibleIndex = 5
            colLayout.Width = 75
            colLayout.OptionsColumn.AllowEdit = True
            colLayout.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colLayout.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colLayout.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colLayout.AppearanceHeader.Font = New Font(colLayout.AppearanceHeader.Font, FontStyle.Regular)
            ' Visibility comes from the SpreadType flag; there is no flag named Layout.
            colLayout.Visible = udtFabricSettings.SpreadType
            colLayout.ColumnEdit = comboLayout
            colLayout.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            ' From here on, a column with no ColumnEdit line uses the editor the grid picks for
            ' the field's data type.
            Dim colStorage As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(9)
            colStorage.VisibleIndex = 6
            colStorage.Width = 75
            colStorage.OptionsColumn.AllowEdit = True
            colStorage.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colStorage.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colStorage.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colStorage.AppearanceHeader.Font = New Font(colStorage.AppearanceHeader.Font, FontStyle.Regular)
            colStorage.Visible = udtFabricSettings.Storage

            Dim colWidth As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(12)
            colWidth.VisibleIndex = 7
            colWidth.Width = 50
            colWidth.OptionsColumn.AllowEdit = True
            colWidth.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colWidth.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colWidth.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colWidth.AppearanceHeader.Font = New Font(colWidth.AppearanceHeader.Font, FontStyle.Regular)
            colWidth.Visible = udtFabricSettings.Width

            Dim colWeight As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(13)
            colWeight.VisibleIndex = 8
            colWeight.Width = 50
            colWeight.OptionsColumn.AllowEdit = True
            colWeight.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colWeight.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colWeight.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colWeight.AppearanceHeader.Font = New Font(colWeight.AppearanceHeader.Font, FontStyle.Regular)
            colWeight.Visible = udtFabricSettings.Weight

            Dim colTopSelvage As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(14)
            colTopSelvage.VisibleIndex = 9
            colTopSelvage.Width = 100
            colTopSelvage.OptionsColumn.AllowEdit = True
            colTopSelvage.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colTopSelvage.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTopSelvage.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTopSelvage.AppearanceHeader.Font = New Font(colTopSelvage.AppearanceHeader.Font, FontStyle.Regular)
            colTopSelvage.Visible = udtFabricSettings.TopSelvage

            Dim colBottomSelvage As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(15)
            colBottomSelvage.VisibleIndex = 10
            colBottomSelvage.Width = 100
            colBottomSelvage.OptionsColumn.AllowEdit = True
            colBottomSelvage.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colBottomSelvage.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colBottomSelvage.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colBottomSelvage.AppearanceHeader.Font = New Font(colBottomSelvage.AppearanceHeader.Font, FontStyle.Regular)
            colBottomSelvage.Visible = udtFabricSettings.BottomSelvage

            ' Field 10 appears after fields 12 to 15 on screen, because display order follows
            ' VisibleIndex and not field index.
            Dim colHorzStretch As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(10)
            colHorzStretch.VisibleIndex = 11
            colHorzStretch.Width = 100
            colHorzStretch.OptionsColumn.AllowEdit = True
            colHorzStretch.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colHorzStretch.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colHorzStretch.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colHorzStretch.AppearanceHeader.Font = New Font(colHorzStretch.AppearanceHeader.Font, FontStyle.Regular)
            colHorzStretch.Visible = udtFabricSettings.HStretch

            Dim colVertStretch As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(11)
            colVertStretch.VisibleIndex = 12
            colVertStretch.Width = 100
            colVertStretch.OptionsColumn.AllowEdit = True
            colVertStretch.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colVertStretch.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colVertStretch.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colVertStretch.AppearanceHeader.Font = New Font(colVertStretch.AppearanceHeader.Font, FontStyle.Regular)
            colVertStretch.Visible = udtFabricSettings.VStretch

            Dim colDescription As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(5)
            colDescription.VisibleIndex = 13
            colDescription.Width = 75
            colDescription.OptionsColumn.AllowEdit = True
            colDescription.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colDescription.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDescription.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDescription.AppearanceHeader.Font = New Font(colDescription.AppearanceHeader.Font, FontStyle.Regular)
            colDescription.Visible = udtFabricSettings.Description

            ' Field 4 is shown at position 14, after Description, which is field 5.
            Dim colFiber As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(4)
            colFiber.Caption = "Fibers"
            colFiber.VisibleIndex = 14
            colFiber.Width = 75
            colFiber.OptionsColumn.AllowEdit = True
            colFiber.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colFiber.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colFiber.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colFiber.AppearanceHeader.Font = New Font(colFiber.AppearanceHeader.Font, FontStyle.Regular)
            colFiber.Visible = udtFabricSettings.Fibers

            Dim colColors As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(6)
            colColors.VisibleIndex = 15
            colColors.Width = 75
            colColors.OptionsColumn.AllowEdit = True
            colColors.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colColors.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colColors.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colColors.AppearanceHeader.Font = New Font(colColors.AppearanceHeader.Font, FontStyle.Regular)
            colColors.Visible = udtFabricSettings.Colors

            Dim colCare As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(19)
            colCare.VisibleIndex = 16
            colCare.Width = 100
            colCare.OptionsColumn.AllowEdit = True
            colCare.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colCare.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colCare.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colCare.AppearanceHeader.Font = New Font(colCare.AppearanceHeader.Font, FontStyle.Regular)
            colCare.Visible = udtFabricSettings.Care

            Dim colSource As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(7)
            colSource.VisibleIndex = 17
            colSource.Width = 100
            colSource.OptionsColumn.AllowEdit = True
            colSource.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colSource.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colSource.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colSource.AppearanceHeader.Font = New Font(colSource.AppearanceHeader.Font, FontStyle.Regular)
            colSource.Visible = udtFabricSettings.Source
            ' The Source column's choices come from the vendor list loaded earlier through the
            ' shared buffer.
            colSource.ColumnEdit = comboVendor
            colSource.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim colQuantity As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(16)
            colQuantity.Caption = "Qty Bought"
            colQuantity.VisibleIndex = 18
            colQuantity.Width = 75
            colQuantity.OptionsColumn.AllowEdit = True
            colQuantity.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colQuantity.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colQuantity.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colQuantity.AppearanceHeader.Font = New Font(colQuantity.AppearanceHeader.Font, FontStyle.Regular)
            colQuantity.Visible = udtFabricSettings.Quantity

            Dim colUnits As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(22)
            colUnits.Caption = "Units"
            colUnits.VisibleIndex = 19
            colUnits.Width = 75
            colUnits.OptionsColumn.AllowEdit = True
            colUnits.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colUnits.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colUnits.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colUnits.AppearanceHeader.Font = New Font(colUnits.AppearanceHeader.Font, FontStyle.Regular)
            ' Units reads the Quantity flag, the same flag as Qty Bought, so the two columns are
            ' always shown or hidden together.
            colUnits.Visible = udtFabricSettings.Quantity

            Dim colQtyLeft As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(17)
            colQtyLeft.VisibleIndex = 20
            colQtyLeft.Width = 75
            colQtyLeft.OptionsColumn.AllowEdit = True
            colQtyLeft.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colQtyLeft.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colQtyLeft.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colQtyLeft.AppearanceHeader.Font = New Font(colQtyLeft.AppearanceHeader.Font, FontStyle.Regular)
            ' Quantity left has its own flag, QuantityLeft, separate from the flag that controls
            ' Qty Bought and Units.
            colQtyLeft.Visible = udtFabricSettings.QuantityLeft

            Dim colPrice As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(18)
            colPrice.VisibleIndex = 21
            colPrice.Width = 75
            colPrice.OptionsColumn.AllowEdit = True
            colPrice.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colPrice.AppearanceHeader.Font = New Font(colPrice.AppearanceHeader.Font, FontStyle.Regular)
            colPrice.Visible = udtFabricSettings.Price

            Dim colDate As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(8)
            colDate.VisibleIndex = 22
            colDate.Width = 75
            colDate.OptionsColumn.AllowEdit = True
            colDate.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colDate.AppearanceHeader.Font = New Font(colDate.AppearanceHeader.Font, FontStyle.Regular)
            ' Visibility follows the DatePurchased flag.
            colDate.Visible = udtFabricSettings.DatePurchased

            Dim colColorName As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(21)
            colColorName.VisibleIndex = 23
            colColorName.Width = 100
            colColorName.OptionsColumn.AllowEdit = True
            colColorName.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colColorName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colColorName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colColorName.AppearanceHeader.Font = New Font(colColorName.AppearanceHeader.Font, FontStyle.Regular)
            ' Always hidden here, whatever udtFabricSettings holds. There is no settings flag for
            ' this column.
            colColorName.Visible = False

            Dim colImage1 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(23)
            colImage1.Caption = "Front Image"
            colImage1.VisibleIndex = 24
            colImage1.Width = 100
            ' Both image columns are read-only, so their values cannot be edited in the cell.
            colImage1.OptionsColumn.AllowEdit = False
            colImage1.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colImage1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colImage1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colImage1.AppearanceHeader.Font = New Font(colImage1.AppearanceHeader.Font, FontStyle.Regular)
            colImage1.Visible = udtFabricSettings.Image1

            Dim colImage2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(24)
            colImage2.Caption = "Back Image"
            colImage2.VisibleIndex = 25
            colImage2.Width = 100
            colImage2.OptionsColumn.AllowEdit = False
            colImage2.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colImage2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colImage2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colImage2.AppearanceHeader.Font = New Font(colImage2.AppearanceHeader.Font, FontStyle.Regular)
            colImage2.Visible = udtFabricSettings.Image2

            ' Field 25 only gets the last index and is always hidden. No width, alignment or font
            ' is set for it.
            Dim colUpgraded As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(25)
            colUpgraded.VisibleIndex = 26
            colUpgraded.Visible = False

            ' Makes GridView1, the view whose columns were just configured, the grid's main view.
            tblStash.MainView = GridView1
            ' Starts the grid with no rows selected, even though MultiSelect is on.
            GridView1.ClearSelection()
            ' With print auto width off, printing keeps the column widths instead of fitting them
            ' to the page width.
            GridView1.OptionsPrint.AutoWidth = False
            ' Resizes columns to fit their content. The Width values set above are only starting
            ' sizes that this call may change.
            GridView1.BestFitColumns()

            ' set up filter
            GridView1.OptionsCustomization.AllowFilter = True
            GridView1.OptionsView.ShowAutoFilterRow = True                  ' shows customization row
            ' The filter editor dialog is turned off. The auto-filter row and the header filters,
            ' allowed by AllowFilter, remain as ways to filter.
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' GetCurrentMethod returns this method's own name, SetFabricColumns, so the error
            ' report shows where the failure happened.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' The error is not rethrown. After GeneralError returns, the method ends with whatever
            ' setup was finished before the failure.
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Class
