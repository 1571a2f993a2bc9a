' Stores pattern records, along with lookup lists of companies, categories and body types, in the
' SQL Server Compact database named by gsMaterialsData, and mirrors them into the tvPatterns tree
' and several combo boxes. The shared udtPattern structure carries data between the screen and
' these methods: callers fill it, then call the Check, Save, Update, Load or Delete methods, which
' key on its Name, Company, Category or BodyType field. Writes chain into refreshes:
' SavePatternRecord calls UpdatePatternRecord, which rebuilds the tree, and each lookup save or
' delete reloads its combos. The tree is filtered by udtShow, whose "All" choice matches the first
' item the filter combos are given here. Print settings live in the single PatternsPrintSettings
' row with ID 0 and pass through udtPatternSettings. Each call opens its own connection, and
' errors are handed to GeneralError or GeneralErrorNoDialog with the method's name.
Imports System.Data.SqlServerCe
Imports System.Reflection

Module modPatterns

    ''' <summary>
    ''' Scratch reference to the child node being built; SetPatternsTree reuses it for each of the
    ''' three detail rows under a pattern.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Holds the pattern node added last by SetPatternsTree, across calls; LoadPatternsListBox
    ''' reads it after its loop to scroll that node into view.
    ''' </summary>
    Private RootNode As TreeNode

    ''' <summary>
    ''' Rebuilds tvPatterns from the whole Patterns table sorted by name, adding a node only for
    ''' rows that pass the active, company, category and body-type filters in udtShow.
    ''' UpdatePatternRecord and DeletePatternRecord both end by calling this, so the tree follows
    ''' every pattern write.
    ''' </summary>
    Friend Sub LoadPatternsListBox()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM Patterns ORDER BY Name"
            ' The connection is never opened here; Fill opens a closed connection itself and
            ' closes it again when done.
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            tvPatterns.Nodes.Clear()
            With dt
                ' Rows are read through the index i, which advances once at the bottom of each
                ' pass, so dt.Rows(i) is always the row this pass is on.
                For Each item As Object In dt.Rows()
                    Dim dtRow As DataRow = dt.Rows(i)
                    ' A row whose Active column is null is skipped outright, even under "Show
                    ' All", because all the other filters sit inside this test.
                    If Not IsDBNull(dtRow.Item("Active")) Then
                        ' Active is stored as text by UpdatePatternRecord, for example "True", and
                        ' CBool turns it back into a flag. A row with Active "False" is shown only
                        ' when ShowView is "Show All".
                        If CBool(dtRow.Item("Active")) Or udtShow.ShowView = "Show All" Then
                            ' AndAlso binds tighter than Or, so this reads (not null AndAlso matches
                            ' the chosen company) Or filter is "All". The same grouping applies to
                            ' category and body type below.
                            If Not IsDBNull(dtRow.Item("Company")) AndAlso CStr(dtRow.Item("Company")) = udtShow.ShowCompany Or udtShow.ShowCompany = "All" Then
                                If Not IsDBNull(dtRow.Item("Category")) AndAlso CStr(dtRow.Item("Category")) = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                                    If Not IsDBNull(dtRow.Item("BodyType")) AndAlso CStr(dtRow.Item("BodyType")) = udtShow.ShowBodyType Or udtShow.ShowBodyType = "All" Then
                                        ' A row that passes only because its filter is "All" can
                                        ' still hold nulls; ToString hands them to SetPatternsTree
                                        ' as empty text.
                                        SetPatternsTree(dtRow.Item("Name"), dtRow.Item("Active"), dtRow.Item("Company").ToString(), dtRow.Item("Category").ToString(), dtRow.Item("BodyType").ToString())
                                    End If
                                End If
                            End If
                        End If
                    End If
                    i += 1
                Next
                ' Tests the table's rows rather than the tree's nodes; the filters can leave the
                ' tree empty, which is why the node count is checked again below.
                If .Rows.Count > 0 Then
                    ' TreeExpand decides whether each pattern opens to show its three detail rows
                    ' or stays closed after the rebuild.
                    Select Case udtShow.TreeExpand
                        Case False
                            tvPatterns.CollapseAll()
                        Case True
                            tvPatterns.ExpandAll()
                    End Select
                    ' RootNode is only Nothing if no pattern node has been added since the program
                    ' started.
                    If Not RootNode Is Nothing Then
                        RootNode.EnsureVisible()
                    End If
                    If tvPatterns.Nodes.Count > 0 Then
                        ' Selects the first pattern so the tree always has a selection after a
                        ' rebuild; that node's Tag holds its name in upper case.
                        tvPatterns.SelectedNode = tvPatterns.Nodes(0)
                    End If
                End If
            End With

        Catch e As Exception
            ' Unlike the other methods here, this one passes the method name and exception to
            ' GeneralErrorNoDialog; the tree keeps whatever nodes were added before the failure.
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(MethodName, e)
        Finally
            ' Only the table is disposed; the adapter has already closed the connection it opened.
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds one pattern node with three detail rows beneath it. The name is upper-cased for the
    ''' root's text and Tag, and every child gets the same Tag, so whichever node is selected, its
    ''' Tag gives the pattern name in upper case. Image index 0 or 1 marks an inactive or active
    ''' pattern, and indexes 2, 3 and 4 mark the company, category and body-type rows.
    ''' </summary>
    Private Sub SetPatternsTree(ByVal sName As String,
                              ByVal bActive As Boolean,
                              ByVal sCompany As String,
                              ByVal sCategory As String,
                              ByVal sBodyType As String)

        ' The caller passes row Objects, which are converted to these parameter types on the call;
        ' a null Name fails that conversion before this line, and the load ends in its Catch.
        RootNode = tvPatterns.Nodes.Add(sName.ToUpper)
        RootNode.Tag = sName.ToUpper

        ' An inactive pattern gets image 0 and an active one image 1, for both the normal and the
        ' selected state.
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case True
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select

        ' A column that was null reaches this method as empty text, so the row reads "Company: "
        ' with nothing after it; the same applies to the two rows below.
        Nodx = RootNode.Nodes.Add("Company: " & sCompany)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sName.ToUpper

        Nodx = RootNode.Nodes.Add("Category: " & sCategory)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sName.ToUpper

        Nodx = RootNode.Nodes.Add("Body Type: " & sBodyType)
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = sName.ToUpper

    End Sub

    ''' <summary>
    ''' Returns True when at least one Patterns row has exactly udtPattern.Name as its Name. Because
    ''' the result starts as False and the Catch leaves it alone, a database error also returns
    ''' False.
    ''' </summary>
    Friend Function CheckForPatternRecord() As Boolean

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable

        CheckForPatternRecord = False

        Try
            SQLString = "SELECT * FROM Patterns WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            ' A Name of Nothing is sent as an empty string, so the parameter always carries a
            ' string value; every parameter in this module follows the same rule.
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtPattern.Name, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForPatternRecord = False
            Else
                CheckForPatternRecord = True
            End If

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Counts patterns by loading every row into a DataTable and reading Rows.Count. It returns 0
    ''' when the table is empty and also when the query fails.
    ''' </summary>
    Friend Function GetPatternsRecordCount() As Integer

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        GetPatternsRecordCount = 0

        Try
            SQLString = "SELECT * FROM Patterns"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            GetPatternsRecordCount = dt.Rows.Count

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Creates a pattern in two steps: the insert writes only the Name column, then
    ''' UpdatePatternRecord fills every other column for that name and rebuilds the tree. Only
    ''' SqlCeException is caught, so any other exception leaves the method without running the
    ''' update.
    ''' </summary>
    Friend Sub SavePatternRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim Command As New SqlCeCommand
        Dim SQLString As String = Nothing

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "INSERT INTO Patterns(Name) VALUES (@Name)"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Name", If(udtPattern.Name, ""))
            Command.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        Finally
            ' Closes this connection in Finally before UpdatePatternRecord opens its own.
            DataConnect.Close()
        End Try
        ' Sits after the Try block, so it also runs when the insert raised a SqlCeException, and
        ' then updates whatever rows already carry that name.
        UpdatePatternRecord()

    End Sub

    ''' <summary>
    ''' Writes every field of udtPattern to the Patterns rows whose Name equals udtPattern.Name,
    ''' then rebuilds the tree. Name is the key and is not one of the SET columns, so this method
    ''' never changes a record's name.
    ''' </summary>
    Friend Sub UpdatePatternRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim Command As New SqlCeCommand
        Dim SQLString As String = Nothing

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            ' Each @ placeholder in this statement needs a matching AddWithValue below; Active and
            ' Upgraded are the only flags, and everything else is stored as text.
            SQLString = "UPDATE Patterns " &
                    "SET Active = @Active" &
                    ", Number = @Number" &
                    ", SizeRange = @SizeRange" &
                    ", Price = @Price" &
                    ", Description = @Description" &
                    ", Notes = @Notes" &
                    ", Storage = @Storage" &
                    ", Zippers = @Zippers" &
                    ", Buttons = @Buttons" &
                    ", Snaps = @Snaps" &
                    ", Hooks = @Hooks" &
                    ", Notions = @Notions" &
                    ", Fabrics = @Fabrics" &
                    ", Width1 = @Width1" &
                    ", Qty1 = @Qty1" &
                    ", Width2 = @Width2" &
                    ", Qty2 = @Qty2" &
                    ", Company = @Company" &
                    ", Image1 = @Image1" &
                    ", Image2 = @Image2" &
                    ", Image3 = @Image3" &
                    ", Image4 = @Image4" &
                    ", Source = @Source" &
                    ", Category = @Category" &
                    ", BodyType = @BodyType" &
                    ", Upgraded = @Upgraded" &
                    " WHERE Name = @Name"
            Command.CommandText = SQLString
            With Command.Parameters
                ' CStr stores the flag as text, for example True becomes "True";
                ' LoadPatternsListBox reads it back with CBool.
                .AddWithValue("@Active", CStr(udtPattern.Active))
                ' A field that was never set is stored as an empty string, not as null.
                ' LoadPatternRecord then sees a non-null value and overwrites the field with "".
                .AddWithValue("@Number", If(udtPattern.Num, ""))
                .AddWithValue("@SizeRange", If(udtPattern.SizeRange, ""))
                .AddWithValue("@Price", If(udtPattern.Price, ""))
                .AddWithValue("@Description", If(udtPattern.Description, ""))
                .AddWithValue("@Notes", If(udtPattern.Notes, ""))
                .AddWithValue("@Storage", If(udtPattern.Storage, ""))
                .AddWithValue("@Zippers", If(udtPattern.Zippers, ""))
                .AddWithValue("@Buttons", If(udtPattern.Buttons, ""))
                .AddWithValue("@Snaps", If(udtPattern.Snaps, ""))
                .AddWithValue("@Hooks", If(udtPattern.Hooks, ""))
                .AddWithValue("@Notions", If(udtPattern.Notions, ""))
                .AddWithValue("@Fabrics", If(udtPattern.Fabrics, ""))
                .AddWithValue("@Width1", If(udtPattern.Width1, ""))
                .AddWithValue("@Qty1", If(udtPattern.Qty1, ""))
                .AddWithValue("@Width2", If(udtPattern.Width2, ""))
                .AddWithValue("@Qty2", If(udtPattern.Qty2, ""))
                .AddWithValue("@Company", If(udtPattern.Company, ""))
                .AddWithValue("@Image1", If(udtPattern.Image1, ""))
                .AddWithValue("@Image2", If(udtPattern.Image2, ""))
                .AddWithValue("@Image3", If(udtPattern.Image3, ""))
                .AddWithValue("@Image4", If(udtPattern.Image4, ""))
                .AddWithValue("@Source", If(udtPattern.Source, ""))
                .AddWithValue("@Category", If(udtPattern.Category, ""))
                .AddWithValue("@BodyType", If(udtPattern.BodyType, ""))
                .AddWithValue("@Upgraded", CStr(udtPattern.Upgraded))
                .AddWithValue("@Name", If(udtPattern.Name, ""))
            End With
            ' Zero matching rows is not an error here; if no row has this name, nothing is written
            ' and the method carries on.
            Command.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        Finally
            DataConnect.Close()
        End Try

        ' Runs after Finally, so the tree is rebuilt even when the update failed with a
        ' SqlCeException.
        LoadPatternsListBox()

    End Sub

    ''' <summary>
    ''' Fills udtPattern from the Patterns row named by udtPattern.Name. A field is assigned only
    ''' when its column is non-null, so a null column keeps whatever value the field already held.
    ''' For example, if the pattern loaded before had Notes "lined" and this row's Notes is null,
    ''' udtPattern.Notes stays "lined".
    ''' </summary>
    Friend Sub LoadPatternRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM Patterns WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtPattern.Name, ""))
            da.Fill(dt)
            ' If no row matches, udtPattern is left exactly as it was.
            If dt.Rows.Count = 0 Then
            Else
                ' If several rows share the name, only the first row returned is used.
                Dim dtRow As DataRow = dt.Rows(0)
                If Not IsDBNull(dtRow.Item("Number")) Then
                    udtPattern.Num = dtRow.Item("Number")
                End If
                If Not IsDBNull(dtRow.Item("SizeRange")) Then
                    ' SizeRange is the only field trimmed of leading and trailing spaces; every
                    ' other field is taken as stored.
                    udtPattern.SizeRange = Trim(dtRow.Item("SizeRange"))
                End If
                If Not IsDBNull(dtRow.Item("Description")) Then
                    udtPattern.Description = dtRow.Item("Description")
                End If
                If Not IsDBNull(dtRow.Item("Notes")) Then
                    udtPattern.Notes = dtRow.Item("Notes")
                End If
                If Not IsDBNull(dtRow.Item("Storage")) Then
                    udtPattern.Storage = dtRow.Item("Storage")
                End If
                If Not IsDBNull(dtRow.Item("Zippers")) Then
                    udtPattern.Zippers = dtRow.Item("Zippers")
                End If
                If Not IsDBNull(dtRow.Item("Buttons")) Then
                    udtPattern.Buttons = dtRow.Item("Buttons")
                End If
                If Not IsDBNull(dtRow.Item("Snaps")) Then
                    udtPattern.Snaps = dtRow.Item("Snaps")
                End If
                If Not IsDBNull(dtRow.Item("Hooks")) Then
                    udtPattern.Hooks = dtRow.Item("Hooks")
                End If
                If Not IsDBNull(dtRow.Item("Notions")) Then
                    udtPattern.Notions = dtRow.Item("Notions")
                End If
                If Not IsDBNull(dtRow.Item("Fabrics")) Then
                    udtPattern.Fabrics = dtRow.Item("Fabrics")
                End If
                If Not IsDBNull(dtRow.Item("Price")) Then
                    udtPattern.Price = dtRow.Item("Price")
                End If
                If Not IsDBNull(dtRow.Item("Width1")) Then
                    udtPattern.Width1 = dtRow.Item("Width1")
                End If
                If Not IsDBNull(dtRow.Item("Qty1")) Then
                    udtPattern.Qty1 = dtRow.Item("Qty1")
                End If
                If Not IsDBNull(dtRow.Item("Width2")) Then
                    udtPattern.Width2 = dtRow.Item("Width2")
                End If
                If Not IsDBNull(dtRow.Item("Qty2")) Then
                    udtPattern.Qty2 = dtRow.Item("Qty2")
                End If
                If Not IsDBNull(dtRow.Item("Company")) Then
                    udtPattern.Company = dtRow.Item("Company")
                End If
                If Not IsDBNull(dtRow.Item("Source")) Then
                    udtPattern.Source = dtRow.Item("Source")
                End If
                If Not IsDBNull(dtRow.Item("Category")) Then
                    udtPattern.Category = dtRow.Item("Category")
                End If
                If Not IsDBNull(dtRow.Item("BodyType")) Then
                    udtPattern.BodyType = dtRow.Item("BodyType")
                End If
                If Not IsDBNull(dtRow.Item("Image1")) Then
                    udtPattern.Image1 = dtRow.Item("Image1")
                End If
                If Not IsDBNull(dtRow.Item("Image2")) Then
                    udtPattern.Image2 = dtRow.Item("Image2")
                End If
                If Not IsDBNull(dtRow.Item("Image3")) Then
                    udtPattern.Image3 = dtRow.Item("Image3")
                End If
                If Not IsDBNull(dtRow.Item("Image4")) Then
                    udtPattern.Image4 = dtRow.Item("Image4")
                End If
                If Not IsDBNull(dtRow.Item("Active")) Then
                    udtPattern.Active = dtRow.Item("Active")
                End If
            End If

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every Patterns row whose Name equals udtPattern.Name. The tree refresh is inside the
    ''' Try, so it happens only after the delete succeeded, and it uses its own connection while
    ''' this one is still open.
    ''' </summary>
    Friend Sub DeletePatternRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim Command As New SqlCeCommand

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "DELETE FROM Patterns WHERE Name = @Name"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Name", If(udtPattern.Name, ""))
            Command.ExecuteNonQuery()
            LoadPatternsListBox()

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            DataConnect.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the Companies list sorted by name. The editing combo cboCompany is refilled only when
    ''' giWelcomeFlag is 2, while the filter combo cboShowCompany is always refilled with "All"
    ''' first. "All" is the value LoadPatternsListBox treats as no company filter.
    ''' </summary>
    Friend Sub LoadPatternCompaniesCombo()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM Companies ORDER BY Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            If giWelcomeFlag = 2 Then
                cboCompany.Properties.Items.Clear()
                For Each item As Object In dt.Rows()
                    Dim dtRow As DataRow = dt.Rows(i)
                    ' CStr throws on a null Name, which ends the fill in the Catch and leaves the
                    ' combo holding only the names added so far.
                    cboCompany.Properties.Items.Add(CStr(dtRow.Item("Name")))
                    i += 1
                Next
            End If
            ' i must go back to 0 because the second loop walks the same rows again from the
            ' start.
            i = 0
            cboShowCompany.Properties.Items.Clear()
            cboShowCompany.Properties.Items.Add("All")
            For Each item As Object In dt.Rows()
                Dim dtRow As DataRow = dt.Rows(i)
                cboShowCompany.Properties.Items.Add(CStr(dtRow.Item("Name")))
                i += 1
            Next

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies every company name into the shared gsGridItems array and puts the row count in
    ''' giGridItemsCount, instead of filling a control directly.
    ''' </summary>
    Friend Sub LoadGridPatternCompaniesCombo()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM Companies ORDER BY Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            giGridItemsCount = dt.Rows.Count
            ' ReDim takes an upper bound, so with 3 rows the array has indexes 0 to 3. The loop
            ' fills 0 to 2, and giGridItemsCount, which is 3, tells readers how many entries are
            ' filled.
            ReDim gsGridItems(giGridItemsCount)
            For Each item As Object In dt.Rows()
                Dim dtRow As DataRow = dt.Rows(i)
                gsGridItems(i) = dtRow.Item("Name")
                i += 1
            Next

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as LoadPatternCompaniesCombo, but reads the Categories table through its
    ''' Category column and fills cboCategory and cboShowCategory.
    ''' </summary>
    Friend Sub LoadPatternCategoriesCombo()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM Categories ORDER BY Category"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            If giWelcomeFlag = 2 Then
                cboCategory.Properties.Items.Clear()
                For Each item As Object In dt.Rows()
                    Dim dtRow As DataRow = dt.Rows(i)
                    cboCategory.Properties.Items.Add(CStr(dtRow.Item("Category")))
                    i += 1
                Next
            End If
            i = 0
            cboShowCategory.Properties.Items.Clear()
            cboShowCategory.Properties.Items.Add("All")
            For Each item As Object In dt.Rows()
                Dim dtRow As DataRow = dt.Rows(i)
                cboShowCategory.Properties.Items.Add(CStr(dtRow.Item("Category")))
                i += 1
            Next

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills gsGridItems and giGridItemsCount with category names, sized the same way as the
    ''' company version, so it replaces whatever list was there before.
    ''' </summary>
    Friend Sub LoadGridPatternCategoriesCombo()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM Categories ORDER BY Category"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            giGridItemsCount = dt.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each item As Object In dt.Rows()
                Dim dtRow As DataRow = dt.Rows(i)
                gsGridItems(i) = dtRow.Item("Category")
                i += 1
            Next

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as the company loader, reading the BodyTypes table by Name and filling
    ''' cboBodyType and cboShowBodyType, with "All" first in the filter combo.
    ''' </summary>
    Friend Sub LoadPatternBodyTypesCombo()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM BodyTypes ORDER BY Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            If giWelcomeFlag = 2 Then
                cboBodyType.Properties.Items.Clear()
                For Each item As Object In dt.Rows()
                    Dim dtRow As DataRow = dt.Rows(i)
                    cboBodyType.Properties.Items.Add(CStr(dtRow.Item("Name")))
                    i += 1
                Next
            End If
            i = 0
            cboShowBodyType.Properties.Items.Clear()
            cboShowBodyType.Properties.Items.Add("All")
            For Each item As Object In dt.Rows()
                Dim dtRow As DataRow = dt.Rows(i)
                cboShowBodyType.Properties.Items.Add(CStr(dtRow.Item("Name")))
                i += 1
            Next

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Fills gsGridItems and giGridItemsCount with body-type names; the three grid loaders share
    ''' this array, so the last one called decides its contents.
    ''' </summary>
    Friend Sub LoadGridBodyTypesCombo()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim i As Integer = 0

        Try
            SQLString = "SELECT * FROM BodyTypes ORDER BY Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            giGridItemsCount = dt.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each item As Object In dt.Rows()
                Dim dtRow As DataRow = dt.Rows(i)
                gsGridItems(i) = dtRow.Item("Name")
                i += 1
            Next

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when Companies already holds udtPattern.Company, and False both when it does
    ''' not and when the query fails. SavePatternCompanyRecord inserts without any such test of its
    ''' own.
    ''' </summary>
    Friend Function CheckForPatternCompanyRecord() As Boolean

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable

        CheckForPatternCompanyRecord = False

        Try
            SQLString = "SELECT * FROM Companies WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtPattern.Company, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForPatternCompanyRecord = False
            Else
                CheckForPatternCompanyRecord = True
            End If

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts udtPattern.Company into Companies. The combo reload after Finally runs whether or
    ''' not the insert succeeded, and exceptions other than SqlCeException escape before it.
    ''' </summary>
    Friend Sub SavePatternCompanyRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim Command As New SqlCeCommand
        Dim SQLString As String = Nothing

        Try

            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "INSERT INTO Companies(Name) VALUES (@Name)"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Name", If(udtPattern.Company, ""))
            Command.ExecuteNonQuery()

        Catch ex As SqlCeException
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        Finally
            DataConnect.Close()
        End Try

        LoadPatternCompaniesCombo()

    End Sub

    ''' <summary>
    ''' Removes the company from Companies only; Patterns rows that name it keep their Company text
    ''' and still show it in the tree. The combos are reloaded only when the delete succeeds.
    ''' </summary>
    Friend Sub DeletePatternCompanyRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim Command As New SqlCeCommand

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "DELETE FROM Companies WHERE Name = @Name"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Name", If(udtPattern.Company, ""))
            Command.ExecuteNonQuery()
            LoadPatternCompaniesCombo()

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            DataConnect.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when Categories holds udtPattern.Category, matched on the Category column; a
    ''' failed query also yields False.
    ''' </summary>
    Friend Function CheckForPatternCategoryRecord() As Boolean

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable

        CheckForPatternCategoryRecord = False

        Try
            SQLString = "SELECT * FROM Categories WHERE Category = @Category"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.SelectCommand.Parameters.AddWithValue("@Category", If(udtPattern.Category, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForPatternCategoryRecord = False
            Else
                CheckForPatternCategoryRecord = True
            End If

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts udtPattern.Category into Categories, then reloads both category combos even if the
    ''' insert raised a SqlCeException.
    ''' </summary>
    Friend Sub SavePatternCategoryRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim Command As New SqlCeCommand
        Dim SQLString As String = Nothing

        Try

            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "INSERT INTO Categories(Category) VALUES (@Category)"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Category", If(udtPattern.Category, ""))
            Command.ExecuteNonQuery()

        Catch ex As SqlCeException
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        Finally
            DataConnect.Close()
        End Try

        LoadPatternCategoriesCombo()

    End Sub

    ''' <summary>
    ''' Removes the category from Categories only; pattern rows keep their Category text. The combo
    ''' reload happens only after a successful delete.
    ''' </summary>
    Friend Sub DeletePatternCategoryRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim Command As New SqlCeCommand

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "DELETE FROM Categories WHERE Category = @Category"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Category", If(udtPattern.Category, ""))
            Command.ExecuteNonQuery()
            LoadPatternCategoriesCombo()
        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            DataConnect.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when BodyTypes holds udtPattern.BodyType in its Name column; a failed query
    ''' also yields False.
    ''' </summary>
    Friend Function CheckForPatternBodyTypeRecord() As Boolean

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable

        CheckForPatternBodyTypeRecord = False

        Try
            SQLString = "SELECT * FROM BodyTypes WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtPattern.BodyType, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForPatternBodyTypeRecord = False
            Else
                CheckForPatternBodyTypeRecord = True
            End If

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts udtPattern.BodyType into BodyTypes, then reloads both body-type combos regardless of
    ''' whether the insert succeeded.
    ''' </summary>
    Friend Sub SavePatternBodyTypeRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim Command As New SqlCeCommand
        Dim SQLString As String = Nothing

        Try

            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "INSERT INTO BodyTypes(Name) VALUES (@Name)"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Name", If(udtPattern.BodyType, ""))
            Command.ExecuteNonQuery()

        Catch ex As SqlCeException
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        Finally
            DataConnect.Close()
        End Try

        LoadPatternBodyTypesCombo()

    End Sub

    ''' <summary>
    ''' Removes the body type from BodyTypes only; pattern rows that use it keep their BodyType
    ''' text. The combos are reloaded only when the delete succeeds.
    ''' </summary>
    Friend Sub DeletePatternBodyTypeRecord()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim Command As New SqlCeCommand

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "DELETE FROM BodyTypes WHERE Name = @Name"
            Command.CommandText = SQLString
            Command.Parameters.AddWithValue("@Name", If(udtPattern.BodyType, ""))
            Command.ExecuteNonQuery()
            LoadPatternBodyTypesCombo()
        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            DataConnect.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes udtPatternSettings into the single PatternsPrintSettings row whose ID is 0; if that
    ''' row is missing, nothing is written and no error is raised. After a successful write it
    ''' reloads udtPattern through LoadPatternRecord. Any exception is caught here, not only
    ''' SqlCeException.
    ''' </summary>
    Friend Sub UpdatePatternSettings()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim Command As New SqlCeCommand
        Dim SQLString As String = Nothing

        Try
            Command.Connection = DataConnect
            DataConnect.Open()
            SQLString = "UPDATE PatternsPrintSettings " &
                    "SET Number = @Number" &
                    ", SizeRange = @SizeRange" &
                    ", Description = @Description" &
                    ", Notes = @Notes" &
                    ", Storage = @Storage" &
                    ", Price = @Price" &
                    ", Zippers = @Zippers" &
                    ", Buttons = @Buttons" &
                    ", Snaps = @Snaps" &
                    ", Hooks = @Hooks" &
                    ", OtherNotions = @OtherNotions" &
                    ", Fabrics = @Fabrics" &
                    ", Width1 = @Width1" &
                    ", Qty1 = @Qty1" &
                    ", Width2 = @Width2" &
                    ", Qty2 = @Qty2" &
                    ", Company = @Company" &
                    ", Image1 = @Image1" &
                    ", Image2 = @Image2" &
                    ", Image3 = @Image3" &
                    ", Image4 = @Image4" &
                    ", Source = @Source" &
                    ", Category = @Category" &
                    ", BodyType = @BodyType" &
                    ", Active = @Active" &
                    " WHERE ID = 0"
            Command.CommandText = SQLString
            With Command.Parameters
                ' Every value passes through CStr, so flags are stored as text such as "True" or
                ' "False"; LoadPatternSettings assigns them back as read.
                .AddWithValue("@Number", CStr(udtPatternSettings.Num))
                .AddWithValue("@SizeRange", CStr(udtPatternSettings.SizeRange))
                .AddWithValue("@Description", CStr(udtPatternSettings.Description))
                .AddWithValue("@Notes", CStr(udtPatternSettings.Notes))
                .AddWithValue("@Storage", CStr(udtPatternSettings.Storage))
                .AddWithValue("@Price", CStr(udtPatternSettings.Price))
                .AddWithValue("@Zippers", CStr(udtPatternSettings.Zippers))
                .AddWithValue("@Buttons", CStr(udtPatternSettings.Buttons))
                .AddWithValue("@Snaps", CStr(udtPatternSettings.Snaps))
                .AddWithValue("@Hooks", CStr(udtPatternSettings.Hooks))
                ' The structure's Notions field maps to the OtherNotions column;
                ' LoadPatternSettings uses the same mapping in reverse.
                .AddWithValue("@OtherNotions", CStr(udtPatternSettings.Notions))
                .AddWithValue("@Fabrics", CStr(udtPatternSettings.Fabrics))
                .AddWithValue("@Width1", CStr(udtPatternSettings.Width1))
                .AddWithValue("@Qty1", CStr(udtPatternSettings.Qty1))
                .AddWithValue("@Width2", CStr(udtPatternSettings.Width2))
                .AddWithValue("@Qty2", CStr(udtPatternSettings.Qty2))
                .AddWithValue("@Company", CStr(udtPatternSettings.Company))
                .AddWithValue("@Image1", CStr(udtPatternSettings.Image1))
                .AddWithValue("@Image2", CStr(udtPatternSettings.Image2))
                .AddWithValue("@Image3", CStr(udtPatternSettings.Image3))
                .AddWithValue("@Image4", CStr(udtPatternSettings.Image4))
                .AddWithValue("@Source", CStr(udtPatternSettings.Source))
                .AddWithValue("@Category", CStr(udtPatternSettings.Category))
                .AddWithValue("@BodyType", CStr(udtPatternSettings.BodyType))
                .AddWithValue("@Active", CStr(udtPatternSettings.Active))
            End With
            Command.ExecuteNonQuery()
            LoadPatternRecord()
        Catch ex As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        Finally
            DataConnect.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the PatternsPrintSettings row with ID 0 into udtPatternSettings. A null column keeps
    ''' the field's current value, and a missing row leaves the whole structure unchanged.
    ''' </summary>
    Friend Sub LoadPatternSettings()

        Dim DataConnect As New SqlCeConnection(gsMaterialsData)
        Dim SQLString As String = ""
        Dim dt As New DataTable
        Dim dtRow As DataRow

        Try
            SQLString = "SELECT * FROM PatternsPrintSettings WHERE ID = 0"
            Dim da As New SqlCeDataAdapter(SQLString, DataConnect)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
            Else
                dtRow = dt.Rows(0)
                If Not IsDBNull(dtRow.Item("Number")) Then
                    udtPatternSettings.Num = dtRow.Item("Number")
                End If
                If Not IsDBNull(dtRow.Item("SizeRange")) Then
                    udtPatternSettings.SizeRange = dtRow.Item("SizeRange")
                End If
                If Not IsDBNull(dtRow.Item("Description")) Then
                    udtPatternSettings.Description = dtRow.Item("Description")
                End If
                If Not IsDBNull(dtRow.Item("Notes")) Then
                    udtPatternSettings.Notes = dtRow.Item("Notes")
                End If
                If Not IsDBNull(dtRow.Item("Storage")) Then
                    udtPatternSettings.Storage = dtRow.Item("Storage")
                End If
                If Not IsDBNull(dtRow.Item("Zippers")) Then
                    udtPatternSettings.Zippers = dtRow.Item("Zippers")
                End If
                If Not IsDBNull(dtRow.Item("Buttons")) Then
                    udtPatternSettings.Buttons = dtRow.Item("Buttons")
                End If
                If Not IsDBNull(dtRow.Item("Snaps")) Then
                    udtPatternSettings.Snaps = dtRow.Item("Snaps")
                End If
                If Not IsDBNull(dtRow.Item("Hooks")) Then
                    udtPatternSettings.Hooks = dtRow.Item("Hooks")
                End If
                ' The OtherNotions column feeds the Notions field, matching what
                ' UpdatePatternSettings writes.
                If Not IsDBNull(dtRow.Item("OtherNotions")) Then
                    udtPatternSettings.Notions = dtRow.Item("OtherNotions")
                End If
                If Not IsDBNull(dtRow.Item("Fabrics")) Then
                    udtPatternSettings.Fabrics = dtRow.Item("Fabrics")
                End If
                If Not IsDBNull(dtRow.Item("Price")) Then
                    udtPatternSettings.Price = dtRow.Item("Price")
                End If
                If Not IsDBNull(dtRow.Item("Width1")) Then
                    udtPatternSettings.Width1 = dtRow.Item("Width1")
                End If
                If Not IsDBNull(dtRow.Item("Qty1")) Then
                    udtPatternSettings.Qty1 = dtRow.Item("Qty1")
                End If
                If Not IsDBNull(dtRow.Item("Width2")) Then
                    udtPatternSettings.Width2 = dtRow.Item("Width2")
                End If
                If Not IsDBNull(dtRow.Item("Qty2")) Then
                    udtPatternSettings.Qty2 = dtRow.Item("Qty2")
                End If
                If Not IsDBNull(dtRow.Item("Company")) Then
                    udtPatternSettings.Company = dtRow.Item("Company")
                End If
                If Not IsDBNull(dtRow.Item("Source")) Then
                    udtPatternSettings.Source = dtRow.Item("Source")
                End If
                If Not IsDBNull(dtRow.Item("Category")) Then
                    udtPatternSettings.Category = dtRow.Item("Category")
                End If
                If Not IsDBNull(dtRow.Item("BodyType")) Then
                    udtPatternSettings.BodyType = dtRow.Item("BodyType")
                End If
                If Not IsDBNull(dtRow.Item("Image1")) Then
                    udtPatternSettings.Image1 = dtRow.Item("Image1")
                End If
                If Not IsDBNull(dtRow.Item("Image2")) Then
                    udtPatternSettings.Image2 = dtRow.Item("Image2")
                End If
                If Not IsDBNull(dtRow.Item("Image3")) Then
                    udtPatternSettings.Image3 = dtRow.Item("Image3")
                End If
                If Not IsDBNull(dtRow.Item("Image4")) Then
                    udtPatternSettings.Image4 = dtRow.Item("Image4")
                End If
                If Not IsDBNull(dtRow.Item("Active")) Then
                    udtPatternSettings.Active = dtRow.Item("Active")
                End If
            End If

        Catch e As Exception
            Dim MethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(MethodName, e)
        Finally
            dt.Dispose()
        End Try

    End Sub

End Module
