Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    ' The wizard's start: the application framework opens frmUpgrade's default instance.
    Partial Class MyApplication

        Public Sub New()
            MyBase.New(AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmUpgrade
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
            ' The same database as the main program, before modUpgradeFieldUpdate is first used.
            gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\SNS.sdf" & ";"
        End Sub
    End Class
End Namespace
