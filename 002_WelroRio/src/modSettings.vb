' Loads and saves a single Settings row (ID 0) in a SQL Server Compact database, moving its values
' to and from the shared structures udtGlobal, udtShow, udtImage and udtDisplay that other code
' reads. LoadSettings first sets defaults, then overwrites each field with its non-null column
' value, derives the unit factor and records the primary screen size. UpdateSettings first copies
' frmMain's state into udtGlobal, then writes the fields back with a parameterized UPDATE and
' copies a database file into the BackUp folder. Both routines use the connection string
' gsMaterialsData, and the structures hold only defaults until LoadSettings has run.
Imports System.Data.SqlServerCe
Imports System.Reflection

Module modSettings

#Region "VARIABLES"
#End Region

    ''' <summary>
    ''' Loads Settings Table
    ''' </summary>
    Friend Sub LoadSettings()

        ' Image transform options are reset on every load, and neither routine here reads or
        ' writes them in the Settings row.
        udtImage.Resize = True
        udtImage.Rotate = 0
        udtImage.FlipH = False
        udtImage.FlipV = False

        ' These defaults remain whenever the row is missing, a column is null, or reading stops
        ' early in the Catch.
        udtGlobal.WindowState = FormWindowState.Normal
        udtGlobal.SkinName = "Metropolis"
        ' An empty path or a bare "C:\" falls back to gsSystemPath. A non-null LastOpenPath column
        ' then replaces it below, so the fallback only survives when that column is null or the
        ' row is absent.
        If udtGlobal.LastOpenPath = "" Or udtGlobal.LastOpenPath = "C:\" Then
            udtGlobal.LastOpenPath = gsSystemPath
        End If
        If udtGlobal.LastSavePath = "" Or udtGlobal.LastSavePath = "C:\" Then
            udtGlobal.LastSavePath = gsSystemPath
        End If

        ' An upper bound of 10 gives 11 elements (0 to 10) in each array, and any earlier contents
        ' are discarded.
        ReDim udtColor.Color(10)
        ReDim udtColor.ColorCode(10)
        ReDim udtColor.ColorName(10)

        ' The connection is never opened here, because Fill opens a closed connection and closes
        ' it again itself.
        Dim lConnection As SqlCeConnection
        lConnection = New SqlCeConnection(gsMaterialsData)
        Dim lSQL As String = ""
        Dim lDataTable As New DataTable
        Dim lDataRow As DataRow
        Try
            lSQL = "SELECT * FROM Settings WHERE ID = 0"
            Dim lDataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(lSQL, lConnection)
            lDataAdapter.Fill(lDataTable)
            ' Only the first returned row is used. With no row, every field keeps its default or
            ' earlier value.
            If lDataTable.Rows.Count <> 0 Then
                lDataRow = lDataTable.Rows(0)

                ' Each column is copied only when it is not DBNull, so a null keeps the prior
                ' value. The assignments convert implicitly, so a value that cannot convert
                ' throws, jumps to the Catch and leaves the later columns unread.
                If Not IsDBNull(lDataRow.Item("Name")) Then udtGlobal.Name = lDataRow.Item("Name")
                If Not IsDBNull(lDataRow.Item("Email")) Then udtGlobal.Email = lDataRow.Item("Email")
                If Not IsDBNull(lDataRow.Item("Telephone")) Then udtGlobal.Telephone = lDataRow.Item("Telephone")

                If Not IsDBNull(lDataRow.Item("SessionCode")) Then udtGlobal.SessionCode = lDataRow.Item("SessionCode")
                If Not IsDBNull(lDataRow.Item("WindowState")) Then udtGlobal.WindowState = lDataRow.Item("WindowState")
                If Not IsDBNull(lDataRow.Item("LaunchInstance")) Then udtGlobal.LaunchInstance = lDataRow.Item("LaunchInstance")
                If Not IsDBNull(lDataRow.Item("LastSavePath")) Then udtGlobal.LastSavePath = lDataRow.Item("LastSavePath")
                If Not IsDBNull(lDataRow.Item("LastOpenPath")) Then udtGlobal.LastOpenPath = lDataRow.Item("LastOpenPath")
                If Not IsDBNull(lDataRow.Item("TreeExpand")) Then udtShow.TreeExpand = lDataRow.Item("TreeExpand")
                If Not IsDBNull(lDataRow.Item("ShowAllVendors")) Then udtShow.ShowAllVendors = lDataRow.Item("ShowAllVendors")
                If Not IsDBNull(lDataRow.Item("ShowView")) Then udtShow.ShowView = lDataRow.Item("ShowView")
                If Not IsDBNull(lDataRow.Item("Borders")) Then udtGlobal.Borders = lDataRow.Item("Borders")
                If Not IsDBNull(lDataRow.Item("Units")) Then udtGlobal.iUnits = lDataRow.Item("Units") '-- Yards = 0, Meters = 1
                If Not IsDBNull(lDataRow.Item("Skin")) Then udtGlobal.SkinName = lDataRow.Item("Skin")
                If Not IsDBNull(lDataRow.Item("Upgraded")) Then udtGlobal.Upgraded = CBool(lDataRow.Item("Upgraded"))
                If Not IsDBNull(lDataRow.Item("formMainX")) Then udtGlobal.formMainPt.X = lDataRow.Item("formMainX")
                If Not IsDBNull(lDataRow.Item("formMainY")) Then udtGlobal.formMainPt.Y = lDataRow.Item("formMainY")
                If Not IsDBNull(lDataRow.Item("formMainWidth")) Then udtGlobal.formMainSize.Width = lDataRow.Item("formMainWidth")
                If Not IsDBNull(lDataRow.Item("formMainHeight")) Then udtGlobal.formMainSize.Height = lDataRow.Item("formMainHeight")
                If Not IsDBNull(lDataRow.Item("formHelpX")) Then udtGlobal.formHelpPt.X = lDataRow.Item("formHelpX")
                If Not IsDBNull(lDataRow.Item("formHelpY")) Then udtGlobal.formHelpPt.Y = lDataRow.Item("formHelpY")
                If Not IsDBNull(lDataRow.Item("formHelpWidth")) Then udtGlobal.formHelpSize.Width = lDataRow.Item("formHelpWidth")
                If Not IsDBNull(lDataRow.Item("formHelpHeight")) Then udtGlobal.formHelpSize.Height = lDataRow.Item("formHelpHeight")
            End If

            ' This rebuilds each Size and Point from its own components, so the values stay the
            ' same.
            udtGlobal.formMainSize = New Size(udtGlobal.formMainSize.Width, udtGlobal.formMainSize.Height)
            udtGlobal.formMainPt = New Point(udtGlobal.formMainPt.X, udtGlobal.formMainPt.Y)
            udtGlobal.formHelpSize = New Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
            udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)

        Catch ex As Exception
            ' The error is reported under this method's name, and execution continues past the
            ' Try, so the unit factor and screen size are still set.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Only the table needs disposing, since Fill already closed the connection.
            lDataTable.Dispose()
        End Try

        ' Uses the Units value just read, or the one already held when the load fails. A value
        ' of 1 gives 2.5 with rounding 1, and any other value gives 1.0 with rounding 3.
        If udtGlobal.iUnits = PrintUnit.Metric Then
            udtGlobal.dUnits = 2.5
            udtGlobal.RoundUnits = 1
        Else
            udtGlobal.dUnits = 1.0
            udtGlobal.RoundUnits = 3
        End If

        ' The screen size is refreshed on every load, after the settings themselves.
        GetScreenResolution()

    End Sub

    ''' <summary>
    ''' Update the Settings file
    ''' </summary>
    Friend Sub UpdateSettings()

        Dim lConnection As SqlCeConnection
        lConnection = New SqlCeConnection(gsMaterialsData)
        Dim lCommand As SqlCeCommand = New SqlCeCommand
        Dim lSQL As String = Nothing

        ' The main form's current state is captured first, so the saved position and size match
        ' the moment of the call and not the values that were loaded.
        udtGlobal.WindowState = frmMain.WindowState
        udtGlobal.formMainSize.Width = frmMain.Width
        udtGlobal.formMainSize.Height = frmMain.Height
        udtGlobal.formMainPt.X = frmMain.Location.X
        udtGlobal.formMainPt.Y = frmMain.Location.Y

        Try
            lCommand.Connection = lConnection
            lConnection.Open()
            ' Every value goes through a named parameter, and only the ID literal 0 is
            ' concatenated. When no row has ID 0, ExecuteNonQuery changes nothing and no row is
            ' inserted.
            lSQL = "UPDATE Settings " _
                    & "SET Name = @Name" _
                    & ", Email = @Email" _
                    & ", Telephone = @Telephone" _
                    & ", LastUpdate = @LastUpdate" _
                    & ", SessionCode = @SessionCode" _
                    & ", LastSavePath = @LastSavePath" _
                    & ", LastOpenPath = @LastOpenPath" _
                    & ", Skin = @Skin" _
                    & ", LaunchInstance = @LaunchInstance" _
                    & ", Units = @Units" _
                    & ", ShowView = @ShowView" _
                    & ", TreeExpand = @TreeExpand" _
                    & ", ShowAllVendors = @ShowAllVendors" _
                    & ", Borders = @Borders" _
                    & ", formMainX = @formMainX" _
                    & ", formMainY = @formMainY" _
                    & ", formMainWidth = @formMainWidth" _
                    & ", formMainHeight = @formMainHeight" _
                    & ", formHelpX = @formHelpX" _
                    & ", formHelpY = @formHelpY" _
                    & ", formHelpWidth = @formHelpWidth" _
                    & ", formHelpHeight = @formHelpHeight" _
                    & ", WindowState = @WindowState" _
                    & " WHERE ID = " _
                    & CStr(0)
            lCommand.CommandText = lSQL
            ' Appending "" turns a Nothing string into an empty string, so each text parameter
            ' gets a String value.
            lCommand.Parameters.AddWithValue("@Name", udtGlobal.Name & "")
            lCommand.Parameters.AddWithValue("@Email", udtGlobal.Email & "")
            lCommand.Parameters.AddWithValue("@Telephone", udtGlobal.Telephone & "")
            lCommand.Parameters.AddWithValue("@LastUpdate", udtGlobal.LastUpdate & "")
            lCommand.Parameters.AddWithValue("@SessionCode", udtGlobal.SessionCode & "")
            lCommand.Parameters.AddWithValue("@LastSavePath", udtGlobal.LastSavePath & "")
            lCommand.Parameters.AddWithValue("@LastOpenPath", udtGlobal.LastOpenPath & "")
            lCommand.Parameters.AddWithValue("@Skin", udtGlobal.SkinName & "")
            ' These flag fields are bound as text through CStr, while Units and the position and
            ' size values keep their own numeric types.
            lCommand.Parameters.AddWithValue("@LaunchInstance", CStr(udtGlobal.LaunchInstance))
            lCommand.Parameters.AddWithValue("@Units", udtGlobal.iUnits)
            lCommand.Parameters.AddWithValue("@ShowView", udtShow.ShowView & "")
            lCommand.Parameters.AddWithValue("@TreeExpand", CStr(udtShow.TreeExpand))
            lCommand.Parameters.AddWithValue("@ShowAllVendors", CStr(udtShow.ShowAllVendors))
            lCommand.Parameters.AddWithValue("@Borders", CStr(udtGlobal.Borders))
            lCommand.Parameters.AddWithValue("@formMainX", udtGlobal.formMainPt.X)
            lCommand.Parameters.AddWithValue("@formMainY", udtGlobal.formMainPt.Y)
            lCommand.Parameters.AddWithValue("@formMainWidth", udtGlobal.formMainSize.Width)
            lCommand.Parameters.AddWithValue("@formMainHeight", udtGlobal.formMainSize.Height)
            lCommand.Parameters.AddWithValue("@formHelpX", udtGlobal.formHelpPt.X)
            lCommand.Parameters.AddWithValue("@formHelpY", udtGlobal.formHelpPt.Y)
            lCommand.Parameters.AddWithValue("@formHelpWidth", udtGlobal.formHelpSize.Width)
            lCommand.Parameters.AddWithValue("@formHelpHeight", udtGlobal.formHelpSize.Height)
            lCommand.Parameters.AddWithValue("@WindowState", udtGlobal.WindowState)
            lCommand.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            ' Errors are logged without a dialog. The Finally still closes the connection, and the
            ' backup copy below runs even when the update failed.
            GeneralErrorNoDialog(sProcName, ex)

        Finally
            lConnection.Close()
        End Try

        Dim sFile1 As String = ""
        Dim sFile2 As String = ""

        ' The backup overwrites any earlier copy and is skipped when the source file is absent. It
        ' sits outside the Try, so an exception from File.Copy reaches the caller.
        sFile1 = gsSystemPath & "\Databases\SNS.sdf"
        sFile2 = gsSystemPath & "\BackUp\SNS.sdf"
        If System.IO.File.Exists(sFile1) Then
            System.IO.File.Copy(sFile1, sFile2, True)
        End If

    End Sub

    ''' <summary>
    ''' Get Monitor/Screen Resolution
    ''' Use the following to reference any screen in user's environment
    ''' System.Windows.Forms.Screen.AllScreens() returns array of screens
    ''' </summary>
    Friend Sub GetScreenResolution()
        ' Only the primary screen's full bounds are recorded, including any area the taskbar
        ' covers.
        udtDisplay.Width = Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = Screen.PrimaryScreen.Bounds.Height

    End Sub

End Module
