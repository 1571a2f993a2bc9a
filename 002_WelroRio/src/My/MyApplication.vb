' Sets up the application framework as a single instance with visual styles, which shuts down when
' the main form closes. Startup sets global program details and builds the materials database
' connection string from values filled by GetCodes. It then enables DevExpress form skins, shows
' the splash screen, and only then runs LoadSettings and StartProgram. Shutdown calls
' UpdateSettings, and unhandled exceptions go to GeneralError without ending the program.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    Partial Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThrough()>
        Public Sub New()
            MyBase.New(AuthenticationMode.Windows)
            ' A second launch raises StartupNextInstance in this running process instead of
            ' starting a new one.
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            ' My.Settings are not saved automatically; the Shutdown handler calls UpdateSettings
            ' instead.
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThrough()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmMain
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
            Dim strSerial As String = ""
            Dim lngReleaseCode As Integer = 0

            'set default release mode for the program
            gbReleaseMode = False

            udtGlobal.ProgramTitle = "Stitch-n-Stash v7"
            udtGlobal.Program = "SNS7"
            udtGlobal.LastUpdate = "January 01, 2024"

            GetCodes(strSerial, lngReleaseCode)
            ' strSerial, as left by GetCodes, becomes the database password, so GetCodes must run
            ' first.
            gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\SNS.sdf" & ";Password=" & strSerial & ";"


            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.BonusSkins).Assembly)
            DevExpress.Skins.SkinManager.EnableFormSkins()
            DevExpress.Skins.SkinManager.EnableFormSkinsIfNotVista()
            DevExpress.Skins.SkinManager.EnableMdiFormSkins()

            'show splash screen
            My.Forms.frmSplash.Show()
            ' Lets the splash form paint before the blocking settings load and program start.
            My.Application.DoEvents()

            'load settings
            LoadSettings()

            'start the program
            StartProgram()

        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            UpdateSettings()
        End Sub


        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim strTrace As New StackTrace(e.Exception, True)
            ' Frame 0 of the exception's own trace is the method where it was thrown.
            Dim method As StackFrame = strTrace.GetFrame(0)
            Dim methodInfo As System.Reflection.MethodBase = method.GetMethod()

            Dim strError As String = "Method: " & methodInfo.Name

            GeneralError(strError, e.Exception)
            ' Keeps the application running after the error is reported.
            e.ExitApplication = False
        End Sub
    End Class
End Namespace
