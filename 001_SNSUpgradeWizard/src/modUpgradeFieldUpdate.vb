''' <summary>
''' Brings the SNS.sdf database up to the current schema. CheckForDBUpgrade first upgrades a file
''' stored in an older SQL Server CE format. Each Add step then reads a table through the shared
''' Conn and adds a missing column with ExecuteSQLStmt, and CreateColorFamiliesTable makes the
''' colour list. Finally the list is seeded and material rows with no colour family are set to
''' "All". The order in FieldUpdate matters, because seeding needs the table and
''' UpdateColorFamilyFields needs the ColorFamily columns. Every step catches and logs its own
''' errors, so the later steps still run.
''' </summary>
Module modUpgradeFieldUpdate

    ''' <summary>
    ''' Shared by the column checks, CreateColorFamiliesTable and ExecuteSQLStmt. Its connection
    ''' string is read from gsMaterialsData when the module is first used, and ExecuteSQLStmt sets
    ''' it again before each statement.
    ''' </summary>
    Dim Conn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
    ''' <summary>
    ''' Replaced by ExecuteSQLStmt for each statement it runs; the methods that declare a local cmd
    ''' do not touch this one.
    ''' </summary>
    Dim cmd As New SqlServerCe.SqlCeCommand
    ''' <summary>
    ''' Holds the ALTER TABLE text an Add step builds before passing it to ExecuteSQLStmt.
    ''' </summary>
    Dim sql As String = Nothing
    ''' <summary>
    ''' The colour being seeded by AddColorToColorFamilies; UpdateColorFamilyFields uses its own
    ''' local of the same name.
    ''' </summary>
    Dim sColorName As String = ""
    ''' <summary>
    ''' Every step runs on each call. A column is added only when it is missing, but
    ''' UpdateNewSettings and UpdateColorFamilyFields write again on every run, and re-seeding the
    ''' colour list skips names that already exist.
    ''' </summary>
    Friend Sub FieldUpdate()

        ''This procedure features code to update Database Fields added in upgrades

        Dim sFilename As String = gsSystemPath & "\Databases\SNS.sdf"

        ' Runs first so that a file in an older format is upgraded before any step below opens it.
        CheckForDBUpgrade(sFilename)

        ' Besides adding columns, this also writes the form positions and sizes to Settings
        ' through UpdateNewSettings.
        AddNewSettingsSettingsFields()
        CreateColorFamiliesTable()
        AddFabricsColorFamilyField()
        AddNotionsColorFamilyField()
        AddEmbroideryColorFamilyField()
        AddFabricsSettingsColorFamilyField()
        AddNotionsSettingsColorFamilyField()
        AddEmbroiderySettingsColorFamilyField()

        ' Needs the table from CreateColorFamiliesTable. On a rerun every name already exists, so
        ' each insert is skipped.
        AddColorToColorFamilies()

        ' These need the ColorFamily columns added above. Rows without a colour family are set to
        ' "All"; a value already chosen is kept.
        UpdateColorFamilyFields("Fabrics")
        UpdateColorFamilyFields("Notions")
        UpdateColorFamilyFields("Embroidery")

    End Sub

    Private Sub CreateColorFamiliesTable()
        Dim cmd As New SqlServerCe.SqlCeCommand
        Dim sSql As String = Nothing
        Dim sTable As String = "ColorFamilies"

        Try
            cmd.Connection = Conn
            ' Conn is opened here for the CREATE. ExecuteSQLStmt below closes and reopens it, and
            ' Finally closes it again.
            Conn.Open()
            cmd.CommandText = "CREATE TABLE [" & sTable & "]([NAME] [nvarchar] (1000) PRIMARY KEY)"
            cmd.ExecuteNonQuery()
            ' NAME is already the primary key; this adds a separate UNIQUE constraint on the same
            ' column.
            sSql = "ALTER TABLE ColorFamilies ADD CONSTRAINT constraint_name UNIQUE (NAME)"
            ExecuteSQLStmt(sSql)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Failures here, such as the table already existing on a later run, are logged without
            ' a dialog.
            GeneralErrorNoDialog(st, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    Private Sub AddFabricsColorFamilyField()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM Fabrics"
            Dim FabricsAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            ' Fill opens and closes Conn itself and builds the column list even when Fabrics has
            ' no rows, so the check below also works on an empty table.
            FabricsAdptr.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE Fabrics ADD ColorFamily NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Uses the dialog handler, so a failure is shown to the user as well as logged;
            ' FieldUpdate still goes on to the next step.
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub AddNotionsColorFamilyField()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM Notions"
            Dim NotionsAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            NotionsAdptr.Fill(dt)
            ' Same check as for Fabrics. The new column is nullable, so existing rows hold null
            ' until UpdateColorFamilyFields fills them.
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE Notions ADD ColorFamily NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub AddEmbroideryColorFamilyField()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM Embroidery"
            Dim EmbroideryAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            EmbroideryAdptr.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE Embroidery ADD ColorFamily NVARCHAR(100) NULL"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub AddFabricsSettingsColorFamilyField()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM FabricPrintSettings"
            Dim FabricsSettingsAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            FabricsSettingsAdptr.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                ' In the three print-settings tables ColorFamily is a BIT column, not the
                ' NVARCHAR(100) text used for Fabrics, Notions and Embroidery.
                sql = "ALTER TABLE FabricPrintSettings ADD ColorFamily BIT"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub AddNotionsSettingsColorFamilyField()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM NotionsPrintSettings"
            Dim NotionsSettingsAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            NotionsSettingsAdptr.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE NotionsPrintSettings ADD ColorFamily BIT"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub AddEmbroiderySettingsColorFamilyField()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM EmbroideryPrintSettings"
            Dim EmbroiderySettingsAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            EmbroiderySettingsAdptr.Fill(dt)
            If dt.Columns("ColorFamily") Is Nothing Then
                sql = "ALTER TABLE EmbroideryPrintSettings ADD ColorFamily BIT"
                ExecuteSQLStmt(sql)
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

    Private Sub AddNewSettingsSettingsFields()
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM Settings"
            Dim SettingsAdptr As New SqlServerCe.SqlCeDataAdapter(sSQL, Conn)
            ' All eight checks below use this one column list, read before any column is added.
            SettingsAdptr.Fill(dt)

            If dt.Columns("Upgraded") Is Nothing Then
                sql = "ALTER TABLE Settings ADD Upgraded BIT"
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formMainX") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainX INT NULL"
                ' Each default is stored in udtGlobal only when its column is new. On that run
                ' UpdateNewSettings writes 200 into formMainX; when the column already exists, the
                ' field keeps whatever udtGlobal holds.
                udtGlobal.formMainPt.X = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formMainY") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainY INT NULL"
                udtGlobal.formMainPt.Y = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formMainWidth") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainWidth INT NULL"
                ' Example: a first run that adds all eight columns ends with the main and help
                ' forms at (200, 200), sized 1200 by 800.
                udtGlobal.formMainSize.Width = 1200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formMainHeight") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formMainHeight INT NULL"
                udtGlobal.formMainSize.Height = 800
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formHelpX") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpX INT NULL"
                udtGlobal.formHelpPt.X = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formHelpY") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpY INT NULL"
                udtGlobal.formHelpPt.Y = 200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formHelpWidth") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpWidth INT NULL"
                udtGlobal.formHelpSize.Width = 1200
                ExecuteSQLStmt(sql)
            End If

            If dt.Columns("formHelpHeight") Is Nothing Then
                sql = "ALTER TABLE Settings ADD formHelpHeight INT NULL"
                udtGlobal.formHelpSize.Height = 800
                ExecuteSQLStmt(sql)
            End If

            ' Runs on every call, even when no column was added.
            UpdateNewSettings()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

    Private Sub UpdateNewSettings()
        ' Uses its own connection rather than the shared Conn.
        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing
        Try
            cmd.Connection = cnn
            cnn.Open()
            ' Only the Settings row with ID 0 is changed; if no such row exists, the UPDATE
            ' affects nothing and raises no error.
            sSQL = "UPDATE Settings SET formMainX = '" & udtGlobal.formMainPt.X & "', formMainY = " & udtGlobal.formMainPt.Y & ", formHelpX = " & udtGlobal.formHelpPt.X & ", formHelpY = " & udtGlobal.formHelpPt.Y & ", formMainWidth = " & udtGlobal.formMainSize.Width & ", formMainHeight = " & udtGlobal.formMainSize.Height & ", formHelpWidth = " & udtGlobal.formHelpSize.Width & ", formHelpHeight = " & udtGlobal.formHelpSize.Height & " WHERE ID = " & 0
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            cnn.Close()
        End Try
    End Sub

    Friend Sub CheckForDBUpgrade(ByVal sFilename As String)

        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim sTableName As String = ""
        Dim sColorFamily As String = ""

        Try
            sSQL = "SELECT * FROM Settings"
            Dim Adptr As New SqlServerCe.SqlCeDataAdapter(sSQL, cnn)
            ' This read is only a probe and its rows are discarded. Opening a file in an older
            ' format is what raises the error handled below.
            Adptr.Fill(dt)

        Catch ex As Exception
            ' For a file in an older format, SQL Server CE's error names SqlCeEngine.Upgrade, so
            ' that text selects the upgrade path; any other error is only logged.
            If InstrCount(ex.ToString, "SqlCeEngine.Upgrade") > 0 Then
                ' The file name only decides whether the upgrade runs; UpgradeDB opens the
                ' database through gsMaterialsData.
                If System.IO.File.Exists(sFilename) Then
                    UpgradeDB(sFilename)
                End If
            Else
                Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralErrorNoDialog(st, ex)
            End If
        Finally
            dt.Dispose()
        End Try

    End Sub

    Private Sub ExecuteSQLStmt(ByVal sql As String)
        ' ConnectionString can be set only while the connection is closed, so an open Conn is
        ' closed first.
        If Conn.State = ConnectionState.Open Then Conn.Close()
        Conn.ConnectionString = gsMaterialsData

        ' Open sits outside the Try, so a failure to open passes up to the calling step's handler.
        Conn.Open()
        'setup and execute the command.
        cmd = New SqlServerCe.SqlCeCommand(sql, Conn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As SqlServerCe.SqlCeException
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            Conn.Close()
        End Try
    End Sub

    Private Sub UpgradeDB(ByVal sFileName As String)
        Try
            ' The file is upgraded in place.
            Dim eng As New SqlServerCe.SqlCeEngine(gsMaterialsData)
            eng.Upgrade()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' A failure is logged without a dialog, and the column steps in FieldUpdate then run
            ' against the file as it is.
            GeneralErrorNoDialog(st, ex)
        End Try
    End Sub

    Private Sub AddColorToColorFamilies()
        Try
            ' Each call handles its own errors, so one failed insert does not stop the remaining
            ' colours. "All" is also the value SaveColorFamily writes as the default.
            sColorName = "All"
            AddComboColorFamilies(sColorName)
            sColorName = "Black"
            AddComboColorFamilies(sColorName)
            sColorName = "White"
            AddComboColorFamilies(sColorName)
            sColorName = "Gray"
            AddComboColorFamilies(sColorName)
            sColorName = "Blue"
            AddComboColorFamilies(sColorName)
            sColorName = "Red"
            AddComboColorFamilies(sColorName)
            sColorName = "Yellow"
            AddComboColorFamilies(sColorName)
            sColorName = "Green"
            AddComboColorFamilies(sColorName)
            sColorName = "Purple"
            AddComboColorFamilies(sColorName)
            sColorName = "Orange"
            AddComboColorFamilies(sColorName)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(st, ex)
        End Try
    End Sub

    Private Sub AddComboColorFamilies(ByVal sColorFamily As String)
        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing
        Dim dt As New DataTable
        Try
            cmd.Connection = cnn
            cnn.Open()

            sSQL = "INSERT INTO ColorFamilies(Name) VALUES (@Name)"
            ' The same @Name parameter serves both the COUNT query and the INSERT, since only
            ' CommandText changes between them.
            cmd.Parameters.AddWithValue("@Name", sColorFamily)
            cmd.CommandText = "SELECT COUNT(*) FROM ColorFamilies WHERE Name = @Name"
            ' Example: on a second run COUNT(*) for "Red" returns 1, so no insert runs and no
            ' primary-key error is raised.
            If CInt(cmd.ExecuteScalar()) = 0 Then
                cmd.CommandText = sSQL
                cmd.ExecuteNonQuery()
            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            cnn.Close()
        End Try
    End Sub

    Private Sub UpdateColorFamilyFields(ByVal sTableName As String)

        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable
        Dim dr As DataRow = Nothing
        Dim lRow As Integer = 0
        Dim sColorName As String = ""

        Try
            'Load the table whose name was passed in
            sSQL = "SELECT * FROM " & sTableName
            Dim Adptr As New SqlServerCe.SqlCeDataAdapter(sSQL, cnn)
            Adptr.Fill(dt)

            For Each row In dt.Rows
                dr = dt.Rows(lRow)

                ' When Name is null, the value from the previous row is passed on instead (empty
                ' for the first row).
                If Not DBNull.Value.Equals(dr("Name")) Then sColorName = dr("Name")

                ' One UPDATE runs per row, so rows that share a name cause repeated calls; after
                ' the first, no row with that name still has a null ColorFamily.
                SaveColorFamily(sTableName, sColorName)
                lRow += 1
            Next

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            cnn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets ColorFamily to "All" on every row whose Name matches and whose ColorFamily is null.
    ''' Several rows sharing a name are all updated by one call.
    ''' </summary>
    Private Sub SaveColorFamily(ByVal sTableName As String, ByVal sName As String)
        ' A new connection is opened for each call, which means one per row of the table being
        ' updated.
        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cmd.Connection = cnn
            cnn.Open()
            ' "All" is joined in as literal text; only the name is passed as a parameter.
            sSQL = "UPDATE " & sTableName & " SET ColorFamily = '" & "All" & "' WHERE Name = @Name AND ColorFamily IS NULL"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@Name", sName)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            cnn.Close()
        End Try

    End Sub

End Module
