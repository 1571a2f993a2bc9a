' Keeps a book catalogue and its five lookup lists (categories in PubTypes, plus Authors,
' Publishers, Subjects and Formats) in the SQL Server Compact database named by gsMaterialsData,
' and mirrors them into a tree view, combo boxes and a shared grid array. Data moves through
' shared records rather than arguments: callers fill udtBook before a Check, Save, Update or
' Delete call, and LoadBookRecord copies a stored row back into it. LoadBooksListBox rebuilds the
' tree from Books using the udtShow filter values. Saving a book is two calls in order, an insert
' of the name followed by UpdateBookRecord for every other column. Each method opens its own
' connection and sends failures to GeneralError or GeneralErrorNoDialog.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.SqlServerCe
Imports DevExpress.XtraRichEdit
Imports PLUS

Module modBooks
    ''' <summary>
    ''' Reused by SetBooksTree for each child node as it is created, so after any call it holds only
    ''' the last child added, the format node.
    ''' </summary>
    Dim Nodx As TreeNode
    ''' <summary>
    ''' Set by SetBooksTree to each book's top node in turn, so once LoadBooksListBox finishes its
    ''' loop this refers to the last book added. When a reload adds no books it still refers to the
    ''' node from the previous load, even though the tree was cleared.
    ''' </summary>
    Dim RootNode As TreeNode

    ''' <summary>
    ''' Rebuilds tvPublications from every Books row in name order, keeping only rows that pass the
    ''' udtShow filters, and hands each kept row to SetBooksTree. Failures go to
    ''' GeneralErrorNoDialog, which no other method in this module uses.
    ''' </summary>
    Friend Sub LoadBooksListBox()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Dim RecCount As Integer
        Try
            sSql = "SELECT * FROM Books ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            ' Fill opens and closes the connection itself when it is closed, which is why cn is
            ' never opened here; the other query methods below rely on the same behaviour.
            da.Fill(dt)
            ' The tree is cleared before any row is added, so each call rebuilds it completely and
            ' no node from an earlier load survives.
            tvPublications.Nodes.Clear()
            ' RecCount counts every row read, before any filtering, so the expand and select block
            ' below runs even when every row is filtered out.
            RecCount = dt.Rows.Count
            ' The loop variable row is never used; dr is fetched by iListIndex instead, which
            ' starts at 0 and is advanced once per pass, so both walk the same rows in the same
            ' order.
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                ' A row whose Active column is DBNull is skipped under every filter, including
                ' "Show All", because all the remaining tests sit inside this one.
                If System.DBNull.Value.Equals(dr.Item("Active")) = False Then
                    ' Inactive books pass only when ShowView is exactly "Show All". Example:
                    ' Active False with ShowView "Show All" passes; Active False with any other
                    ' view text fails; Active True passes under any view.
                    If CBool(dr.Item("Active")) Or udtShow.ShowView = "Show All" Then
                        ' AndAlso binds tighter than Or here. A filter of "All" passes the row for
                        ' that field; otherwise the field must equal the filter text exactly. The
                        ' next four tests follow the same rule for author, publisher, subject and
                        ' format.
                        If System.DBNull.Value.Equals(dr.Item("Category")) = False AndAlso CStr(dr.Item("Category")) = udtShow.ShowCategory Or udtShow.ShowCategory = "All" Then
                            ' Worked case for the rule above: Authors "Smith" with ShowAuthor
                            ' "Smith" passes, Authors "Smith" with ShowAuthor "Jones" fails, and a
                            ' DBNull Authors passes only when ShowAuthor is "All".
                            If System.DBNull.Value.Equals(dr.Item("Authors")) = False AndAlso CStr(dr.Item("Authors")) = udtShow.ShowAuthor Or udtShow.ShowAuthor = "All" Then
                                If System.DBNull.Value.Equals(dr.Item("Publisher")) = False AndAlso CStr(dr.Item("Publisher")) = udtShow.ShowPublisher Or udtShow.ShowPublisher = "All" Then
                                    If System.DBNull.Value.Equals(dr.Item("Subject")) = False AndAlso CStr(dr.Item("Subject")) = udtShow.ShowSubject Or udtShow.ShowSubject = "All" Then
                                        If System.DBNull.Value.Equals(dr.Item("Format")) = False AndAlso CStr(dr.Item("Format")) = udtShow.ShowFormats Or udtShow.ShowFormats = "All" Then
                                            'If recordset has data, call subroutine to set nodes
                                            SetBooksTree(CStr(dr.Item("Name")), CBool(dr.Item("Active")), dr.Item("Category").ToString(), dr.Item("Authors").ToString(), dr.Item("Publisher").ToString(), dr.Item("Subject").ToString(), dr.Item("Format").ToString())
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' The increment sits outside every filter, so dr stays in step with the loop even
                ' for rows that were skipped.
                iListIndex += 1
            Next
            ' Select a record if there was found
            If RecCount > 0 Then
                ' TreeExpand decides whether the new tree opens every book's five detail nodes or
                ' shows only the book names.
                If udtShow.TreeExpand = True Then
                    tvPublications.ExpandAll()
                Else
                    tvPublications.CollapseAll()
                End If
                ' RootNode is the last book added, so the tree first scrolls to the end of the
                ' list; the selection below then moves to the first book.
                If Not RootNode Is Nothing Then
                    RootNode.EnsureVisible()
                End If
                ' Needed because RecCount > 0 does not mean any row passed the filters, and
                ' Nodes(0) on an empty tree would throw.
                If tvPublications.Nodes.Count > 0 Then
                    tvPublications.SelectedNode = tvPublications.Nodes(0)
                End If
            End If
        Catch ex As Exception
            ' The running method's name is looked up by reflection so the handler can report where
            ' the failure arose; each Catch block below does the same.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralErrorNoDialog(sProcName, ex)
        Finally
            ' Disposing in Finally releases the table on success and on failure alike; every query
            ' method below ends this way.
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one book as a top-level node with five children labelled by field name and value.
    ''' Callers pass DBNull columns as empty strings via ToString, which yields a label such as
    ''' "Category: " with nothing after it.
    ''' </summary>
    Private Sub SetBooksTree(sBookName As String,
                             bActive As Boolean,
                             sCategory As String,
                             sAuthor As String,
                             sPublisher As String,
                             sSubject As String,
                             sFormat As String)
        ' Add the root node to the TreeView.
        RootNode = tvPublications.Nodes.Add(sBookName.ToUpper)
        ' Both the text and the Tag are upper-cased, and every child carries the same Tag, so
        ' whichever node is selected its Tag names the same book. Example: a book stored as "Dune"
        ' is shown and tagged "DUNE", which differs from the stored Name.
        RootNode.Tag = sBookName.ToUpper
        ' Image index 0 marks an inactive book and 1 an active one; SelectedImageIndex is set to
        ' the same value so the icon does not change when the node is selected.
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case True
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select
        'add caregory node
        Nodx = RootNode.Nodes.Add("Category: " & sCategory)
        ' The children use fixed indexes 2 to 6 in the order category, author, publisher, subject,
        ' format; these point into the tree's image list, so reordering that list changes the
        ' icons shown here.
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sBookName.ToUpper
        'add author node
        Nodx = RootNode.Nodes.Add("Author: " & sAuthor)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sBookName.ToUpper
        'add publisher node
        Nodx = RootNode.Nodes.Add("Publisher: " & sPublisher)
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = sBookName.ToUpper
        'add subject node
        Nodx = RootNode.Nodes.Add("Subject: " & sSubject)
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5
        Nodx.Tag = sBookName.ToUpper
        'add format node
        Nodx = RootNode.Nodes.Add("Format: " & sFormat)
        Nodx.ImageIndex = 6
        Nodx.SelectedImageIndex = 6
        Nodx.Tag = sBookName.ToUpper
    End Sub

    ''' <summary>
    ''' Returns True when at least one Books row has a Name equal to udtBook.Name. It returns False
    ''' when none match, and also after an error, because the False set before the Try is never
    ''' changed on that path.
    ''' </summary>
    Friend Function CheckForBookRecord() As Boolean
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        CheckForBookRecord = False
        Try
            sSql = "SELECT * FROM Books WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            ' If(...) swaps a Nothing name for an empty string so the parameter never receives
            ' Nothing; every parameter below is built the same way.
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Name, ""))
            da.Fill(dt)
            ' Any count above zero counts as found, so two rows with the same name also give True.
            If dt.Rows.Count = 0 Then
                CheckForBookRecord = False
            Else
                CheckForBookRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Counts books by loading every row and reading Rows.Count, so the whole table is read into
    ''' memory. It returns 0 both for an empty table and after an error, and a caller cannot tell
    ''' these apart.
    ''' </summary>
    Friend Function GetBookRecordCount() As Integer
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        GetBookRecordCount = 0
        Try
            sSql = "SELECT * FROM Books"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            GetBookRecordCount = dt.Rows.Count
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' First half of the two-step save: this inserts a row carrying only Name, then
    ''' UpdateBookRecord writes every other column onto rows with that name.
    ''' </summary>
    Friend Sub SaveBookRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "INSERT INTO Books(Name) " & "VALUES (@Name)"
            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Name, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        ' Called after the Try block, so it runs even when the insert failed with a
        ' SqlCeException; it then updates whatever rows already carry that name, or none.
        Call UpdateBookRecord()
    End Sub

    ''' <summary>
    ''' Writes every field of udtBook except Name onto all Books rows whose Name matches
    ''' udtBook.Name. Name is only the key, so a book cannot be renamed here, and when no row
    ''' matches nothing changes and no error is raised.
    ''' </summary>
    Friend Sub UpdateBookRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "UPDATE Books " &
                "SET Active = @Active" &
                " ,Name2 = @Name2" &
                " ,Authors = @Authors" &
                " ,Publisher = @Publisher" &
                " ,Date = @Date" &
                " ,Cost = @Cost" &
                " ,Storage = @Storage" &
                " ,Loaned = @Loaned" &
                " ,Category = @Category" &
                " ,Notes = @Notes" &
                " ,Source = @Source" &
                " ,Subject = @Subject" &
                " ,Description = @Description" &
                " ,ISBN = @ISBN" &
                " ,Format = @Format" &
                " ,Image1 = @Image1" &
                " ,Image2 = @Image2" &
                " ,Image3 = @Image3" &
                " ,Image4 = @Image4" &
                " ,Upgraded = @Upgraded" &
                " WHERE Name = @Name"
            cmd.CommandText = sSql
            ' CStr of a Boolean gives the text "True" or "False", which is what gets stored; the
            ' CBool in LoadBookRecord converts that text back. Upgraded below is stored the same
            ' way.
            cmd.Parameters.AddWithValue("@Active", CStr(udtBook.Active))
            cmd.Parameters.AddWithValue("@Name2", If(udtBook.Name2, ""))
            cmd.Parameters.AddWithValue("@Authors", If(udtBook.Authors, ""))
            cmd.Parameters.AddWithValue("@Publisher", If(udtBook.Publisher, ""))
            ' The PubDate field is written to the column named Date; LoadBookRecord reads it back
            ' from that column.
            cmd.Parameters.AddWithValue("@Date", If(udtBook.PubDate, ""))
            cmd.Parameters.AddWithValue("@Cost", If(udtBook.Cost, ""))
            cmd.Parameters.AddWithValue("@Storage", If(udtBook.Storage, ""))
            cmd.Parameters.AddWithValue("@Loaned", If(udtBook.Loaned, ""))
            cmd.Parameters.AddWithValue("@Category", If(udtBook.Category, ""))
            cmd.Parameters.AddWithValue("@Notes", If(udtBook.Notes, ""))
            cmd.Parameters.AddWithValue("@Source", If(udtBook.Source, ""))
            cmd.Parameters.AddWithValue("@Subject", If(udtBook.Subject, ""))
            cmd.Parameters.AddWithValue("@Description", If(udtBook.Description, ""))
            cmd.Parameters.AddWithValue("@ISBN", If(udtBook.ISBN, ""))
            cmd.Parameters.AddWithValue("@Format", If(udtBook.Format, ""))
            cmd.Parameters.AddWithValue("@Image1", If(udtBook.Image1, ""))
            cmd.Parameters.AddWithValue("@Image2", If(udtBook.Image2, ""))
            cmd.Parameters.AddWithValue("@Image3", If(udtBook.Image3, ""))
            cmd.Parameters.AddWithValue("@Image4", If(udtBook.Image4, ""))
            cmd.Parameters.AddWithValue("@Upgraded", CStr(udtBook.Upgraded))
            ' This value feeds only the WHERE clause, so it picks the rows to change and is never
            ' written itself.
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Name, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the columns of the first Books row named udtBook.Name into udtBook. Further rows with
    ''' the same name are ignored, and when no row matches udtBook is left as it was.
    ''' </summary>
    Friend Sub LoadBookRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Books WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Name, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
            Else
                dr = dt.Rows(0)
                ' Each field is assigned only when its column is not DBNull, so a null column
                ' leaves the value from whatever book was loaded before. Example: book A has Notes
                ' "x" and book B has null Notes, so after loading A then B udtBook.Notes is still
                ' "x".
                If System.DBNull.Value.Equals(dr.Item("Name2")) = False Then udtBook.Name2 = CStr(dr.Item("Name2"))
                ' Authors is the only column trimmed on read, so leading and trailing spaces
                ' stored there never reach udtBook.Authors.
                If System.DBNull.Value.Equals(dr.Item("Authors")) = False Then udtBook.Authors = Trim$(CStr(dr.Item("Authors")))
                If System.DBNull.Value.Equals(dr.Item("Publisher")) = False Then udtBook.Publisher = CStr(dr.Item("Publisher"))
                If System.DBNull.Value.Equals(dr.Item("Date")) = False Then udtBook.PubDate = CStr(dr.Item("Date"))
                If System.DBNull.Value.Equals(dr.Item("Cost")) = False Then udtBook.Cost = CStr(dr.Item("Cost"))
                If System.DBNull.Value.Equals(dr.Item("Storage")) = False Then udtBook.Storage = CStr(dr.Item("Storage"))
                If System.DBNull.Value.Equals(dr.Item("Loaned")) = False Then udtBook.Loaned = CStr(dr.Item("Loaned"))
                If System.DBNull.Value.Equals(dr.Item("Category")) = False Then udtBook.Category = CStr(dr.Item("Category"))
                If System.DBNull.Value.Equals(dr.Item("Notes")) = False Then udtBook.Notes = CStr(dr.Item("Notes"))
                If System.DBNull.Value.Equals(dr.Item("Source")) = False Then udtBook.Source = CStr(dr.Item("Source"))
                If System.DBNull.Value.Equals(dr.Item("Subject")) = False Then udtBook.Subject = CStr(dr.Item("Subject"))
                ' CBool accepts the "True" and "False" text that UpdateBookRecord stores; other
                ' text would throw and end the copy at this column, leaving the later fields
                ' unset.
                If System.DBNull.Value.Equals(dr.Item("Active")) = False Then udtBook.Active = CBool(dr.Item("Active"))
                If System.DBNull.Value.Equals(dr.Item("Description")) = False Then udtBook.Description = CStr(dr.Item("Description"))
                If System.DBNull.Value.Equals(dr.Item("ISBN")) = False Then udtBook.ISBN = CStr(dr.Item("ISBN"))
                If System.DBNull.Value.Equals(dr.Item("Format")) = False Then udtBook.Format = CStr(dr.Item("Format"))
                If System.DBNull.Value.Equals(dr.Item("Image1")) = False Then udtBook.Image1 = CStr(dr.Item("Image1"))
                If System.DBNull.Value.Equals(dr.Item("Image2")) = False Then udtBook.Image2 = CStr(dr.Item("Image2"))
                If System.DBNull.Value.Equals(dr.Item("Image3")) = False Then udtBook.Image3 = CStr(dr.Item("Image3"))
                If System.DBNull.Value.Equals(dr.Item("Image4")) = False Then udtBook.Image4 = CStr(dr.Item("Image4"))
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every Books row named udtBook.Name and then rebuilds the tree so the deleted book
    ''' disappears from view.
    ''' </summary>
    Friend Sub DeleteBookRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim cmdSql = New SqlCeCommand
        Try

            cmdSql.Connection = cn
            cn.Open()
            sSql = "DELETE FROM Books WHERE Name = @Name"
            cmdSql.CommandText = sSql
            cmdSql.Parameters.AddWithValue("@Name", If(udtBook.Name, ""))
            cmdSql.ExecuteNonQuery()
            ' Kept inside the Try after the delete, so the tree is rebuilt only when the delete
            ' succeeded; LoadBooksListBox uses its own connection, not cn.
            Call LoadBooksListBox()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub

#Region "Category"
    ''' <summary>
    ''' Categories live in the PubTypes table keyed by Name. This looks up udtBook.Category and
    ''' keeps the same True, False and error results as CheckForBookRecord.
    ''' </summary>
    Friend Function CheckForBookCategoryRecord() As Boolean
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        CheckForBookCategoryRecord = False
        Try
            sSql = "SELECT * FROM PubTypes WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Category, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForBookCategoryRecord = False
            Else
                CheckForBookCategoryRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts only udtBook.Category into PubTypes, with no check for an existing name;
    ''' CheckForBookCategoryRecord answers that question. The combo reload after the Try runs even
    ''' when the insert failed.
    ''' </summary>
    Friend Sub SaveBookCategoryRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "INSERT INTO PubTypes(Name) " & "VALUES (@Name)"
            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Category, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        'Update the category lists
        Call LoadBookCategoriesCombo()
    End Sub

    ''' <summary>
    ''' Removing a PubTypes row does not touch the Books rows that use that category; they keep the
    ''' text and still pass a filter only when it matches exactly.
    ''' </summary>
    Friend Sub DeleteBookCategoryRecord()
        'Deletes the selected category
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim Cmd2 = New SqlCeCommand
        Try
            Cmd2.Connection = cn
            cn.Open()
            sSql = "DELETE FROM PubTypes WHERE Name = @Name"
            Cmd2.CommandText = sSql
            Cmd2.Parameters.AddWithValue("@Name", If(udtBook.Category, ""))
            Cmd2.ExecuteNonQuery()
            'Update the category lists
            LoadBookCategoriesCombo()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub

#End Region

#Region "Subjects"
    ''' <summary>
    ''' Same lookup as the category check, against the Subjects table with udtBook.Subject as the
    ''' name.
    ''' </summary>
    Friend Function CheckForBookSubjectsRecord() As Boolean
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        CheckForBookSubjectsRecord = False
        Try
            sSql = "SELECT * FROM Subjects WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Subject, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForBookSubjectsRecord = False
            Else
                CheckForBookSubjectsRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtBook.Subject to Subjects, then refreshes the subject combos after the Try, so they
    ''' are reloaded even when the insert failed.
    ''' </summary>
    Friend Sub SaveBookSubjectsRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "INSERT INTO Subjects(Name) " & "VALUES (@Name)"
            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Subject, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        'Update the subject lists
        Call LoadBookSubjectsCombo()
    End Sub

    ''' <summary>
    ''' Books rows that use the deleted subject keep its text; only the Subjects list shrinks.
    ''' </summary>
    Friend Sub DeleteBookSubjectsRecord()
        'Deletes the selected subject
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim Cmd2 = New SqlCeCommand
        Try
            Cmd2.Connection = cn
            cn.Open()
            sSql = "DELETE FROM Subjects WHERE Name = @Name"
            Cmd2.CommandText = sSql
            Cmd2.Parameters.AddWithValue("@Name", If(udtBook.Subject, ""))
            Cmd2.ExecuteNonQuery()
            ' The reload sits inside the Try, so the combos change only after a successful delete.
            LoadBookSubjectsCombo()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub
#End Region

#Region "Publisher"
    ''' <summary>
    ''' Looks up udtBook.Publisher in the Publishers table and returns True on at least one match,
    ''' False on none or on error.
    ''' </summary>
    Friend Function CheckForBookPublisherRecord() As Boolean
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        CheckForBookPublisherRecord = False
        Try
            sSql = "SELECT * FROM Publishers WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Publisher, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForBookPublisherRecord = False
            Else
                CheckForBookPublisherRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtBook.Publisher to Publishers; only SqlCeException is caught, so any other failure
    ''' skips the combo refresh at the end.
    ''' </summary>
    Friend Sub SaveBookPublisherRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "INSERT INTO Publishers(Name) " & "VALUES (@Name)"
            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Publisher, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        Call LoadBookPublishersCombo()
    End Sub

    ''' <summary>
    ''' Removes the Publishers row named udtBook.Publisher; books keep their publisher text.
    ''' </summary>
    Friend Sub DeleteBookPublisherRecord()
        'Deletes the selected publisher
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim Cmd2 = New SqlCeCommand
        Try
            Cmd2.Connection = cn
            cn.Open()
            sSql = "DELETE FROM Publishers WHERE Name = @Name"
            Cmd2.CommandText = sSql
            Cmd2.Parameters.AddWithValue("@Name", If(udtBook.Publisher, ""))
            Cmd2.ExecuteNonQuery()
            ' Refreshed only after a successful delete, because this call sits inside the Try.
            Call LoadBookPublishersCombo()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub
#End Region

#Region "Author"
    ''' <summary>
    ''' The whole udtBook.Authors string is the lookup key, so a book whose Authors text lists
    ''' several names matches only an Authors row holding exactly that combined text.
    ''' </summary>
    Friend Function CheckForBookAuthorRecord() As Boolean
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        CheckForBookAuthorRecord = False
        Try
            sSql = "SELECT * FROM Authors WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Authors, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForBookAuthorRecord = False
            Else
                CheckForBookAuthorRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtBook.Authors to Authors, then refreshes the author combos after the Try whatever the
    ''' insert's outcome.
    ''' </summary>
    Friend Sub SaveBookAuthorRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "INSERT INTO Authors(Name) " & "VALUES (@Name)"
            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Authors, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        Call LoadBookAuthorsCombo()
    End Sub

    ''' <summary>
    ''' Removes the Authors row named udtBook.Authors; Books rows keep their author text.
    ''' </summary>
    Friend Sub DeleteBookAuthorRecord()
        'Deletes the selected author
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim cmdSql = New SqlCeCommand
        Try

            cmdSql.Connection = cn
            cn.Open()
            sSql = "DELETE FROM Authors WHERE Name = @Name"
            cmdSql.CommandText = sSql
            cmdSql.Parameters.AddWithValue("@Name", If(udtBook.Authors, ""))
            cmdSql.ExecuteNonQuery()
            Call LoadBookAuthorsCombo()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub
#End Region

#Region "Formats"
    ''' <summary>
    ''' Looks up udtBook.Format in the Formats table with the same True, False and error results as
    ''' the other checks.
    ''' </summary>
    Friend Function CheckForBookFormatRecord() As Boolean
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        CheckForBookFormatRecord = False
        Try
            sSql = "SELECT * FROM Formats WHERE Name = @Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtBook.Format, ""))
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                CheckForBookFormatRecord = False
            Else
                CheckForBookFormatRecord = True
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds udtBook.Format to Formats and reloads the format combos after the Try.
    ''' </summary>
    Friend Sub SaveBookFormatRecord()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "INSERT INTO Formats(Name) " & "VALUES (@Name)"
            cmd.CommandText = sSql
            cmd.Parameters.AddWithValue("@Name", If(udtBook.Format, ""))
            cmd.ExecuteNonQuery()
        Catch ex As SqlCeException
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
        Call LoadBookFormatsCombo()
    End Sub

    ''' <summary>
    ''' Removes the Formats row named udtBook.Format and, only when that succeeds, reloads the
    ''' format combos.
    ''' </summary>
    Friend Sub DeleteBookFormatRecord()
        'Deletes the selected format
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim cmdSql = New SqlCeCommand
        Try
            cmdSql.Connection = cn
            cn.Open()
            sSql = "DELETE FROM Formats WHERE Name = @Name"
            cmdSql.CommandText = sSql
            cmdSql.Parameters.AddWithValue("@Name", If(udtBook.Format, ""))
            cmdSql.ExecuteNonQuery()
            Call LoadBookFormatsCombo()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try
    End Sub
#End Region

#Region "Combo Controls"
    ''' <summary>
    ''' Fills two combos from one query: cboCategory is refilled only when giWelcomeFlag equals 3,
    ''' while cboShowCategory is refilled on every call with "All" at the top.
    ''' </summary>
    Friend Sub LoadBookCategoriesCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM PubTypes ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the combo list
            If giWelcomeFlag = 3 Then
                cboCategory.Properties.Items.Clear()
                For Each row As Object In dt.Rows
                    dr = dt.Rows.Item(iListIndex)
                    ' CStr needs a non-null value, so a DBNull Name throws here and ends the fill,
                    ' leaving the combo partly filled.
                    cboCategory.Properties.Items.Add(CStr(dr.Item("Name")))
                    iListIndex += 1
                Next
            End If
            'Update the filter combo
            iListIndex = 0
            cboShowCategory.Properties.Items.Clear()
            ' "All" is the exact text LoadBooksListBox treats as no filter, so it must keep the
            ' same spelling here.
            cboShowCategory.Properties.Items.Add("All")
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                cboShowCategory.Properties.Items.Add(CStr(dr.Item("Name")))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads category names into the shared global gsGridItems and giGridItemsCount rather than
    ''' into a control. All four LoadGrid methods write the same pair, so each call replaces
    ''' whatever list the previous one left.
    ''' </summary>
    Friend Sub LoadGridBookCategoriesCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM PubTypes ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the arrays
            giGridItemsCount = dt.Rows.Count
            ' ReDim takes an upper bound, so a bound equal to the row count gives one more slot
            ' than there are names. Example: three rows give indexes 0 to 3, names fill 0 to 2 and
            ' index 3 stays Nothing.
            ReDim gsGridItems(giGridItemsCount)
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                gsGridItems(iListIndex) = CStr(dr.Item("Name"))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same two-combo refresh as the category loader, for Authors: cboAuthors only when
    ''' giWelcomeFlag equals 3, cboShowAuthor always, with "All" first.
    ''' </summary>
    Friend Sub LoadBookAuthorsCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Authors ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the combo list
            If giWelcomeFlag = 3 Then
                cboAuthors.Properties.Items.Clear()
                For Each row As Object In dt.Rows
                    dr = dt.Rows.Item(iListIndex)
                    cboAuthors.Properties.Items.Add(CStr(dr.Item("Name")))
                    iListIndex += 1
                Next
            End If
            'Update the filter combo
            iListIndex = 0
            cboShowAuthor.Properties.Items.Clear()
            cboShowAuthor.Properties.Items.Add("All")
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                cboShowAuthor.Properties.Items.Add(CStr(dr.Item("Name")))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the shared grid array with author names; the last slot stays empty as in the
    ''' category version.
    ''' </summary>
    Friend Sub LoadGridBookAuthorsCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Authors ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the arrays
            giGridItemsCount = dt.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                gsGridItems(iListIndex) = CStr(dr.Item("Name"))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes cboSubjects when giWelcomeFlag equals 3 and cboShowSubject on every call, both
    ''' from one ordered read of Subjects.
    ''' </summary>
    Friend Sub LoadBookSubjectsCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Subjects ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the combo list
            If giWelcomeFlag = 3 Then
                cboSubjects.Properties.Items.Clear()
                For Each row As Object In dt.Rows
                    dr = dt.Rows.Item(iListIndex)
                    cboSubjects.Properties.Items.Add(CStr(dr.Item("Name")))
                    iListIndex += 1
                Next
            End If
            'Update the filter combo
            iListIndex = 0
            cboShowSubject.Properties.Items.Clear()
            cboShowSubject.Properties.Items.Add("All")
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                cboShowSubject.Properties.Items.Add(CStr(dr.Item("Name")))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the shared grid array with subject names from the Subjects table.
    ''' </summary>
    Friend Sub LoadGridBookSubjectsCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Subjects ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' The count is stored before the array is sized, so giGridItemsCount is the number of
            ' names, not the array's upper bound.
            giGridItemsCount = dt.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                gsGridItems(iListIndex) = CStr(dr.Item("Name"))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes cboPublishers when giWelcomeFlag equals 3 and cboShowPublisher every time, with
    ''' "All" heading the filter list.
    ''' </summary>
    Friend Sub LoadBookPublishersCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Publishers ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the combo list
            If giWelcomeFlag = 3 Then
                cboPublishers.Properties.Items.Clear()
                For Each row As Object In dt.Rows
                    dr = dt.Rows.Item(iListIndex)
                    cboPublishers.Properties.Items.Add(CStr(dr.Item("Name")))
                    iListIndex += 1
                Next
            End If
            'Update the filter combo
            iListIndex = 0
            cboShowPublisher.Properties.Items.Clear()
            cboShowPublisher.Properties.Items.Add("All")
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                cboShowPublisher.Properties.Items.Add(CStr(dr.Item("Name")))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the shared grid array with publisher names in name order.
    ''' </summary>
    Friend Sub LoadGridBookPublishersCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Publishers ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the arrays
            giGridItemsCount = dt.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                gsGridItems(iListIndex) = CStr(dr.Item("Name"))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes cboFormat when giWelcomeFlag equals 3 and cboShowFormat every time, so the format
    ''' filter always offers "All" plus each stored format.
    ''' </summary>
    Friend Sub LoadBookFormatsCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Formats ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the combo list
            If giWelcomeFlag = 3 Then
                cboFormat.Properties.Items.Clear()
                For Each row As Object In dt.Rows
                    dr = dt.Rows.Item(iListIndex)
                    cboFormat.Properties.Items.Add(CStr(dr.Item("Name")))
                    iListIndex += 1
                Next
            End If
            'Update the filter combo
            iListIndex = 0
            cboShowFormat.Properties.Items.Clear()
            cboShowFormat.Properties.Items.Add("All")
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                cboShowFormat.Properties.Items.Add(CStr(dr.Item("Name")))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the shared grid array with format names; a caller that needs two of these lists
    ''' must copy the first before loading the second.
    ''' </summary>
    Friend Sub LoadGridBookFormatsCombo()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim iListIndex As Integer = 0
        Try
            sSql = "SELECT * FROM Formats ORDER BY Name"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            ' Update the arrays
            giGridItemsCount = dt.Rows.Count
            ReDim gsGridItems(giGridItemsCount)
            For Each row As Object In dt.Rows
                dr = dt.Rows.Item(iListIndex)
                gsGridItems(iListIndex) = CStr(dr.Item("Name"))
                iListIndex += 1
            Next
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
#End Region

#Region "Booksettings"
    ''' <summary>
    ''' Writes every udtBookSettings field onto the single BookPrintSettings row with ID 0. Each
    ''' value is joined into the statement text between single quotes instead of being bound as a
    ''' parameter.
    ''' </summary>
    Friend Sub UpdateBookSettings()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing
        Try
            cmd.Connection = cn
            cn.Open()
            sSql = "UPDATE BookPrintSettings " &
                "SET Name2 = '" & udtBookSettings.Name2 &
                "' ,Authors = '" & udtBookSettings.Authors &
                "' ,Publisher = '" & udtBookSettings.Publisher &
                "' ,Date = '" & udtBookSettings.PubDate &
                "' ,Cost = '" & udtBookSettings.Cost &
                "' ,Storage = '" & udtBookSettings.Storage &
                "' ,Loaned = '" & udtBookSettings.Loaned &
                "' ,Category = '" & udtBookSettings.Category &
                "' ,Notes = '" & udtBookSettings.Notes &
                "' ,Source = '" & udtBookSettings.Source &
                "' ,Subject = '" & udtBookSettings.Subject &
                "' ,Active = '" & udtBookSettings.Active &
                "' ,Description = '" & udtBookSettings.Description &
                "' ,ISBN = '" & udtBookSettings.ISBN &
                "' ,Format = '" & udtBookSettings.Format &
                "' ,Image1 = '" & udtBookSettings.Image1 &
                "' ,Image2 = '" & udtBookSettings.Image2 &
                "' ,Image3 = '" & udtBookSettings.Image3 &
                "' ,Image4 = '" & udtBookSettings.Image4 &
                "'" & "WHERE ID = 0"
            ' When no row has ID 0 the statement changes nothing and raises no error;
            ' LoadBookSettings reads the same row back.
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads the BookPrintSettings row with ID 0 into udtBookSettings; when that row is missing,
    ''' every setting keeps its previous value.
    ''' </summary>
    Friend Sub LoadBookSettings()
        Dim cn As SqlCeConnection = New SqlCeConnection(gsMaterialsData)
        Dim sSql As String = ""
        Dim dt As New DataTable
        Try
            sSql = "SELECT * FROM BookPrintSettings WHERE ID = 0"
            Dim da As New SqlCeDataAdapter(sSql, cn)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
            Else
                Dim dr As DataRow
                dr = dt.Rows(0)
                ' Every column is converted with CBool, so each setting is a flag; stored text
                ' "True" or "False" converts, while other text throws and stops the copy at that
                ' column with the later settings left unset.
                If System.DBNull.Value.Equals(dr.Item("Name2")) = False Then udtBookSettings.Name2 = CBool(dr.Item("Name2"))
                If System.DBNull.Value.Equals(dr.Item("Authors")) = False Then udtBookSettings.Authors = CBool(dr.Item("Authors"))
                If System.DBNull.Value.Equals(dr.Item("Publisher")) = False Then udtBookSettings.Publisher = CBool(dr.Item("Publisher"))
                If System.DBNull.Value.Equals(dr.Item("Date")) = False Then udtBookSettings.PubDate = CBool(dr.Item("Date"))
                If System.DBNull.Value.Equals(dr.Item("Cost")) = False Then udtBookSettings.Cost = CBool(dr.Item("Cost"))
                If System.DBNull.Value.Equals(dr.Item("Storage")) = False Then udtBookSettings.Storage = CBool(dr.Item("Storage"))
                If System.DBNull.Value.Equals(dr.Item("Loaned")) = False Then udtBookSettings.Loaned = CBool(dr.Item("Loaned"))
                If System.DBNull.Value.Equals(dr.Item("Category")) = False Then udtBookSettings.Category = CBool(dr.Item("Category"))
                If System.DBNull.Value.Equals(dr.Item("Notes")) = False Then udtBookSettings.Notes = CBool(dr.Item("Notes"))
                If System.DBNull.Value.Equals(dr.Item("Source")) = False Then udtBookSettings.Source = CBool(dr.Item("Source"))
                If System.DBNull.Value.Equals(dr.Item("Subject")) = False Then udtBookSettings.Subject = CBool(dr.Item("Subject"))
                If System.DBNull.Value.Equals(dr.Item("Active")) = False Then udtBookSettings.Active = CBool(dr.Item("Active"))
                If System.DBNull.Value.Equals(dr.Item("Description")) = False Then udtBookSettings.Description = CBool(dr.Item("Description"))
                If System.DBNull.Value.Equals(dr.Item("ISBN")) = False Then udtBookSettings.ISBN = CBool(dr.Item("ISBN"))
                If System.DBNull.Value.Equals(dr.Item("Format")) = False Then udtBookSettings.Format = CBool(dr.Item("Format"))
                If System.DBNull.Value.Equals(dr.Item("Image1")) = False Then udtBookSettings.Image1 = CBool(dr.Item("Image1"))
                If System.DBNull.Value.Equals(dr.Item("Image2")) = False Then udtBookSettings.Image2 = CBool(dr.Item("Image2"))
                If System.DBNull.Value.Equals(dr.Item("Image3")) = False Then udtBookSettings.Image3 = CBool(dr.Item("Image3"))
                If System.DBNull.Value.Equals(dr.Item("Image4")) = False Then udtBookSettings.Image4 = CBool(dr.Item("Image4"))
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
#End Region
End Module
