' Reads and writes vendor rows in the Sources table of the SQL Server Compact database named by
' gsMaterialsData, and each row is identified by its Name column. Every routine opens its own
' connection: reads fill a DataTable through a data adapter, and writes run a command. The shared
' udtVendor structure carries one vendor between the form and the database. LoadVendorRecord fills
' udtVendor from a row, while SaveVendorRecord, UpdateVendorRecord and DeleteVendorRecord act on
' the rows whose Name matches udtVendor.Name. Saving inserts the name and then updates the other
' columns, and both updating and deleting end by reloading frmVendors.lstVendors.
Option Explicit On

Imports System.Data.SqlServerCe

Module modVendorsDB

    ''' <summary>
    ''' Refills the vendor list box from Sources in name order. When udtShow.ShowAllVendors is True,
    ''' every row with a non-null Active value is added, with 1 as the second Add argument for
    ''' active rows and 0 for inactive ones. Otherwise only active rows are added, each with 1. Rows
    ''' whose Active value is null are left out in both modes.
    ''' </summary>
    Friend Sub LoadVendorsListBox()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtResults As New DataTable
        Dim drRow As DataRow
        Dim da As SqlCeDataAdapter
        Dim iRowNum As Integer

        Try

            sSQL = "SELECT * FROM Sources ORDER BY Name"
            da = New SqlCeDataAdapter(sSQL, conMatDB)
            ' Fill opens the closed connection itself and closes it again afterwards, so this
            ' routine needs no explicit Open or Close.
            da.Fill(dtResults)

            frmVendors.lstVendors.Items.Clear()

            iRowNum = 0
            For Each datarows In dtResults.Rows

                ' The row is fetched by iRowNum, which starts at 0 and goes up once per pass, so
                ' it always points at the row the loop is on.
                drRow = dtResults.Rows(iRowNum)

                If Not IsDBNull(drRow.Item("Active")) Then
                    If udtShow.ShowAllVendors = True Then
                        If CBool(drRow.Item("Active")) Then
                            frmVendors.lstVendors.Items.Add(CType(drRow.Item("Name"), String), CType(1, Integer))
                        Else
                            frmVendors.lstVendors.Items.Add(CType(drRow.Item("Name"), String), CType(0, Integer))
                        End If
                    Else
                        If CBool(drRow.Item("Active")) Then
                            frmVendors.lstVendors.Items.Add(CType(drRow.Item("Name"), String), CType(1, Integer))
                        End If
                    End If

                End If

                iRowNum = iRowNum + 1
            Next

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            ' The table is disposed whether or not Fill or the list update threw.
            dtResults.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the shared cboVendors editor in modControlArrays with active vendor names only, in
    ''' name order, after clearing its old items. Rows whose Active value is null or false are
    ''' skipped, and the ShowAllVendors switch does not apply here.
    ''' </summary>
    Friend Sub LoadVendorsComboBox()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtResults As New DataTable
        Dim drRow As DataRow
        Dim da As SqlCeDataAdapter
        Dim iRowNum As Integer

        Try

            sSQL = "SELECT * FROM Sources ORDER BY Name"
            da = New SqlCeDataAdapter(sSQL, conMatDB)
            da.Fill(dtResults)

            modControlArrays.cboVendors.Properties.Items.Clear()

            iRowNum = 0
            For Each datarows In dtResults.Rows

                drRow = dtResults.Rows(iRowNum)

                If Not IsDBNull(drRow.Item("Active")) Then

                    If CBool(drRow.Item("Active")) Then
                        modControlArrays.cboVendors.Properties.Items.Add(CType(drRow.Item("Name"), String))
                    End If

                End If

                iRowNum = iRowNum + 1
            Next

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            dtResults.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the global array gsGridItems with active vendor names and sets giGridItemsCount to the
    ''' total row count, whether the rows are active or not. Each name is stored at its own row
    ''' index, so an inactive row or one with a null Active value leaves a Nothing slot instead of
    ''' closing the gap. For rows A (active), B (inactive) and C (active), the array holds A,
    ''' Nothing, C, Nothing.
    ''' </summary>
    Friend Sub LoadGridVendorsComboBox()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtResults As New DataTable
        Dim drRow As DataRow
        Dim iRowNum As Integer = 0
        Dim da As SqlCeDataAdapter

        Try

            sSQL = "SELECT * FROM Sources ORDER BY Name"
            da = New SqlCeDataAdapter(sSQL, conMatDB)
            da.Fill(dtResults)

            giGridItemsCount = dtResults.Rows.Count

            ' ReDim takes an upper bound, so a count of 3 gives four slots, numbered 0 to 3, and
            ' the loop never writes the last one. With zero rows, the array still has one empty
            ' slot.
            ReDim gsGridItems(giGridItemsCount)

            For Each datarows In dtResults.Rows

                drRow = dtResults.Rows(iRowNum)

                If Not IsDBNull(drRow.Item("Active")) Then

                    If CBool(drRow.Item("Active")) Then
                        gsGridItems(iRowNum) = CType(drRow.Item("Name"), String)
                    End If

                End If

                iRowNum = iRowNum + 1
            Next

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            dtResults.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Reports whether any Sources row has a Name equal to udtVendor.Name, and a Nothing name is
    ''' searched as the empty string. The result is set to False before the Try, so a failed query
    ''' also returns False once GeneralError has run.
    ''' </summary>
    Friend Function CheckForVendorRecord() As Boolean

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtResults As New DataTable
        Dim da As SqlCeDataAdapter

        CheckForVendorRecord = False

        Try

            sSQL = "SELECT * FROM Sources WHERE Name = @Name"
            da = New SqlCeDataAdapter(sSQL, conMatDB)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtVendor.Name, ""))
            da.Fill(dtResults)

            If dtResults.Rows.Count = 0 Then
                CheckForVendorRecord = False
                Exit Function
            Else
                CheckForVendorRecord = True
            End If

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            dtResults.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Counts every Sources row, active or not, by loading all of them into a table. It returns 0
    ''' if the query fails.
    ''' </summary>
    Friend Function GetVendorRecordCount() As Integer

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtResults As New DataTable
        Dim da As SqlCeDataAdapter

        GetVendorRecordCount = 0

        Try

            sSQL = "SELECT * FROM Sources"
            da = New SqlCeDataAdapter(sSQL, conMatDB)
            da.Fill(dtResults)

            GetVendorRecordCount = dtResults.Rows.Count

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            dtResults.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts a new Sources row that holds only udtVendor.Name, then calls UpdateVendorRecord to
    ''' write the remaining columns onto the rows with that name. That call also reloads the list
    ''' box.
    ''' </summary>
    Friend Sub SaveVendorRecord()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSql As String = Nothing

        Try
            cmd.Connection = conMatDB
            conMatDB.Open()

            sSql = "INSERT INTO Sources(Name) " &
                "VALUES (@Name)"
            cmd.CommandText = sSql
            ' If(x, "") gives the parameter the empty string when the structure field is Nothing.
            ' Every If(..., "") parameter below works the same way.
            cmd.Parameters.AddWithValue("@Name", If(udtVendor.Name, ""))
            cmd.ExecuteNonQuery()

        Catch sqlex As SqlCeException
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, sqlex)
        Finally
            conMatDB.Close()
        End Try

        ' This call sits after the Try, so it still runs when the insert failed with a
        ' SqlCeException and was reported. Any other exception type leaves the routine before
        ' reaching it.
        UpdateVendorRecord()

    End Sub

    ''' <summary>
    ''' Overwrites Active and the contact, address and note columns of every Sources row whose Name
    ''' equals udtVendor.Name. If no row matches, the command changes nothing and raises no error.
    ''' The routine then reloads the vendor list box.
    ''' </summary>
    Friend Sub UpdateVendorRecord()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim cmd As New SqlCeCommand
        Dim sSQL As String = Nothing

        Try

            cmd.Connection = conMatDB
            conMatDB.Open()

            sSQL = "UPDATE Sources " &
                   "SET Active = @Active " &
                   ",Contact = @Contact " &
                   ",Address1 = @Address1 " &
                   ",Address2 = @Address2 " &
                   ",City = @City " &
                   ",State = @State " &
                   ",ZipCode = @ZipCode " &
                   ",Country = @Country " &
                   ",Email = @Email " &
                   ",Website = @Website " &
                   ",Telephone = @Telephone " &
                   ",Fax = @Fax " &
                   ",Notes = @Notes " &
                   "WHERE Name = @Name"
            cmd.CommandText = sSQL
            ' CStr turns the Boolean into the text "True" or "False", and that text is the value
            ' passed for Active.
            cmd.Parameters.AddWithValue("@Active", CStr(udtVendor.VendorActive))
            cmd.Parameters.AddWithValue("@Contact", If(udtVendor.ContactName, ""))
            cmd.Parameters.AddWithValue("@Address1", If(udtVendor.Address1, ""))
            cmd.Parameters.AddWithValue("@Address2", If(udtVendor.Address2, ""))
            cmd.Parameters.AddWithValue("@City", If(udtVendor.City, ""))
            cmd.Parameters.AddWithValue("@State", If(udtVendor.State, ""))
            cmd.Parameters.AddWithValue("@ZipCode", If(udtVendor.Zip, ""))
            cmd.Parameters.AddWithValue("@Country", If(udtVendor.Country, ""))
            cmd.Parameters.AddWithValue("@Email", If(udtVendor.Email, ""))
            cmd.Parameters.AddWithValue("@Website", If(udtVendor.URL, ""))
            cmd.Parameters.AddWithValue("@Telephone", If(udtVendor.Telephone, ""))
            cmd.Parameters.AddWithValue("@Fax", If(udtVendor.Fax, ""))
            cmd.Parameters.AddWithValue("@Notes", If(udtVendor.Notes, ""))
            cmd.Parameters.AddWithValue("@Name", If(udtVendor.Name, ""))
            cmd.ExecuteNonQuery()

        Catch sqlex As SqlCeException
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, sqlex)
        Finally
            conMatDB.Close()
        End Try

        ' The reload runs even when the update failed with a SqlCeException, because it sits after
        ' the Try.
        LoadVendorsListBox()

    End Sub

    ''' <summary>
    ''' Copies the Sources row matching udtVendor.Name into udtVendor one field at a time, and only
    ''' non-null columns are copied. A null column leaves that field holding whatever it held
    ''' before, such as a value from the vendor loaded earlier. If no row matches, the structure is
    ''' left unchanged.
    ''' </summary>
    Friend Sub LoadVendorRecord()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim dtResults As New DataTable
        Dim drRow As DataRow
        Dim da As SqlCeDataAdapter
        Dim iRowNum As Integer = 0

        Try
            sSQL = "SELECT * FROM Sources WHERE Name = @Name"
            da = New SqlCeDataAdapter(sSQL, conMatDB)
            da.SelectCommand.Parameters.AddWithValue("@Name", If(udtVendor.Name, ""))
            da.Fill(dtResults)

            If dtResults.Rows.Count = 0 Then
                Exit Sub
            Else
                ' When several rows share the name, only the first row returned is used.
                drRow = dtResults.Rows(0)
            End If

            If Not IsDBNull(drRow.Item("Contact")) Then
                udtVendor.ContactName = CType(drRow.Item("Contact"), String)
            End If

            If Not IsDBNull(drRow.Item("Address1")) Then
                udtVendor.Address1 = CType(drRow.Item("Address1"), String)
            End If

            If Not IsDBNull(drRow.Item("Address2")) Then
                udtVendor.Address2 = CType(drRow.Item("Address2"), String)
            End If

            If Not IsDBNull(drRow.Item("City")) Then
                udtVendor.City = CType(drRow.Item("City"), String)
            End If

            If Not IsDBNull(drRow.Item("State")) Then
                udtVendor.State = CType(drRow.Item("State"), String)
            End If

            If Not IsDBNull(drRow.Item("ZipCode")) Then
                udtVendor.Zip = CType(drRow.Item("ZipCode"), String)
            End If

            If Not IsDBNull(drRow.Item("Country")) Then
                udtVendor.Country = CType(drRow.Item("Country"), String)
            End If

            If Not IsDBNull(drRow.Item("Email")) Then
                udtVendor.Email = CType(drRow.Item("Email"), String)
            End If

            If Not IsDBNull(drRow.Item("Telephone")) Then
                udtVendor.Telephone = CType(drRow.Item("Telephone"), String)
            End If

            If Not IsDBNull(drRow.Item("Fax")) Then
                udtVendor.Fax = CType(drRow.Item("Fax"), String)
            End If

            If Not IsDBNull(drRow.Item("Website")) Then
                udtVendor.URL = CType(drRow.Item("Website"), String)
            End If

            If Not IsDBNull(drRow.Item("Active")) Then
                ' Active is the only column read as a Boolean, and it feeds the VendorActive flag
                ' that UpdateVendorRecord later writes back.
                udtVendor.VendorActive = CType(drRow.Item("Active"), Boolean)
            End If

            If Not IsDBNull(drRow.Item("Notes")) Then
                udtVendor.Notes = CType(drRow.Item("Notes"), String)
            End If

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            dtResults.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Removes every Sources row whose Name equals udtVendor.Name, then reloads the vendor list
    ''' box.
    ''' </summary>
    Friend Sub DeleteVendorRecord()

        Dim conMatDB As New SqlCeConnection(gsMaterialsData)
        Dim sSQL As String = ""
        Dim cmd As New SqlCeCommand

        Try

            cmd.Connection = conMatDB
            conMatDB.Open()

            sSQL = "DELETE FROM Sources " &
                "WHERE Name = @Name"
            cmd.CommandText = sSQL
            cmd.Parameters.AddWithValue("@Name", If(udtVendor.Name, ""))
            cmd.ExecuteNonQuery()
            ' The reload is inside the Try, so it is skipped if the delete throws. It also runs
            ' while this routine's connection is still open, because the Finally closes that
            ' connection afterwards.
            LoadVendorsListBox()

        Catch ex As Exception
            Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sCurrentRoutine, ex)
        Finally
            conMatDB.Close()
        End Try

    End Sub

End Module
