Imports System.IO

''' <summary>
''' Shows errors to the user for tech support and appends them to error.txt in the program folder.
''' </summary>
Module modErrorCodes

    ''' <summary>
    ''' Routine used to record general error information...user will have be call tech support and read this information.
    ''' </summary>
    ''' <param name="routineName">Friendly name of the routine for tech support use.</param>
    ''' <param name="theError">System error information</param>
    ''' <remarks></remarks>
    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)

        Dim sErrMsg As String = ""
        Dim sHelpMsg As String = ""
        Dim iReturn As Integer = 0

        sErrMsg = udtGlobal.ProgramTitle & vbNewLine
        sErrMsg &= "Update: " & udtGlobal.LastUpdate & vbNewLine
        sErrMsg &= gsWinVer & vbNewLine

        ' The units line is added only when iUnits is 1 and gbCommaSep is set.
        If udtGlobal.iUnits = PrintUnit.Metric And gbCommaSep Then sErrMsg &= "Units: " & udtGlobal.sUnits & " Decimal Setting: Comma" & vbNewLine
        sErrMsg &= "Date: " & DateString & " Time: " & TimeString & vbNewLine
        sErrMsg &= vbNewLine

        ' The number comes from the VB Err object, not from theError.
        sErrMsg &= "Error " & Err().Number & ": " & routineName & vbNewLine
        sErrMsg &= "Error: " & theError.Message & vbNewLine
        sErrMsg &= "Source: " & theError.Source & vbNewLine

        sHelpMsg = vbNewLine & "Please record this error and contact technical support."

        iReturn = modUtilities.CustomBox(sErrMsg & sHelpMsg, MsgBoxOk)

        'Record error in an error log.
        sErrMsg &= vbNewLine & "*****************************************"
        ' False keeps the log file from being opened after the entry is written.
        ErrorLog(sErrMsg, False)

    End Sub

    ''' <summary>
    ''' Same report as GeneralError but only logged, with " System Manager" in the header and no
    ''' units name.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)

        Dim sErrMsg As String = ""
        Dim sHelpMsg As String = ""
        Dim iReturn As Integer = 0

        sErrMsg = udtGlobal.ProgramTitle & " System Manager" & vbNewLine
        sErrMsg &= "Update: " & udtGlobal.LastUpdate & vbNewLine
        sErrMsg &= gsWinVer & vbNewLine

        If udtGlobal.iUnits = PrintUnit.Metric And gbCommaSep Then sErrMsg &= "Decimal Setting: Comma" & vbNewLine
        sErrMsg &= "Date: " & DateString & " Time: " & TimeString & vbNewLine
        sErrMsg &= vbNewLine

        sErrMsg &= "Error " & Err().Number & ": " & routineName & vbNewLine
        sErrMsg &= "Error: " & theError.Message & vbNewLine
        sErrMsg &= "Source: " & theError.Source & vbNewLine

        sErrMsg &= vbNewLine & "*****************************************"
        ErrorLog(sErrMsg, False)

    End Sub

    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)

        'records application errors to a text file in case user does not call us.

        Dim sPath As String = ""
        Dim bKillFile As Boolean = False

        ' Any failure opening or writing the log is ignored, so logging never raises back into the
        ' handler that called it.
        On Error Resume Next

        ' gsSystemPath has no trailing separator, so one is added here.
        sPath = gsSystemPath & "\" & "error.txt"

        'should not need to remove anymore...it will keep a running log of all errors.
        If File.Exists(sPath) And bKillFile = True Then Kill(sPath)

        ' File number 1 is fixed; if it is already open elsewhere, the open fails silently and the
        ' entry is lost.
        FileOpen(1, sPath, OpenMode.Append)
        ' WriteLine puts the message in double quotes in the file.
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile = True Then
            If File.Exists(sPath) Then Process.Start(sPath)
        End If

    End Sub

End Module
