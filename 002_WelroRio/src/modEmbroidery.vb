' Reads and writes embroidery design records and their lookup lists in a SQL Server Compact
' database named by gsMaterialsData, and fills the tree and combo boxes that show them. Data moves
' through the shared udtEmbroidery and udtEmbroiderySettings structures. Callers set the key field
' (Name, Company, Category or ColorFamily) before a check, save, load or delete, and the loaders
' copy columns back into those same structures. Each method builds its own connection, and every
' value is bound as a text parameter through AddTextParameter. Most writes end with a reload of
' the affected control, so saving a design runs an insert, then an update, then a rebuild of
' tvEmbroidery.
Imports System.Data.SqlServerCe
Imports DevExpress.Utils.About
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit.Layout.Engine
Imports DevExpress.XtraPrinting

Module modEmbroidery
    ''' <summary>
    ''' Rebuilds tvEmbroidery from the Embroidery rows in Name order, keeping only rows that pass
    ''' the Active, category, company and color family filters held in udtShow. Each kept row
    ''' becomes one root node with detail children via SetEmbroideryTree. Afterwards the tree is
    ''' expanded or collapsed per udtShow.TreeExpand and the first root is selected. Errors here go
    ''' to GeneralErrorNoDialog, while the other methods use GeneralError.
    ''' </summary>
    Friend Sub LoadEmbroideryListBox()
        'load the list box
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim RSX As DataRow
        Dim MyDA As SqlCeDataAdapter
        Dim iCount As Integer

        Try
            MySQL = "SELECT * FROM Embroidery ORDER BY Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            ' Fill opens the closed connection and closes it again when done, so no Open or Close
            ' is needed around it.
            MyDA.Fill(RS)
            ' Clearing first makes every call a full rebuild, so code that changes a record only
            ' has to call this method again.
            tvEmbroidery.Nodes.Clear()
            iCount = 0
            For Each RSX In RS.Rows
                ' iCount rises once per pass, so this fetches the same row the For Each already
                ' supplied.
                RSX = RS.Rows(iCount)
                'only add if this is not a discontinued (Active = False) item

                If Not IsDBNull(RSX.Item("Active")) Then
                    ' The null check around this skips any row whose Active is null under every
                    ' view, including "Show All". CBool turns the stored Active value back into a
                    ' Boolean, and an inactive row passes only when ShowView is "Show All".
                    If CBool(RSX.Item("Active")) Or udtShow.ShowView = "Show All" Then
                        ' AndAlso binds tighter than Or. So a row passes when its non-null
                        ' Category equals ShowCategory, or whenever ShowCategory is "All", and
                        ' under "All" a null Category passes too. For example, ShowCategory
                        ' "Floral" keeps only rows whose Category is exactly "Floral", while "All"
                        ' keeps every row.
                        If Not IsDBNull(RSX.Item("Category")) AndAlso CStr(RSX.Item("Category")) = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                            ' The company and color family tests follow the same rule, and a row
                            ' must pass all three to reach the tree.
                            If Not IsDBNull(RSX.Item("Company")) AndAlso CStr(RSX.Item("Company")) = udtShow.ShowCompany Or udtShow.ShowCompany = "All" Then
                                If Not IsDBNull(RSX.Item("ColorFamily")) AndAlso CStr(RSX.Item("ColorFamily")) = udtShow.ShowColorFamily Or udtShow.ShowColorFamily = "All" Then
                                    ' ToString on a DBNull column gives an empty string. So a
                                    ' design with no category shows "Category: " with nothing
                                    ' after it, and one with no color family gets no color family
                                    ' node.
                                    SetEmbroideryTree(RSX.Item("Name"), RSX.Item("Active"), RSX.Item("Category").ToString(), RSX.Item("Company").ToString(), RSX.Item("ColorFamily").ToString())
                                End If
                            End If
                        End If
                    End If
                End If
                iCount += 1
            Next RSX

            ' This tests the row count from the query, not how many rows passed the filters, so
            ' the tree may still be empty here; the node count check below covers that.
            If RS.Rows.Count > 0 Then
                ' Expand the root node to show its children.
                Select Case udtShow.TreeExpand
                    Case False
                        tvEmbroidery.CollapseAll()
                    Case True
                        tvEmbroidery.ExpandAll()
                End Select

                ' RootNode holds the root most recently added by SetEmbroideryTree, so this
                ' scrolls to the last design in Name order before the selection below moves back
                ' to the top.
                If Not RootNode Is Nothing Then
                    RootNode.EnsureVisible()
                End If

                'for some reason, trying to scroll to the last item after expanding the tree throws an exception when the treeview initially gets focus.
                'it is okay if the user clicks a node manually, but seems to be a glitch when code triggers it to focus on the last item.  Anyway, I overrode the triggering Gotfocus event with a click to
                'focus on the top node on loadup.  The user probably doesn't want to look at the last item in the tree on startup.
                If tvEmbroidery.Nodes.Count > 0 Then
                    ' Because the query is ordered by Name, Nodes(0) is the alphabetically first
                    ' design that passed the filters.
                    tvEmbroidery.SelectedNode = (tvEmbroidery.Nodes(0))
                End If
            End If
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            ' The method name is passed with the exception so the report says where it occurred.
            GeneralErrorNoDialog(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Root node most recently added by SetEmbroideryTree, kept at module level so
    ''' LoadEmbroideryListBox can scroll to it after its loop.
    ''' </summary>
    Private RootNode As TreeNode
    ''' <summary>
    ''' Scratch reference to the child node being set up in SetEmbroideryTree.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Adds one design as a root node labelled with its name in upper case. It always gets Category
    ''' and Company children, and gets a Color Family child only when sColorFamily is not empty.
    ''' Every node gets the same upper-case name as its Tag, so a click on any child still
    ''' identifies the design. The image index is 0 for an inactive design, 1 for an active one, and
    ''' 2, 3 and 4 for the category, company and color family children.
    ''' </summary>
    Private Sub SetEmbroideryTree(sName As String, bActive As Boolean, sCategory As String, sCompany As String, sColorFamily As String)

        RootNode = tvEmbroidery.Nodes.Add(sName.ToUpper)
        RootNode.Tag = sName.ToUpper
        ' bActive receives the raw Active column value, which LoadEmbroideryListBox has already
        ' checked is not null.
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case True
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select

        Nodx = RootNode.Nodes.Add("Category: " & sCategory)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sName.ToUpper

        Nodx = RootNode.Nodes.Add("Company: " & sCompany)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sName.ToUpper
        ' An empty color family, including a null column that the caller turned into "", leaves
        ' the design with only two children.
        If sColorFamily <> "" Then
            Nodx = RootNode.Nodes.Add("Color Family: " & sColorFamily)
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = sName.ToUpper
        End If
    End Sub

    ''' <summary>
    ''' Every parameter in this module passes through here, so all values are bound as strings;
    ''' AddWithValue infers the parameter type from the string, and If replaces only Nothing.
    ''' </summary>
    Private Sub AddTextParameter(MyCommand As SqlCeCommand, sName As String, sValue As String)
        'a missing value goes in as an empty string
        MyCommand.Parameters.AddWithValue(sName, If(sValue, ""))
    End Sub

    ''' <summary>
    ''' Returns True when at least one Embroidery row has the name in udtEmbroidery.Name. It stays
    ''' False when no row matches and also when the query throws after GeneralError has reported it,
    ''' so a False can also mean the lookup failed.
    ''' </summary>
    Friend Function CheckForEmbroideryRecord() As Boolean
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter

        CheckForEmbroideryRecord = False

        Try
            ' The name is bound as a parameter, so quotes or other SQL characters in a design name
            ' are matched as plain text.
            MySQL = "SELECT * FROM Embroidery WHERE Name = @Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            AddTextParameter(MyDA.SelectCommand, "@Name", udtEmbroidery.Name)
            MyDA.Fill(RS)
            If RS.Rows.Count = 0 Then
                CheckForEmbroideryRecord = False
            Else
                CheckForEmbroideryRecord = True
            End If
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Counts Embroidery rows by loading them all into a DataTable and reading Rows.Count; returns
    ''' 0 if the query fails.
    ''' </summary>
    Friend Function GetEmbroideryRecordCount() As Integer
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter

        GetEmbroideryRecordCount = 0

        Try
            MySQL = "SELECT * FROM Embroidery"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)
            GetEmbroideryRecordCount = RS.Rows.Count
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts a row holding only udtEmbroidery.Name, then calls UpdateEmbroideryRecord to write
    ''' the remaining columns to the row with that name and rebuild the tree. Only SqlCeException is
    ''' caught here; any other exception leaves the method, after Finally closes the connection,
    ''' without running the update.
    ''' </summary>
    Friend Sub SaveEmbroideryRecord()
        'saves the added records only.  Additions and edits are done in grids
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MyCommand As New SqlCeCommand
        Dim MySQL As String = Nothing

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            ' Only the Name column is given, so the other columns hold their database defaults
            ' until the update below fills them.
            MySQL = "INSERT INTO Embroidery(Name) VALUES (@Name)"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Name)
            MyCommand.ExecuteNonQuery()
        Catch sqlex As SqlCeException
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, sqlex)
        Finally
            ' The update call after End Try sits outside the Try, so it still runs when the insert
            ' failed with a SqlCeException.
            MyConn.Close()
        End Try

        'update the record just added
        UpdateEmbroideryRecord()

    End Sub

    ''' <summary>
    ''' Writes every column except Name from udtEmbroidery to the Embroidery row whose Name matches
    ''' udtEmbroidery.Name, then rebuilds the tree. If no row has that name, the UPDATE changes
    ''' nothing and raises no error.
    ''' </summary>
    Friend Sub UpdateEmbroideryRecord()

        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MyCommand As New SqlCeCommand
        Dim MySQL As String = Nothing

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "UPDATE Embroidery SET Active = @Active, Category = @Category, Artist = @Artist, Company = @Company" & _
                ", Description = @Description, Colors = @Colors, Dimensions = @Dimensions, StitchCount = @StitchCount" & _
                ", ColorStops = @ColorStops, Formats = @Formats, Source = @Source" & _
                ", ColorFamily = @ColorFamily, Price = @Price, Image1 = @Image1, Image2 = @Image2" & _
                ", Notes = @Notes, ColorName = @ColorName, Upgraded = @Upgraded" & _
                " WHERE Name = @Name"

            MyCommand.CommandText = MySQL
            ' CStr turns the Active value into text before binding, and LoadEmbroideryListBox
            ' later reads it back through CBool; Upgraded below is stored the same way.
            AddTextParameter(MyCommand, "@Active", CStr(udtEmbroidery.Active))
            AddTextParameter(MyCommand, "@Category", udtEmbroidery.Category)
            AddTextParameter(MyCommand, "@Artist", udtEmbroidery.Artist)
            AddTextParameter(MyCommand, "@Company", udtEmbroidery.Company)
            AddTextParameter(MyCommand, "@Description", udtEmbroidery.Description)
            AddTextParameter(MyCommand, "@Colors", udtEmbroidery.Colors)
            AddTextParameter(MyCommand, "@Dimensions", udtEmbroidery.Dimensions)
            AddTextParameter(MyCommand, "@StitchCount", udtEmbroidery.StitchCount)
            AddTextParameter(MyCommand, "@ColorStops", udtEmbroidery.ColorStops)
            AddTextParameter(MyCommand, "@Formats", udtEmbroidery.Formats)
            AddTextParameter(MyCommand, "@Source", udtEmbroidery.Source)
            AddTextParameter(MyCommand, "@ColorFamily", udtEmbroidery.ColorFamily)
            AddTextParameter(MyCommand, "@Price", udtEmbroidery.Price)
            AddTextParameter(MyCommand, "@Image1", udtEmbroidery.Image1)
            AddTextParameter(MyCommand, "@Image2", udtEmbroidery.Image2)
            AddTextParameter(MyCommand, "@Notes", udtEmbroidery.Notes)
            AddTextParameter(MyCommand, "@ColorName", udtEmbroidery.ColorName)
            AddTextParameter(MyCommand, "@Upgraded", CStr(udtEmbroidery.Upgraded))
            ' Name only selects the row and is never in the SET list, so a design cannot be
            ' renamed through this method.
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Name)
            MyCommand.ExecuteNonQuery()
        Catch sqlex As SqlCeException
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, sqlex)
        Finally
            ' The tree reload after End Try runs whether or not the update succeeded.
            MyConn.Close()
        End Try

        'redo the list box
        LoadEmbroideryListBox()


    End Sub

    ''' <summary>
    ''' Fills udtEmbroidery from the Embroidery row whose Name equals udtEmbroidery.Name, so the
    ''' caller sets Name first. Only the first matching row is read. A null column leaves its field
    ''' as it was, so values from an earlier design can remain in those fields, and Upgraded is not
    ''' read back.
    ''' </summary>
    Friend Sub LoadEmbroideryRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter
        Dim RSX As DataRow
        Dim iCount As Integer = 0

        Try
            MySQL = "SELECT * FROM Embroidery WHERE Name = @Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            AddTextParameter(MyDA.SelectCommand, "@Name", udtEmbroidery.Name)
            MyDA.Fill(RS)
            If RS.Rows.Count = 0 Then
                'a record is not retrieved
            Else
                RSX = RS.Rows(0)

                If Not IsDBNull(RSX.Item("Category")) Then
                    udtEmbroidery.Category = RSX.Item("Category")
                End If
                If Not IsDBNull(RSX.Item("Artist")) Then
                    ' Artist is the only column whose leading and trailing spaces are trimmed
                    ' before it is stored.
                    udtEmbroidery.Artist = Trim(RSX.Item("Artist"))
                End If
                If Not IsDBNull(RSX.Item("Company")) Then
                    udtEmbroidery.Company = RSX.Item("Company")
                End If
                If Not IsDBNull(RSX.Item("ColorFamily")) Then
                    udtEmbroidery.ColorFamily = RSX.Item("ColorFamily")
                End If
                If Not IsDBNull(RSX.Item("Description")) Then
                    udtEmbroidery.Description = RSX.Item("Description")
                End If
                If Not IsDBNull(RSX.Item("Colors")) Then
                    udtEmbroidery.Colors = RSX.Item("Colors")
                End If
                If Not IsDBNull(RSX.Item("Dimensions")) Then
                    udtEmbroidery.Dimensions = RSX.Item("Dimensions")
                End If
                If Not IsDBNull(RSX.Item("StitchCount")) Then
                    udtEmbroidery.StitchCount = RSX.Item("StitchCount")
                End If
                If Not IsDBNull(RSX.Item("ColorStops")) Then
                    udtEmbroidery.ColorStops = RSX.Item("ColorStops")
                End If
                If Not IsDBNull(RSX.Item("Formats")) Then
                    udtEmbroidery.Formats = RSX.Item("Formats")
                End If
                If Not IsDBNull(RSX.Item("Price")) Then
                    udtEmbroidery.Price = RSX.Item("Price")
                End If
                If Not IsDBNull(RSX.Item("Image1")) Then
                    udtEmbroidery.Image1 = RSX.Item("Image1")
                End If
                If Not IsDBNull(RSX.Item("Image2")) Then
                    udtEmbroidery.Image2 = RSX.Item("Image2")
                End If
                If Not IsDBNull(RSX.Item("Source")) Then
                    udtEmbroidery.Source = RSX.Item("Source")
                End If
                If Not IsDBNull(RSX.Item("Active")) Then
                    udtEmbroidery.Active = RSX.Item("Active")
                End If
                If Not IsDBNull(RSX.Item("Notes")) Then
                    udtEmbroidery.Notes = RSX.Item("Notes")
                End If
                If Not IsDBNull(RSX.Item("ColorName")) Then
                    udtEmbroidery.ColorName = RSX.Item("ColorName")
                End If

            End If

            ' This runs even when no row was found. VB compares Nothing as equal to "", so an
            ' unset or empty color family comes out as "All", the word the show filter and show
            ' combo use for no restriction.
            If udtEmbroidery.ColorFamily = "" Then
                udtEmbroidery.ColorFamily = "All"
            End If

        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes every Embroidery row named udtEmbroidery.Name, then rebuilds the tree. The rebuild
    ''' is inside the Try, so it runs only when the delete did not throw. When no row matches,
    ''' nothing is deleted and the tree is still rebuilt.
    ''' </summary>
    Friend Sub DeleteEmbroideryRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim MyCommand As New SqlCeCommand

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "DELETE FROM Embroidery WHERE Name = @Name"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Name)
            MyCommand.ExecuteNonQuery()

            'redo the list box
            LoadEmbroideryListBox()
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            MyConn.Close()
        End Try
    End Sub

    'EMBROIDERY COMPANIES
    Friend Sub LoadEmbroideryCompaniesCombo()
        ' Fills the company combos from EmbCompanies in Name order. cboShowCompany is always
        ' rebuilt with "All" first, the value LoadEmbroideryListBox treats as no company filter.
        ' cboCompany is rebuilt only when giWelcomeFlag is 4.
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter
        Dim RSX As DataRow
        Dim iCount As Integer = 0

        Try
            MySQL = "SELECT * FROM EmbCompanies ORDER BY Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)

            'clear the list first for reloads
            If giWelcomeFlag = 4 Then
                cboCompany.Properties.Items.Clear()
                For Each RSX In RS.Rows
                    RSX = RS.Rows(iCount)
                    ' CStr on a null Name raises an exception, which ends the loading with the
                    ' combo only partly filled and goes to GeneralError.
                    cboCompany.Properties.Items.Add(CStr(RSX.Item("Name")))
                    iCount += 1
                Next RSX
            End If
            ' Reset so the second loop indexes the same rows again from 0.
            iCount = 0

            cboShowCompany.Properties.Items.Clear()
            cboShowCompany.Properties.Items.Add("All")
            For Each RSX In RS.Rows
                RSX = RS.Rows(iCount)
                cboShowCompany.Properties.Items.Add(CStr(RSX.Item("Name")))
                iCount += 1
            Next RSX
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for ColorFamilies: cboShowColorFamily always gets "All" followed by every
    ''' family name, and cboColorFamily is refilled only when giWelcomeFlag is 4.
    ''' </summary>
    Friend Sub LoadEmbroideryColorFamiliesCombo()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter
        Dim RSX As DataRow
        Dim iCount As Integer = 0

        Try
            MySQL = "SELECT * FROM ColorFamilies ORDER BY Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)

            'clear the list first for reloads
            If giWelcomeFlag = 4 Then
                cboColorFamily.Properties.Items.Clear()
                For Each RSX In RS.Rows
                    RSX = RS.Rows(iCount)
                    cboColorFamily.Properties.Items.Add(CStr(RSX.Item("Name")))
                    iCount += 1
                Next RSX
            End If
            ' Reset so the show combo loop starts again at the first row.
            iCount = 0

            cboShowColorFamily.Properties.Items.Clear()
            cboShowColorFamily.Properties.Items.Add("All")
            For Each RSX In RS.Rows
                RSX = RS.Rows(iCount)
                cboShowColorFamily.Properties.Items.Add(CStr(RSX.Item("Name")))
                iCount += 1
            Next RSX
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every EmbCompanies name, in Name order, into the shared gsGridItems array and stores
    ''' the row count in giGridItemsCount. ReDim with the count makes count plus one slots. For
    ''' three companies, indexes 0 to 2 hold names, index 3 stays Nothing, and giGridItemsCount is
    ''' 3.
    ''' </summary>
    Friend Sub LoadGridEmbroideryCompaniesCombo()
        'load the brands grid combo for selecting a brand
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim RSX As DataRow
        Dim MyDA As SqlCeDataAdapter
        Dim iCount As Integer = 0

        Try
            MySQL = "SELECT * FROM EmbCompanies ORDER BY Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)
            ' The count is set before the copy loop, so it shows the full row count even if an
            ' exception stops the copy partway.
            giGridItemsCount = RS.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each RSX In RS.Rows
                RSX = RS.Rows(iCount)
                gsGridItems(iCount) = RSX.Item("Name")
                iCount += 1
            Next RSX
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the category combos from EmbCategories in the same way as the company loader: the show
    ''' combo always, with "All" first, and cboCategory only when giWelcomeFlag is 4.
    ''' </summary>
    Friend Sub LoadEmbroideryCategoriesCombo()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter
        Dim RSX As DataRow
        Dim iCount As Integer = 0


        Try
            MySQL = "SELECT * FROM EmbCategories ORDER BY Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)

            'clear the list first for reloads
            If giWelcomeFlag = 4 Then
                cboCategory.Properties.Items.Clear()
                For Each RSX In RS.Rows
                    RSX = RS.Rows(iCount)
                    cboCategory.Properties.Items.Add(CStr(RSX.Item("Name")))
                    iCount += 1
                Next RSX
            End If
            iCount = 0

            cboShowCategory.Properties.Items.Clear()
            cboShowCategory.Properties.Items.Add("All")
            For Each RSX In RS.Rows
                RSX = RS.Rows(iCount)
                cboShowCategory.Properties.Items.Add(CStr(RSX.Item("Name")))
                iCount += 1
            Next RSX
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as LoadGridEmbroideryCompaniesCombo but reads EmbCategories. Both write gsGridItems and
    ''' giGridItemsCount, so whichever runs later replaces the other's list.
    ''' </summary>
    Friend Sub LoadGridEmbroideryCategoriesCombo()
        'load the Categories grid combo for selecting a Category
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim RSX As DataRow
        Dim MyDA As SqlCeDataAdapter
        Dim iCount As Integer = 0

        Try
            MySQL = "SELECT * FROM EmbCategories ORDER BY Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)
            giGridItemsCount = RS.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each RSX In RS.Rows
                RSX = RS.Rows(iCount)
                gsGridItems(iCount) = RSX.Item("Name")
                iCount += 1
            Next RSX
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when EmbCompanies has a row named udtEmbroidery.Company. It returns False both
    ''' for no match and for a failed query.
    ''' </summary>
    Friend Function CheckForEmbroideryCompanyRecord() As Boolean
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter

        CheckForEmbroideryCompanyRecord = False

        Try
            MySQL = "SELECT * FROM EmbCompanies WHERE Name = @Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            AddTextParameter(MyDA.SelectCommand, "@Name", udtEmbroidery.Company)
            MyDA.Fill(RS)
            If RS.Rows.Count = 0 Then
                CheckForEmbroideryCompanyRecord = False
            Else
                CheckForEmbroideryCompanyRecord = True
            End If
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtEmbroidery.Company to EmbCompanies, then reloads the company combos. The reload is
    ''' outside the Try, so it also runs after a failed insert.
    ''' </summary>
    Friend Sub SaveEmbroideryCompanyRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MyCommand As New SqlCeCommand
        Dim MySQL As String = Nothing

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "INSERT INTO EmbCompanies(Name) VALUES (@Name)"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Company)
            MyCommand.ExecuteNonQuery()

        Catch sqlex As SqlCeException
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, sqlex)
        Finally
            MyConn.Close()
        End Try

        'redo the company lists
        LoadEmbroideryCompaniesCombo()
    End Sub

    ''' <summary>
    ''' Deletes the EmbCompanies row named udtEmbroidery.Company, and reloads the combos only when
    ''' the delete did not throw. Embroidery rows that name this company are not changed here.
    ''' </summary>
    Friend Sub DeleteEmbroideryCompanyRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim MyCommand As New SqlCeCommand

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "DELETE FROM EmbCompanies WHERE Name = @Name"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Company)
            MyCommand.ExecuteNonQuery()

            'redo the company lists
            LoadEmbroideryCompaniesCombo()
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            MyConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when EmbCategories has a row named udtEmbroidery.Category, and False for no
    ''' match or a failed query.
    ''' </summary>
    Friend Function CheckForEmbroideryCategoryRecord() As Boolean

        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter

        CheckForEmbroideryCategoryRecord = False

        Try
            MySQL = "SELECT * FROM EmbCategories WHERE Name = @Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            AddTextParameter(MyDA.SelectCommand, "@Name", udtEmbroidery.Category)
            MyDA.Fill(RS)
            If RS.Rows.Count = 0 Then
                CheckForEmbroideryCategoryRecord = False
            Else
                CheckForEmbroideryCategoryRecord = True
            End If
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtEmbroidery.Category to EmbCategories, then reloads the category combos even when the
    ''' insert failed.
    ''' </summary>
    Friend Sub SaveEmbroideryCategoryRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MyCommand As New SqlCeCommand
        Dim MySQL As String = Nothing

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "INSERT INTO EmbCategories(Name) VALUES (@Name)"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Category)
            MyCommand.ExecuteNonQuery()

        Catch sqlex As SqlCeException
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, sqlex)
        Finally
            MyConn.Close()
        End Try

        'redo the Categories lists
        LoadEmbroideryCategoriesCombo()
    End Sub

    ''' <summary>
    ''' Deletes the EmbCategories row named udtEmbroidery.Category. The combos are reloaded only on
    ''' success, and Embroidery rows that use the category are left as they are.
    ''' </summary>
    Friend Sub DeleteEmbroideryCategoryRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim MyCommand As New SqlCeCommand

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "DELETE FROM EmbCategories WHERE Name = @Name"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Category)
            MyCommand.ExecuteNonQuery()

            'redo the Categories lists
            LoadEmbroideryCategoriesCombo()
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            MyConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes udtEmbroiderySettings into the EmbroideryPrintSettings row whose ID is 0. No row is
    ''' inserted, so when that row is missing the UPDATE changes nothing. Unlike the record save
    ''' methods, this catches every exception, not only SqlCeException.
    ''' </summary>
    Friend Sub UpdateEmbroiderySettings()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MyCommand As New SqlCeCommand
        Dim MySQL As String = Nothing

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "UPDATE EmbroideryPrintSettings SET " & _
                    "Name = @Name, Category = @Category" & _
                    ", Artist = @Artist, Company = @Company" & _
                    ", Description = @Description, ColorFamily = @ColorFamily" & _
                    ", Colors = @Colors, Dimensions = @Dimensions" & _
                    ", StitchCount = @StitchCount, ColorStops = @ColorStops" & _
                    ", Formats = @Formats, Source = @Source" & _
                    ", Price = @Price, Image1 = @Image1" & _
                    ", Image2 = @Image2, Notes = @Notes" & _
                    ", Active = @Active, ColorName = @ColorName" & _
                    " WHERE ID = 0"
            MyCommand.CommandText = MySQL
            ' Name is the only value taken from udtEmbroidery rather than udtEmbroiderySettings,
            ' so the current design's name is stored in the settings row; LoadEmbroiderySettings
            ' does not read it back.
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.Name)
            AddTextParameter(MyCommand, "@Category", CStr(udtEmbroiderySettings.Category))
            AddTextParameter(MyCommand, "@Artist", CStr(udtEmbroiderySettings.Artist))
            AddTextParameter(MyCommand, "@Company", CStr(udtEmbroiderySettings.Company))
            AddTextParameter(MyCommand, "@Description", CStr(udtEmbroiderySettings.Description))
            AddTextParameter(MyCommand, "@ColorFamily", CStr(udtEmbroiderySettings.ColorFamily))
            AddTextParameter(MyCommand, "@Colors", CStr(udtEmbroiderySettings.Colors))
            AddTextParameter(MyCommand, "@Dimensions", CStr(udtEmbroiderySettings.Dimensions))
            AddTextParameter(MyCommand, "@StitchCount", CStr(udtEmbroiderySettings.StitchCount))
            AddTextParameter(MyCommand, "@ColorStops", CStr(udtEmbroiderySettings.ColorStops))
            AddTextParameter(MyCommand, "@Formats", CStr(udtEmbroiderySettings.Formats))
            AddTextParameter(MyCommand, "@Source", CStr(udtEmbroiderySettings.Source))
            AddTextParameter(MyCommand, "@Price", CStr(udtEmbroiderySettings.Price))
            AddTextParameter(MyCommand, "@Image1", CStr(udtEmbroiderySettings.Image1))
            AddTextParameter(MyCommand, "@Image2", CStr(udtEmbroiderySettings.Image2))
            AddTextParameter(MyCommand, "@Notes", CStr(udtEmbroiderySettings.Notes))
            AddTextParameter(MyCommand, "@Active", CStr(udtEmbroiderySettings.Active))
            ' The ColorName column is filled from the ColorPalette field, and
            ' LoadEmbroiderySettings maps it back the same way.
            AddTextParameter(MyCommand, "@ColorName", CStr(udtEmbroiderySettings.ColorPalette))
            MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            MyConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the EmbroideryPrintSettings row with ID 0 into udtEmbroiderySettings. Null columns
    ''' leave their fields unchanged, and the Name column is not read.
    ''' </summary>
    Friend Sub LoadEmbroiderySettings()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter
        Dim RSX As DataRow

        Try
            MySQL = "SELECT * FROM EmbroideryPrintSettings WHERE ID = 0"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            MyDA.Fill(RS)
            If RS.Rows.Count = 0 Then
                'a record is not retrieved (should always have one unless the db was tampered with).  At least we can die gracefully with the udt from modStructures
            Else
                RSX = RS.Rows(0)

                If Not IsDBNull(RSX.Item("Category")) Then
                    udtEmbroiderySettings.Category = RSX.Item("Category")
                End If
                If Not IsDBNull(RSX.Item("Artist")) Then
                    udtEmbroiderySettings.Artist = RSX.Item("Artist")
                End If
                If Not IsDBNull(RSX.Item("Company")) Then
                    udtEmbroiderySettings.Company = RSX.Item("Company")
                End If
                If Not IsDBNull(RSX.Item("Description")) Then
                    udtEmbroiderySettings.Description = RSX.Item("Description")
                End If
                If Not IsDBNull(RSX.Item("ColorFamily")) Then
                    udtEmbroiderySettings.ColorFamily = RSX.Item("ColorFamily")
                End If
                If Not IsDBNull(RSX.Item("Colors")) Then
                    udtEmbroiderySettings.Colors = RSX.Item("Colors")
                End If
                If Not IsDBNull(RSX.Item("Dimensions")) Then
                    udtEmbroiderySettings.Dimensions = RSX.Item("Dimensions")
                End If
                If Not IsDBNull(RSX.Item("StitchCount")) Then
                    udtEmbroiderySettings.StitchCount = RSX.Item("StitchCount")
                End If
                If Not IsDBNull(RSX.Item("ColorStops")) Then
                    udtEmbroiderySettings.ColorStops = RSX.Item("ColorStops")
                End If
                If Not IsDBNull(RSX.Item("Formats")) Then
                    udtEmbroiderySettings.Formats = RSX.Item("Formats")
                End If
                If Not IsDBNull(RSX.Item("Price")) Then
                    udtEmbroiderySettings.Price = RSX.Item("Price")
                End If
                If Not IsDBNull(RSX.Item("Image1")) Then
                    udtEmbroiderySettings.Image1 = RSX.Item("Image1")
                End If
                If Not IsDBNull(RSX.Item("Image2")) Then
                    udtEmbroiderySettings.Image2 = RSX.Item("Image2")
                End If
                If Not IsDBNull(RSX.Item("Source")) Then
                    udtEmbroiderySettings.Source = RSX.Item("Source")
                End If
                If Not IsDBNull(RSX.Item("Active")) Then
                    udtEmbroiderySettings.Active = RSX.Item("Active")
                End If
                If Not IsDBNull(RSX.Item("Notes")) Then
                    udtEmbroiderySettings.Notes = RSX.Item("Notes")
                End If
                If Not IsDBNull(RSX.Item("ColorName")) Then
                    udtEmbroiderySettings.ColorPalette = RSX.Item("ColorName")
                End If

            End If

        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when ColorFamilies has a row named udtEmbroidery.ColorFamily, and False for no
    ''' match or a failed query.
    ''' </summary>
    Friend Function CheckForEmbroideryColorFamilyRecord() As Boolean
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim RS As New DataTable
        Dim MyDA As SqlCeDataAdapter

        CheckForEmbroideryColorFamilyRecord = False

        Try
            MySQL = "SELECT * FROM ColorFamilies WHERE Name = @Name"
            MyDA = New SqlCeDataAdapter(MySQL, MyConn)
            ' LoadEmbroideryRecord turns an empty color family into "All", so after loading a
            ' design without one, this looks up a family named "All".
            AddTextParameter(MyDA.SelectCommand, "@Name", udtEmbroidery.ColorFamily)
            MyDA.Fill(RS)
            If RS.Rows.Count = 0 Then
                CheckForEmbroideryColorFamilyRecord = False
            Else
                CheckForEmbroideryColorFamilyRecord = True
            End If
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            RS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtEmbroidery.ColorFamily to ColorFamilies, then reloads both color family combos,
    ''' including after a failed insert.
    ''' </summary>
    Friend Sub SaveEmbroideryColorFamilyRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MyCommand As New SqlCeCommand
        Dim MySQL As String = Nothing

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "INSERT INTO ColorFamilies(Name) VALUES (@Name)"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.ColorFamily)
            MyCommand.ExecuteNonQuery()

        Catch sqlex As SqlCeException
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, sqlex)
        Finally
            MyConn.Close()
        End Try

        'redo the color family lists
        LoadEmbroideryColorFamiliesCombo()
    End Sub

    ''' <summary>
    ''' Deletes the ColorFamilies row named udtEmbroidery.ColorFamily. The combos are reloaded only
    ''' when the delete did not throw, and designs that use the family are not changed.
    ''' </summary>
    Friend Sub DeleteEmbroideryColorFamilyRecord()
        Dim MyConn As New SqlCeConnection(gsMaterialsData)
        Dim MySQL As String = ""
        Dim MyCommand As New SqlCeCommand

        Try
            MyCommand.Connection = MyConn
            MyConn.Open()
            MySQL = "DELETE FROM ColorFamilies WHERE Name = @Name"
            MyCommand.CommandText = MySQL
            AddTextParameter(MyCommand, "@Name", udtEmbroidery.ColorFamily)
            MyCommand.ExecuteNonQuery()

            'redo the color family lists
            LoadEmbroideryColorFamiliesCombo()
        Catch ex As Exception
            Dim gsMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(gsMethod, ex)
        Finally
            MyConn.Close()
        End Try
    End Sub


End Module
