' Licensing support built on the ProtectionPLUS4 compatibility classes. It calls the licensing web
' forms to query license status, activate online and post registration data. It also keeps the
' license record in an encrypted SQL Server Compact database, whose file name comes from
' GetINIFile and which sits in gsSystemPath. GetCodes supplies both the database password and a
' trigger code. Their concatenation is the key that SaveLicenseRecord encrypts with and
' LoadLicenseRecord decrypts with, so the two must stay in step. GetLicenseID reads the raw ID and
' password first so the status query can run before full validation. The module-level result,
' iErr, sLicenseUpdate and sMsg hold the last activation outcome.
Imports System.IO
Imports System.Data.SqlServerCe
Imports com.softwarekey.Client.Compatibility.ProtectionPLUS4

Module modLicenseNET

    Private Const NO_MORE_SOFTWARE_KEYS = 7

    ''' <summary>
    ''' Holds the value ActivateOnline returns, kept at module level between calls.
    ''' </summary>
    Dim result As Boolean = False
    Dim iErr As Integer = 0

    ''' <summary>
    ''' Set by ActivateOnline from the server reply, or to an empty string when the call fails.
    ''' </summary>
    Dim sLicenseUpdate As String = Nothing

    Dim sMsg As String = Nothing

    ''' <summary>
    ''' Sends the license ID and password from udtGlobal to the status web form, so GetLicenseID
    ''' must run first. A returned, revoked or unverifiable license deletes the local database and
    ''' ends the program. Any other status leaves everything as it is.
    ''' </summary>
    Friend Sub GetCurrentLicenseStatus()

        Dim sRetCurStatus As String = Nothing
        Dim sError As String = Nothing
        Dim iResponse As Integer = 0
        Dim sFileName As String = Nothing
        Dim sURL As String = "https://www.licensing.example/SL/getlicensestatus.asp"

        Try

            Dim lwcf As GetLicenseStatus = New GetLicenseStatus(sURL)
            lwcf.LicenseID = udtGlobal.LicenseID
            lwcf.Password = udtGlobal.LicensePW

            Dim success = lwcf.CallWebForm()

            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            ' The same file that GetINIFile names. Deleting it makes StartProgram take the
            ' evaluation path on the next run.
            sFileName = gsSystemPath & "\SNS7.ini"

            If success Then
                sRetCurStatus = lwcf.Status
                Select Case sRetCurStatus
                    Case "RET"
                        sError = "Our records indicate that this software license was returned for credit. Contact support@vendor.example for assistance."
                        ' RET and FRD go through ActivationError, so they are both shown and
                        ' written to the error log. VOI is only shown in a message box.
                        ActivationError(sRoutine, sError)
                        If File.Exists(sFileName) Then
                            Kill(sFileName)
                        End If
                        Application.Exit()
                    Case "FRD"
                        sError = "This software license has been revoked. Contact support@vendor.example for assistance."
                        ActivationError(sRoutine, sError)
                        If File.Exists(sFileName) Then
                            Kill(sFileName)
                        End If
                        Application.Exit()
                    Case "VOI"
                        sError = "This software license could not be verified. Contact support@vendor.example for assistance."
                        iResponse = CustomBox(sError, CustomBoxStyle.stOkOnly)
                        If File.Exists(sFileName) Then
                            Kill(sFileName)
                        End If
                        Application.Exit()
                End Select
            Else
                ' When the web call fails, nothing is deleted and startup continues with the
                ' locally stored record.
                Dim i = lwcf.AutomationClientErrorCode
            End If

        Catch ex As Exception
            Const sRoutine As String = NameOf(GetCurrentLicenseStatus)
            GeneralError(sRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Updates the existing Settings row for udtGlobal.Program with the encrypted computer number,
    ''' a status of True and the encrypted program code, plus the license ID and password in plain
    ''' form. If no row matches, the UPDATE changes nothing and no row is added.
    ''' </summary>
    Friend Sub SaveLicenseRecord(ByVal iCompNo As Integer)
        Dim sCompNo As String = Nothing
        Dim sStatus As String = Nothing

        Dim sDatabase As String = ""
        Dim sPassword As String = ""
        Dim sConnect As String = "'"

        Dim lTriggerCode As Integer = 0

        Dim bResult As Boolean = True

        Dim sParms(3) As String
        Dim sDBPassword As String = Nothing

        Dim lComputerId As Integer = 0
        Dim sProgPass As String = Nothing
        Dim sProgCode As String = ""

        sDatabase = GetINIFile()
        GetCodes(sPassword, lTriggerCode)
        sConnect = "Data Source=" & gsSystemPath & "\" & sDatabase & ";Password=" & sPassword & ";"

        sProgPass = udtGlobal.LicensePW & udtGlobal.Program

        Dim cn As SqlCeConnection = New SqlCeConnection(sConnect)
        Dim sSQL As String = ""
        Dim scmd As New SqlCeCommand
        Dim da As SqlCeDataAdapter
        Dim dt As New DataTable
        Dim iRecord As Integer = 0

        Try
            ' Key is the database password followed by the trigger code's text. LoadLicenseRecord
            ' builds the same key, so changing GetCodes makes previously saved values
            ' undecryptable.
            sDBPassword = sPassword & lTriggerCode
            ' The Integer and Boolean arguments are converted to text implicitly. For example,
            ' bResult becomes "True", which LoadLicenseRecord converts back to a Boolean after
            ' decrypting.
            sCompNo = EncryptString128Bit(iCompNo, sDBPassword)
            sStatus = EncryptString128Bit(bResult, sDBPassword)
            sProgCode = EncryptString128Bit(udtGlobal.Program, sDBPassword)
            scmd.Connection = cn
            cn.Open()
            sSQL = "UPDATE Settings" &
                    " SET CompNo = @CompNo" &
                    ", Status = @Status" &
                    ", Code = @Code" &
                    ", LicenseID = @LicenseID" &
                    ", Password = @Password" &
                    " WHERE Program = @Program"
            scmd.CommandText = sSQL
            ' Nothing values are replaced by empty strings before binding the parameters.
            scmd.Parameters.AddWithValue("@CompNo", If(sCompNo, ""))
            scmd.Parameters.AddWithValue("@Status", If(sStatus, ""))
            scmd.Parameters.AddWithValue("@Code", If(sProgCode, ""))
            scmd.Parameters.AddWithValue("@LicenseID", udtGlobal.LicenseID)
            scmd.Parameters.AddWithValue("@Password", If(udtGlobal.LicensePW, ""))
            scmd.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            scmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, ex)
        Finally
            ' Closing in Finally releases the connection even when the update throws.
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the license ID and password from the first Settings row for the program, ignoring
    ''' any further rows. It then decrypts the stored computer number, status and program code. It
    ''' returns True only when all three match this machine and program, and also records
    ''' udtGlobal.ComputerID in that case.
    ''' </summary>
    Friend Function LoadLicenseRecord() As Boolean
        Dim sDatabase As String = ""
        Dim sPassword As String = ""
        Dim sConnect As String = "'"

        Dim lTriggerCode As Integer = 0

        Dim bResult As Boolean = False

        Dim sParms(3) As String
        Dim sDBPassword As String = Nothing

        Dim lComputerId As Integer = 0
        Dim lValidId As Integer = 0
        Dim sProgPass As String = Nothing
        Dim sProgCode As String = ""

        sDatabase = GetINIFile()
        GetCodes(sPassword, lTriggerCode)
        sConnect = "Data Source=" & gsSystemPath & "\" & sDatabase & ";Password=" & sPassword & ";"

        sProgPass = udtGlobal.LicensePW & udtGlobal.Program
        bResult = False

        Dim cn As SqlCeConnection = New SqlCeConnection(sConnect)

        Dim sSQL As String = ""

        Dim dt As New DataTable
        Dim da As SqlCeDataAdapter
        Dim dr As DataRow

        Try
            sSQL = "SELECT * FROM Settings WHERE Program = @Program"
            da = New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            da.Fill(dt)

            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not DBNull.Value.Equals(dr.Item("LicenseID")) Then
                    udtGlobal.LicenseID = dr.Item("LicenseID")
                End If
                If Not DBNull.Value.Equals(dr.Item("Password")) Then
                    udtGlobal.LicensePW = dr.Item("Password")
                End If

                ' A row with neither ID nor password fails immediately; the Finally block still
                ' runs.
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = "" Then
                    Return False
                End If

                ' Columns that are DBNull leave their sParms slot as Nothing, which the checks
                ' below treat as not stored.
                If Not DBNull.Value.Equals(dr.Item("CompNo")) Then
                    sParms(0) = dr.Item("CompNo")
                End If
                If Not DBNull.Value.Equals(dr.Item("Status")) Then
                    sParms(1) = dr.Item("Status")
                End If
                If Not DBNull.Value.Equals(dr.Item("Code")) Then
                    sParms(2) = dr.Item("Code")
                End If
            End If
            sDBPassword = sPassword & lTriggerCode

            ' Values that are Nothing, empty or "0" are not decrypted. The defaults of 0, False
            ' and "" then remain, and the final checks fail.
            If sParms(0) IsNot Nothing And sParms(0) <> "" And sParms(0) <> "0" Then
                lComputerId = DecryptString128Bit(sParms(0), sDBPassword)
            End If
            If sParms(1) IsNot Nothing And sParms(1) <> "" And sParms(1) <> "0" Then
                bResult = DecryptString128Bit(sParms(1), sDBPassword)
            End If
            If sParms(2) IsNot Nothing And sParms(2) <> "" And sParms(2) <> "0" Then
                sProgCode = DecryptString128Bit(sParms(2), sDBPassword)
            End If

            ' Ties the record to this computer. The stored number must equal the code generated
            ' from Environment.MachineName, so a renamed machine no longer validates.
            Dim userCode2 As Integer = PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)
            If lComputerId = userCode2 Then
                If bResult = True Then
                    If sProgCode = udtGlobal.Program Then
                        udtGlobal.ComputerID = lComputerId
                        bResult = True
                        Return bResult
                    End If
                End If
            End If

        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, ex)
        Finally
            dt.Dispose()
        End Try
        ' Reached on any failed comparison or after an exception, so every path except a full
        ' match returns False.
        Return False

    End Function

    ''' <summary>
    ''' Sends the license ID, password, session code (UserCode1) and computer number (UserCode2) to
    ''' the activation web form. On success it checks the two returned activation codes locally with
    ''' ValidateTriggerCode against the same session code, computer number and the trigger code from
    ''' GetCodes. On failure it maps selected client error codes to user messages.
    ''' </summary>
    Friend Function ActivateOnline(ilicenseID As Integer, spassword As String, sessioncode As Integer, compno As Integer) As Boolean
        Dim activationCode1 As Integer = 0
        Dim activationCode2 As Integer = 0
        Dim triggerCode As Integer = 0
        Dim sequence As Integer = 0 'not used, ONLY USED FOR OLD MEMBERSSHIP LICENSE MODEL
        Dim sTrigger As String = Nothing
        Dim sDatabase As String = ""

        sDatabase = GetINIFile()
        ' Only triggerCode is needed here; ValidateTriggerCode must use the same trigger code that
        ' the server used to produce the activation codes.
        GetCodes(sTrigger, triggerCode)

        Dim success As Boolean
        Dim cgtg As GetTcData = Nothing

        Dim url As String = "https://www.licensing.example/SL/getcode.asp"

        cgtg = New GetTcData(url)
        cgtg.LicenseID = ilicenseID
        cgtg.Password = spassword
        cgtg.UserCode1 = sessioncode
        cgtg.UserCode2 = compno

        success = cgtg.CallWebForm

        If success Then

            activationCode1 = cgtg.ActivationCode1
            activationCode2 = cgtg.ActivationCode2
            sLicenseUpdate = cgtg.LicenseUpdate

            result = PLUS4Methods.ValidateTriggerCode(activationCode1, activationCode2, sessioncode, compno, triggerCode, sequence, 0, 0)
        Else
            activationCode1 = 0
            activationCode2 = 0
            sLicenseUpdate = ""
            iErr = cgtg.AutomationClientErrorCode
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            ' Codes 8 and 100, 9105, 9106 and 7 show and log a message. Codes 9001, 9010 and any
            ' unlisted code fail silently, with the code left in iErr.
            Select Case iErr
                Case 8, 100
                    sMsg = "The product key is not correct not correct.  Please check and re-enter."
                    ActivationError(sRoutine, sMsg)
                Case 9001
                    'Do Nothing
                Case 9105
                    sMsg = "Invalid server response.  The program is unable to connect to the server for activation.  Please try again later or contact technical support for assistance."
                    ActivationError(sRoutine, sMsg)
                Case 9010
                    'Do Nothing
                Case 9106
                    sMsg = "A firewall or other security device is blocking access to the activation server.  If you are unable to disable the device, please choose to activate manually via email or telephone."
                    ActivationError(sRoutine, sMsg)
                Case 7
                    sMsg = "This program has already been activated on one computer.  Please deactivate the program and send us the deactivation code to move it to a new computer or contact technical support for assistance."
                    ActivationError(sRoutine, sMsg)
            End Select
        End If

        Return result

    End Function

    ''' <summary>
    ''' Posts the registration details to the web form, sending sName as the last name. The call's
    ''' success value is not acted on, and exceptions are only passed to GeneralError.
    ''' </summary>
    Friend Sub PostUserData(iLicenseID As Integer, sPassword As String, sName As String, sTelephone As String, sEmail As String)
        Dim sURL As String = "https://www.licensing.example/SL/postregdata.asp"
        Try
            Dim prd As PostRegData = New PostRegData(sURL)
            prd.LicenseID = iLicenseID
            prd.Password = sPassword
            prd.LastName = sName
            prd.Phone = sTelephone
            prd.Email = sEmail

            Dim success = prd.CallWebForm()

        Catch ex As Exception
            Const sRoutine As String = NameOf(PostUserData)
            GeneralError(sRoutine, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a report with the program title, last update, Windows version, current date and time,
    ''' and the error text. It shows the report with a support request in an OK-only box, then
    ''' writes it to the error log.
    ''' </summary>
    Friend Sub ActivationError(ByVal routineName As String, ByVal sError As String)
        Dim sText As String = ""
        Dim iStyle As Integer = 0
        Dim iResponse As Integer = 0
        Dim sMsg As String = Nothing

        sText = udtGlobal.ProgramTitle & vbCrLf
        sText = sText & "Update: " & udtGlobal.LastUpdate & vbCrLf
        sText = sText & gsWinVer & vbCrLf
        sText = sText & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sText = sText & "Error: " & sError & vbCrLf

        sMsg = vbCrLf & "Please record this error and contact technical support."
        iResponse = CustomBox(sText & sMsg, CustomBoxStyle.stOkOnly)
        ' The separator is added after the box is shown, so only the logged copy carries it.
        sText = sText & vbCrLf & "*****************************************"

        ErrorLog(sText, False)

    End Sub

    ''' <summary>
    ''' Returns the database password and trigger code through ByRef parameters. Every connection
    ''' string and encryption key in this module comes from here, so changing either value makes the
    ''' existing database and its encrypted fields unreadable.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)
        'Placeholder values: supply the real database password parts and trigger seed.
        Dim iCode As Integer = 0
        sPassword = "DB_PASSWORD_PREFIX" & iCode & "DB_PASSWORD_SUFFIX"
        lTriggerCode = 0

    End Sub

    ''' <summary>
    ''' StatusChanged opens this page when the user accepts an available update.
    ''' </summary>
    Friend Function GetDownloadLink() As String
        Return "https://www.vendor.example/Updates/SNS7.htm"
    End Function

    Friend Function GetReleaseNotesLink() As String
        Return "https://www.vendor.example/Updates/SNSReleaseNotes.htm"
    End Function

    Friend Function GetUpdateLink() As String
        Return "https://www.vendor.example/Updates/SNS7/SNS7Update.html"
    End Function

    ''' <summary>
    ''' Name of the settings database file, used as the Data Source, for StartProgram's existence
    ''' check and for deletion in GetCurrentLicenseStatus.
    ''' </summary>
    Friend Function GetINIFile() As String

        Return "SNS7.ini"

    End Function

    ''' <summary>
    ''' Reads only the license ID and password for the current program into udtGlobal, without
    ''' decryption or validation. This lets GetCurrentLicenseStatus query the server before
    ''' LoadLicenseRecord runs. DBNull columns and a missing row leave the existing global values
    ''' untouched.
    ''' </summary>
    Friend Sub GetLicenseID()
        Dim sDatabase As String = ""
        Dim sPassword As String = ""
        Dim sConnect As String = "'"

        Dim lTriggerCode As Integer = Nothing

        Dim sDBPassword As String = Nothing
        Dim sProgPass As String = Nothing

        Dim sSQL As String = ""

        Dim dt As New DataTable
        Dim da As SqlCeDataAdapter
        Dim dr As DataRow

        sDatabase = GetINIFile()
        GetCodes(sPassword, lTriggerCode)
        sConnect = "Data Source=" & gsSystemPath & "\" & sDatabase & ";Password=" & sPassword & ";"

        sProgPass = udtGlobal.LicensePW & udtGlobal.Program

        Dim cn As SqlCeConnection = New SqlCeConnection(sConnect)

        Try
            sSQL = "SELECT * FROM Settings WHERE Program = @Program"
            da = New SqlCeDataAdapter(sSQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            da.Fill(dt)

            If dt.Rows.Count <> 0 Then
                dr = dt.Rows(0)
                If Not DBNull.Value.Equals(dr.Item("LicenseID")) Then
                    udtGlobal.LicenseID = dr.Item("LicenseID")
                End If
                If Not DBNull.Value.Equals(dr.Item("Password")) Then
                    udtGlobal.LicensePW = dr.Item("Password")
                End If
            End If
        Catch ex As Exception
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub

End Module
