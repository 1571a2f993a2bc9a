' Builds an error report with the program title, OS name, date, time, routine name and exception
' details, then appends it to error.txt in the program folder through ErrorLog. GeneralError also
' shows the report in a CustomBox before logging it; GeneralErrorNoDialog only logs it.
Imports System.IO

Module modUpgradeErrorCodes

    Dim ErrorMsg As String = Nothing
    Dim sMsg As String = Nothing
    Dim iResponse As Integer = 0

    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)

        Dim sMsg As String = ""
        Dim msg As String = ""
        Dim answer As Integer = 0

        sMsg = udtGlobal.ProgramTitle & vbCrLf
        sMsg = sMsg & gsWinVer & vbCrLf
        sMsg = sMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sMsg = sMsg & "Error " & Err.Number & ": " & routineName & vbCrLf
        sMsg = sMsg & "Error: " & theError.Message & vbCrLf
        sMsg = sMsg & "Source: " & theError.Source & vbCrLf

        msg = vbCrLf & "Please record this error and contact technical support."
        ' The dialog text adds the support note, but only the report and a row of asterisks go to
        ' the log.
        answer = CustomBox(sMsg & msg, MsgBoxOk)
        sMsg = sMsg & vbCrLf & "*****************************************"

        ErrorLog(sMsg, False)
    End Sub

    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)

        Dim sMsg As String = ""
        Dim msg As String = ""
        Dim answer As Integer = 0

        sMsg = udtGlobal.ProgramTitle & " System Manager" & vbCrLf
        sMsg = sMsg & gsWinVer & vbCrLf
        sMsg = sMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sMsg = sMsg & "Error " & Err.Number & ": " & routineName & vbCrLf
        sMsg = sMsg & "Error: " & theError.Message & vbCrLf
        sMsg = sMsg & "Source: " & theError.Source & vbCrLf

        sMsg = sMsg & vbCrLf & "*****************************************"

        ErrorLog(sMsg, False)
    End Sub

    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        Dim sErrorLog As String = ""
        Dim bDeleteFile As Boolean = False

        sErrorLog = gsSystemPath & "\error.txt"
        If File.Exists(sErrorLog) And bDeleteFile Then Kill(sErrorLog)
        ' File number 1 is opened in Append mode, which creates error.txt if it is absent;
        ' WriteLine writes the message as a quoted string.
        FileOpen(1, sErrorLog, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)
        If bShowFile Then
            If File.Exists(sErrorLog) Then
                ' Opens the log with the program the shell associates with .txt files.
                System.Diagnostics.Process.Start(sErrorLog)
            End If
        End If

    End Sub

End Module
