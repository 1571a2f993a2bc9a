''' <summary>
''' Holds state shared across the upgrade wizard: message-box style and answer codes, the udtGlobal
''' settings, the udtDisplay screen size, and the program and OS strings used in error reports. It
''' also holds gsMaterialsData, the connection string each database module reads when it creates a
''' connection.
''' </summary>
Module modUpgradeGlobals

    Public Const MsgBoxOk As Integer = 1
    Public Const MsgBoxYesNo As Integer = 2
    Public Const MsgBoxYesNoCancel As Integer = 3
    Public Const MsgYes As Integer = 2
    Public Const MsgNo As Integer = 1

    Public udtGlobal As NewGlobalSetting

    Public udtDisplay As NewDisplayRes

    Public Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer

    End Structure

    Public Structure NewGlobalSetting

        Dim Program As String
        Dim SkinName As String
        Dim ProgramTitle As String
        Dim LastOpenPath As String
        Dim WindowState As Integer
        Dim Upgraded As Boolean

        ''Stores size and position for main and help forms
        Dim formMainSize As Size
        Dim formMainPt As Point
        Dim formHelpSize As Size
        Dim formHelpPt As Point
        Dim formTextPt As Point

    End Structure


    Public gsSystemPath As String = My.Application.Info.DirectoryPath
    Public gsWinVer As String = My.Computer.Info.OSFullName

    Public gsSNSPath As String = ""
    Public gsNewFilePath As String = ""
    Public gsOldFilePath As String = ""

    Public intMsgReturn As Integer = 0

    ''Global variable for Production / Demo version of program
    Public gbRetailMode As Boolean = False

    ''' <summary>
    ''' Empty until set; modUpgradeFieldUpdate's shared Conn reads it when that module is first
    ''' used.
    ''' </summary>
    Public gsMaterialsData As String = ""

End Module
