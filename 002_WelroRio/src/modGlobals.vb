Module modGlobals

    ''' <summary>
    ''' Every path built from this joins with "\", relying on DirectoryPath having no trailing
    ''' separator.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath 'remove trailing slash

    Friend gsMaterialsData As String = ""

    ''' <summary>
    ''' Shown in the header of every error report.
    ''' </summary>
    Friend gsWinVer As String = My.Computer.Info.OSFullName

    ''' <summary>
    ''' Built from gsSystemPath during module initialization, so this must stay declared below
    ''' gsSystemPath.
    ''' </summary>
    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\Help.htm"

    Friend gsReportDocSave As String = ""
    Friend gsReportDocLoad As String = ""

    Friend giReportType As Integer = 0 'defaults to grid.  This gets set when the user selects something in the tree.
    Friend gbShowHelp As Boolean = False
    Friend gbShowMovies As Boolean = False
    Friend gbPrintImages As Boolean = False
    Friend intMsgReturn As Integer = 0

    'Used for testing during development
    '---------------------------------
    Friend gbReleaseMode As Boolean = False 'used to set paths for development only.
    '---------------------------------

    Friend gbLandscapeMode As Boolean = False 'was used to display large screenshot images

    Friend giImageClicked As Integer = 0
    Friend gbShowUpdate As Boolean = False

    ''' <summary>
    ''' Upper bound 25 gives 26 slots, indices 0 to 25.
    ''' </summary>
    Friend gsGridItems(25) As String
    Friend giGridItemsCount As Integer = 0

    Friend giLicenseID As Integer = 0
    Friend gsLicensePW As String = ""
    Friend gsErrMsg As String = ""
    Friend gsFileExt As String = ""
    Friend gsFilePath As String = ""
    Friend giWelcomeFlag As Integer = 0

    'this is used just by the Stash Inventory tracker
    Friend gbRetailMode As Boolean = False
    Friend gbInternetConnection As Boolean = False

End Module
