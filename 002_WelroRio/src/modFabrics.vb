' Keeps the fabric catalogue and its construction-type and color-family lookup lists in the SQL
' Server Compact file named by gsMaterialsData, moving data between those tables, the shared
' udtFabric and udtFabricSettings records, and the tree and combo controls. Each lookup is keyed
' on a Name taken from a shared record, and each parameter passes through SqlValue, which turns
' the value into text and a Nothing into an empty string. Writes are followed by a reload:
' SaveFabricRecord inserts only the name and then calls UpdateFabricRecord, which writes the other
' columns and rebuilds the tree. Errors go to GeneralError with the method name rather than being
' rethrown.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars

Module modFabrics

  ''' <summary>
  ''' Reused by SetMaterialsTree for each child node it adds. Each child is configured right after
  ''' Add, so only the latest child is held.
  ''' </summary>
  Private Nodx As TreeNode
  ''' <summary>
  ''' Holds the last top-level node that SetMaterialsTree added. LoadFabricListBox scrolls it into
  ''' view after the loop. Being module-level, it keeps its value between calls.
  ''' </summary>
  Private RootNode As TreeNode
  '
  Private Function SqlValue(ByVal value As Object) As String

    'text of a value as it is stored in the data file
    Return CStr(value) & ""

  End Function
  '
  Friend Sub LoadFabricListBox()

    ' The connection is never opened here; the data adapter opens a closed connection for Fill and
    ' closes it again afterwards.
    Dim cn As New SqlCeConnection(gsMaterialsData)

    Dim msg As String = ""
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0
    Dim da As SqlCeDataAdapter
    Dim rows As Integer

    Try

      ' The ORDER BY sets the order in which SetMaterialsTree appends root nodes, so the tree
      ' lists fabrics alphabetically unless the control re-sorts them.
      msg = "SELECT * FROM Fabrics ORDER BY Name"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)

      'get number of records
      rows = table.Rows.Count

      'clear the list box
      tvMaterials.Nodes.Clear()

      'scan list box data file
      For Each x In table.Rows
        ' The row is fetched by a running index kept in step with the loop, not from the loop
        ' variable. Example of the filters below: with ShowConstruction "Knit" and a null
        ' Construction, AndAlso stops at the null test and the row is skipped; with
        ' ShowConstruction "All" the same row passes.
        row = table.Rows(index)
        'determine whether to show inactive records
        If Not IsDBNull(row!Active) Then
          ' A row with a null Active is never listed, and inactive fabrics appear only when
          ' ShowView is "Show All". In the two tests below, AndAlso binds tighter than Or, so a row
          ' passes when its value matches the selection or the selection is "All".
          If (CBool(row!Active) Or udtShow.ShowView = "Show All") Then
            '
            'determine whether to filter list by construction
            If (Not IsDBNull(row!Construction)) AndAlso CStr(row!Construction) = udtShow.ShowConstruction _
                Or udtShow.ShowConstruction = "All" Then
              '
              'determine whether to filter list by color family
              If (Not IsDBNull(row!ColorFamily)) AndAlso CStr(row!ColorFamily) = udtShow.ShowColorFamily _
                  Or udtShow.ShowColorFamily = "All" Then
                '
                Call SetMaterialsTree(row!Name, row!Active, row!Construction.ToString(),
                                      row!Width.ToString(), row!ColorFamily.ToString())
              End If
            End If
          End If
        End If
        ' This must advance for every row, including rows the filters reject; otherwise index and
        ' the loop would drift apart and the wrong rows would be read.
        index = index + 1
      Next x
      '
      'set default node as the first record (0)
      If rows > 0 Then
        'determine text of TreeView Expand Parameter
        '   Note: first node reflects the TreeView Expand parameter
        Select Case udtShow.TreeExpand
          ' TreeExpand 0 collapses every branch and 1 expands them. Any other value leaves the
          ' nodes in the state they were created in.
          Case 0
            tvMaterials.CollapseAll()
          Case 1
            tvMaterials.ExpandAll()
        End Select
        '
        'make sure first record in tree is selected
        If Not RootNode Is Nothing Then RootNode.EnsureVisible()
        ' The rows counter counts all fetched rows, not shown ones, so this extra check covers the
        ' case where every row was filtered out and the tree is empty.
        If tvMaterials.Nodes.Count > 0 Then tvMaterials.SelectedNode = tvMaterials.Nodes(0)
      End If

    Catch ex As Exception
      ' GetCurrentMethod.Name yields "LoadFabricListBox". It is handed to GeneralError, so the
      ' failure is reported but the tree may stay partly built.
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Private Sub SetMaterialsTree(ByVal sName As String, ByVal bActive As Boolean,
                               ByVal sConstruction As String, ByVal sWidth As String, ByVal sColorFamily As String)

    'create root node
    RootNode = tvMaterials.Nodes.Add(sName.ToUpper)
    ' The upper-case name goes into both the text and the Tag. Each child below gets the same Tag,
    ' so any node in a fabric's branch yields one key.
    RootNode.Tag = sName.ToUpper
    '
    'determine root status
    Select Case bActive
      ' Image 0 marks an inactive fabric and image 1 an active one. The same index is used for the
      ' selected state, so the icon does not change on selection.
      Case False
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
      Case True
        RootNode.ImageIndex = 1
        RootNode.SelectedImageIndex = 1
    End Select
    '
    'add child nodes
    'add Construction node
    Nodx = RootNode.Nodes.Add("Construction: " & sConstruction)
    ' Construction and Width children are always added, even when the column was null.
    ' DBNull.ToString() gives an empty string, so the text becomes "Construction: " with nothing
    ' after it.
    Nodx.ImageIndex = 2
    Nodx.SelectedImageIndex = 2
    Nodx.Tag = sName.ToUpper
    'add Width node
    Nodx = RootNode.Nodes.Add("Width: " & sWidth)
    Nodx.ImageIndex = 3
    Nodx.SelectedImageIndex = 3
    Nodx.Tag = sName.ToUpper
    'add Color Family node
    If sColorFamily <> "" Then
      ' Only the color family child is optional. A fabric with a null or empty ColorFamily gets
      ' two children instead of three.
      Nodx = RootNode.Nodes.Add("Color Family: " & sColorFamily)
      Nodx.ImageIndex = 4
      Nodx.SelectedImageIndex = 4
      Nodx.Tag = sName.ToUpper
    End If

  End Sub
  '
  Friend Function CheckForFabricRecord() As Boolean

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As SqlCeCommand
    Dim da As SqlCeDataAdapter
    Dim msg As String = ""
    Dim table As New DataTable

    ' False is set before the query, so both "not found" and any caught error return False.
    CheckForFabricRecord = False

    Try

      msg = "SELECT * FROM Fabrics WHERE Name = @Name"
      da = New SqlCeDataAdapter(msg, cn)
      da.SelectCommand.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Name))
      ' The lookup uses udtFabric.Name as it stands, so the caller must set that field before
      ' calling.
      da.Fill(table)
      'return false if name is not already stored in the data file
      If table.Rows.Count = 0 Then Exit Function
      ' Reached only when at least one row has the name; more than one matching row still returns
      ' True.
      CheckForFabricRecord = True

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Function
  '
  Friend Function GetFabricRecordCount() As Integer

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As SqlCeCommand
    Dim da As SqlCeDataAdapter
    Dim msg As String = ""
    Dim table As New DataTable

    ' Zero is returned when the query fails, which cannot be told apart from an empty table.
    GetFabricRecordCount = 0

    Try

      'return number of records stored to the data file
      msg = "SELECT * FROM Fabrics"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)
      ' Every row is loaded just to count it, so the result includes inactive fabrics and ones the
      ' tree filters hide.
      GetFabricRecordCount = table.Rows.Count

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Function
  '
  Friend Sub SaveFabricRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As New SqlCeCommand
    Dim msg As String = Nothing

    Try

      cm.Connection = cn
      cn.Open()

      ' Only the Name column is filled here. UpdateFabricRecord, called after the Finally block,
      ' writes every other column for the same name.
      msg = "INSERT INTO Fabrics(Name) VALUES (@Name)"
      cm.CommandText = msg
      cm.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Name))
      cm.ExecuteNonQuery()

    Catch ex As SqlCeException
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      ' The connection is closed before UpdateFabricRecord opens its own. The update runs even if
      ' this insert failed and was reported.
      cn.Close()
    End Try

    'update all fabric data
    Call UpdateFabricRecord()

  End Sub
  '
  Friend Sub UpdateFabricRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As New SqlCeCommand
    Dim msg As String = Nothing

    Try

      cm.Connection = cn
      cn.Open()

      ' Every listed column is overwritten from udtFabric, matched by Name. Name itself is not in
      ' the SET list. If no row matches, ExecuteNonQuery affects no rows and raises no error.
      msg = "UPDATE Fabrics SET " &
          "Active = @Active, " &
          "Storage = @Storage, " &
          "Construction = @Construction, " &
          "LayoutType = @LayoutType, " &
          "Direction = @Direction, " &
          "Width = @Width, " &
          "Weight = @Weight, " &
          "TopSelvage = @TopSelvage, " &
          "BottomSelvage = @BottomSelvage, " &
          "HorzStretch = @HorzStretch, " &
          "VertStretch = @VertStretch, " &
          "Description = @Description, " &
          "Colors = @Colors, " &
          "Fiber = @Fiber, " &
          "Care = @Care, " &
          "Source = @Source, " &
          "QtyLeft = @QtyLeft, " &
          "Price = @Price, " &
          "Quantity = @Quantity, " &
          "QtyUnits = @QtyUnits, " &
          "Date = @Date, " &
          "ColorName = @ColorName, " &
          "ColorFamily = @ColorFamily, " &
          "Image1 = @Image1, " &
          "Image2 = @Image2, " &
          "Upgraded = @Upgraded " &
              "WHERE Name = @Name"
      cm.CommandText = msg
      ' Several parameters map to fields with other names: LayoutType takes SpreadType,
      ' HorzStretch and VertStretch take HStretch and VStretch, Fiber takes Fibers, QtyUnits takes
      ' Units and Date takes DatePurchased. Each value is sent as text through SqlValue.
      With cm.Parameters
        .AddWithValue("@Active", SqlValue(udtFabric.Active))
        .AddWithValue("@Storage", SqlValue(udtFabric.Storage))
        .AddWithValue("@Construction", SqlValue(udtFabric.Construction))
        .AddWithValue("@LayoutType", SqlValue(udtFabric.SpreadType))
        .AddWithValue("@Direction", SqlValue(udtFabric.Direction))
        .AddWithValue("@Width", SqlValue(udtFabric.Width))
        .AddWithValue("@Weight", SqlValue(udtFabric.Weight))
        .AddWithValue("@TopSelvage", SqlValue(udtFabric.TopSelvage))
        .AddWithValue("@BottomSelvage", SqlValue(udtFabric.BottomSelvage))
        .AddWithValue("@HorzStretch", SqlValue(udtFabric.HStretch))
        .AddWithValue("@VertStretch", SqlValue(udtFabric.VStretch))
        .AddWithValue("@Description", SqlValue(udtFabric.Description))
        .AddWithValue("@Colors", SqlValue(udtFabric.Colors))
        .AddWithValue("@Fiber", SqlValue(udtFabric.Fibers))
        .AddWithValue("@Care", SqlValue(udtFabric.Care))
        .AddWithValue("@Source", SqlValue(udtFabric.Source))
        .AddWithValue("@QtyLeft", SqlValue(udtFabric.QuantityLeft))
        .AddWithValue("@Price", SqlValue(udtFabric.Price))
        .AddWithValue("@Quantity", SqlValue(udtFabric.Quantity))
        .AddWithValue("@QtyUnits", SqlValue(udtFabric.Units))
        .AddWithValue("@Date", SqlValue(udtFabric.DatePurchased))
        .AddWithValue("@ColorName", SqlValue(udtFabric.ColorName))
        .AddWithValue("@ColorFamily", SqlValue(udtFabric.ColorFamily))
        .AddWithValue("@Image1", SqlValue(udtFabric.Image1))
        .AddWithValue("@Image2", SqlValue(udtFabric.Image2))
        .AddWithValue("@Upgraded", SqlValue(udtFabric.Upgraded))
        .AddWithValue("@Name", SqlValue(udtFabric.Name))
      End With
      cm.ExecuteNonQuery()

    Catch ex As SqlCeException
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      ' After the connection is closed, LoadFabricListBox runs so the tree reflects the saved
      ' Active, Construction, Width and ColorFamily values. It runs whether or not the update
      ' succeeded.
      cn.Close()
    End Try

    'load fabrics list box
    Call LoadFabricListBox()

  End Sub
  '
  Friend Sub LoadFabricRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim da As SqlCeDataAdapter
    Dim msg As String = ""
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0

    Try

      msg = "SELECT * FROM Fabrics WHERE Name = @Name"
      da = New SqlCeDataAdapter(msg, cn)
      ' udtFabric.Name must already hold the fabric to load. It is both the lookup key and, on
      ' success, overwritten with the stored spelling.
      da.SelectCommand.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Name))
      da.Fill(table)

      ' With no matching row, udtFabric keeps all its previous values. The ColorFamily fallback
      ' after this block still runs in that case.
      If table.Rows.Count <> 0 Then
        '
        row = table.Rows(0)
        '
        If Not IsDBNull(row!Name) Then udtFabric.Name = row!Name
        ' Each field is copied only when the column is not null. A null column leaves that field
        ' holding whatever it held before, possibly from a fabric loaded earlier. Assignments
        ' convert the column value to the field's type.
        If Not IsDBNull(row!Active) Then udtFabric.Active = row!Active
        If Not IsDBNull(row!Storage) Then udtFabric.Storage = row!Storage
        If Not IsDBNull(row!ColorFamily) Then udtFabric.ColorFamily = row!ColorFamily
        If Not IsDBNull(row!Construction) Then udtFabric.Construction = row!Construction
        If Not IsDBNull(row!Direction) Then udtFabric.Direction = row!Direction
        If Not IsDBNull(row!LayoutType) Then udtFabric.SpreadType = row!LayoutType
        If Not IsDBNull(row!Width) Then udtFabric.Width = row!Width
        If Not IsDBNull(row!Weight) Then udtFabric.Weight = row!Weight
        If Not IsDBNull(row!TopSelvage) Then udtFabric.TopSelvage = row!TopSelvage
        If Not IsDBNull(row!BottomSelvage) Then udtFabric.BottomSelvage = row!BottomSelvage
        If Not IsDBNull(row!HorzStretch) Then udtFabric.HStretch = row!HorzStretch
        If Not IsDBNull(row!VertStretch) Then udtFabric.VStretch = row!VertStretch
        If Not IsDBNull(row!Fiber) Then udtFabric.Fibers = row!Fiber
        If Not IsDBNull(row!Description) Then udtFabric.Description = row!Description
        If Not IsDBNull(row!Colors) Then udtFabric.Colors = row!Colors
        If Not IsDBNull(row!Care) Then udtFabric.Care = row!Care
        If Not IsDBNull(row!Source) Then udtFabric.Source = row!Source
        If Not IsDBNull(row!Price) Then udtFabric.Price = row!Price
        If Not IsDBNull(row!Quantity) Then udtFabric.Quantity = row!Quantity
        If Not IsDBNull(row!QtyUnits) Then udtFabric.Units = row!QtyUnits
        If Not IsDBNull(row!Date) Then udtFabric.DatePurchased = row!Date
        If Not IsDBNull(row!QtyLeft) Then udtFabric.QuantityLeft = row!QtyLeft
        If Not IsDBNull(row!Image1) Then udtFabric.Image1 = row!Image1
        If Not IsDBNull(row!Image2) Then udtFabric.Image2 = row!Image2
        If Not IsDBNull(row!ColorName) Then udtFabric.ColorName = row!ColorName
        '
      End If

      'correct any project data errors
      '   this will happen when layout is called without selecting a project
      If udtFabric.ColorFamily = "" Then udtFabric.ColorFamily = "All"

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Friend Sub DeleteFabricRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim cm As New SqlCeCommand

    Try

      cm.Connection = cn
      cn.Open()

      ' Every row with this name is removed. Fabrics are keyed by Name alone, so duplicates would
      ' all go.
      msg = "DELETE FROM Fabrics" & " " &
          "WHERE Name = @Name"
      cm.CommandText = msg
      cm.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Name))
      ' The tree reload sits inside the Try, so a failed delete skips it and the tree keeps
      ' showing the old entry.
      cm.ExecuteNonQuery()

      'update the fabric list
      Call LoadFabricListBox()

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      cn.Close()
    End Try

  End Sub
  '
  Friend Sub LoadSpreadTypes()

    'the following combo is used in both spread mode and fabrics mode

    'fabrics mode property
    'Spread type combo
    With cboSpreadType
      ' Items are appended without clearing first. The combo's item order is the order of these
      ' calls.
      .Properties.Items.Add("Flat")
      .Properties.Items.Add("Folded")
      .Properties.Items.Add("Tube")
      .Properties.Items.Add("Faced")
    End With

  End Sub
  '
  Friend Sub LoadDirectionCombo()

    'the following combo is used in both spread mode and fabrics mode

    'fabrics mode property
    'Direction combo
    With cboDirection
      ' Three direction choices are appended in this order. Like the spread types, the list is not
      ' cleared beforehand.
      .Properties.Items.Add("Any Way")
      .Properties.Items.Add("One Way")
      .Properties.Items.Add("Two Way")
    End With

  End Sub
  '
  Friend Sub LoadConstructionTypesCombo()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0
    Dim da As SqlCeDataAdapter

    Try

      ' One query feeds two combos, so both list the same construction names in the same
      ' alphabetical order.
      msg = "SELECT * FROM ConstructionTypes ORDER BY Name"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)

      'the following combo is used in both spread mode and fabrics mode
      'fabrics mode property
      'don't clear list if loading from the Welcome Form
      If giWelcomeFlag = 0 Then
        'Construction Type combo
        cboConstruction.Properties.Items.Clear()
        'scan list items
        For Each x In table.Rows
          row = table.Rows(index)
          'add each item name to the list
          cboConstruction.Properties.Items.Add(CStr(row!Name))
          index += 1
        Next
      End If

      'the following combo is used in both spread mode and fabrics mode
      'save parameter list box
      'Construction Type combo
      cboShowConstruction.Properties.Items.Clear()
      ' "All" goes first because LoadFabricListBox treats that exact text as "no construction
      ' filter". The combo therefore holds one more item than the table has rows.
      cboShowConstruction.Properties.Items.Add("All")
      'scan list items
      index = 0
      For Each x In table.Rows
        row = table.Rows(index)
        'add each item name to the list
        cboShowConstruction.Properties.Items.Add(CStr(row!Name))
        index += 1
      Next

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Friend Sub LoadFabricsColorFamiliesCombo()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0
    Dim da As SqlCeDataAdapter

    Try

      ' Mirrors the construction loader but reads ColorFamilies. It fills cboColorFamily and the
      ' filter combo cboShowColorFamily.
      msg = "SELECT * FROM ColorFamilies ORDER BY Name"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)

      'the following combo is used in both spread mode and fabrics mode
      'fabrics mode property
      'don't clear list if loading from the Welcome Form
      If giWelcomeFlag = 0 Then
        'Color Family combo
        cboColorFamily.Properties.Items.Clear()
        'scan list items
        For Each x In table.Rows
          row = table.Rows(index)
          'add each item name to the list
          cboColorFamily.Properties.Items.Add(CStr(row!Name))
          index += 1
        Next
      End If

      'the following combo is used in both spread mode and fabrics mode
      'fabrics mode parameter list box
      'Color Family combo
      cboShowColorFamily.Properties.Items.Clear()
      ' As with constructions, the leading "All" is the value LoadFabricListBox compares against
      ' to show every color family.
      cboShowColorFamily.Properties.Items.Add("All")
      'scan list items
      index = 0
      For Each x In table.Rows
        row = table.Rows(index)
        'add each item name to the list
        cboShowColorFamily.Properties.Items.Add(CStr(row!Name))
        index += 1
      Next

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Friend Sub LoadGridColorFamiliesCombo()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0
    Dim da As SqlCeDataAdapter

    Try

      msg = "SELECT * FROM ColorFamilies ORDER BY Name"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)
      '
      'set grid items counter and array
      giGridItemsCount = table.Rows.Count
      ' ReDim without Preserve discards the old contents. It sets the upper bound, not the length:
      ' with 3 families the array gets slots 0 to 3, names fill 0 to 2, and slot 3 stays Nothing
      ' while giGridItemsCount is 3.
      ReDim gsGridItems(giGridItemsCount)
      '
      'scan list items
      For Each x In table.Rows
        row = table.Rows(index)
        'add each item name to the list
        gsGridItems(index) = row!Name
        index += 1
      Next

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Friend Sub LoadGridConstructionTypesCombo()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0
    Dim da As SqlCeDataAdapter

    Try

      ' Same as the color-family version but over ConstructionTypes, overwriting the same shared
      ' count and array.
      msg = "SELECT * FROM ConstructionTypes ORDER BY Name"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)

      'set grid items counter and array
      giGridItemsCount = table.Rows.Count
      ' Upper bound equals the row count, so one empty slot remains past the last name, as in the
      ' color-family loader.
      ReDim gsGridItems(giGridItemsCount)

      'scan list items
      For Each x In table.Rows
        row = table.Rows(index)
        'add each item name to the list
        gsGridItems(index) = row!Name
        index += 1
      Next

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Friend Function CheckForConstructionTypeRecord() As Boolean

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As SqlCeCommand
    Dim da As SqlCeDataAdapter
    Dim msg As String = ""
    Dim table As New DataTable

    CheckForConstructionTypeRecord = False

    Try

      msg = "SELECT * FROM ConstructionTypes WHERE Name = @Name"
      da = New SqlCeDataAdapter(msg, cn)
      ' Checks the construction name held in udtFabric.Construction, not a separate field. Errors
      ' and a missing name both return False.
      da.SelectCommand.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Construction))
      da.Fill(table)
      'return false if name is not already stored in the data file
      If table.Rows.Count = 0 Then Exit Function
      CheckForConstructionTypeRecord = True

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Function
  '
  Friend Sub SaveConstructionTypeRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As New SqlCeCommand
    Dim msg As String = Nothing

    Try

      cm.Connection = cn
      cn.Open()

      ' Only the name is inserted; ConstructionTypes rows are read back by Name alone.
      msg = "INSERT INTO ConstructionTypes(Name) VALUES (@Name)"
      cm.CommandText = msg
      cm.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Construction))
      cm.ExecuteNonQuery()

    Catch ex As SqlCeException
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      ' The combo reload after this Finally runs even when the insert failed. It is outside the
      ' Try, unlike in DeleteConstructionTypeRecord.
      cn.Close()
    End Try

    'update the list box
    Call LoadConstructionTypesCombo()

  End Sub
  '
  Friend Sub DeleteConstructionTypeRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim cm As New SqlCeCommand

    Try

      cm.Connection = cn
      cn.Open()

      ' Removes only the lookup entry. Fabric rows whose Construction holds this name are left
      ' unchanged.
      msg = "DELETE FROM ConstructionTypes" & " " &
          "WHERE Name = @Name"
      cm.CommandText = msg
      cm.Parameters.AddWithValue("@Name", SqlValue(udtFabric.Construction))
      cm.ExecuteNonQuery()

      'update the list box
      Call LoadConstructionTypesCombo()

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      cn.Close()
    End Try

  End Sub
  '
  Friend Sub UpdateFabricPrintSettings()

    'creates fabric print setting dimensional data record
    Dim cn As New SqlCeConnection(gsMaterialsData)
    ' Writes the single settings row with ID 0. If that row does not exist, nothing is written and
    ' no error is raised, since this method only updates.
    Dim cm As New SqlCeCommand
    Dim msg As String = Nothing

    Try

      cm.Connection = cn
      cn.Open()

      ' Unlike UpdateFabricRecord, this also rewrites Name, because the row is found by ID. It has
      ' no Upgraded column, and ColorName is filled from ColorPalette.
      msg = "UPDATE FabricPrintSettings SET " &
          "Name = @Name, " &
          "Active = @Active, " &
          "Storage = @Storage, " &
          "Construction = @Construction, " &
          "LayoutType = @LayoutType, " &
          "ColorFamily = @ColorFamily, " &
          "Direction = @Direction, " &
          "Width = @Width, " &
          "Weight = @Weight, " &
          "TopSelvage = @TopSelvage, " &
          "BottomSelvage = @BottomSelvage, " &
          "HorzStretch = @HorzStretch, " &
          "VertStretch = @VertStretch, " &
          "Description = @Description, " &
          "Colors = @Colors, " &
          "Fiber = @Fiber, " &
          "Care = @Care, " &
          "Source = @Source, " &
          "QtyLeft = @QtyLeft, " &
          "Price = @Price, " &
          "Quantity = @Quantity, " &
          "QtyUnits = @QtyUnits, " &
          "Date = @Date, " &
          "ColorName = @ColorName, " &
          "Image1 = @Image1, " &
          "Image2 = @Image2 " &
              "WHERE ID = 0"
      cm.CommandText = msg
      With cm.Parameters
        .AddWithValue("@Name", SqlValue(udtFabricSettings.Name))
        .AddWithValue("@Active", SqlValue(udtFabricSettings.Active))
        .AddWithValue("@Storage", SqlValue(udtFabricSettings.Storage))
        .AddWithValue("@Construction", SqlValue(udtFabricSettings.Construction))
        .AddWithValue("@LayoutType", SqlValue(udtFabricSettings.SpreadType))
        .AddWithValue("@ColorFamily", SqlValue(udtFabricSettings.ColorFamily))
        .AddWithValue("@Direction", SqlValue(udtFabricSettings.Direction))
        .AddWithValue("@Width", SqlValue(udtFabricSettings.Width))
        .AddWithValue("@Weight", SqlValue(udtFabricSettings.Weight))
        .AddWithValue("@TopSelvage", SqlValue(udtFabricSettings.TopSelvage))
        .AddWithValue("@BottomSelvage", SqlValue(udtFabricSettings.BottomSelvage))
        .AddWithValue("@HorzStretch", SqlValue(udtFabricSettings.HStretch))
        .AddWithValue("@VertStretch", SqlValue(udtFabricSettings.VStretch))
        .AddWithValue("@Description", SqlValue(udtFabricSettings.Description))
        .AddWithValue("@Colors", SqlValue(udtFabricSettings.Colors))
        .AddWithValue("@Fiber", SqlValue(udtFabricSettings.Fibers))
        .AddWithValue("@Care", SqlValue(udtFabricSettings.Care))
        .AddWithValue("@Source", SqlValue(udtFabricSettings.Source))
        .AddWithValue("@QtyLeft", SqlValue(udtFabricSettings.QuantityLeft))
        .AddWithValue("@Price", SqlValue(udtFabricSettings.Price))
        .AddWithValue("@Quantity", SqlValue(udtFabricSettings.Quantity))
        .AddWithValue("@QtyUnits", SqlValue(udtFabricSettings.Units))
        .AddWithValue("@Date", SqlValue(udtFabricSettings.DatePurchased))
        .AddWithValue("@ColorName", SqlValue(udtFabricSettings.ColorPalette))
        .AddWithValue("@Image1", SqlValue(udtFabricSettings.Image1))
        .AddWithValue("@Image2", SqlValue(udtFabricSettings.Image2))
      End With
      cm.ExecuteNonQuery()

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      cn.Close()
    End Try

  End Sub
  '
  Friend Sub LoadFabricPrintSettings()

    'loads fabric print settings dimensional data
    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim da As SqlCeDataAdapter
    Dim table As New DataTable
    Dim row As DataRow
    Dim index As Integer = 0

    Try

      ' Reads back the ID 0 row that UpdateFabricPrintSettings writes, field for field, with
      ' ColorName going into ColorPalette.
      msg = "SELECT * FROM FabricPrintSettings WHERE ID = 0"
      da = New SqlCeDataAdapter(msg, cn)
      da.Fill(table)

      ' No row leaves udtFabricSettings untouched. Unlike LoadFabricRecord, no "All" fallback is
      ' applied to ColorFamily here.
      If table.Rows.Count <> 0 Then
        '
        row = table.Rows(0)
        '
        If Not IsDBNull(row!Name) Then udtFabricSettings.Name = row!Name
        If Not IsDBNull(row!Active) Then udtFabricSettings.Active = row!Active
        If Not IsDBNull(row!Storage) Then udtFabricSettings.Storage = row!Storage
        If Not IsDBNull(row!ColorFamily) Then udtFabricSettings.ColorFamily = row!ColorFamily
        If Not IsDBNull(row!Construction) Then udtFabricSettings.Construction = row!Construction
        If Not IsDBNull(row!Direction) Then udtFabricSettings.Direction = row!Direction
        If Not IsDBNull(row!LayoutType) Then udtFabricSettings.SpreadType = row!LayoutType
        If Not IsDBNull(row!Width) Then udtFabricSettings.Width = row!Width
        If Not IsDBNull(row!Weight) Then udtFabricSettings.Weight = row!Weight
        If Not IsDBNull(row!TopSelvage) Then udtFabricSettings.TopSelvage = row!TopSelvage
        If Not IsDBNull(row!BottomSelvage) Then udtFabricSettings.BottomSelvage = row!BottomSelvage
        If Not IsDBNull(row!HorzStretch) Then udtFabricSettings.HStretch = row!HorzStretch
        If Not IsDBNull(row!VertStretch) Then udtFabricSettings.VStretch = row!VertStretch
        If Not IsDBNull(row!Fiber) Then udtFabricSettings.Fibers = row!Fiber
        If Not IsDBNull(row!Description) Then udtFabricSettings.Description = row!Description
        If Not IsDBNull(row!Colors) Then udtFabricSettings.Colors = row!Colors
        If Not IsDBNull(row!Care) Then udtFabricSettings.Care = row!Care
        If Not IsDBNull(row!Source) Then udtFabricSettings.Source = row!Source
        If Not IsDBNull(row!Price) Then udtFabricSettings.Price = row!Price
        If Not IsDBNull(row!Quantity) Then udtFabricSettings.Quantity = row!Quantity
        If Not IsDBNull(row!QtyUnits) Then udtFabricSettings.Units = row!QtyUnits
        If Not IsDBNull(row!Date) Then udtFabricSettings.DatePurchased = row!Date
        If Not IsDBNull(row!QtyLeft) Then udtFabricSettings.QuantityLeft = row!QtyLeft
        If Not IsDBNull(row!Image1) Then udtFabricSettings.Image1 = row!Image1
        If Not IsDBNull(row!Image2) Then udtFabricSettings.Image2 = row!Image2
        If Not IsDBNull(row!ColorName) Then udtFabricSettings.ColorPalette = row!ColorName
        '
      End If

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Sub
  '
  Friend Function CheckForFabricColorFamilyRecord() As Boolean

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As SqlCeCommand
    Dim da As SqlCeDataAdapter
    Dim msg As String = ""
    Dim table As New DataTable

    CheckForFabricColorFamilyRecord = False

    Try

      msg = "SELECT * FROM ColorFamilies WHERE Name = @Name"
      da = New SqlCeDataAdapter(msg, cn)
      ' The key is udtFabric.ColorFamily, so this must be set before the check, and before the
      ' matching save or delete.
      da.SelectCommand.Parameters.AddWithValue("@Name", SqlValue(udtFabric.ColorFamily))
      da.Fill(table)
      'return false if name is not already stored in the data file
      If table.Rows.Count = 0 Then Exit Function
      CheckForFabricColorFamilyRecord = True

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      table.Dispose()
    End Try

  End Function
  '
  Friend Sub SaveFabricColorFamilyRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim cm As New SqlCeCommand
    Dim msg As String = Nothing

    Try

      cm.Connection = cn
      cn.Open()

      ' After the Finally block, LoadFabricsColorFamiliesCombo rebuilds both color family combos,
      ' even if this insert failed.
      msg = "INSERT INTO ColorFamilies(Name) VALUES (@Name)"
      cm.CommandText = msg
      cm.Parameters.AddWithValue("@Name", SqlValue(udtFabric.ColorFamily))
      cm.ExecuteNonQuery()

    Catch ex As SqlCeException
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      cn.Close()
    End Try

    'update the list box
    Call LoadFabricsColorFamiliesCombo()

  End Sub
  '
  Friend Sub DeleteFabricColorFamilyRecord()

    Dim cn As New SqlCeConnection(gsMaterialsData)
    Dim msg As String = ""
    Dim cm As New SqlCeCommand

    Try

      cm.Connection = cn
      cn.Open()

      ' Only the lookup row goes; fabrics that still name this family keep it in their ColorFamily
      ' column.
      msg = "DELETE FROM ColorFamilies" & " " &
          "WHERE Name = @Name"
      cm.CommandText = msg
      cm.Parameters.AddWithValue("@Name", SqlValue(udtFabric.ColorFamily))
      ' The combo reload runs inside the Try, so it is skipped if the delete fails.
      cm.ExecuteNonQuery()

      'update the list box
      Call LoadFabricsColorFamiliesCombo()

    Catch ex As Exception
      Dim st As String = Reflection.MethodBase.GetCurrentMethod.Name
      Call GeneralError(st, ex)
    Finally
      cn.Close()
    End Try

  End Sub
  '
  Friend Sub LoadStretchCombos()

    'can always be called

    'fabrics mode property
    'Horizontal Stretch combo
    With cboHStretch
      ' Eleven steps from 0% to 100% by 10, so item index i reads as i times 10 percent; index 3
      ' is "30%". Both stretch combos get the same list.
      .Properties.Items.Add("0%")
      .Properties.Items.Add("10%")
      .Properties.Items.Add("20%")
      .Properties.Items.Add("30%")
      .Properties.Items.Add("40%")
      .Properties.Items.Add("50%")
      .Properties.Items.Add("60%")
      .Properties.Items.Add("70%")
      .Properties.Items.Add("80%")
      .Properties.Items.Add("90%")
      .Properties.Items.Add("100%")
    End With
    'Vertical Stretch combo
    With cboVStretch
      .Properties.Items.Add("0%")
      .Properties.Items.Add("10%")
      .Properties.Items.Add("20%")
      .Properties.Items.Add("30%")
      .Properties.Items.Add("40%")
      .Properties.Items.Add("50%")
      .Properties.Items.Add("60%")
      .Properties.Items.Add("70%")
      .Properties.Items.Add("80%")
      .Properties.Items.Add("90%")
      .Properties.Items.Add("100%")
    End With

  End Sub
  '
  Friend Sub LoadUnitsCombo()

    ' iUnits 0 loads the yard and foot family and 1 loads the metric family. Any other value adds
    ' nothing, leaving cboUnits as it was.
    Select Case udtGlobal.iUnits
      Case = 0
        'the following combo is used in both spread mode and fabrics mode
        'fabrics mode property
        'Dimensional units combo
        With cboUnits
          ' Both unit lists have 14 entries in parallel positions, with Pc, Doz and Grs at the
          ' same indexes 9 to 11. So index 0 is "Yds" in one system and "M" in the other.
          .Properties.Items.Add("Yds")
          .Properties.Items.Add("Ft")
          .Properties.Items.Add("Ins")
          .Properties.Items.Add("Sq Yds")
          .Properties.Items.Add("Sq Ft")
          .Properties.Items.Add("Sq Ins")
          .Properties.Items.Add("Cu Yds")
          .Properties.Items.Add("Cu Ft")
          .Properties.Items.Add("Cu Ins")
          .Properties.Items.Add("Pc")
          .Properties.Items.Add("Doz")
          .Properties.Items.Add("Grs")
          .Properties.Items.Add("Oz")
          .Properties.Items.Add("Lbs")
        End With
      Case = 1
        'the following combo is used in both spread mode and fabrics mode
        'fabrics mode property
        'Dimensional units combo
        With cboUnits
          .Properties.Items.Add("M")
          .Properties.Items.Add("Cm")
          .Properties.Items.Add("Mm")
          .Properties.Items.Add("Sq M")
          .Properties.Items.Add("Sq Cm")
          .Properties.Items.Add("Sq Mm")
          .Properties.Items.Add("Cu M")
          .Properties.Items.Add("Cu Cm")
          .Properties.Items.Add("Cu Mm")
          .Properties.Items.Add("Pc")
          .Properties.Items.Add("Doz")
          .Properties.Items.Add("Grs")
          .Properties.Items.Add("Grm")
          .Properties.Items.Add("Kg")
        End With
    End Select

  End Sub

End Module
