' Reads and writes the Notions, NotionsTypes, ColorFamilies and NotionsPrintSettings tables of the
' SQL Server Compact database named by gsMaterialsData, and keeps the notions tree and the combo
' boxes in step with those tables. Each method opens its own connection and works through shared
' structures rather than parameters: udtNotion carries the record being looked up, saved or
' deleted, udtNotionSettings carries the single print-settings row, and udtShow holds the filter
' choices that decide which rows reach the tree. Saving a notion is a chain: SaveNotionsRecord
' inserts the name, UpdateNotionsRecord writes every other column by that name, and
' LoadNotionsListBox rebuilds the tree. Most methods pass errors to GeneralError with their own
' name instead of rethrowing them. The three inserts and UpdateNotionsRecord catch only
' SqlCeException, and LoadNotionsConstruction catches nothing.
Imports System.Data.SqlServerCe
Imports System.Reflection.MethodBase

Module modNotions

    ''' <summary>
    ''' Holds the child node that SetNotionsTree added most recently; it is only a working reference
    ''' and is overwritten for each child.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Set by SetNotionsTree to the top-level node of the latest notion added, and read by
    ''' LoadNotionsListBox after its loop, so after a load it refers to the last row shown in Name
    ''' order.
    ''' </summary>
    Private RootNode As TreeNode

    ''' <summary>
    ''' Adds one top-level node to tvNotions for each Notions row that passes the udtShow filters,
    ''' in Name order. It runs again at the end of UpdateNotionsRecord and after a successful
    ''' delete, so the tree follows each write.
    ''' </summary>
    Friend Sub LoadNotionsListBox()

        '---------------------------------------------------
        ' populates the treeview from the Notions table
        '---------------------------------------------------
        Dim bEditing As Boolean = True
        ' The adapter's Fill opens and closes this connection itself, which is why it is never
        ' opened here.
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer = 0
        Dim da As SqlCeDataAdapter
        Dim iCount As Integer

        Try
            sSQL = "SELECT * FROM Notions ORDER BY Name"
            da = New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)

            ' iCount is the table's row count, not the number of nodes added, so the expand and
            ' select step below runs whenever the table has rows, even if the filters hid all of
            ' them.
            iCount = dt.Rows.Count
            ' Clearing first means the tree holds only this load's rows; the old selection is lost
            ' and is set again at the end.
            tvNotions.Nodes.Clear()

            ' roDataRow is never read. i moves in step with the loop so that dt.Rows(i) is the
            ' current row, which means i must be advanced at the end of every pass, including
            ' passes that add nothing.
            For Each roDataRow In dt.Rows
                dr = dt.Rows(i)

                ' A row whose Active column is NULL is skipped outright, even under "Show All",
                ' because the next test needs its value.
                If Not IsDBNull(dr("Active")) Then

                    ' Inactive rows pass only when ShowView is exactly "Show All"; under any other
                    ' view only active rows are shown.
                    If CBool(dr("Active")) Or udtShow.ShowView = "Show All" Then

                        ' AndAlso binds tighter than Or, so a row passes when its Construction matches
                        ' the chosen value, or whenever the filter is "All". The Type and
                        ' ColorFamily tests below follow the same rule, and a row must pass all
                        ' three to be shown.
                        If Not IsDBNull(dr("Construction")) AndAlso CStr(dr("Construction")) = udtShow.ShowConstruction _
                        Or udtShow.ShowConstruction = "All" Then

                            If Not IsDBNull(dr("Type")) AndAlso CStr(dr("Type")) = udtShow.ShowType Or udtShow.ShowType = "All" Then

                                If Not IsDBNull(dr("ColorFamily")) AndAlso CStr(dr("ColorFamily")) = udtShow.ShowColorFamily _
                                Or udtShow.ShowColorFamily = "All" Then

                                    ' Trace: with ShowConstruction set to "All", a row whose
                                    ' Construction is NULL still passes, and ToString on the
                                    ' DBNull gives "", so its child reads "Construction: ". With
                                    ' "Metal" the same row fails, because IsDBNull stops the
                                    ' AndAlso before the comparison is made.
                                    SetNotionsTree(dr("Name"), CBool(dr("Active")), dr("Construction").ToString(),
                                                dr("Type").ToString(), dr("ColorFamily").ToString())

                                End If
                            End If
                        End If
                    End If
                End If

                i += 1

            Next

            If iCount > 0 Then

                ' TreeExpand is tested against False and then against bEditing, which holds True,
                ' so the second Case is the True branch.
                Select Case udtShow.TreeExpand
                    Case False
                        tvNotions.CollapseAll()

                    Case bEditing    '= Checked
                        tvNotions.ExpandAll()
                End Select

                ' The Nothing test covers only the case where SetNotionsTree has never run. The
                ' scroll to the last node added is followed by selecting the first top-level node,
                ' so the first node ends up selected.
                If Not RootNode Is Nothing Then RootNode.EnsureVisible()
                If tvNotions.Nodes.Count > 0 Then tvNotions.SelectedNode = tvNotions.Nodes(0)
            End If

        Catch ex As Exception
            ' Any failure in the query or while building nodes ends the load here; nodes added
            ' before the failure stay in the tree.
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds one notion as a top-level node with two or three child nodes. bActive chooses image 0
    ''' (inactive) or 1 (active) for the parent, and the children use images 2, 3 and 4 for
    ''' construction, type and color family.
    ''' </summary>
    Private Sub SetNotionsTree(sName As String, bActive As Boolean, sConstruction As String,
                               sType As String, sColorFamily As String)

        '---------------------------------------------------
        ' treeview node maintenance
        '---------------------------------------------------
        Dim bEditing As Boolean = True

        ' The name is upper-cased for both the shown text and the Tag. Every child receives the
        ' same Tag, so the notion's name can be read from whichever node is selected.
        RootNode = tvNotions.Nodes.Add(sName.ToUpper)
        RootNode.Tag = sName.ToUpper

        ' As in LoadNotionsListBox, bEditing holds True, so its Case matches active notions.
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0

            Case bEditing    '= Checked
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1

        End Select

        Nodx = RootNode.Nodes.Add("Construction: " & sConstruction)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sName.ToUpper

        Nodx = RootNode.Nodes.Add("Type: " & sType)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sName.ToUpper

        ' The Construction and Type children are always added, even when their text is empty; the
        ' color family child is added only when there is text.
        If sColorFamily <> "" Then
            Nodx = RootNode.Nodes.Add("Color Family: " & sColorFamily)
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = sName.ToUpper
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one Notions row has the name held in udtNotion.Name, and a Name
    ''' of Nothing is searched as "". On an error GeneralError is called and the preset False is
    ''' returned, so a failed lookup reads as no record.
    ''' </summary>
    Friend Function CheckForNotionsRecord() As Boolean

        '--------------------------------------------------------------------
        ' check for an existing Notions record using Name as the key field
        '--------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable

        CheckForNotionsRecord = False

        Try
            sSQL = "SELECT * FROM Notions WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtNotion.Name, ""))
            da.Fill(dt)
            ' The row count is used rather than a single-row test, so duplicate names still give
            ' True.
            Select Case dt.Rows.Count
                Case 0
                    CheckForNotionsRecord = False

                Case Else
                    CheckForNotionsRecord = True
            End Select

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Counts rows by filling a DataTable with the whole Notions table, so the cost grows with the
    ''' table; returns 0 when the query fails.
    ''' </summary>
    Friend Function GetNotionsRecordCount() As Integer

        '----------------------------------------
        ' return the number of records in table
        '----------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable

        GetNotionsRecordCount = 0

        Try
            sSQL = "SELECT * FROM Notions"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)
            GetNotionsRecordCount = dt.Rows.Count

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Inserts a row that holds only the name, then calls UpdateNotionsRecord, which writes the
    ''' remaining columns by that name from udtNotion as it stands and reloads the tree.
    ''' </summary>
    Friend Sub SaveNotionsRecord()

        '-----------------------------------------------------
        ' insert a Notions record
        '-----------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            ' Unlike the adapter-based reads, ExecuteNonQuery needs the connection opened
            ' explicitly.
            cn.Open()

            sSQL = "INSERT INTO Notions(Name) VALUES (@Name)"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", If(udtNotion.Name, ""))
            cm.ExecuteNonQuery()

        Catch ex As SqlCeException
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

        ' This call sits after Finally, so it runs even when the insert failed with a
        ' SqlCeException: the update by the same name is still attempted and the tree is still
        ' reloaded.
        Call UpdateNotionsRecord()

    End Sub

    ''' <summary>
    ''' Overwrites every listed column of the rows whose Name equals udtNotion.Name. If no row
    ''' matches, ExecuteNonQuery changes nothing and raises no error.
    ''' </summary>
    Friend Sub UpdateNotionsRecord()

        '------------------------------------------------------------------
        ' update a Notions record using Name as the key field
        '------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "UPDATE Notions SET " _
                & "Active = @Active, " _
                & "Construction = @Construction, " _
                & "Description = @Description, " _
                & "Colors = @Colors, " _
                & "Storage = @Storage, " _
                & "Type = @Type, " _
                & "Width = @Width, " _
                & "Weight = @Weight, " _
                & "NotionSize = @NotionSize, " _
                & "Length = @Length, " _
                & "Source = @Source, " _
                & "QtyLeft = @QtyLeft, " _
                & "Price = @Price, " _
                & "Quantity = @Quantity, " _
                & "QtyUnits = @QtyUnits, " _
                & "Date = @Date, " _
                & "ColorName = @ColorName, " _
                & "ColorFamily = @ColorFamily, " _
                & "Image1 = @Image1, " _
                & "Image2 = @Image2, " _
                & "Fibers = @Fibers, " _
                & "Care = @Care, " _
                & "Upgraded = @Upgraded " _
                & "WHERE Name = @Name"

            cm.CommandText = sSQL
            ' The two Boolean fields are stored as text through CStr, so True becomes "True".
            ' Every other field is sent as it is, with Nothing replaced by "".
            cm.Parameters.AddWithValue("@Active", CStr(udtNotion.Active))
            cm.Parameters.AddWithValue("@Construction", If(udtNotion.Construction, ""))
            cm.Parameters.AddWithValue("@Description", If(udtNotion.Description, ""))
            cm.Parameters.AddWithValue("@Colors", If(udtNotion.Colors, ""))
            cm.Parameters.AddWithValue("@Storage", If(udtNotion.Storage, ""))
            cm.Parameters.AddWithValue("@Type", If(udtNotion.Type, ""))
            cm.Parameters.AddWithValue("@Width", If(udtNotion.Width, ""))
            cm.Parameters.AddWithValue("@Weight", If(udtNotion.Weight, ""))
            cm.Parameters.AddWithValue("@NotionSize", If(udtNotion.Size, ""))
            cm.Parameters.AddWithValue("@Length", If(udtNotion.Length, ""))
            cm.Parameters.AddWithValue("@Source", If(udtNotion.Source, ""))
            cm.Parameters.AddWithValue("@QtyLeft", If(udtNotion.QuantityLeft, ""))
            cm.Parameters.AddWithValue("@Price", If(udtNotion.Price, ""))
            cm.Parameters.AddWithValue("@Quantity", If(udtNotion.Quantity, ""))
            cm.Parameters.AddWithValue("@QtyUnits", If(udtNotion.Units, ""))
            cm.Parameters.AddWithValue("@Date", If(udtNotion.DatePurchased, ""))
            cm.Parameters.AddWithValue("@ColorName", If(udtNotion.ColorName, ""))
            cm.Parameters.AddWithValue("@ColorFamily", If(udtNotion.ColorFamily, ""))
            cm.Parameters.AddWithValue("@Image1", If(udtNotion.Image1, ""))
            cm.Parameters.AddWithValue("@Image2", If(udtNotion.Image2, ""))
            cm.Parameters.AddWithValue("@Fibers", If(udtNotion.Fibers, ""))
            cm.Parameters.AddWithValue("@Care", If(udtNotion.Care, ""))
            cm.Parameters.AddWithValue("@Upgraded", CStr(udtNotion.Upgraded))
            cm.Parameters.AddWithValue("@Name", If(udtNotion.Name, ""))
            cm.ExecuteNonQuery()

        Catch ex As SqlCeException
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

        ' The reload runs after this connection is closed, on both success and a handled
        ' SqlCeException.
        Call LoadNotionsListBox()

    End Sub

    ''' <summary>
    ''' Looks up the row whose Name equals udtNotion.Name and copies its non-NULL columns into
    ''' udtNotion. NULL columns, and every field when no row matches, keep whatever udtNotion held
    ''' before, so values from a previously loaded notion can remain.
    ''' </summary>
    Friend Sub LoadNotionsRecord()

        '------------------------------------------------------
        ' return a Notions record by Name ID into udtNotion
        '------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer = 0

        Try
            sSQL = "SELECT * FROM Notions WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtNotion.Name, ""))
            da.Fill(dt)

            ' When names are duplicated, only the first returned row is used.
            If dt.Rows.Count <> 0 Then

                dr = dt.Rows(0)

                If Not IsDBNull(dr("Name")) Then
                    udtNotion.Name = dr("Name")
                End If

                If Not IsDBNull(dr("Active")) Then
                    udtNotion.Active = CBool(dr("Active"))
                End If

                If Not IsDBNull(dr("Storage")) Then
                    udtNotion.Storage = dr("Storage")
                End If

                If Not IsDBNull(dr("ColorFamily")) Then
                    udtNotion.ColorFamily = dr("ColorFamily")
                End If

                If Not IsDBNull(dr("Description")) Then
                    udtNotion.Description = dr("Description")
                End If

                If Not IsDBNull(dr("Colors")) Then
                    udtNotion.Colors = dr("Colors")
                End If

                If Not IsDBNull(dr("Construction")) Then
                    udtNotion.Construction = dr("Construction")
                End If

                If Not IsDBNull(dr("Type")) Then
                    udtNotion.Type = dr("Type")
                End If

                If Not IsDBNull(dr("Width")) Then
                    udtNotion.Width = dr("Width")
                End If

                If Not IsDBNull(dr("Weight")) Then
                    udtNotion.Weight = dr("Weight")
                End If

                ' NotionSize maps to the Size field, and QtyUnits, Date and QtyLeft map to Units,
                ' DatePurchased and QuantityLeft; UpdateNotionsRecord writes them back using the
                ' same pairing.
                If Not IsDBNull(dr("NotionSize")) Then
                    udtNotion.Size = dr("NotionSize")
                End If

                If Not IsDBNull(dr("Length")) Then
                    udtNotion.Length = dr("Length")
                End If

                If Not IsDBNull(dr("Source")) Then
                    udtNotion.Source = dr("Source")
                End If

                If Not IsDBNull(dr("Price")) Then
                    udtNotion.Price = dr("Price")
                End If

                If Not IsDBNull(dr("Quantity")) Then
                    udtNotion.Quantity = dr("Quantity")
                End If

                If Not IsDBNull(dr("QtyUnits")) Then
                    udtNotion.Units = dr("QtyUnits")
                End If

                If Not IsDBNull(dr("Date")) Then
                    udtNotion.DatePurchased = dr("Date")
                End If

                If Not IsDBNull(dr("QtyLeft")) Then
                    udtNotion.QuantityLeft = dr("QtyLeft")
                End If

                If Not IsDBNull(dr("Image1")) Then
                    udtNotion.Image1 = dr("Image1")
                End If

                If Not IsDBNull(dr("Image2")) Then
                    udtNotion.Image2 = dr("Image2")
                End If

                If Not IsDBNull(dr("ColorName")) Then
                    udtNotion.ColorName = dr("ColorName")
                End If

                If Not IsDBNull(dr("Fibers")) Then
                    udtNotion.Fibers = dr("Fibers")
                End If

                If Not IsDBNull(dr("Care")) Then
                    udtNotion.Care = dr("Care")
                End If

            End If

            ' This runs whether or not a row was found. Because Nothing equals "" in a Visual
            ' Basic string comparison, a color family of Nothing also becomes "All".
            If udtNotion.ColorFamily = "" Then
                udtNotion.ColorFamily = "All"
            End If

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Deletes every Notions row whose name matches udtNotion.Name and then rebuilds the tree. The
    ''' rebuild sits inside Try, so it is skipped when the delete fails.
    ''' </summary>
    Friend Sub DeleteNotionsRecord()

        '-----------------------------------------------------------------
        ' delete a Notions record using Name as the key field
        '-----------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "DELETE FROM Notions WHERE Name = @Name"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", If(udtNotion.Name, ""))
            cm.ExecuteNonQuery()

            Call LoadNotionsListBox()

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Reloads the notion-type lists from NotionsTypes in Name order. The editing combo
    ''' cboNotionType is refilled only when giWelcomeFlag is 1, while the filter combo cboShowType
    ''' is always rebuilt with "All" at index 0, ahead of the type names.
    ''' </summary>
    Friend Sub LoadNotionsTypesCombo()

        '----------------------------------------------------------------------------
        ' populate the NotionsTypes combobox with records from the NotionsTypes table
        '----------------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer = 0

        Try
            sSQL = "SELECT * FROM NotionsTypes ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)

            If giWelcomeFlag = 1 Then
                cboNotionType.Properties.Items.Clear()

                For Each roDataRow In dt.Rows
                    dr = dt.Rows(i)
                    ' CStr on a NULL Name raises an error, which stops the loop and leaves the
                    ' combo holding only the names added before that row.
                    cboNotionType.Properties.Items.Add(CStr(dr("Name")))
                    i += 1
                Next
            End If

            ' The second loop walks the same rows from the start, so i has to return to 0;
            ' otherwise dt.Rows(i) would be out of range on its first pass.
            i = 0
            cboShowType.Properties.Items.Clear()
            cboShowType.Properties.Items.Add("All")

            For Each roDataRow In dt.Rows
                dr = dt.Rows(i)
                cboShowType.Properties.Items.Add(CStr(dr("Name")))
                i += 1
            Next

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadNotionsTypesCombo, using ColorFamilies to fill
    ''' cboColorFamily and cboShowColorFamily. "All" sits at index 0 of the filter list, and it is
    ''' also the value that LoadNotionsRecord substitutes for an empty color family.
    ''' </summary>
    Friend Sub LoadNotionsColorFamilyCombo()

        '----------------------------------------------------------------------------
        ' populate the NotionsColorFamily combobox with records from the ColorFamilies table
        '-----------------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer = 0

        Try
            sSQL = "SELECT * FROM ColorFamilies ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)

            If giWelcomeFlag = 1 Then
                cboColorFamily.Properties.Items.Clear()

                For Each roDataRow In dt.Rows
                    dr = dt.Rows(i)
                    cboColorFamily.Properties.Items.Add(CStr(dr("Name")))
                    i += 1
                Next
            End If

            i = 0
            cboShowColorFamily.Properties.Items.Clear()
            cboShowColorFamily.Properties.Items.Add("All")

            For Each roDataRow In dt.Rows
                dr = dt.Rows(i)
                cboShowColorFamily.Properties.Items.Add(CStr(dr("Name")))
                i += 1
            Next

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Copies the NotionsTypes names, in Name order, into the shared gsGridItems array and sets
    ''' giGridItemsCount to the number of rows.
    ''' </summary>
    Friend Sub LoadGridNotionsTypesCombo()

        '-----------------------------------------------------------------------------
        ' load the NotionsTypes names into the grid items array
        '-----------------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer = 0

        Try
            sSQL = "SELECT * FROM NotionsTypes ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)
            giGridItemsCount = dt.Rows.Count
            ' ReDim takes an upper bound, so with 3 types the array has indices 0 to 3. Indices 0
            ' to 2 are filled and index 3 stays Nothing. Any earlier contents are discarded.
            ReDim gsGridItems(giGridItemsCount)

            For Each roDataRow In dt.Rows
                dr = dt.Rows(i)
                gsGridItems(i) = dr("Name")
                i += 1
            Next

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Fills the construction lists from fixed values. The filter list is the editing list with
    ''' "All" in front, so a value at index n in cboConstruction sits at n + 1 in
    ''' cboShowConstruction. Neither list is cleared first, so each call appends its entries again.
    ''' </summary>
    Friend Sub LoadNotionsConstruction()

        '-------------------------------------------------------------------------------------------------
        ' this is a fixed list so there is no need to read, count or sort a table
        '-------------------------------------------------------------------------------------------------
        If giWelcomeFlag = 1 Then
            cboConstruction.Properties.Items.Add("Fabric")
            cboConstruction.Properties.Items.Add("Metal")
            cboConstruction.Properties.Items.Add("Plastic")
            cboConstruction.Properties.Items.Add("Braid")
            cboConstruction.Properties.Items.Add("Knit")
            cboConstruction.Properties.Items.Add("Crochet")
            cboConstruction.Properties.Items.Add("Other")
        End If

        ' Unlike the editing combo, this list is filled on every call, whatever giWelcomeFlag
        ' holds.
        cboShowConstruction.Properties.Items.Add("All")
        cboShowConstruction.Properties.Items.Add("Fabric")
        cboShowConstruction.Properties.Items.Add("Metal")
        cboShowConstruction.Properties.Items.Add("Plastic")
        cboShowConstruction.Properties.Items.Add("Braid")
        cboShowConstruction.Properties.Items.Add("Knit")
        cboShowConstruction.Properties.Items.Add("Crochet")
        cboShowConstruction.Properties.Items.Add("Other")

    End Sub

    ''' <summary>
    ''' Works like CheckForNotionsRecord but against NotionsTypes and keyed on udtNotion.Type, so
    ''' the type name to test must be in that field. Returns False when nothing matches or the query
    ''' fails.
    ''' </summary>
    Friend Function CheckForNotionsTypeRecord() As Boolean

        '--------------------------------------------------------------------
        ' check for an existing NotionsTypes record using Name as the key field
        '--------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable

        CheckForNotionsTypeRecord = False

        Try
            sSQL = "SELECT * FROM NotionsTypes WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtNotion.Type, ""))

            da.Fill(dt)
            Select Case dt.Rows.Count
                Case 0
                    CheckForNotionsTypeRecord = False

                Case Else
                    CheckForNotionsTypeRecord = True
            End Select

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Inserts udtNotion.Type as a new NotionsTypes name, then reloads the type combos, even when
    ''' the insert raised a SqlCeException.
    ''' </summary>
    Friend Sub SaveNotionsTypeRecord()

        '--------------------------------------------------------
        ' insert a NotionsTypes record
        '--------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "INSERT INTO NotionsTypes(Name) VALUES (@Name)"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", If(udtNotion.Type, ""))
            cm.ExecuteNonQuery()

        Catch ex As SqlCeException
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

        Call LoadNotionsTypesCombo()

    End Sub

    ''' <summary>
    ''' Removes every NotionsTypes row whose name matches udtNotion.Type. The combos are reloaded
    ''' only when the delete succeeds, because the reload sits inside Try.
    ''' </summary>
    Friend Sub DeleteNotionsTypeRecord()

        '------------------------------------------------------------------
        ' delete a NotionsTypes record using Name as the key field
        '------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "DELETE FROM NotionsTypes WHERE Name = @Name"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", If(udtNotion.Type, ""))
            cm.ExecuteNonQuery()

            Call LoadNotionsTypesCombo()

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Writes udtNotionSettings over the single NotionsPrintSettings row with ID 0; if that row
    ''' does not exist, nothing is written and no error is raised. Every value passes through CStr,
    ''' so each column receives text.
    ''' </summary>
    Friend Sub UpdateNotionsSettings()

        '---------------------------------------------------------------------------
        ' update a NotionsPrintSettings record using the ID as the key field
        '----------------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "UPDATE NotionsPrintSettings SET " _
                    & "Name = @Name, " _
                    & "Active = @Active, " _
                    & "Construction = @Construction, " _
                    & "Description = @Description, " _
                    & "Colors = @Colors, " _
                    & "Storage = @Storage, " _
                    & "ColorFamily = @ColorFamily, " _
                    & "Type = @Type, " _
                    & "Width = @Width, " _
                    & "Weight = @Weight, " _
                    & "NotionSize = @NotionSize, " _
                    & "Length = @Length, " _
                    & "Source = @Source, " _
                    & "QtyLeft = @QtyLeft, " _
                    & "Price = @Price, " _
                    & "Quantity = @Quantity, " _
                    & "QtyUnits = @QtyUnits, " _
                    & "Date = @Date, " _
                    & "ColorName = @ColorName, " _
                    & "Image1 = @Image1, " _
                    & "Image2 = @Image2, " _
                    & "Fibers = @Fibers, " _
                    & "Care = @Care " _
                    & "WHERE ID = 0"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", CStr(udtNotionSettings.Name))
            cm.Parameters.AddWithValue("@Active", CStr(udtNotionSettings.Active))
            cm.Parameters.AddWithValue("@Construction", CStr(udtNotionSettings.Construction))
            cm.Parameters.AddWithValue("@Description", CStr(udtNotionSettings.Description))
            cm.Parameters.AddWithValue("@Colors", CStr(udtNotionSettings.Colors))
            cm.Parameters.AddWithValue("@Storage", CStr(udtNotionSettings.Storage))
            cm.Parameters.AddWithValue("@ColorFamily", CStr(udtNotionSettings.ColorFamily))
            cm.Parameters.AddWithValue("@Type", CStr(udtNotionSettings.Type))
            cm.Parameters.AddWithValue("@Width", CStr(udtNotionSettings.Width))
            cm.Parameters.AddWithValue("@Weight", CStr(udtNotionSettings.Weight))
            cm.Parameters.AddWithValue("@NotionSize", CStr(udtNotionSettings.Size))
            cm.Parameters.AddWithValue("@Length", CStr(udtNotionSettings.Length))
            cm.Parameters.AddWithValue("@Source", CStr(udtNotionSettings.Source))
            cm.Parameters.AddWithValue("@QtyLeft", CStr(udtNotionSettings.QuantityLeft))
            cm.Parameters.AddWithValue("@Price", CStr(udtNotionSettings.Price))
            cm.Parameters.AddWithValue("@Quantity", CStr(udtNotionSettings.Quantity))
            cm.Parameters.AddWithValue("@QtyUnits", CStr(udtNotionSettings.Units))
            cm.Parameters.AddWithValue("@Date", CStr(udtNotionSettings.DatePurchased))
            ' The ColorName column is fed from the ColorPalette field, and LoadNotionsSettings
            ' reads it back into that same field.
            cm.Parameters.AddWithValue("@ColorName", CStr(udtNotionSettings.ColorPalette))
            cm.Parameters.AddWithValue("@Image1", CStr(udtNotionSettings.Image1))
            cm.Parameters.AddWithValue("@Image2", CStr(udtNotionSettings.Image2))
            cm.Parameters.AddWithValue("@Fibers", CStr(udtNotionSettings.Fibers))
            cm.Parameters.AddWithValue("@Care", CStr(udtNotionSettings.Care))
            cm.ExecuteNonQuery()

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Reads the NotionsPrintSettings row with ID 0 into udtNotionSettings, copying only non-NULL
    ''' columns. When the row is missing, or a column is NULL, the structure keeps its earlier
    ''' values.
    ''' </summary>
    Friend Sub LoadNotionsSettings()

        '-------------------------------------------------------------------------------------
        ' get the NotionsPrintSettings record and define it in the udtNotionSettings structure
        '--------------------------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM NotionsPrintSettings WHERE ID = 0"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            Dim dr As DataRow

            da.Fill(dt)

            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)

                If Not IsDBNull(dr("Name")) Then
                    udtNotionSettings.Name = dr("Name")
                End If

                If Not IsDBNull(dr("Active")) Then
                    ' No CBool is applied here, so converting the column value to the field's type
                    ' is left to Visual Basic's implicit conversion.
                    udtNotionSettings.Active = dr("Active")
                End If

                If Not IsDBNull(dr("Storage")) Then
                    udtNotionSettings.Storage = dr("Storage")
                End If

                If Not IsDBNull(dr("Description")) Then
                    udtNotionSettings.Description = dr("Description")
                End If

                If Not IsDBNull(dr("Colors")) Then
                    udtNotionSettings.Colors = dr("Colors")
                End If

                If Not IsDBNull(dr("Construction")) Then
                    udtNotionSettings.Construction = dr("Construction")
                End If

                If Not IsDBNull(dr("Type")) Then
                    udtNotionSettings.Type = dr("Type")
                End If

                If Not IsDBNull(dr("ColorFamily")) Then
                    udtNotionSettings.ColorFamily = dr("ColorFamily")
                End If

                If Not IsDBNull(dr("Width")) Then
                    udtNotionSettings.Width = dr("Width")
                End If

                If Not IsDBNull(dr("Weight")) Then
                    udtNotionSettings.Weight = dr("Weight")
                End If

                If Not IsDBNull(dr("NotionSize")) Then
                    udtNotionSettings.Size = dr("NotionSize")
                End If

                If Not IsDBNull(dr("Length")) Then
                    udtNotionSettings.Length = dr("Length")
                End If

                If Not IsDBNull(dr("Source")) Then
                    udtNotionSettings.Source = dr("Source")
                End If

                If Not IsDBNull(dr("Price")) Then
                    udtNotionSettings.Price = dr("Price")
                End If

                If Not IsDBNull(dr("Quantity")) Then
                    udtNotionSettings.Quantity = dr("Quantity")
                End If

                If Not IsDBNull(dr("QtyUnits")) Then
                    udtNotionSettings.Units = dr("QtyUnits")
                End If

                If Not IsDBNull(dr("Date")) Then
                    udtNotionSettings.DatePurchased = dr("Date")
                End If

                If Not IsDBNull(dr("QtyLeft")) Then
                    udtNotionSettings.QuantityLeft = dr("QtyLeft")
                End If

                If Not IsDBNull(dr("Image1")) Then
                    udtNotionSettings.Image1 = dr("Image1")
                End If

                If Not IsDBNull(dr("Image2")) Then
                    udtNotionSettings.Image2 = dr("Image2")
                End If

                If Not IsDBNull(dr("ColorName")) Then
                    udtNotionSettings.ColorPalette = dr("ColorName")
                End If

                If Not IsDBNull(dr("Fibers")) Then
                    udtNotionSettings.Fibers = dr("Fibers")
                End If

                If Not IsDBNull(dr("Care")) Then
                    udtNotionSettings.Care = dr("Care")
                End If

            End If

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Looks up ColorFamilies keyed on udtNotion.ColorFamily, with Nothing searched as "". Returns
    ''' True for one or more matches, and False when none match or the query fails.
    ''' </summary>
    Friend Function CheckForNotionsColorFamilyRecord() As Boolean

        '-----------------------------------------------------------------
        ' check for an existing ColorFamilies record using Name as the key field
        '-----------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable

        CheckForNotionsColorFamilyRecord = False

        Try
            sSQL = "SELECT * FROM ColorFamilies WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtNotion.ColorFamily, ""))

            da.Fill(dt)
            Select Case dt.Rows.Count
                Case 0
                    CheckForNotionsColorFamilyRecord = False

                Case Else
                    CheckForNotionsColorFamilyRecord = True
            End Select

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            dt.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Inserts udtNotion.ColorFamily as a new family and reloads both color combos; the reload runs
    ''' even after a SqlCeException.
    ''' </summary>
    Friend Sub SaveNotionsColorFamilyRecord()

        '-----------------------------------------------------------------
        ' insert a ColorFamilies record
        '------------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim cm As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "INSERT INTO ColorFamilies(Name) VALUES (@Name)"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", If(udtNotion.ColorFamily, ""))
            cm.ExecuteNonQuery()

        Catch ex As SqlCeException
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

        Call LoadNotionsColorFamilyCombo()

    End Sub

    ''' <summary>
    ''' Deletes the ColorFamilies rows whose name matches udtNotion.ColorFamily, and reloads the
    ''' color combos only when the delete succeeds.
    ''' </summary>
    Friend Sub DeleteNotionsColorFamilyRecord()

        '----------------------------------------------------------------
        ' delete a ColorFamilies record using Name as the key field
        '----------------------------------------------------------------
        Dim cn As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim cm As New SqlCeCommand

        Try
            cm.Connection = cn
            cn.Open()

            sSQL = "DELETE FROM ColorFamilies WHERE Name = @Name"

            cm.CommandText = sSQL
            cm.Parameters.AddWithValue("@Name", If(udtNotion.ColorFamily, ""))
            cm.ExecuteNonQuery()

            Call LoadNotionsColorFamilyCombo()

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        Finally
            cn.Close()

        End Try

    End Sub

End Module
