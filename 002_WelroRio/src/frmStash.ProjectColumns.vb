' Sets up the projects grid on the stash form. SetProjectColumns builds three drop-down editors
' and fills each from the shared gsGridItems/giGridItemsCount buffer right after calling the
' matching loader. It registers them with tblStash, regenerates GridView1's columns from the data
' source, and configures each column by its position. Visibility comes from the flags in
' udtProjectSettings, and the drop-downs go on column 17, the pattern column and both fabric
' columns. Because columns are found by index, the data source must already be bound with its
' fields in the expected order. Any exception goes to GeneralError, and the rest of the setup is
' not done.
Imports DevExpress.XtraEditors.Repository
Imports System.Reflection

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Columns are addressed by position, Columns(0) through Columns(19), not by field name, so the
    ''' bound data needs at least 20 fields in the expected order. With fewer fields, the first
    ''' missing index throws and control jumps to the Catch. That skips MainView, the selection
    ''' reset, best-fit and the filter settings.
    ''' </summary>
    Friend Sub SetProjectColumns()
        Try
            ' Items keeps its own string entries, so when a later loader reuses the shared buffer,
            ' the list already added here does not change.
            Dim colsize As New RepositoryItemComboBox
            ' The loop below reads the shared gsGridItems/giGridItemsCount pair, not a return
            ' value, so it has to stay directly after this loader and before the next loader call.
            LoadGridProjectTypesCombo()
            ' The bound is count minus one. A count of 3 adds gsGridItems(0) to gsGridItems(2). A
            ' count of 0 gives For 0 To -1, which adds nothing and leaves an empty drop-down.
            For i = 0 To giGridItemsCount - 1
                colsize.Items.Add(gsGridItems(i))
            Next
            ' HideTextEditor stops free typing, so a cell can only take a value from the list.
            ' SingleClick and ImmediatePopup open that list as soon as the cell is clicked.
            colsize.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            colsize.AppearanceFocused.BorderColor = Color.Blue
            colsize.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            colsize.ImmediatePopup = True
            ' Registering the item in tblStash's repository puts it in the grid's collection of
            ' editors, and column 17 later points to this same instance.
            Me.tblStash.RepositoryItems.Add(colsize)

            Dim colpattern As New RepositoryItemComboBox
            ' This follows the same loader-then-copy order as above, so the pattern list is
            ' whatever the buffer holds after LoadGridProjectPatternsCombo.
            LoadGridProjectPatternsCombo()
            For i = 0 To giGridItemsCount - 1
                colpattern.Items.Add(gsGridItems(i))
            Next
            colpattern.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            colpattern.AppearanceFocused.BorderColor = Color.Blue
            colpattern.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            colpattern.ImmediatePopup = True
            Me.tblStash.RepositoryItems.Add(colpattern)

            ' A single fabric editor is created and assigned to both Fabric1 and Fabric2, so the
            ' two columns always offer an identical list.
            Dim colfabric As New RepositoryItemComboBox
            LoadGridProjectFabricsCombo()
            For i = 0 To giGridItemsCount - 1
                colfabric.Items.Add(gsGridItems(i))
            Next
            colfabric.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            colfabric.AppearanceFocused.BorderColor = Color.Blue
            colfabric.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
            colfabric.ImmediatePopup = True
            Me.tblStash.RepositoryItems.Add(colfabric)

            ' ForceInitialize makes the grid set up its view and binding first. PopulateColumns
            ' then rebuilds GridView1's columns from the data source fields, so all per-column
            ' settings must come after it.
            Me.tblStash.ForceInitialize()
            GridView1.PopulateColumns()
            GridView1.OptionsView.ShowViewCaption = True
            GridView1.ViewCaption = sTableName
            ' MultiSelect allows several rows to be selected at once. ClearSelection near the end
            ' makes the view start with none selected.
            GridView1.OptionsSelection.MultiSelect = True
            ' With ColumnAutoWidth off, columns keep their own widths and the grid scrolls
            ' sideways instead of squeezing every column into the view.
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            ' Moving is disabled, so the display order stays as set by the VisibleIndex values
            ' below. Resizing and header sorting stay available.
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            ' Display order differs from data order. Name (field 0) is placed first, Active (field
            ' 11) second and field 17 third, and the remaining fields follow in their own
            ' sequence. Name is always shown and read-only.
            With GridView1.Columns(0) '0=Name
                .VisibleIndex = 0
                .Width = 200
                .OptionsColumn.AllowEdit = False
                ' Every column starts with no sort order, so rows appear in data order until the
                ' user sorts by clicking a header.
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' New Font(font, Regular) keeps the header font's family and size but drops any
                ' bold or italic style.
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(11) '11=Active
                .VisibleIndex = 1
                .Width = 50
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = True
            End With

            ' Column 17 gets the combo filled by LoadGridProjectTypesCombo, and its visibility
            ' follows udtProjectSettings.Type.
            With GridView1.Columns(17)
                .VisibleIndex = 2
                .Width = 85
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                ' Visible is set after VisibleIndex, so when the settings flag is False the column
                ' stays hidden whatever index was assigned above.
                .Visible = udtProjectSettings.Type
                .ColumnEdit = colsize
                ' ShowAlways draws the drop-down button in every cell of the column, not only in
                ' the focused cell.
                .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            End With

            With GridView1.Columns(1) '1=StartDate
                ' Setting Caption replaces the header text that PopulateColumns derived from the
                ' field.
                .Caption = "Start Date"
                .VisibleIndex = 3
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Start
            End With

            With GridView1.Columns(2) '2=FinishDate
                .Caption = "End Date"
                .VisibleIndex = 4
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Finish
            End With

            With GridView1.Columns(3) '3=Pattern
                .VisibleIndex = 5
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Pattern
                .ColumnEdit = colpattern
                .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            End With

            ' Size has no ColumnEdit, so it keeps the default editor for its field type, unlike
            ' the combo-backed column 17.
            With GridView1.Columns(4) '4=Size
                .Caption = "Size"
                .VisibleIndex = 6
                .Width = 50
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.ProjectSize
            End With

            With GridView1.Columns(5) '5=Fabric1
                .Caption = "Fabric"
                .VisibleIndex = 7
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Fabric1
                .ColumnEdit = colfabric
                .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            End With

            ' Fabric2 shares colfabric and the caption "Fabric" with Fabric1, so the two headers
            ' can only be told apart by position.
            With GridView1.Columns(6) '6=Fabric2
                .Caption = "Fabric"
                .VisibleIndex = 8
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Fabric2
                .ColumnEdit = colfabric
                .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
            End With

            With GridView1.Columns(7) '7=Color
                .VisibleIndex = 9
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Color
            End With

            With GridView1.Columns(8) '8=Cost
                .VisibleIndex = 10
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Cost
            End With

            With GridView1.Columns(9) '9=Inspiration
                .VisibleIndex = 11
                .Width = 100
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Inspiration
            End With

            With GridView1.Columns(16) '16=Description
                .VisibleIndex = 12
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Description
            End With

            With GridView1.Columns(15) '15=Embellishment
                .VisibleIndex = 13
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Embellishment
            End With

            With GridView1.Columns(10) '10=Notes
                .VisibleIndex = 14
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Notes
            End With

            With GridView1.Columns(18) '18=Image1
                .Caption = "Image 1"
                .VisibleIndex = 15
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Image1
            End With

            With GridView1.Columns(12) '12=Image2
                .Caption = "Image 2"
                .VisibleIndex = 16
                .Width = 100
                .OptionsColumn.AllowEdit = True
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Image2
            End With

            ' Image3 and Image4 are read-only, while Image1 and Image2 allow editing.
            With GridView1.Columns(13) '13=Image3
                .Caption = "Image 3"
                .VisibleIndex = 17
                .Width = 100
                .OptionsColumn.AllowEdit = False
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Image3
            End With

            With GridView1.Columns(14) '14=Image4
                .Caption = "Image 4"
                .VisibleIndex = 24
                .Width = 100
                .OptionsColumn.AllowEdit = False
                .SortOrder = DevExpress.Data.ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New Font(.AppearanceHeader.Font, Global.System.Drawing.FontStyle.Regular)
                .Visible = udtProjectSettings.Image4
            End With

            ' Upgraded stays in the view so its value travels with the row, but it is never shown.
            With GridView1.Columns(19) '19=Upgraded
                .VisibleIndex = 19
                .Visible = False
            End With

            ' Making GridView1 the MainView is what the grid displays. The selection is cleared
            ' after this assignment so the view opens with no rows selected.
            Me.tblStash.MainView = GridView1
            GridView1.ClearSelection()

            ' Print AutoWidth off keeps printed columns at their grid widths instead of shrinking
            ' them to fit the page width.
            GridView1.OptionsPrint.AutoWidth = False
            ' BestFitColumns measures cell and header content of the visible columns and resizes
            ' them, replacing the Width values set above for those columns.
            GridView1.BestFitColumns()

            ' The auto filter row gives each column a filter cell above the data rows. The filter
            ' editor dialog is turned off, so filtering stays in that row and the header filter
            ' menus.
            GridView1.OptionsCustomization.AllowFilter = True
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch excABC As Exception
            ' GetCurrentMethod.Name yields "SetProjectColumns" for GeneralError. The exception is
            ' not rethrown, so the caller returns normally even when the grid is only partly
            ' configured.
            Dim sProcedureName As String
            sProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcedureName, excABC)
        End Try
    End Sub

End Class
