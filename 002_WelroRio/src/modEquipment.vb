''' <summary>
''' Reads and writes equipment data in a SQL Server Compact database named by gsMaterialsData, and
''' keeps a tree view, two type combo boxes and a grid list in step with the tables. The record
''' methods all work on the shared udtEquipment structure: a caller sets its Name before checking,
''' loading, saving or deleting, or sets its Type when working on the type table, and the load
''' method copies a row back into the same structure. Saving inserts a row holding only the name and
''' then calls the update routine, which writes every other field and rebuilds the tree through
''' LoadEquipmentListBox. Deleting also rebuilds the tree or reloads the type combos. Print settings
''' live in one EquipmentPrintSettings row with ID 0 and are held as flags in udtEquipmentSettings.
''' Caught errors are passed, with the method name, to GeneralError or GeneralErrorNoDialog instead
''' of being rethrown.
''' </summary>
Module modEquipment
    ''' <summary>
    ''' Type child node most recently added by SetEquipmentTree; only that method assigns and reads
    ''' it.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Top-level node most recently added by SetEquipmentTree; after a reload it points at the last
    ''' name added, which LoadEquipmentListBox then scrolls into view.
    ''' </summary>
    Private RootNode As TreeNode
    ''' <summary>
    ''' Rows are filtered by their Active flag against udtShow.ShowView and by their Type against
    ''' udtShow.ShowType, and the tree is then expanded or collapsed according to
    ''' udtShow.TreeExpand. Errors go to GeneralErrorNoDialog, so a failed reload shows no message
    ''' box.
    ''' </summary>
    Friend Sub LoadEquipmentListBox()
        '-----------------------------------------------------------------------
        '  PURPOSE: This subroutine reads all the Equipment records and
        '           puts a list of them in the Equipment tree view.
        '   INPUTS: None.
        '-----------------------------------------------------------------------
        Const FIRST% = 0

        ' The data adapter opens and closes this connection itself during Fill, so read-only
        ' methods here never call Open.
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlServerCe.SqlCeDataAdapter
        Dim iRecCount As Integer
        Dim i As Integer

        Try
            '** Load the data with the DataAdapter **
            SelectStr = "SELECT * FROM Equipment ORDER BY Name"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            ' Rows arrive sorted by Name and nodes are appended in row order, so the tree lists
            ' equipment alphabetically.
            da.Fill(dt)

            ' Each call rebuilds the whole tree. Because the clear comes after Fill, a failed
            ' query leaves the previous nodes in place.
            tvEquipment.Nodes.Clear()
            '** Add the Equipment items to the treeview **
            i = 0
            iRecCount = dt.Rows.Count
            For Each r In dt.Rows
                ' i moves in step with r, so dr is always the same row as r.
                dr = dt.Rows(i)
                ' A row whose Active column is null is skipped in every view, even Show All.
                If Not Equals(DBNull.Value, dr.Item("Active")) Then
                    ' Inactive rows pass only when ShowView is "Show All". For example, Active
                    ' False under "Show All" goes on to the type test, while Active False under
                    ' any other view is dropped here.
                    If CBool(dr.Item("Active")) = True Or udtShow.ShowView = "Show All" Then
                        ' Not binds tighter than AndAlso, and AndAlso tighter than Or, so this reads
                        ' (Type not null AndAlso Type = ShowType) Or ShowType = "All". AndAlso
                        ' short-circuits, so CStr runs on Type only when the null test is True.
                        If Not Equals(DBNull.Value, dr.Item("Type")) AndAlso CStr(dr.Item("Type")) = udtShow.ShowType Or udtShow.ShowType = "All" Then
                            ' Convert.ToString turns a null Type into an empty string, so such a
                            ' row, which only passes when ShowType is "All", gets a child node
                            ' reading "Type: ".
                            SetEquipmentTree(CStr(dr.Item("Name")), CBool(dr.Item("Active")), Convert.ToString(dr.Item("Type")))
                        End If
                    End If
                End If
                i += 1
            Next r
            ' iRecCount counts every fetched row, not just the shown ones, so this block runs
            ' whenever the table has rows, even if the filters hid them all.
            If iRecCount > 0 Then
                ' A TreeExpand of True opens every node to show its type line, while False
                ' collapses the tree so only names show.
                Select Case udtShow.TreeExpand
                    Case False
                        tvEquipment.CollapseAll()
                    Case True
                        tvEquipment.ExpandAll()
                End Select
                'scroll to the last record
                If Not RootNode Is Nothing Then RootNode.EnsureVisible()
                ' After scrolling to the last node, the first node is selected. FIRST is 0, and
                ' the count check keeps this from indexing an empty node collection.
                If tvEquipment.Nodes.Count > FIRST Then tvEquipment.SelectedNode = tvEquipment.Nodes(FIRST)  '** Show First Item in the treeview **
            End If

        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The tree keeps whatever nodes were added before the error.
            GeneralErrorNoDialog(sProc, exErr)

        Finally
            ' The Finally block disposes the table whether the load succeeded or failed.
            dt.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Adds one top-level node for an equipment item and one child node showing its type. Both
    ''' nodes carry the upper-cased name in Tag, so the same key can be read from either node. Image
    ''' index 0 marks an inactive item, 1 an active one and 2 the type child; these index into the
    ''' tree's image list.
    ''' </summary>
    Private Sub SetEquipmentTree(sName As String, bActive As Boolean, sType As String)
        '-------------------------------------------------------------------
        '  PURPOSE: This Sub adds items to the treeview.
        '      IN_: sName as String.
        '      IN_: bActive as Boolean.
        '-------------------------------------------------------------------
        RootNode = tvEquipment.Nodes.Add(sName.ToUpper)
        RootNode.Tag = sName.ToUpper
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case True
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select
        ' The child is added under RootNode, so it stays with its parent when the tree collapses.
        Nodx = RootNode.Nodes.Add("Type: " & sType)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sName.ToUpper

    End Sub

    ''' <summary>
    ''' Returns True when at least one Equipment row has a Name equal to udtEquipment.Name. The
    ''' result starts as False, so a query error also returns False after GeneralError reports it.
    ''' </summary>
    Friend Function CheckForEquipmentRecord() As Boolean
        '-----------------------------------------------------------------------
        '  PURPOSE: Looks for a Equipment record in the data table.
        '-----------------------------------------------------------------------

        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim da As SqlServerCe.SqlCeDataAdapter

        '** See if we already have the record in the collection **
        CheckForEquipmentRecord = False
        Try
            '** Load the records in a DataTable **
            SelectStr = "SELECT * FROM Equipment " &
                        "WHERE Name = '" & Replace(udtEquipment.Name, "'", "''") & "'"
            ' The Replace call doubles each apostrophe, so a name like Bob's Saw becomes 'Bob''s
            ' Saw' inside the SQL literal instead of ending the literal early.
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            da.Fill(dt)
            '** Search for Equipment record **
            '------------------------------------------------------------------------
            If dt.Rows.Count = 0 Then
                CheckForEquipmentRecord = False
                ' Exit Function still runs the Finally block, so the table is disposed on this
                ' path too.
                Exit Function
            Else
                CheckForEquipmentRecord = True
            End If
            '------------------------------------------------------------------------
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Counts rows by filling a DataTable with the whole Equipment table, so the cost grows with
    ''' the table size. Returns 0 if the query fails.
    ''' </summary>
    Friend Function GetEquipmentRecordCount() As Integer
        '-----------------------------------------------------------------------
        '  PURPOSE: Gets the current number of records in the table.
        '-----------------------------------------------------------------------

        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim da As SqlServerCe.SqlCeDataAdapter

        GetEquipmentRecordCount = 0
        Try
            '** Load the records in a DataTable **
            SelectStr = "SELECT * FROM Equipment"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            da.Fill(dt)
            '** Return the record count
            GetEquipmentRecordCount = dt.Rows.Count
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Creates the row with only its Name, then hands off to UpdateEquipmentRecord to write every
    ''' other column from udtEquipment; that method in turn rebuilds the tree. Only SqlCeException
    ''' is caught here. Any other exception leaves through the Finally, which still closes the
    ''' connection, and the update step is skipped.
    ''' </summary>
    Friend Sub SaveEquipmentRecord()
        '-----------------------------------------------------------------------
        '  PURPOSE: Adds a new Equipment record to the data table.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim Cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            Cmd.Connection = Conn
            ' Unlike the adapter, a command needs an open connection before ExecuteNonQuery.
            Conn.Open()
            '** Insert a new record with the entered data **
            sSQL = "INSERT INTO Equipment(Name) VALUES ('" & Replace(udtEquipment.Name, "'", "''") & "')"
            Cmd.CommandText = sSQL
            Cmd.ExecuteNonQuery()

        Catch exErr As SqlServerCe.SqlCeException
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            Conn.Close()
        End Try

        ' This call sits after the Try, so it also runs when the insert raised a SqlCeException.
        ' The UPDATE then changes whatever rows already carry this name, or none.
        Call UpdateEquipmentRecord()    ' an added step to update the new record

    End Sub

    ''' <summary>
    ''' Writes every udtEquipment field onto all rows whose Name matches udtEquipment.Name, then
    ''' rebuilds the tree. This means changes to Active or Type, which drive the tree filters, show
    ''' at once. Name itself is never changed here, because it is the match key.
    ''' </summary>
    Friend Sub UpdateEquipmentRecord()
        '-----------------------------------------------------------------------
        '  PURPOSE: Updates an Equipment record in the data table.
        '-----------------------------------------------------------------------
        Const ADDED% = 1
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim Cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            Cmd.Connection = Conn
            Conn.Open()
            '** Update the record with the entered data **
            sSQL = "UPDATE Equipment SET " &
                    "Active = '" & udtEquipment.Active & "' " &
                    ",Storage = '" & Replace(udtEquipment.Storage, "'", "''") & "' " &
                    ",Type = '" & Replace(udtEquipment.Type, "'", "''") & "' " &
                    ",Mfg = '" & Replace(udtEquipment.Mfg, "'", "''") & "' " &
                    ",Model = '" & Replace(udtEquipment.Model, "'", "''") & "' " &
                    ",Serial = '" & Replace(udtEquipment.Serial, "'", "''") & "' " &
                    ",Warranty = '" & Replace(udtEquipment.Warranty, "'", "''") & "' " &
                    ",Description = '" & Replace(udtEquipment.Description, "'", "''") & "' " &
                    ",Dimensions = '" & Replace(udtEquipment.Dimensions, "'", "''") & "' " &
                    ",Accessories = '" & Replace(udtEquipment.Accessories, "'", "''") & "' " &
                    ",Source = '" & Replace(udtEquipment.Source, "'", "''") & "' " &
                    ",Quantity = '" & Replace(udtEquipment.Quantity, "'", "''") & "' " &
                    ",QtyLeft = '" & Replace(udtEquipment.QtyLeft, "'", "''") & "' " &
                    ",Price = '" & Replace(udtEquipment.Price, "'", "''") & "' " &
                    ",Date = '" & Replace(udtEquipment.DatePurchased, "'", "''") & "' " &
                    ",Image1 = '" & Replace(udtEquipment.Image1, "'", "''") & "' " &
                    ",Image2 = '" & Replace(udtEquipment.Image2, "'", "''") & "' " &
                    ",Notes = '" & Replace(udtEquipment.Notes, "'", "''") & "' " &
                    ",Upgraded = '" & udtEquipment.Upgraded & "'" &
                    "WHERE Name = '" & Replace(udtEquipment.Name, "'", "''") & "'"
            ' Active and Upgraded are Booleans joined into the text, so they are stored as the
            ' strings True or False. Every other field goes through Replace to double its
            ' apostrophes.
            Cmd.CommandText = sSQL
            ' Matching no row is not an error; ExecuteNonQuery simply affects zero rows.
            Cmd.ExecuteNonQuery()
        Catch exErr As SqlServerCe.SqlCeException
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            Conn.Close()
        End Try

        ' This runs after the Finally even when a SqlCeException was caught, so the tree is
        ' rebuilt from the table as it now stands.
        LoadEquipmentListBox()
    End Sub
    ''' <summary>
    ''' Copies the first Equipment row whose Name matches udtEquipment.Name into the fields of
    ''' udtEquipment. Name is the input and is not reassigned.
    ''' </summary>
    Friend Sub LoadEquipmentRecord()
        '-----------------------------------------------------------------------
        '  PURPOSE: Loads a Equipment record into the collection.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlServerCe.SqlCeDataAdapter
        Dim i As Integer = 0

        Try
            '** Load the records in a DataTable **
            SelectStr = "SELECT * FROM Equipment " &
                        "WHERE Name = '" & Replace(udtEquipment.Name, "'", "''") & "'"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            ' With duplicate names, only row 0 of the result is used.
            da.Fill(dt)
            '** Just return if there are no records **
            If dt.Rows.Count = 0 Then Exit Sub
            '** First, fill the user-defined record with the
            '   contents from the database record.
            dr = dt.Rows.Item(0)
            ' A null column leaves the matching udtEquipment field unchanged, so values from an
            ' earlier record stay in place unless the caller clears the structure first.
            With dr
                If Not Equals(DBNull.Value, dr.Item("Storage")) Then udtEquipment.Storage = CStr(dr.Item("Storage"))
                ' Only Type is trimmed, so padding stored in that column does not reach
                ' udtEquipment.Type, which the type-table methods use as their key.
                If Not Equals(DBNull.Value, dr.Item("Type")) Then udtEquipment.Type = Trim(CStr(dr.Item("Type")))
                If Not Equals(DBNull.Value, dr.Item("Mfg")) Then udtEquipment.Mfg = CStr(dr.Item("Mfg"))
                If Not Equals(DBNull.Value, dr.Item("Model")) Then udtEquipment.Model = CStr(dr.Item("Model"))
                If Not Equals(DBNull.Value, dr.Item("Serial")) Then udtEquipment.Serial = CStr(dr.Item("Serial"))
                If Not Equals(DBNull.Value, dr.Item("Warranty")) Then udtEquipment.Warranty = CStr(dr.Item("Warranty"))
                If Not Equals(DBNull.Value, dr.Item("Description")) Then udtEquipment.Description = CStr(dr.Item("Description"))
                If Not Equals(DBNull.Value, dr.Item("Dimensions")) Then udtEquipment.Dimensions = CStr(dr.Item("Dimensions"))
                If Not Equals(DBNull.Value, dr.Item("Accessories")) Then udtEquipment.Accessories = CStr(dr.Item("Accessories"))
                If Not Equals(DBNull.Value, dr.Item("Source")) Then udtEquipment.Source = CStr(dr.Item("Source"))
                If Not Equals(DBNull.Value, dr.Item("Quantity")) Then udtEquipment.Quantity = CStr(dr.Item("Quantity"))
                If Not Equals(DBNull.Value, dr.Item("QtyLeft")) Then udtEquipment.QtyLeft = CStr(dr.Item("QtyLeft"))
                If Not Equals(DBNull.Value, dr.Item("Price")) Then udtEquipment.Price = CStr(dr.Item("Price"))
                If Not Equals(DBNull.Value, dr.Item("Date")) Then udtEquipment.DatePurchased = CStr(dr.Item("Date"))
                If Not Equals(DBNull.Value, dr.Item("Image1")) Then udtEquipment.Image1 = CStr(dr.Item("Image1"))
                If Not Equals(DBNull.Value, dr.Item("Image2")) Then udtEquipment.Image2 = CStr(dr.Item("Image2"))
                ' Active is read with CBool, which accepts the True or False text written by
                ' UpdateEquipmentRecord. The other columns are read as strings.
                If Not Equals(DBNull.Value, dr.Item("Active")) Then udtEquipment.Active = CBool(dr.Item("Active"))
                If Not Equals(DBNull.Value, dr.Item("Notes")) Then udtEquipment.Notes = CStr(dr.Item("Notes"))
            End With

        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            ' The Finally block also runs on the Exit Sub taken when no row matched.
            dt.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every Equipment row whose Name matches udtEquipment.Name. udtEquipment itself keeps
    ''' its values.
    ''' </summary>
    Friend Sub DeleteEquipmentRecord()
        '-----------------------------------------------------------------------
        '  PURPOSE: Deletes a current Equipment record.
        '-----------------------------------------------------------------------

        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sDeleteStr As String = ""
        Dim Cmd As New SqlServerCe.SqlCeCommand

        Try
            '** Set the command connection ***
            Cmd.Connection = Conn
            Conn.Open()
            '** Create the SQL delete command ***
            sDeleteStr = "DELETE FROM Equipment " &
                         "WHERE Name = '" & Replace(udtEquipment.Name, "'", "''") & "'"
            Cmd.CommandText = sDeleteStr
            '** Execute the statement ***
            Cmd.ExecuteNonQuery()
            '** Update the list
            LoadEquipmentListBox()
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The tree reload is inside the Try, so it happens only after a successful delete;
            ' after a failure the tree still shows the row.
            GeneralError(sProc, exErr)
        Finally
            Conn.Close()
        End Try

    End Sub

    ' table routines
    Friend Sub LoadEquipmentTypesCombo()
        '-----------------------------------------------------------------------
        '  PURPOSE: Reads the Equipment types and loads the Equipment type
        '           combo boxes.
        '   INPUTS: None.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlServerCe.SqlCeDataAdapter
        Dim i As Integer = 0
        Try
            '** Load the data with the DataAdapter **
            SelectStr = "SELECT * FROM EquipmentTypes ORDER BY Name"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            ' One query feeds both combos. The rows are sorted by Name, so both lists appear in
            ' alphabetical order.
            da.Fill(dt)

            ' cboType is refilled only when giWelcomeFlag equals 5. Otherwise its items stay as
            ' they are, while cboShowType is still rebuilt below.
            If giWelcomeFlag = 5 Then
                '** Add the Equipment Type items to the combobox **
                cboType.Properties.Items.Clear()
                For Each r In dt.Rows
                    dr = dt.Rows(i)
                    cboType.Properties.Items.Add(CStr(dr.Item("Name")))
                    i += 1
                Next r
            End If
            ' i is the row index for both loops, so it must go back to 0 here, or dt.Rows(i) would
            ' start past the last row.
            i = 0
            '** Add the Equipment Type items to the showtype combobox **
            cboShowType.Properties.Items.Clear()
            ' "All" goes first and matches the ShowType value that LoadEquipmentListBox treats as
            ' no type filter. For example, three types give four items, with All at index 0.
            cboShowType.Properties.Items.Add("All")
            For Each r In dt.Rows
                dr = dt.Rows(i)
                cboShowType.Properties.Items.Add(CStr(dr.Item("Name")))
                i += 1
            Next r
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the EquipmentTypes names, sorted by Name, into the shared array gsGridItems and
    ''' stores the row count in giGridItemsCount.
    ''' </summary>
    Friend Sub LoadGridEquipmentTypesCombo()
        '-----------------------------------------------------------------------
        '  PURPOSE: Reads the Equipment types and loads the grid's
        '           equipment type list.
        '   INPUTS: None.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlServerCe.SqlCeDataAdapter
        Dim i As Integer = 0
        Try
            '** Load the data with the DataAdapter **
            SelectStr = "SELECT * FROM EquipmentTypes ORDER BY Name"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            da.Fill(dt)
            ' for grid only
            giGridItemsCount = dt.Rows.Count
            ' ReDim takes an upper bound, so the array gets count + 1 slots. With 3 types, indices
            ' 0 to 2 hold names and index 3 stays Nothing. giGridItemsCount, not the array length,
            ' gives the number of names.
            ReDim gsGridItems(giGridItemsCount)
            For Each r In dt.Rows
                dr = dt.Rows(i)
                gsGridItems(i) = CStr(dr.Item("Name"))
                i += 1
            Next r
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            dt.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as CheckForEquipmentRecord, but it matches udtEquipment.Type against
    ''' EquipmentTypes.Name. Returns False when nothing matches or when the query fails.
    ''' </summary>
    Friend Function CheckForEquipmentTypeRecord() As Boolean
        '-----------------------------------------------------------------------
        '  PURPOSE: Looks for a EquipmentTypes record in the data table.
        '-----------------------------------------------------------------------

        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim da As SqlServerCe.SqlCeDataAdapter

        '** See if we already have the record in the collection **
        CheckForEquipmentTypeRecord = False
        Try
            '** Load the records in a DataTable **
            SelectStr = "SELECT * FROM EquipmentTypes " &
                        "WHERE Name = '" & Replace(udtEquipment.Type, "'", "''") & "'"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            da.Fill(dt)
            '** Search for Equipment Type record **
            '------------------------------------------------------------------------
            If dt.Rows.Count = 0 Then
                CheckForEquipmentTypeRecord = False
                Exit Function
            Else
                CheckForEquipmentTypeRecord = True
            End If
            '------------------------------------------------------------------------
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Inserts udtEquipment.Type as a new EquipmentTypes name, then refreshes the combos. The
    ''' refresh sits after the Try, so it runs even when a SqlCeException from the insert was
    ''' caught.
    ''' </summary>
    Friend Sub SaveEquipmentTypeRecord()
        '-----------------------------------------------------------------------
        '  PURPOSE: Adds a new Equipment Type record to the data table.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim Cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            Cmd.Connection = Conn
            Conn.Open()
            '** Insert a new record with the entered data **
            sSQL = "INSERT INTO EquipmentTypes(Name) VALUES ('" & Replace(udtEquipment.Type, "'", "''") & "')"
            Cmd.CommandText = sSQL
            Cmd.ExecuteNonQuery()
        Catch exErr As SqlServerCe.SqlCeException
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            Conn.Close()
        End Try

        ' added step to load Equipment Type combobox
        Call LoadEquipmentTypesCombo()

    End Sub
    ''' <summary>
    ''' Deletes every EquipmentTypes row named udtEquipment.Type. The combos are reloaded only when
    ''' the delete succeeds, because the reload is inside the Try.
    ''' </summary>
    Friend Sub DeleteEquipmentTypeRecord()
        '-----------------------------------------------------------------------
        '  PURPOSE: Deletes a current Equipment Type record.
        '-----------------------------------------------------------------------

        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sDeleteStr As String = ""
        Dim Cmd As New SqlServerCe.SqlCeCommand

        Try
            '** Set the command connection ***
            Cmd.Connection = Conn
            Conn.Open()
            '** Create the SQL delete command ***
            sDeleteStr = "DELETE FROM EquipmentTypes " &
                         "WHERE Name = '" & Replace(udtEquipment.Type, "'", "''") & "'"
            Cmd.CommandText = sDeleteStr
            '** Execute the statement ***
            Cmd.ExecuteNonQuery()
            ' added step to update combobox
            Call LoadEquipmentTypesCombo()
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            Conn.Close()
        End Try

    End Sub

    ' Print Settings Equipment table
    Friend Sub UpdateEquipmentSettings()
        '-----------------------------------------------------------------------
        '  PURPOSE: Updates the PrintSettings record in the data table.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim Cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            ' Every udtEquipmentSettings field is joined into the SQL without Replace. The flags
            ' become the text True or False, which LoadEquipmentSettings reads back with CBool.
            Cmd.Connection = Conn
            Conn.Open()
            '** Update the record with the entered data **
            sSQL = "UPDATE EquipmentPrintSettings SET " &
                    "Name = '" & udtEquipmentSettings.Name & "' " &
                    ",Storage = '" & udtEquipmentSettings.Storage & "' " &
                    ",Type = '" & udtEquipmentSettings.Type & "' " &
                    ",Mfg = '" & udtEquipmentSettings.Mfg & "' " &
                    ",Model = '" & udtEquipmentSettings.Model & "' " &
                    ",Serial = '" & udtEquipmentSettings.Serial & "' " &
                    ",Warranty = '" & udtEquipmentSettings.Warranty & "' " &
                    ",Description = '" & udtEquipmentSettings.Description & "' " &
                    ",Dimensions = '" & udtEquipmentSettings.Dimensions & "' " &
                    ",Accessories = '" & udtEquipmentSettings.Accessories & "' " &
                    ",Source = '" & udtEquipmentSettings.Source & "' " &
                    ",Quantity = '" & udtEquipmentSettings.Quantity & "' " &
                    ",QtyLeft = '" & udtEquipmentSettings.QtyLeft & "' " &
                    ",Price = '" & udtEquipmentSettings.Price & "' " &
                    ",Date = '" & udtEquipmentSettings.DatePurchased & "' " &
                    ",Image1 = '" & udtEquipmentSettings.Image1 & "' " &
                    ",Image2 = '" & udtEquipmentSettings.Image2 & "' " &
                    ",Notes = '" & udtEquipmentSettings.Notes & "' " &
                    ",Active = '" & udtEquipmentSettings.Active & "'" &
                    "WHERE ID = 0"
            ' The statement targets the single settings row with ID 0, the same row
            ' LoadEquipmentSettings reads. If that row is missing, nothing is updated and no error
            ' is raised.
            Cmd.CommandText = sSQL
            Cmd.ExecuteNonQuery()
        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            Conn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads the settings row with ID 0 into udtEquipmentSettings, converting each column with
    ''' CBool. If the row is missing, the structure stays unchanged.
    ''' </summary>
    Friend Sub LoadEquipmentSettings()
        '-----------------------------------------------------------------------
        '  PURPOSE: Loads a PrintSettings record into the collection.
        '-----------------------------------------------------------------------
        Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim SelectStr As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim da As SqlServerCe.SqlCeDataAdapter

        Try
            '** Load the records in a DataTable **
            SelectStr = "SELECT * FROM EquipmentPrintSettings " &
                        "WHERE ID = 0"
            da = New SqlServerCe.SqlCeDataAdapter(SelectStr, Conn)
            da.Fill(dt)
            '** Just return if there are no records **
            If dt.Rows.Count = 0 Then Exit Sub
            '** First, fill the user-defined record with the
            '   contents from the database record.
            dr = dt.Rows.Item(0)
            With dr
                ' A null column keeps the flag's current value. A non-null value that CBool cannot
                ' convert raises an exception, which goes to GeneralError and leaves the remaining
                ' fields unread.
                If Not Equals(DBNull.Value, dr.Item("Storage")) Then udtEquipmentSettings.Storage = CBool(dr.Item("Storage"))
                If Not Equals(DBNull.Value, dr.Item("Type")) Then udtEquipmentSettings.Type = CBool(dr.Item("Type"))
                If Not Equals(DBNull.Value, dr.Item("Mfg")) Then udtEquipmentSettings.Mfg = CBool(dr.Item("Mfg"))
                If Not Equals(DBNull.Value, dr.Item("Model")) Then udtEquipmentSettings.Model = CBool(dr.Item("Model"))
                If Not Equals(DBNull.Value, dr.Item("Serial")) Then udtEquipmentSettings.Serial = CBool(dr.Item("Serial"))
                If Not Equals(DBNull.Value, dr.Item("Warranty")) Then udtEquipmentSettings.Warranty = CBool(dr.Item("Warranty"))
                If Not Equals(DBNull.Value, dr.Item("Description")) Then udtEquipmentSettings.Description = CBool(dr.Item("Description"))
                If Not Equals(DBNull.Value, dr.Item("Dimensions")) Then udtEquipmentSettings.Dimensions = CBool(dr.Item("Dimensions"))
                If Not Equals(DBNull.Value, dr.Item("Accessories")) Then udtEquipmentSettings.Accessories = CBool(dr.Item("Accessories"))
                If Not Equals(DBNull.Value, dr.Item("Source")) Then udtEquipmentSettings.Source = CBool(dr.Item("Source"))
                If Not Equals(DBNull.Value, dr.Item("Quantity")) Then udtEquipmentSettings.Quantity = CBool(dr.Item("Quantity"))
                If Not Equals(DBNull.Value, dr.Item("QtyLeft")) Then udtEquipmentSettings.QtyLeft = CBool(dr.Item("QtyLeft"))
                If Not Equals(DBNull.Value, dr.Item("Price")) Then udtEquipmentSettings.Price = CBool(dr.Item("Price"))
                If Not Equals(DBNull.Value, dr.Item("Date")) Then udtEquipmentSettings.DatePurchased = CBool(dr.Item("Date"))
                If Not Equals(DBNull.Value, dr.Item("Image1")) Then udtEquipmentSettings.Image1 = CBool(dr.Item("Image1"))
                If Not Equals(DBNull.Value, dr.Item("Image2")) Then udtEquipmentSettings.Image2 = CBool(dr.Item("Image2"))
                If Not Equals(DBNull.Value, dr.Item("Active")) Then udtEquipmentSettings.Active = CBool(dr.Item("Active"))
                If Not Equals(DBNull.Value, dr.Item("Notes")) Then udtEquipmentSettings.Notes = CBool(dr.Item("Notes"))
            End With

        Catch exErr As Exception
            'handle general errors
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, exErr)
        Finally
            ' The table is disposed on every exit, including the early return when no settings row
            ' exists.
            dt.Dispose()
        End Try

    End Sub

End Module
