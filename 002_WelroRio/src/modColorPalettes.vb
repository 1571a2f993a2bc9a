''' <summary>
''' Keeps the ColorPalettes table in the materials database in step with the shared udtColor record
''' and with the palette list on frmColors. Every query here is keyed by udtColor.Name, so that name
''' has to be set before any method is called. Saving inserts a bare row holding only the name, then
''' UpdateColorRecord writes the count, colors, codes and names column by column, and the list box
''' is reloaded. Loading reads the row back into udtColor by column position. Errors go to
''' GeneralError, or to GeneralErrorNoDialog when filling the list, and are not rethrown.
''' </summary>
Module modColorPalettes
    Friend Sub LoadColorsListBox()

        Dim i As Integer
        Dim dbConn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtSQL As New DataTable
        Dim row As DataRow
        Dim dsSQL As SqlServerCe.SqlCeDataAdapter

        Try
            sSQL = "SELECT * FROM ColorPalettes ORDER BY Name"
            dsSQL = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            dsSQL.Fill(dtSQL)
            ' Cleared only after Fill has succeeded, so a failed query leaves the previous list in
            ' place.
            frmColors.lstPalettes.Items.Clear()
            i = 0
            For Each dbRow In dtSQL.Rows
                ' Rows are read through the counter i, which moves in step with the loop, so items
                ' keep the ORDER BY Name sequence.
                row = dtSQL.Rows(i)

                frmColors.lstPalettes.Items.Add(CStr(row("Name")))

                i += 1
            Next
        Catch ex As Exception
            Dim currentMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(currentMethodName, ex)
        Finally
            dtSQL.Dispose()
        End Try

    End Sub
    Friend Sub SaveColorRecord()

        Dim dbConn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim dbComm As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            dbComm.Connection = dbConn

            dbConn.Open()

            ' Only Name is set here. NumColors and the slot columns stay at their defaults until
            ' UpdateColorRecord, below, finds this row by the same name. A null name is stored as
            ' an empty string.
            sSQL = "INSERT INTO ColorPalettes(Name) VALUES (@name)"
            dbComm.Parameters.AddWithValue("@name", If(udtColor.Name, ""))

            dbComm.CommandText = sSQL
            dbComm.ExecuteNonQuery()
        Catch ex As Exception
            Dim currentMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        Finally
            dbConn.Close()
        End Try

        ' These calls sit after the Try block, so the update and the list reload run even when the
        ' insert raised an error.
        UpdateColorRecord()

        LoadColorsListBox()

    End Sub
    Friend Sub UpdateColorRecord()

        Dim dbConn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim dbComm As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing
        Dim i As Integer
        Dim j As Integer

        Try
            dbComm.Connection = dbConn

            dbConn.Open()

            ' NumColors is concatenated into the SQL as an integer, and only the name is passed as
            ' a parameter. Every UPDATE here matches by name, so if several rows share it, all of
            ' them change.
            sSQL = "UPDATE ColorPalettes SET NumColors = " & udtColor.NumColors & " WHERE Name = @name"
            dbComm.Parameters.Clear()
            dbComm.Parameters.AddWithValue("@name", If(udtColor.Name, ""))

            dbComm.CommandText = sSQL
            dbComm.ExecuteNonQuery()

            ' Column names are built from the slot number, so j = 2 gives Color2. ToArgb stores
            ' each color as one signed integer, which LoadColorRecord turns back with
            ' Color.FromArgb. Slots at or above NumColors are not touched and keep any earlier
            ' values.
            For j = 0 To udtColor.NumColors - 1
                sSQL = "UPDATE ColorPalettes SET Color" & j & " = " & udtColor.Color(j).ToArgb & " WHERE Name = @name"
                ' Parameters are cleared on each pass because the same command object is reused.
                ' For 4 colors the method runs 1 + 3 × 4 = 13 statements.
                dbComm.Parameters.Clear()
                dbComm.Parameters.AddWithValue("@name", If(udtColor.Name, ""))

                dbComm.CommandText = sSQL
                dbComm.ExecuteNonQuery()
            Next

            For j = 0 To udtColor.NumColors - 1
                sSQL = "UPDATE ColorPalettes SET Code" & j & " = @value WHERE Name = @name"
                dbComm.Parameters.Clear()
                ' A null code or color name is written as an empty string. The loop below does the
                ' same for names.
                dbComm.Parameters.AddWithValue("@value", If(udtColor.ColorCode(j), ""))
                dbComm.Parameters.AddWithValue("@name", If(udtColor.Name, ""))

                dbComm.CommandText = sSQL
                dbComm.ExecuteNonQuery()
            Next


            For i = 0 To udtColor.NumColors - 1
                sSQL = "UPDATE ColorPalettes SET Name" & i & " = @value WHERE Name = @name"
                dbComm.Parameters.Clear()
                dbComm.Parameters.AddWithValue("@value", If(udtColor.ColorName(i), ""))
                dbComm.Parameters.AddWithValue("@name", If(udtColor.Name, ""))

                dbComm.CommandText = sSQL
                dbComm.ExecuteNonQuery()
            Next
        Catch ex As Exception
            Dim currentMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        Finally
            dbConn.Close()
        End Try

    End Sub
    Friend Function CheckForColorName() As Boolean

        Dim dbConn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dsSQL As SqlServerCe.SqlCeDataAdapter
        Dim dtSQL As New DataTable

        ' Stays False if the query throws, since True is assigned only after the row count check.
        CheckForColorName = False
        Try
            sSQL = "SELECT * FROM ColorPalettes WHERE Name = @name"
            dsSQL = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            dsSQL.SelectCommand.Parameters.AddWithValue("@name", If(udtColor.Name, ""))
            dsSQL.Fill(dtSQL)

            If dtSQL.Rows.Count = 0 Then
                CheckForColorName = False
                Exit Function
            End If

            ' Reached when one or more rows carry this name.
            CheckForColorName = True
        Catch ex As Exception
            Dim currentMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        Finally
            dtSQL.Dispose()
        End Try

    End Function
    Friend Sub LoadColorRecord()

        Dim dbConn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim i As Integer
        Dim dsSQL As SqlServerCe.SqlCeDataAdapter
        Dim dtSQL As New DataTable
        Dim row As DataRow

        Try
            sSQL = "SELECT * FROM ColorPalettes WHERE Name = @name"
            dsSQL = New SqlServerCe.SqlCeDataAdapter(sSQL, dbConn)
            dsSQL.SelectCommand.Parameters.AddWithValue("@name", If(udtColor.Name, ""))
            dsSQL.Fill(dtSQL)

            ' With no matching row, udtColor is left exactly as it was.
            If (dtSQL.Rows.Count = 0) Then
                Exit Sub
            End If

            row = dtSQL.Rows(0)

            ' A NULL count leaves the current NumColors in place, and the loops below then use
            ' that value.
            If Not (Equals(row("NumColors"), DBNull.Value)) Then udtColor.NumColors = CInt(row("NumColors"))

            For i = 0 To udtColor.NumColors - 1
                ' Columns are read by position in SELECT *. Ordinals 2, 12 and 22 start the color,
                ' code and name groups, ten apart, so slot 3 reads ordinals 5, 15 and 25. NULL
                ' slots keep whatever udtColor already held.
                If Not (Equals(row(i + 2), DBNull.Value)) Then udtColor.Color(i) = Color.FromArgb(CInt(row(i + 2)))
            Next

            For i = 0 To udtColor.NumColors - 1
                If Not (Equals(row(i + 12), DBNull.Value)) Then udtColor.ColorCode(i) = CStr(row(i + 12))
            Next

            For i = 0 To udtColor.NumColors - 1
                If Not (Equals(row(i + 22), DBNull.Value)) Then udtColor.ColorName(i) = CStr(row(i + 22))
            Next
        Catch ex As Exception
            Dim currentMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        Finally
            dtSQL.Dispose()
        End Try

    End Sub
    Friend Sub DeleteColorPalette()

        Dim dbConn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dbComm As New SqlServerCe.SqlCeCommand

        Try
            dbComm.Connection = dbConn
            dbConn.Open()

            ' Removes every row with this name.
            sSQL = "DELETE FROM ColorPalettes WHERE Name = @name"
            dbComm.Parameters.AddWithValue("@name", If(udtColor.Name, ""))

            dbComm.CommandText = sSQL
            dbComm.ExecuteNonQuery()

            ' This call is inside the Try, so the list is refreshed only when the delete
            ' succeeded.
            LoadColorsListBox()
        Catch ex As Exception
            Dim currentMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        Finally
            dbConn.Close()
        End Try

    End Sub

End Module
