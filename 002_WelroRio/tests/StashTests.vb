Imports System.Data.SqlServerCe

' View Stash: the grid binds each table by its print settings, filters, saves edits,
' prints the selected rows and re-lays its columns after the settings dialog.
Public Class StashTests

    Private Shared Sub Exec(ByVal sSql As String, ParamArray values() As Object)
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cm As New SqlCeCommand(sSql, cn)
        For i As Integer = 0 To values.Length - 1
            cm.Parameters.AddWithValue("@p" & i, values(i))
        Next
        cn.Open()
        cm.ExecuteNonQuery()
        cn.Close()
    End Sub

    ''' <summary>A fresh program folder with three fabrics and two vendors, and View Stash opened from Welcome.</summary>
    Private Shared Function OpenStash(ParamArray setup() As String) As DataGridView
        NewProgramFolder()
        For Each s As String In {"Silk", "Cotton", "Linen"}
            Exec("INSERT INTO Fabrics (Name, Construction, Source, Storage) VALUES (@p0, @p1, @p2, @p3)", s, "Woven", "Vendor A", "Bin " & s)
        Next
        For Each s As String In {"Vendor A", "Vendor B"}
            Exec("INSERT INTO Sources (Name) VALUES (@p0)", s)
        Next
        For Each s As String In setup
            Exec(s, False, 0)
        Next
        LoadSettings()
        Forms.frmStash.Dispose()
        Forms.frmMain.Show()
        Forms.frmWelcome.MdiParent = Forms.frmMain
        Forms.frmWelcome.Show()
        Forms.frmWelcome.btnStash.PerformClick()
        Pump(300)
        Return Forms.frmStash.tblStash.Controls.OfType(Of DataGridView)().First()
    End Function

    Private Shared Function Shown(ByVal oGrid As DataGridView) As List(Of String)
        Return oGrid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.DataPropertyName).ToList()
    End Function

    Private Shared Function RowNames(ByVal oGrid As DataGridView) As String()
        Return oGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Name").Value)).ToArray()
    End Function

    ' Presses Save; the program tells the table has been saved.
    Private Shared Sub SaveStash()
        Using oAnswer As New DialogAnswerer("btn0")
            Forms.frmStash.btnSave.PerformClick()
            Assert.Equal({"The table has been saved."}, oAnswer.Messages)
        End Using
    End Sub

    ' Closes the screens; the program caught no error meanwhile.
    Private Shared Sub CloseStash()
        For Each o As Form In {Forms.frmStash, Forms.frmHelp, Forms.frmWelcome, Forms.frmMain}
            o.Dispose()
        Next
        Dim sError As String = gsSystemPath & "/error.txt"
        Assert.False(IO.File.Exists(sError), If(IO.File.Exists(sError), IO.File.ReadAllText(sError), ""))
    End Sub

    <Fact>
    Public Sub EachTableBindsWithTheColumnsItsSettingsShow()
        Dim oGrid As DataGridView = OpenStash("UPDATE FabricPrintSettings SET Construction = @p0 WHERE ID = @p1",
            "UPDATE NotionsPrintSettings SET Type = @p0 WHERE ID = @p1", "UPDATE PatternsPrintSettings SET Company = @p0 WHERE ID = @p1",
            "UPDATE EmbroideryPrintSettings SET Artist = @p0 WHERE ID = @p1", "UPDATE EquipmentPrintSettings SET Mfg = @p0 WHERE ID = @p1",
            "UPDATE BookPrintSettings SET Authors = @p0 WHERE ID = @p1", "UPDATE ProjectsPrintSettings SET Pattern = @p0 WHERE ID = @p1")
        Using oAnswer As New DialogAnswerer("btn0")
            Assert.Equal({"Cotton", "Linen", "Silk"}, RowNames(oGrid))
            ' Type, shown columns (fields hidden by the code or turned off in the settings left out), the field turned off.
            ' Sources has no settings: all its fields show whatever the equipment settings say.
            For Each t In {Tuple.Create("Fabrics", 24, "Construction"), Tuple.Create("Notions", 21, "Type"),
                           Tuple.Create("Patterns", 25, "Company"), Tuple.Create("Embroidery", 15, "Artist"),
                           Tuple.Create("Equipment", 18, "Mfg"), Tuple.Create("Publications", 19, "Authors"),
                           Tuple.Create("Sources", 14, "Upgraded"), Tuple.Create("Projects", 18, "Pattern")}
                Forms.frmStash.cboStash.EditValue = t.Item1
                Pump(50)
                Dim cShown As List(Of String) = Shown(oGrid)
                Assert.True(t.Item2 = cShown.Count, t.Item1 & ": " & String.Join(",", cShown))
                Assert.Equal("Name", cShown(0))
                Assert.DoesNotContain(t.Item3, cShown)
                Assert.Equal(t.Item1 = "Sources", Not Forms.frmStash.btnSettings.Enabled)
            Next
            Forms.frmStash.cboStash.EditValue = "Fabrics"
            Pump(50)
            ' The Source column picks from the vendors.
            Dim oSource = DirectCast(oGrid.Columns("Source"), DataGridViewComboBoxColumn)
            Assert.Equal({"Vendor A", "Vendor B"}, oSource.Items.Cast(Of String)().ToArray())
            Assert.Empty(oAnswer.Messages)
        End Using
        CloseStash()
    End Sub

    <Fact>
    Public Sub AutoFilterKeepsOnlyMatchingRows()
        Dim oGrid As DataGridView = OpenStash()
        ' The filter row's box above the Name column.
        Dim oNameBox As TextBox = Forms.frmStash.tblStash.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of TextBox)()).
            First(Function(tb) tb.Visible AndAlso tb.Left = oGrid.GetColumnDisplayRectangle(oGrid.Columns("Name").Index, False).X)
        oNameBox.Text = "li"
        Pump(50)
        Assert.Equal({"Linen"}, RowNames(oGrid))
        oNameBox.Text = ""
        Pump(50)
        Assert.Equal(3, oGrid.Rows.Count)
        CloseStash()
    End Sub

    <Fact>
    Public Sub EditedCellsAreSavedAndReadBack()
        Dim oGrid As DataGridView = OpenStash()
        Dim oRow As DataGridViewRow = oGrid.Rows(1)
        Assert.Equal("Linen", oRow.Cells("Name").Value)
        oGrid.CurrentCell = oRow.Cells("Storage")
        oGrid.BeginEdit(True)
        oGrid.EditingControl.Text = "Shelf 2"
        oGrid.CurrentCell = oRow.Cells("Source")
        oGrid.BeginEdit(True)
        DirectCast(oGrid.EditingControl, ComboBox).SelectedItem = "Vendor B"
        SaveStash()
        udtFabric.Name = "Linen"
        LoadFabricRecord()
        Assert.Equal("Shelf 2", udtFabric.Storage)
        Assert.Equal("Vendor B", udtFabric.Source)
        CloseStash()
    End Sub

    ' Types sValue into the cell's editor and moves on to the next cell, as Tab does.
    Private Shared Sub TypeAndTab(ByVal oGrid As DataGridView, ByVal oCell As DataGridViewCell, ByVal sValue As String)
        oGrid.CurrentCell = oCell
        oGrid.BeginEdit(True)
        oGrid.EditingControl.Text = sValue
        oGrid.CurrentCell = oGrid.CurrentRow.Cells(oCell.ColumnIndex + 1)
    End Sub

    <Fact>
    Public Sub EditsInASortedAndAFilteredGridAreSaved()
        ' Weights: Cotton 6, Linen 5, Silk 4.
        Dim oGrid As DataGridView = OpenStash("UPDATE Fabrics SET Weight = LENGTH(Name) WHERE Active <> @p0")
        Dim oWeight As Integer = oGrid.Columns("Weight").Index
        For i As Integer = 1 To 2
            Raise(oGrid, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(oWeight, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Next
        Assert.Equal({"Cotton", "Linen", "Silk"}, RowNames(oGrid))
        ' Linen becomes the heaviest: it moves to the top and keeps the current cell.
        TypeAndTab(oGrid, oGrid.Rows(1).Cells(oWeight), "9")
        Assert.Equal({"Linen", "Cotton", "Silk"}, RowNames(oGrid))
        Assert.Equal("Linen", oGrid.CurrentRow.Cells("Name").Value)
        ' The Storage filter leaves Silk alone; its new Storage no longer matches, so it leaves the grid.
        Dim oStorageBox As TextBox = Forms.frmStash.tblStash.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of TextBox)()).
            First(Function(tb) tb.Visible AndAlso tb.Left = oGrid.GetColumnDisplayRectangle(oGrid.Columns("Storage").Index, False).X)
        oStorageBox.Text = "Bin S"
        Assert.Equal({"Silk"}, RowNames(oGrid))
        TypeAndTab(oGrid, oGrid.Rows(0).Cells("Storage"), "Shelf 1")
        Assert.Empty(RowNames(oGrid))
        SaveStash()
        udtFabric.Name = "Linen"
        LoadFabricRecord()
        Assert.Equal("9", udtFabric.Weight)
        udtFabric.Name = "Silk"
        LoadFabricRecord()
        Assert.Equal("Shelf 1", udtFabric.Storage)
        CloseStash()
    End Sub

    <Fact>
    Public Sub PrintingWithTwoSelectedRowsPrintsThoseTwo()
        Dim oGrid As DataGridView = OpenStash()
        oGrid.Rows(0).Selected = True
        oGrid.Rows(2).Selected = True
        Forms.frmStash.btnPrint.PerformClick()
        Pump(200)
        Dim oPrinted As DataGridView = DirectCast(Forms.frmStash.PrintableComponentLink1.Component, Control).Controls.OfType(Of DataGridView)().First()
        Assert.Equal({"Cotton", "Silk"}, RowNames(oPrinted))
        ' The preview shows the page drawn with the cell text (dark pixels; the table lines are gray).
        Dim oPreview As Form = Forms.frmStash.PrintingSystem1.PreviewFormEx
        Assert.True(oPreview.Visible)
        Dim oPage = DirectCast(oPreview.Controls.Cast(Of Control)().SelectMany(Function(c) c.Controls.OfType(Of PictureBox)()).First().Image, Bitmap)
        Dim iDark As Integer = 0
        For x As Integer = 0 To oPage.Width - 1 Step 2
            For y As Integer = 0 To oPage.Height \ 4 Step 2
                If oPage.GetPixel(x, y).GetBrightness() < 0.3 Then iDark += 1
            Next
        Next
        Assert.True(iDark > 200, "text drawn: " & iDark)
        oPreview.Close()
        CloseStash()
    End Sub

    <Fact>
    Public Sub ColumnSettingsDialogReshapesTheGrid()
        Dim oGrid As DataGridView = OpenStash()
        Assert.Contains("Construction", Shown(oGrid))
        Using oTimer As New Timer With {.Interval = 50}
            AddHandler oTimer.Tick, Sub()
                                        If Not Forms.frmFabricSettings.Visible Then Return
                                        oTimer.Stop()
                                        Forms.frmFabricSettings.chkSet1.Checked = False
                                        Forms.frmFabricSettings.btnSave.PerformClick()
                                    End Sub
            oTimer.Start()
            Forms.frmStash.btnSettings.PerformClick()
        End Using
        Assert.DoesNotContain("Construction", Shown(oGrid))
        udtFabricSettings.Construction = True
        LoadFabricPrintSettings()
        Assert.False(udtFabricSettings.Construction)
        CloseStash()
    End Sub

    <Fact>
    Public Sub HelpAndDone()
        OpenStash()
        Forms.frmStash.btnHelp.PerformClick()
        Pump()
        Assert.True(Forms.frmHelp.Visible)
        Dim f As frmStash = Forms.frmStash
        f.btnDone.PerformClick()
        Pump()
        Assert.True(f.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
        CloseStash()
    End Sub

End Class
