''' <summary>
''' Reads and writes the Upgraded flag in the Settings row with ID 0, and records the primary screen
''' size in udtDisplay. LoadSettings copies the flag into udtGlobal and then calls
''' GetScreenResolution; UpdateSettings writes udtGlobal.Upgraded back.
''' </summary>
Module modUpgradeSettings

    Friend Sub LoadSettings()

        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dt As New DataTable

        Try
            sSQL = "SELECT * FROM Settings WHERE ID = 0"
            Dim Adptr As New SqlServerCe.SqlCeDataAdapter(sSQL, cnn)
            Adptr.Fill(dt)

            ' With no row of ID 0, or a null Upgraded, udtGlobal.Upgraded keeps its current value.
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)

                If Not DBNull.Value.Equals(dr("Upgraded")) Then udtGlobal.Upgraded = dr("Upgraded")


            End If

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            dt.Dispose()
        End Try

        ' This sits outside the Try, so the screen size is read even when the Settings query
        ' fails.
        GetScreenResolution()

    End Sub

    Friend Sub UpdateSettings()
        Dim cnn As New SqlServerCe.SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlServerCe.SqlCeCommand
        Dim sSQL As String = Nothing

        Try
            cmd.Connection = cnn
            cnn.Open()
            sSQL = "UPDATE Settings SET Upgraded = '" & udtGlobal.Upgraded & "'" &
                "WHERE ID = " & 0
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        Finally
            cnn.Close()
        End Try
    End Sub

    Friend Sub GetScreenResolution()

        ' Bounds covers the whole primary screen, taskbar included.
        udtDisplay.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        udtDisplay.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

    End Sub


End Module
