' Lays out the data grid for the Sources table and handles the form's toolbar and table picker.
' Choosing a table in cboStash stores its name in sTableName, loads that table's settings, binds
' the data with BindDataSQL and then applies that table's column layout. The settings button
' repeats the same sequence after its dialog closes, so new settings reach the grid. Saving writes
' edits in SourceDataSet back through strSQL and Connection. Printing previews either the whole
' grid or a hidden copy that holds only the selected rows.
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports System.Data.SqlServerCe

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Lays out the Sources grid by data column position, so it must run after BindDataSQL has
    ''' bound the Sources data, as both callers do. The data source needs at least 15 fields
    ''' (indices 0 to 14). With fewer, Columns(n) throws, the Catch reports the error, and the
    ''' remaining layout is skipped.
    ''' </summary>
    Friend Sub SetSourceColumns()

        Try
            ' Makes the grid create and bind its view now, so PopulateColumns below can read the
            ' fields of the data source that was just bound.
            tblStash.ForceInitialize()

            ' Creates one column per data field in field order, so each Columns(n) below is the
            ' nth field of the Sources query.
            GridView1.PopulateColumns()
            GridView1.OptionsView.ShowViewCaption = True
            ' Shows the current table name as the grid caption.
            GridView1.ViewCaption = sTableName
            GridView1.OptionsSelection.MultiSelect = True
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.OptionsView.ShowGroupPanel = False 'The panel at the top where you drop columns to group the GridView
            GridView1.OptionsView.EnableAppearanceEvenRow = True
            GridView1.OptionsCustomization.AllowColumnMoving = False
            GridView1.OptionsCustomization.AllowColumnResizing = True
            GridView1.OptionsCustomization.AllowSort = True

            ' Field 0 is the only visible column that cannot be edited. It stays first and gets
            ' the widest fixed width.
            With GridView1.Columns(0)
                '0
                .VisibleIndex = 0
                .Width = 200
                .OptionsColumn.AllowEdit = False
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Builds a new Font from the header's existing font with Regular style, which
                ' drops any bold or italic style the header had.
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            ' Field 13 is moved to visible position 1, just after field 0. The on-screen order is
            ' therefore 0, 13, 1 to 6, 12, 7 to 11 rather than field order.
            With GridView1.Columns(13)
                '13
                .VisibleIndex = 1
                .Width = 50
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(1)
                '1
                .VisibleIndex = 2
                .Width = 85
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(2)
                '2
                .VisibleIndex = 3
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(3)
                '3
                .VisibleIndex = 4
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' The header font is built from column 2's header font rather than this column's
                ' own. The style is still Regular.
                .AppearanceHeader.Font = New System.Drawing.Font(GridView1.Columns(2).AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(4)
                '4
                .VisibleIndex = 5
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(5)
                '5
                .VisibleIndex = 6
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(6)
                '6
                .VisibleIndex = 7
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            ' Field 12 is placed at visible position 8, between fields 6 and 7.
            With GridView1.Columns(12)
                '12
                .VisibleIndex = 8
                .Width = 100
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(7)
                '7
                .VisibleIndex = 9
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(8)
                '8
                .VisibleIndex = 10
                .Width = 100
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Like column 3, this column builds its header font from column 2's header font.
                .AppearanceHeader.Font = New System.Drawing.Font(GridView1.Columns(2).AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(9)
                '9
                .VisibleIndex = 11
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(10)
                '10
                .VisibleIndex = 12
                .Width = 75
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            With GridView1.Columns(11)
                '11
                .VisibleIndex = 13
                .Width = 100
                .OptionsColumn.AllowEdit = True
                .SortOrder = ColumnSortOrder.None
                .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .AppearanceHeader.Font = New System.Drawing.Font(.AppearanceHeader.Font, Drawing.FontStyle.Regular)
                .Visible = True
            End With

            ' Field 14 is hidden. Setting Visible to False removes it from the visible order, so
            ' the VisibleIndex value does not place it on screen.
            With GridView1.Columns(14)
                '14
                .VisibleIndex = 14
                .Visible = False
            End With

            ' Makes GridView1 the view that tblStash displays. SaveGrid and printing read it back
            ' through FocusedView and MainView.
            tblStash.MainView = GridView1
            ' Drops any selection left over from the previous binding, so a print right after
            ' switching tables covers the whole grid. The BestFitColumns call below resizes each
            ' visible column to its content, which replaces the fixed widths set above.
            GridView1.ClearSelection()
            'prevent sizing to full grid window
            GridView1.OptionsPrint.AutoWidth = False
            'size each column to show all data
            GridView1.BestFitColumns()

            ' Filtering works only through the auto filter row, because the filter editor dialog
            ' is turned off.
            GridView1.OptionsCustomization.AllowFilter = True
            GridView1.OptionsView.ShowAutoFilterRow = True
            GridView1.OptionsFilter.AllowFilterEditor = False

        Catch ex As Exception
            ' Reports the failure with this method's name. Any layout steps after the failing one
            ' do not run.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help form without blocking, so the stash grid stays usable.
    ''' </summary>
    Private Sub btnHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
    ''' <summary>
    ''' Disposes this form and then shows frmWelcome as an MDI child of frmMain. The rest of the
    ''' handler still runs after Dispose because it only touches other forms.
    ''' </summary>
    Private Sub btnDone_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
    End Sub
    ''' <summary>
    ''' Shows the confirmation through CustomBox once SaveGrid returns.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick
        SaveGrid()
        sMsg = "The table has been saved."
        iResponse = CustomBox(sMsg, MsgBoxOk)
    End Sub
    ''' <summary>
    ''' Commits the cell being edited and the current row into the bound data, then writes every
    ''' changed row of SourceDataSet back through a new adapter built on strSQL and Connection.
    ''' </summary>
    Private Sub SaveGrid()
        ' Uses the view that currently has focus in tblStash, which SetSourceColumns and the other
        ' layout methods set to GridView1.
        Dim dView As ColumnView = TryCast(tblStash.FocusedView, ColumnView)
        ' With And, both PostEditor and UpdateCurrentRow always run. The save goes ahead only if
        ' both report success, so a value the grid rejects stops the whole write.
        If dView.PostEditor() = True And dView.UpdateCurrentRow() = True Then
            Try
                Dim dA As New SqlCeDataAdapter(strSQL, Connection)
                ' The builder is never referenced again. Creating it attaches it to the adapter,
                ' which then generates the insert, update and delete commands from the select in
                ' strSQL.
                Dim cBuilder As New SqlCeCommandBuilder(dA)
                ' Sends the pending inserts, updates and deletes in SourceDataSet to the database.
                ' Any error is reported by the Catch below, not by an exception reaching the
                ' button handler.
                dA.Update(SourceDataSet)
                dA.Dispose()
            Catch ex As Exception
                GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the settings dialog for the current table as a modal dialog, then rebuilds the grid so
    ''' the changed settings take effect. "Sources" has no case here, and cboStash_EditValueChanged
    ''' disables this button for it. Publications are matched as "Books" because that is the value
    ''' sTableName holds.
    ''' </summary>
    Private Sub btnSettings_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSettings.ItemClick
        Select Case sTableName
            Case "Fabrics"
                frmFabricSettings.ShowDialog()
            Case "Notions"
                frmNotionSettings.ShowDialog()
            Case "Patterns"
                frmPatternSettings.ShowDialog()
            Case "Books"
                frmPublicationSettings.ShowDialog()
            Case "Embroidery"
                frmEmbroiderySettings.ShowDialog()
            Case "Equipment"
                frmEquipmentSettings.ShowDialog()
            Case "Projects"
                frmProjectSettings.ShowDialog()
        End Select
        'reset the grid columns based on any changed settings
        GridView1.Columns.Clear()
        ' Repeats the per-table sequence from cboStash_EditValueChanged, keyed on the combo text
        ' rather than on sTableName. For example, the text "Publications" maps back to sTableName
        ' "Books".
        Select Case cboStash.EditValue.ToString
            Case "Fabrics"
                sTableName = "Fabrics"
                LoadFabricPrintSettings()
                BindDataSQL()
                SetFabricColumns()
            Case "Notions"
                sTableName = "Notions"
                LoadNotionsSettings()
                BindDataSQL()
                SetNotionColumns()
            Case "Patterns"
                sTableName = "Patterns"
                LoadPatternSettings()
                BindDataSQL()
                SetPatternColumns()
            Case "Publications"
                sTableName = "Books"
                LoadBookSettings()
                BindDataSQL()
                SetPublicationColumns()
            Case "Embroidery"
                sTableName = "Embroidery"
                LoadEmbroiderySettings()
                BindDataSQL()
                SetEmbroideryColumns()
            Case "Equipment"
                sTableName = "Equipment"
                LoadEquipmentSettings()
                BindDataSQL()
                SetEquipmentColumns()
            Case "Sources"
                sTableName = "Sources"
                BindDataSQL()
                SetSourceColumns()
            Case "Projects"
                sTableName = "Projects"
                LoadProjectSettings()
                BindDataSQL()
                SetProjectColumns()
        End Select
    End Sub
    ''' <summary>
    ''' Builds a print preview of the grid. The preview window is skinned like the application,
    ''' opened inside frmMain and kept out of the taskbar.
    ''' </summary>
    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrint.ItemClick
        Try
            PrintingSystem1.PreviewFormEx.AllowFormSkin = True
            PrintingSystem1.PreviewFormEx.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            PrintingSystem1.PreviewFormEx.MdiParent = frmMain
            PrintingSystem1.PreviewFormEx.MinimizeBox = False
            PrintingSystem1.PreviewFormEx.MaximizeBox = False
            PrintingSystem1.PreviewFormEx.ShowInTaskbar = False
            PrintingSystem1.PreviewFormEx.HelpButton = True

            ' With no rows selected, the live grid itself is printed. With, say, three rows
            ' selected, a hidden copy bound to only those three rows is printed instead.
            If GridView1.SelectedRowsCount = 0 Then
                PrintableComponentLink1.Component = tblStash
            Else
                PrintableComponentLink1.Component = GetGridWithSelection(tblStash)
            End If

            ' The document must be created from the chosen component before the preview can show
            ' it.
            PrintableComponentLink1.CreateDocument()
            PrintableComponentLink1.ShowPreview()
        Catch ex As Exception
            ' Logs the error without showing a dialog.
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a hidden grid that has the source view's layout but is bound to a copy of only the
    ''' selected rows. The source grid's data and selection are not changed.
    ''' </summary>
    Private Function GetGridWithSelection(ByVal grid As DevExpress.XtraGrid.GridControl) As DevExpress.XtraGrid.GridControl

        Dim newGrid As DevExpress.XtraGrid.GridControl = CloneGrid(grid)

        ' Reads the selection from the source grid's main view, so the copy follows GridView1's
        ' selected rows.
        Dim selectedRows As DataTable = GetTableOfSelectedRows(TryCast(grid.MainView, GridView))
        newGrid.DataSource = selectedRows
        Return newGrid
    End Function
    ''' <summary>
    ''' Copies the selected rows into a new table that has every column of the bound table,
    ''' including hidden ones. If the view is not bound to a DataView, it returns an empty table
    ''' with no columns, so the preview shows no data.
    ''' </summary>
    Private Function GetTableOfSelectedRows(ByVal view As GridView) As DataTable
        Dim table As New DataTable()
        'This function returns a table of the selected rows containing ALL columns
        If TypeOf (view.DataSource) Is DataView Then
            Dim dvPrint As DataView = TryCast(view.DataSource, DataView)
            Dim dtPrint As DataTable = dvPrint.Table
            'easy way to clone the datatable
            table = dtPrint.Clone()
            For Each rowHandle As Integer In view.GetSelectedRows()
                Dim row As DataRow = view.GetDataRow(rowHandle)
                ' Adds a new row from the source row's values, so later edits to the copy do not
                ' touch the bound data.
                table.Rows.Add(row.ItemArray)
            Next
            ' Marks the copied rows as unchanged, so the copy carries no pending additions.
            table.AcceptChanges()
        End If

        Return table
    End Function
    ''' <summary>
    ''' Returns a hidden grid whose new view has the source view's settings and columns. Passing
    ''' False to Assign leaves the source view's event handlers off the copy.
    ''' </summary>
    Private Function CloneGrid(ByVal sourceGrid As DevExpress.XtraGrid.GridControl) As DevExpress.XtraGrid.GridControl

        Dim gridControl As New GridControl()
        gridControl.MainView = New GridView(gridControl)
        gridControl.MainView.Assign(sourceGrid.MainView, False)
        ' Adds the copy to the form's controls so it has a parent while the print link builds the
        ' document. Visible is False, so it never appears on screen.
        Me.Controls.Add(gridControl)
        gridControl.Visible = False
        Return gridControl
    End Function
    ''' <summary>
    ''' Switches the grid to the table chosen in the combo. Clearing the columns first matters
    ''' because each table's layout method addresses columns by position. The settings button is
    ''' enabled up front, and only the Sources case turns it off again. The wait cursor covers the
    ''' load and is reset at the end.
    ''' </summary>
    Private Sub cboStash_EditValueChanged(sender As Object, e As EventArgs) Handles cboStash.EditValueChanged
        Me.Cursor = Cursors.WaitCursor
        GridView1.Columns.Clear()
        btnSettings.Enabled = True
        Select Case cboStash.EditValue.ToString
            Case "Fabrics"
                'store table name so we know what table we are working with
                sTableName = "Fabrics"
                'get the formatting settings
                LoadFabricPrintSettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetFabricColumns()
            Case "Notions"
                'store table name so we know what table we are working with
                sTableName = "Notions"
                'get the formatting settings
                LoadNotionsSettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetNotionColumns()
            Case "Patterns"
                'store table name so we know what table we are working with
                sTableName = "Patterns"
                'get the formatting settings
                LoadPatternSettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetPatternColumns()
            ' The combo shows "Publications", but the table name kept in sTableName is "Books".
            ' btnSettings_ItemClick matches on that stored name.
            Case "Publications"
                'store table name so we know what table we are working with
                sTableName = "Books"
                'get the formatting settings
                LoadBookSettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetPublicationColumns()
            Case "Embroidery"
                'store table name so we know what table we are working with
                sTableName = "Embroidery"
                'get the formatting settings
                LoadEmbroiderySettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetEmbroideryColumns()
            Case "Equipment"
                'store table name so we know what table we are working with
                sTableName = "Equipment"
                'get the formatting settings
                LoadEquipmentSettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetEquipmentColumns()
            ' Sources has no settings load step. The button is disabled because
            ' btnSettings_ItemClick has no Sources dialog to open.
            Case "Sources"
                'store table name so we know what table we are working with
                sTableName = "Sources"
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetSourceColumns()
                'sources have no settings
                btnSettings.Enabled = False
            Case "Projects"
                'store table name so we know what table we are working with
                sTableName = "Projects"
                'get the formatting settings
                LoadProjectSettings()
                'populate the grid data
                BindDataSQL()
                'build the column settings
                SetProjectColumns()
        End Select
        ' Puts the normal cursor back once the grid has been rebuilt.
        Me.Cursor = Cursors.Default
    End Sub
End Class
