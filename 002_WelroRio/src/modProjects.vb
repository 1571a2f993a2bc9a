''' <summary>
''' Keeps project data in a SQL Server Compact database opened through the gsMaterialsData
''' connection string. It moves values between the Projects table and the shared udtProject
''' structure, and fills the project tree and the type, fabric and pattern pick lists from their
''' tables. Saving a project is a chain: SaveProjectRecord inserts the name, then
''' UpdateProjectRecord writes the other columns, then LoadProjectsListBox rebuilds the tree.
''' Deleting also rebuilds the tree. Project lookups match on udtProject.Name and type lookups on
''' udtProject.Type, so those must be set before the call. Print settings live in the
''' ProjectsPrintSettings row with ID 0 and are mirrored in udtProjectSettings.
''' </summary>
Module modProjects

	''' <summary>
	''' Holds the child "Type:" node most recently created by SetProjectsTree; it is module-level,
	''' so its value outlives each call.
	''' </summary>
	Private Nodx As TreeNode
	''' <summary>
	''' Holds the top-level node most recently added by SetProjectsTree. After a full load this is
	''' the last project in name order, which LoadProjectsListBox scrolls into view.
	''' </summary>
	Private RootNode As TreeNode

	''' <summary>
	''' Rebuilds tvProjects from every Projects row, using udtShow.ShowView and udtShow.ShowType as
	''' filters and udtShow.TreeExpand to choose the tree's expansion. For example, an inactive row
	''' with ShowView "Show All" and ShowType "All" is still added, with the inactive icon.
	''' </summary>
	Friend Sub LoadProjectsListBox()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer
		Dim Records As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable

		Try

			' Sorting by Name in SQL gives an alphabetical tree, because each node is appended in
			' row order.
			sSQL = "SELECT * FROM Projects ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			x = 0
			Records = dt.Rows.Count
			' The tree is cleared first so that repeated reloads after a save or delete do not
			' duplicate nodes.
			tvProjects.Nodes.Clear()

			For Each o As Object In dt.Rows

				' x moves in step with the For Each loop, one per row, so dRow is always the row
				' the loop is on.
				dRow = dt.Rows(x)
				' A row whose Active column is null is skipped, even when "Show All" is chosen.
				If Not DBNull.Value.Equals(dRow("Active")) Then
					' Inactive projects pass only when ShowView is exactly "Show All"; active ones
					' always pass this test.
					If CBool(dRow("Active")) = True Or udtShow.ShowView = "Show All" Then
						' AndAlso binds tighter than Or here, so a row passes when its Type equals the
						' chosen type, or whenever the chosen type is "All".
						If Not DBNull.Value.Equals(dRow("Type")) AndAlso CStr(dRow("Type")) = udtShow.ShowType _
						Or udtShow.ShowType = "All" Then
							' DBNull.ToString gives an empty string, so a project with a null Type
							' gets a child that reads "Type: ".
							SetProjectsTree(CStr(dRow("Name")), CBool(dRow("Active")), dRow("Type").ToString)
						End If
					End If
				End If
				x += 1

			Next

			' Records counts the rows fetched, not the nodes added, so this block can run when the
			' filters added nothing; the Nodes.Count check below covers that case.
			If Records > 0 Then
				Select Case udtShow.TreeExpand
					Case False : tvProjects.CollapseAll()
					Case True : tvProjects.ExpandAll()
				End Select
				' EnsureVisible runs after the expand or collapse, so the scroll reflects the
				' final layout.
				If Not RootNode Is Nothing Then
					RootNode.EnsureVisible()
				End If
				If tvProjects.Nodes.Count > 0 Then
					' Selects the first top-level node, which is the alphabetically first project
					' that passed the filters.
					tvProjects.SelectedNode = tvProjects.Nodes(0)
				End If
			End If

		Catch ex As Exception

			' Tree-loading errors use the no-dialog handler; the other methods here use
			' GeneralError.
			Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			' Only the table is disposed; the adapter's Fill opens and closes the connection on
			' its own.
			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Adds one project as a top-level node, with its name in upper case as both text and Tag. It
	''' shows image 1 when active and 0 when not. It also adds a single child showing the type, with
	''' image 2 and the same Tag, so selecting either node yields the same project key. For example,
	''' ("Quilt A", True, "Bag") gives "QUILT A" with image 1 and the child "Type: Bag".
	''' </summary>
	Private Sub SetProjectsTree(sName As String, bActive As Boolean, sType As String)

		RootNode = tvProjects.Nodes.Add(sName.ToUpper)
		RootNode.Tag = sName.ToUpper

		Select Case bActive
			Case False
				RootNode.ImageIndex = 0
				RootNode.SelectedImageIndex = 0
			Case True
				RootNode.ImageIndex = 1
				RootNode.SelectedImageIndex = 1
		End Select

		Nodx = RootNode.Nodes.Add("Type: " & sType)
		Nodx.ImageIndex = 2
		Nodx.SelectedImageIndex = 2
		Nodx.Tag = sName.ToUpper


	End Sub
	''' <summary>
	''' Returns True when at least one Projects row has Name equal to udtProject.Name. It returns
	''' False when none matches, and also when the query throws, because the result is preset to
	''' False.
	''' </summary>
	Friend Function CheckForProjectRecord() As Boolean

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable

		CheckForProjectRecord = False

		Try

			sSQL = "SELECT * FROM Projects WHERE Name = @Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			' Appending "" turns a Nothing name into an empty string, so the parameter always gets
			' a string value.
			adp.SelectCommand.Parameters.AddWithValue("@Name", udtProject.Name & "")
			adp.Fill(dt)

			If dt.Rows.Count = 0 Then
				Return False
			End If

			CheckForProjectRecord = True

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Function
	''' <summary>
	''' Loads the whole Projects table and returns its row count. It returns 0 if the query fails,
	''' because the result is preset before the Try.
	''' </summary>
	Friend Function GetProjectsRecordCount() As Integer

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable

		GetProjectsRecordCount = 0

		Try

			sSQL = "SELECT * FROM Projects"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			Return dt.Rows.Count

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Function
	''' <summary>
	''' Creates a row holding only the project name, then calls UpdateProjectRecord to fill the
	''' other columns. The insert must come first because the update finds its row by that name.
	''' </summary>
	Friend Sub SaveProjectRecord()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim cm As SqlServerCe.SqlCeCommand
		Dim sSQL As String = Nothing

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		cm = New SqlServerCe.SqlCeCommand

		Try

			cm.Connection = cn

			cn.Open()

			sSQL = "INSERT INTO Projects(Name) VALUES (@Name)"
			cm.CommandText = sSQL
			cm.Parameters.AddWithValue("@Name", udtProject.Name & "")
			cm.ExecuteNonQuery()

		Catch sql As SqlServerCe.SqlCeException

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, sql)

		Finally

			cn.Close()

		End Try

		' Runs after a caught insert error too, so if the name already exists, the existing row
		' with that name is updated.
		Call UpdateProjectRecord()

	End Sub
	''' <summary>
	''' Writes every udtProject field into the Projects rows whose Name matches, then reloads the
	''' tree so changes to icon, type or activity show at once. If no row matches, the update
	''' changes nothing and raises no error.
	''' </summary>
	Friend Sub UpdateProjectRecord()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim cm As SqlServerCe.SqlCeCommand
		Dim sSQL As String = Nothing

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		cm = New SqlServerCe.SqlCeCommand

		Try

			cm.Connection = cn

			cn.Open()

			sSQL = "UPDATE Projects SET Active = @Active " &
	 ",Start = @Start " &
	 ",Finish = @Finish " &
	 ",Pattern = @Pattern " &
	 ",ProjectSize = @ProjectSize " &
	 ",Fabric1 = @Fabric1 " &
	 ",Fabric2 = @Fabric2 " &
	 ",Color = @Color " &
	 ",Inspiration = @Inspiration " &
	 ",Cost = @Cost " &
	 ",Image1 = @Image1 " &
	 ",Image2 = @Image2 " &
	 ",Image3 = @Image3 " &
	 ",Image4 = @Image4 " &
	 ",Notes = @Notes " &
	 ",Embellishment = @Embellishment " &
	 ",Description = @Description " &
	 ",Type = @Type " &
	 ",Upgraded = @Upgraded " &
  "WHERE Name = @Name"
			cm.CommandText = sSQL
			' Active and Upgraded are Booleans stored via CStr, so the column receives the text
			' "True" or "False".
			cm.Parameters.AddWithValue("@Active", CStr(udtProject.Active))
			cm.Parameters.AddWithValue("@Start", udtProject.Start & "")
			cm.Parameters.AddWithValue("@Finish", udtProject.Finish & "")
			cm.Parameters.AddWithValue("@Pattern", udtProject.Pattern & "")
			cm.Parameters.AddWithValue("@ProjectSize", udtProject.ProjectSize & "")
			cm.Parameters.AddWithValue("@Fabric1", udtProject.Fabric1 & "")
			cm.Parameters.AddWithValue("@Fabric2", udtProject.Fabric2 & "")
			cm.Parameters.AddWithValue("@Color", udtProject.Color & "")
			cm.Parameters.AddWithValue("@Inspiration", udtProject.Inspiration & "")
			cm.Parameters.AddWithValue("@Cost", udtProject.Cost & "")
			cm.Parameters.AddWithValue("@Image1", udtProject.Image1 & "")
			cm.Parameters.AddWithValue("@Image2", udtProject.Image2 & "")
			cm.Parameters.AddWithValue("@Image3", udtProject.Image3 & "")
			cm.Parameters.AddWithValue("@Image4", udtProject.Image4 & "")
			cm.Parameters.AddWithValue("@Notes", udtProject.Notes & "")
			cm.Parameters.AddWithValue("@Embellishment", udtProject.Embellishment & "")
			cm.Parameters.AddWithValue("@Description", udtProject.Description & "")
			cm.Parameters.AddWithValue("@Type", udtProject.Type & "")
			cm.Parameters.AddWithValue("@Upgraded", CStr(udtProject.Upgraded))
			' The name is used only in the WHERE clause, so this method cannot rename a project.
			cm.Parameters.AddWithValue("@Name", udtProject.Name & "")
			cm.ExecuteNonQuery()

		Catch sql As SqlServerCe.SqlCeException

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, sql)

		Finally

			cn.Close()

		End Try

		' Runs even when the update threw a SqlCeException, so the tree always reflects what is
		' actually stored.
		Call LoadProjectsListBox()

	End Sub
	''' <summary>
	''' Copies the first Projects row matching udtProject.Name into udtProject. A null column leaves
	''' the field holding whatever value it had before, so values can carry over from a project
	''' loaded earlier.
	''' </summary>
	Friend Sub LoadProjectRecord()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer = 0

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable

		Try

			sSQL = "SELECT * FROM Projects WHERE Name = @Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.SelectCommand.Parameters.AddWithValue("@Name", udtProject.Name & "")
			adp.Fill(dt)

			If dt.Rows.Count = 0 Then
				' With no match, udtProject is left exactly as it was.
				Exit Sub
			End If

			dRow = dt.Rows(0)

			If Not DBNull.Value.Equals(dRow("Start")) Then udtProject.Start = CStr(dRow("Start"))
			' Finish is the only text column that is trimmed on load.
			If Not DBNull.Value.Equals(dRow("Finish")) Then udtProject.Finish = Trim(CStr(dRow("Finish")))
			If Not DBNull.Value.Equals(dRow("Pattern")) Then udtProject.Pattern = CStr(dRow("Pattern"))
			If Not DBNull.Value.Equals(dRow("ProjectSize")) Then udtProject.ProjectSize = CStr(dRow("ProjectSize"))
			If Not DBNull.Value.Equals(dRow("Fabric1")) Then udtProject.Fabric1 = CStr(dRow("Fabric1"))
			If Not DBNull.Value.Equals(dRow("Fabric2")) Then udtProject.Fabric2 = CStr(dRow("Fabric2"))
			If Not DBNull.Value.Equals(dRow("Color")) Then udtProject.Color = CStr(dRow("Color"))
			If Not DBNull.Value.Equals(dRow("Inspiration")) Then udtProject.Inspiration = CStr(dRow("Inspiration"))
			If Not DBNull.Value.Equals(dRow("Cost")) Then udtProject.Cost = CStr(dRow("Cost"))
			If Not DBNull.Value.Equals(dRow("Image1")) Then udtProject.Image1 = CStr(dRow("Image1"))
			If Not DBNull.Value.Equals(dRow("Image2")) Then udtProject.Image2 = CStr(dRow("Image2"))
			If Not DBNull.Value.Equals(dRow("Image3")) Then udtProject.Image3 = CStr(dRow("Image3"))
			If Not DBNull.Value.Equals(dRow("Image4")) Then udtProject.Image4 = CStr(dRow("Image4"))
			' Active is converted with CBool, which accepts the "True"/"False" text that
			' UpdateProjectRecord stores.
			If Not DBNull.Value.Equals(dRow("Active")) Then udtProject.Active = CBool(dRow("Active"))
			If Not DBNull.Value.Equals(dRow("Notes")) Then udtProject.Notes = CStr(dRow("Notes"))
			If Not DBNull.Value.Equals(dRow("Embellishment")) Then udtProject.Embellishment = CStr(dRow("Embellishment"))
			If Not DBNull.Value.Equals(dRow("Description")) Then udtProject.Description = CStr(dRow("Description"))
			If Not DBNull.Value.Equals(dRow("Type")) Then udtProject.Type = CStr(dRow("Type"))

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try
	End Sub
	''' <summary>
	''' Deletes every Projects row with udtProject.Name and rebuilds the tree. Because the rebuild
	''' sits inside the Try, a failed delete skips it.
	''' </summary>
	Friend Sub DeleteProjectRecord()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String = ""
		Dim cm As SqlServerCe.SqlCeCommand

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		cm = New SqlServerCe.SqlCeCommand

		Try

			cm.Connection = cn

			cn.Open()

			sSQL = "DELETE FROM Projects WHERE Name = @Name"
			cm.CommandText = sSQL
			cm.Parameters.AddWithValue("@Name", udtProject.Name & "")
			cm.ExecuteNonQuery()
			Call LoadProjectsListBox()

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			cn.Close()

		End Try

	End Sub
	''' <summary>
	''' Fills cboShowType with "All" followed by every ProjectTypes name. cboType is refilled only
	''' when giWelcomeFlag is 6.
	''' </summary>
	Friend Sub LoadProjectTypesCombo()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable
		x = 0

		Try

			sSQL = "SELECT * FROM ProjectTypes ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			'-- this should only occur when the modBuildPrevObviLinDatabase routine runs
			'-- to load the cboTypes combo box...
			If giWelcomeFlag = 6 Then
				cboType.Properties.Items.Clear()
				For Each o As Object In dt.Rows
					dRow = dt.Rows(x)
					cboType.Properties.Items.Add(CStr(dRow("Name")))
					x = x + 1
				Next
			End If

			x = 0
			' "All" at the top is the ShowType value that LoadProjectsListBox treats as no type
			' filter.
			cboShowType.Properties.Items.Clear()
			'-- this MUST be first!
			cboShowType.Properties.Items.Add("All")
			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				cboShowType.Properties.Items.Add(CStr(dRow("Name")))
				x = x + 1
			Next

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Loads ProjectTypes names into the shared gsGridItems array and sets giGridItemsCount. The
	''' fabric and pattern grid loaders overwrite the same two globals, so whichever ran last
	''' decides their contents.
	''' </summary>
	Friend Sub LoadGridProjectTypesCombo()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable
		x = 0

		Try

			sSQL = "SELECT * FROM ProjectTypes ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			giGridItemsCount = dt.Rows.Count
			' ReDim takes an upper bound, so 3 types give indices 0 to 3. Slots 0 to 2 are filled
			' and slot 3 stays Nothing; readers should use giGridItemsCount rather than the array
			' length.
			ReDim gsGridItems(giGridItemsCount)

			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				gsGridItems(x) = CStr(dRow("Name"))
				x = x + 1
			Next


		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Fills both fabric combos with the same Fabrics names, in name order.
	''' </summary>
	Friend Sub LoadProjectFabricsCombo()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable
		x = 0

		Try

			sSQL = "SELECT * FROM Fabrics ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			cboFabric1.Properties.Items.Clear()
			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				cboFabric1.Properties.Items.Add(CStr(dRow("Name")))
				x = x + 1
			Next
			' x goes back to 0 so the second pass reads the rows from the start again.
			x = 0
			cboFabric2.Properties.Items.Clear()
			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				cboFabric2.Properties.Items.Add(CStr(dRow("Name")))
				x = x + 1
			Next

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Same pattern as LoadGridProjectTypesCombo, but reads Fabrics into gsGridItems and
	''' giGridItemsCount. With 5 fabrics, the count is 5 and the array runs 0 to 5.
	''' </summary>
	Friend Sub LoadGridProjectFabricsCombo()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable
		x = 0

		Try

			sSQL = "SELECT * FROM Fabrics ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			giGridItemsCount = dt.Rows.Count
			ReDim gsGridItems(giGridItemsCount)

			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				gsGridItems(x) = CStr(dRow("Name"))
				x = x + 1
			Next

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Clears cboPattern and refills it with every Patterns name in name order.
	''' </summary>
	Friend Sub LoadProjectPatternsCombo()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable
		x = 0

		Try

			sSQL = "SELECT * FROM Patterns ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			cboPattern.Properties.Items.Clear()
			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				cboPattern.Properties.Items.Add(CStr(dRow("Name")))
				x = x + 1
			Next

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Reads Patterns names into the shared gsGridItems array and sets giGridItemsCount, replacing
	''' whatever list the array held before.
	''' </summary>
	Friend Sub LoadGridProjectPatternsCombo()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow
		Dim x As Integer

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable
		x = 0

		Try

			sSQL = "SELECT * FROM Patterns ORDER BY Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			giGridItemsCount = dt.Rows.Count
			ReDim gsGridItems(giGridItemsCount)

			For Each o As Object In dt.Rows
				dRow = dt.Rows(x)
				gsGridItems(x) = CStr(dRow("Name"))
				x = x + 1
			Next


		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub
	''' <summary>
	''' Returns True when ProjectTypes holds a row named udtProject.Type. It returns False when none
	''' exists or the query throws.
	''' </summary>
	Friend Function CheckForProjectTypeRecord() As Boolean

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable

		CheckForProjectTypeRecord = False

		Try

			sSQL = "SELECT * FROM ProjectTypes WHERE Name = @Name"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.SelectCommand.Parameters.AddWithValue("@Name", udtProject.Type & "")
			adp.Fill(dt)

			If dt.Rows.Count = 0 Then
				Return False
			End If

			CheckForProjectTypeRecord = True

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Function
	''' <summary>
	''' Inserts udtProject.Type as a new ProjectTypes row and then reloads the type combos. The
	''' reload runs even after a caught SqlCeException.
	''' </summary>
	Friend Sub SaveProjectTypeRecord()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim cm As SqlServerCe.SqlCeCommand
		Dim sSQL As String = Nothing

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		cm = New SqlServerCe.SqlCeCommand

		Try

			cm.Connection = cn

			cn.Open()

			sSQL = "INSERT INTO ProjectTypes(Name) VALUES (@Name)"
			cm.CommandText = sSQL
			cm.Parameters.AddWithValue("@Name", udtProject.Type & "")
			cm.ExecuteNonQuery()

		Catch sql As SqlServerCe.SqlCeException

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, sql)

		Finally

			cn.Close()

		End Try

		Call LoadProjectTypesCombo()

	End Sub
	''' <summary>
	''' Deletes the ProjectTypes rows named udtProject.Type and reloads the type combos. Projects
	''' rows that still carry that type are not touched here.
	''' </summary>
	Friend Sub DeleteProjectTypeRecord()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String = ""
		Dim cm As SqlServerCe.SqlCeCommand

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		cm = New SqlServerCe.SqlCeCommand

		Try

			cm.Connection = cn

			cn.Open()

			sSQL = "DELETE FROM ProjectTypes WHERE Name = @Name"
			cm.CommandText = sSQL
			cm.Parameters.AddWithValue("@Name", udtProject.Type & "")
			cm.ExecuteNonQuery()
			Call LoadProjectTypesCombo()

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			cn.Close()

		End Try

	End Sub
	''' <summary>
	''' Writes every udtProjectSettings field into the ProjectsPrintSettings row with ID 0, the same
	''' row LoadProjectSettings reads. Each value is placed in the SQL text as its string form
	''' between single quotes.
	''' </summary>
	Friend Sub UpdateProjectSettings()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim cm As SqlServerCe.SqlCeCommand
		Dim sSQL As String = Nothing

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		cm = New SqlServerCe.SqlCeCommand

		Try

			cm.Connection = cn

			cn.Open()

			sSQL = "UPDATE ProjectsPrintSettings SET Start = '" & udtProjectSettings.Start & "' " &
	 ",Finish = '" & udtProjectSettings.Finish & "' " &
	 ",Pattern = '" & udtProjectSettings.Pattern & "' " &
	 ",ProjectSize = '" & udtProjectSettings.ProjectSize & "' " &
	 ",Fabric1 = '" & udtProjectSettings.Fabric1 & "' " &
	 ",Fabric2 = '" & udtProjectSettings.Fabric2 & "' " &
	 ",Color = '" & udtProjectSettings.Color & "' " &
	 ",Inspiration = '" & udtProjectSettings.Inspiration & "' " &
	 ",Cost = '" & udtProjectSettings.Cost & "' " &
	 ",Image1 = '" & udtProjectSettings.Image1 & "' " &
	 ",Image2 = '" & udtProjectSettings.Image2 & "' " &
	 ",Image3 = '" & udtProjectSettings.Image3 & "' " &
	 ",Image4 = '" & udtProjectSettings.Image4 & "' " &
	 ",Notes = '" & udtProjectSettings.Notes & "' " &
	 ",Active = '" & udtProjectSettings.Active & "' " &
	 ",Embellishment = '" & udtProjectSettings.Embellishment & "' " &
	 ",Description = '" & udtProjectSettings.Description & "' " &
	 ",Type = '" & udtProjectSettings.Type & "'" &
  "WHERE ID = 0"
			' If no row with ID 0 exists, nothing is written and no error is raised.
			cm.CommandText = sSQL
			cm.ExecuteNonQuery()

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			cn.Close()

		End Try

	End Sub
	''' <summary>
	''' Reads the ProjectsPrintSettings row with ID 0 into udtProjectSettings, converting each
	''' column with CBool. If the row is missing or a column is null, the current value of that
	''' field stays as it is.
	''' </summary>
	Friend Sub LoadProjectSettings()

		Dim cn As SqlServerCe.SqlCeConnection
		Dim sSQL As String
		Dim adp As SqlServerCe.SqlCeDataAdapter
		Dim dt As DataTable
		Dim dRow As DataRow

		cn = New SqlServerCe.SqlCeConnection(gsMaterialsData)
		sSQL = ""
		dt = New DataTable

		Try

			sSQL = "SELECT * FROM ProjectsPrintSettings WHERE ID = 0"
			adp = New SqlServerCe.SqlCeDataAdapter(sSQL, cn)
			adp.Fill(dt)

			If dt.Rows.Count = 0 Then
				Exit Sub
			End If

			dRow = dt.Rows(0)

			' CBool accepts the "True"/"False" text written by UpdateProjectSettings. It also
			' accepts numbers, where any nonzero value gives True; other text throws and lands in
			' the Catch below.
			If Not DBNull.Value.Equals(dRow("Start")) Then udtProjectSettings.Start = CBool(dRow("Start"))
			If Not DBNull.Value.Equals(dRow("Finish")) Then udtProjectSettings.Finish = CBool(dRow("Finish"))
			If Not DBNull.Value.Equals(dRow("Pattern")) Then udtProjectSettings.Pattern = CBool(dRow("Pattern"))
			If Not DBNull.Value.Equals(dRow("ProjectSize")) Then udtProjectSettings.ProjectSize = CBool(dRow("ProjectSize"))
			If Not DBNull.Value.Equals(dRow("Fabric1")) Then udtProjectSettings.Fabric1 = CBool(dRow("Fabric1"))
			If Not DBNull.Value.Equals(dRow("Fabric2")) Then udtProjectSettings.Fabric2 = CBool(dRow("Fabric2"))
			If Not DBNull.Value.Equals(dRow("Color")) Then udtProjectSettings.Color = CBool(dRow("Color"))
			If Not DBNull.Value.Equals(dRow("Inspiration")) Then udtProjectSettings.Inspiration = CBool(dRow("Inspiration"))
			If Not DBNull.Value.Equals(dRow("Cost")) Then udtProjectSettings.Cost = CBool(dRow("Cost"))
			If Not DBNull.Value.Equals(dRow("Image1")) Then udtProjectSettings.Image1 = CBool(dRow("Image1"))
			If Not DBNull.Value.Equals(dRow("Image2")) Then udtProjectSettings.Image2 = CBool(dRow("Image2"))
			If Not DBNull.Value.Equals(dRow("Image3")) Then udtProjectSettings.Image3 = CBool(dRow("Image3"))
			If Not DBNull.Value.Equals(dRow("Image4")) Then udtProjectSettings.Image4 = CBool(dRow("Image4"))
			If Not DBNull.Value.Equals(dRow("Active")) Then udtProjectSettings.Active = CBool(dRow("Active"))
			If Not DBNull.Value.Equals(dRow("Notes")) Then udtProjectSettings.Notes = CBool(dRow("Notes"))
			If Not DBNull.Value.Equals(dRow("Embellishment")) Then udtProjectSettings.Embellishment = CBool(dRow("Embellishment"))
			If Not DBNull.Value.Equals(dRow("Description")) Then udtProjectSettings.Description = CBool(dRow("Description"))
			If Not DBNull.Value.Equals(dRow("Type")) Then udtProjectSettings.Type = CBool(dRow("Type"))

		Catch ex As Exception

			Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)

		Finally

			dt.Dispose()

		End Try

	End Sub

End Module
