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
    ''' Builds the five dropdown editors, then orders, sizes, captions and shows or hides every
    ''' fabric column. Columns are picked by field position, so the bound data must have at least 27
    ''' fields (positions 0 to 26). With fewer, the first out-of-range Columns(n) throws, and every
    ''' step after it is skipped, including the filter row setup.
    ''' </summary>
    Private Sub SetFabricColumns()

        Try

            Dim comboConstruction As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            ' The three loaded lists all come through the same gsGridItems/giGridItemsCount pair,
            ' so each Load call must be followed at once by its copy loop, before the next Load
            ' call. If the count is zero, the loop does not run and the dropdown is empty.
            LoadGridConstructionTypesCombo()

            For i As Integer = 0 To giGridItemsCount - 1
                comboConstruction.Items.Add(gsGridItems(i))
            Next
            With comboConstruction
                ' The cell text box is hidden, so a value can only be picked from the list, not
                ' typed. ShowDropDown and ImmediatePopup make a single click open the list.
                .TextEditStyle = TextEditStyles.HideTextEditor
                .AppearanceFocused.BorderColor = Color.Blue
                .ShowDropDown = ShowDropDown.SingleClick
                .ImmediatePopup = True
            End With
            ' The editor is added to the grid's repository so it lives with the grid. It is also
            ' assigned as a ColumnEdit further down.
            tblStash.RepositoryItems.Add(comboConstruction)

            Dim comboDirection As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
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
            LoadGridColorFamiliesCombo()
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

            ' Forces the grid to bind its data source now, so PopulateColumns below can build one
            ' column per field.
            tblStash.ForceInitialize()

            ' Recreates the columns from the data source fields. Each field's name is its caption
            ' unless a Caption is set below.
            GridView1.PopulateColumns()
            ' Set options that affect behavior and appearance
            GridView1.OptionsView.ShowViewCaption = True
            GridView1.ViewCaption = sTableName
            GridView1.OptionsSelection.MultiSelect = True
            ' Off, so each column keeps its own width and the view scrolls sideways instead of
            ' squeezing all columns into the form.
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            ' Users cannot drag columns, so the VisibleIndex values set below are the only column
            ' order.
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            ' The variable names do not match field positions; only the Columns(n) index chooses
            ' the field. For example, col2 is field 20 and is shown second, and col3 is field 1
            ' and is shown third.
            Dim col0 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(0)
            col0.VisibleIndex = 0
            col0.Width = 200
            col0.OptionsColumn.AllowEdit = False
            ' No initial sort. AllowSort above still lets the user sort by clicking a header.
            col0.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col0.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col0.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            ' Makes a copy of the current header font with the style set to regular, so the
            ' headers are not bold.
            col0.AppearanceHeader.Font = New Font(col0.AppearanceHeader.Font, FontStyle.Regular)
            ' In each block, Visible is set after VisibleIndex. Setting a VisibleIndex of 0 or
            ' more makes a column visible, so if the order were reversed, a column the settings
            ' turn off would reappear.
            col0.Visible = True

            Dim col2 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(20)
            col2.VisibleIndex = 1
            col2.Width = 75
            col2.OptionsColumn.AllowEdit = True
            col2.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col2.AppearanceHeader.Font = New Font(col2.AppearanceHeader.Font, FontStyle.Regular)
            col2.Visible = True

            Dim col3 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(1)
            col3.VisibleIndex = 2
            col3.Width = 85
            col3.OptionsColumn.AllowEdit = True
            col3.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col3.AppearanceHeader.Font = New Font(col3.AppearanceHeader.Font, FontStyle.Regular)
            ' Each optional column takes its visibility from the user's saved fabric column
            ' settings.
            col3.Visible = udtFabricSettings.Construction
            col3.ColumnEdit = comboConstruction
            ' Shows the dropdown button in every row, not only in the focused cell.
            col3.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim col4 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(2)
            col4.VisibleIndex = 3
            col4.Width = 75
            col4.OptionsColumn.AllowEdit = True
            col4.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col4.AppearanceHeader.Font = New Font(col4.AppearanceHeader.Font, FontStyle.Regular)
            col4.Visible = udtFabricSettings.Direction
            col4.ColumnEdit = comboDirection
            col4.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            ' Field 26 is the highest position used here, which is where the 27-field minimum
            ' comes from.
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
            colLayout.Caption = "Layout"
            colLayout.VisibleIndex = 5
            colLayout.Width = 75
            colLayout.OptionsColumn.AllowEdit = True
            colLayout.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colLayout.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colLayout.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colLayout.AppearanceHeader.Font = New Font(colLayout.AppearanceHeader.Font, FontStyle.Regular)
            ' The Layout column is driven by the SpreadType setting.
            colLayout.Visible = udtFabricSettings.SpreadType
            colLayout.ColumnEdit = comboLayout
            colLayout.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim col7 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(9)
            col7.VisibleIndex = 6
            col7.Width = 75
            col7.OptionsColumn.AllowEdit = True
            col7.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col7.AppearanceHeader.Font = New Font(col7.AppearanceHeader.Font, FontStyle.Regular)
            col7.Visible = udtFabricSettings.Storage

            Dim col8 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(12)
            col8.VisibleIndex = 7
            col8.Width = 50
            col8.OptionsColumn.AllowEdit = True
            col8.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col8.AppearanceHeader.Font = New Font(col8.AppearanceHeader.Font, FontStyle.Regular)
            col8.Visible = udtFabricSettings.Width

            Dim col9 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(13)
            col9.VisibleIndex = 8
            col9.Width = 50
            col9.OptionsColumn.AllowEdit = True
            col9.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col9.AppearanceHeader.Font = New Font(col9.AppearanceHeader.Font, FontStyle.Regular)
            col9.Visible = udtFabricSettings.Weight

            Dim col10 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(14)
            col10.VisibleIndex = 9
            col10.Width = 100
            col10.OptionsColumn.AllowEdit = True
            col10.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col10.AppearanceHeader.Font = New Font(col10.AppearanceHeader.Font, FontStyle.Regular)
            col10.Visible = udtFabricSettings.TopSelvage

            Dim col11 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(15)
            col11.VisibleIndex = 10
            col11.Width = 100
            col11.OptionsColumn.AllowEdit = True
            col11.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col11.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col11.AppearanceHeader.Font = New Font(col11.AppearanceHeader.Font, FontStyle.Regular)
            col11.Visible = udtFabricSettings.BottomSelvage

            Dim col12 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(10)
            col12.VisibleIndex = 11
            col12.Width = 100
            col12.OptionsColumn.AllowEdit = True
            col12.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col12.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col12.AppearanceHeader.Font = New Font(col12.AppearanceHeader.Font, FontStyle.Regular)
            col12.Visible = udtFabricSettings.HStretch

            Dim col13 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(11)
            col13.VisibleIndex = 12
            col13.Width = 100
            col13.OptionsColumn.AllowEdit = True
            col13.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col13.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col13.AppearanceHeader.Font = New Font(col13.AppearanceHeader.Font, FontStyle.Regular)
            col13.Visible = udtFabricSettings.VStretch

            Dim col14 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(5)
            col14.VisibleIndex = 13
            col14.Width = 75
            col14.OptionsColumn.AllowEdit = True
            col14.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col14.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col14.AppearanceHeader.Font = New Font(col14.AppearanceHeader.Font, FontStyle.Regular)
            col14.Visible = udtFabricSettings.Description

            Dim col15 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(4)
            col15.Caption = "Fibers"
            col15.VisibleIndex = 14
            col15.Width = 75
            col15.OptionsColumn.AllowEdit = True
            col15.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col15.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col15.AppearanceHeader.Font = New Font(col15.AppearanceHeader.Font, FontStyle.Regular)
            col15.Visible = udtFabricSettings.Fibers

            Dim col16 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(6)
            col16.VisibleIndex = 15
            col16.Width = 75
            col16.OptionsColumn.AllowEdit = True
            col16.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col16.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col16.AppearanceHeader.Font = New Font(col16.AppearanceHeader.Font, FontStyle.Regular)
            col16.Visible = udtFabricSettings.Colors

            Dim col21 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(19)
            col21.VisibleIndex = 16
            col21.Width = 100
            col21.OptionsColumn.AllowEdit = True
            col21.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col21.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col21.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col21.AppearanceHeader.Font = New Font(col21.AppearanceHeader.Font, FontStyle.Regular)
            col21.Visible = udtFabricSettings.Care

            Dim col17 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(7)
            col17.VisibleIndex = 17
            col17.Width = 100
            col17.OptionsColumn.AllowEdit = True
            col17.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col17.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col17.AppearanceHeader.Font = New Font(col17.AppearanceHeader.Font, FontStyle.Regular)
            col17.Visible = udtFabricSettings.Source
            ' The vendor list feeds the Source column.
            col17.ColumnEdit = comboVendor
            col17.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways

            Dim col18 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(16)
            col18.Caption = "Qty Bought"
            col18.VisibleIndex = 18
            col18.Width = 75
            col18.OptionsColumn.AllowEdit = True
            col18.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col18.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col18.AppearanceHeader.Font = New Font(col18.AppearanceHeader.Font, FontStyle.Regular)
            col18.Visible = udtFabricSettings.Quantity

            ' Uses the same Quantity setting as Qty Bought, so the amount and its units are always
            ' shown or hidden together.
            Dim colUnits As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(22)
            colUnits.Caption = "Units"
            colUnits.VisibleIndex = 19
            colUnits.Width = 75
            colUnits.OptionsColumn.AllowEdit = True
            colUnits.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colUnits.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colUnits.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colUnits.AppearanceHeader.Font = New Font(colUnits.AppearanceHeader.Font, FontStyle.Regular)
            colUnits.Visible = udtFabricSettings.Quantity

            Dim col19 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(17)
            col19.VisibleIndex = 20
            col19.Width = 75
            col19.OptionsColumn.AllowEdit = True
            col19.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col19.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col19.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col19.AppearanceHeader.Font = New Font(col19.AppearanceHeader.Font, FontStyle.Regular)
            col19.Visible = udtFabricSettings.QuantityLeft

            Dim col20 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(18)
            col20.VisibleIndex = 21
            col20.Width = 75
            col20.OptionsColumn.AllowEdit = True
            col20.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col20.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col20.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col20.AppearanceHeader.Font = New Font(col20.AppearanceHeader.Font, FontStyle.Regular)
            col20.Visible = udtFabricSettings.Price

            Dim col5 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(8)
            col5.VisibleIndex = 22
            col5.Width = 75
            col5.OptionsColumn.AllowEdit = True
            col5.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col5.AppearanceHeader.Font = New Font(col5.AppearanceHeader.Font, FontStyle.Regular)
            col5.Visible = udtFabricSettings.DatePurchased

            Dim col22 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(21)
            col22.VisibleIndex = 23
            col22.Width = 100
            col22.OptionsColumn.AllowEdit = True
            col22.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col22.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col22.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col22.AppearanceHeader.Font = New Font(col22.AppearanceHeader.Font, FontStyle.Regular)
            ' Field 21 is always hidden, whatever the settings say. It still gets display position
            ' 23.
            col22.Visible = False

            Dim col23 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(23)
            col23.Caption = "Front Image"
            col23.VisibleIndex = 24
            col23.Width = 100
            ' The image columns are read-only in the grid.
            col23.OptionsColumn.AllowEdit = False
            col23.SortOrder = DevExpress.Data.ColumnSortOrder.None
            col23.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col23.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            col23.AppearanceHeader.Font = New Font(col23.AppearanceHeader.Font, FontStyle.Regular)
            col23.Visible = udtFabricSettings.Image1

            Dim colBack As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(24)
            colBack.Caption = "Back Image"
            colBack.VisibleIndex = 25
            colBack.Width = 100
            colBack.OptionsColumn.AllowEdit = False
            colBack.SortOrder = DevExpress.Data.ColumnSortOrder.None
            colBack.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colBack.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colBack.AppearanceHeader.Font = New Font(colBack.AppearanceHeader.Font, FontStyle.Regular)
            colBack.Visible = udtFabricSettings.Image2

            ' Field 25 is always hidden. It only gets a display position so that every display
            ' slot from 0 to 26 is filled.
            Dim col24 As DevExpress.XtraGrid.Columns.GridColumn = GridView1.Columns(25)
            col24.VisibleIndex = 26
            col24.Visible = False

            tblStash.MainView = GridView1
            ' Multi-select is on, so any selection made while the grid was being set up is cleared
            ' and the view starts with no rows selected.
            GridView1.ClearSelection()
            ' Printing keeps the on-screen column widths instead of shrinking the columns to fit
            ' the page.
            GridView1.OptionsPrint.AutoWidth = False
            ' Runs after all the visibility settings so it sizes only the columns that ended up
            ' shown.
            GridView1.BestFitColumns()

            ' set up filter
            GridView1.OptionsCustomization.AllowFilter = True
            GridView1.OptionsView.ShowAutoFilterRow = True                  ' shows customization row
            ' The filter editor dialog is turned off, so filtering is done only through the
            ' auto-filter row and the column headers.
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' The method name is passed along with the exception for reporting. The error is not
            ' rethrown, so the form stays open with the grid only partly set up.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Class
