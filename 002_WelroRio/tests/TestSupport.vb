Imports System.IO

' Test helpers: a fresh copy of the program's folder for each test, and answers to the program's
' own message box (CustomBox -> frmDialog) while a test runs.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestSupport

    ''' <summary>The program's default form instances (My.Forms in the program).</summary>
    Friend ReadOnly Property Forms As WelroRio.My.MyProject.MyForms
        Get
            Return WelroRio.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Copies the data folders that the build lays out beside WelroRio.exe (Databases, BackUp,
    ''' the item folders, Contents, Help) into a new temporary folder and points the program at it.
    ''' </summary>
    Friend Function NewProgramFolder() As String
        ' Each test starts with no screen left open by the one before.
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            oForm.Dispose()
        Next
        If oWatchdog Is Nothing Then
            oWatchdog = New Timer With {.Interval = 1000}
            AddHandler oWatchdog.Tick, AddressOf CloseForgottenDialogs
            oWatchdog.Start()
        End If
        Dim sSource As String = Path.GetDirectoryName(GetType(WelroRio.frmMain).Assembly.Location)
        Dim sTarget As String = Path.Combine(Path.GetTempPath(), "sns-" & Guid.NewGuid().ToString("N"))
        For Each sDir As String In Directory.GetDirectories(sSource)
            FileIO.FileSystem.CopyDirectory(sDir, Path.Combine(sTarget, Path.GetFileName(sDir)))
        Next
        WelroRio.gsSystemPath = sTarget
        WelroRio.gsMaterialsData = "Data Source=" & sTarget & "\Databases\SNS.sdf;Password=test;"
        WelroRio.gsHelpHTML = sTarget & "\Contents\HTML\Help.htm"
        Return sTarget
    End Function

    Private oWatchdog As Timer
    Private ReadOnly oModalSeen As New Dictionary(Of Form, Date)

    ''' <summary>
    ''' A modal window that no test answers would stop the whole run; after ten seconds it is
    ''' cancelled, so the test goes on and fails on what it checks instead.
    ''' </summary>
    Private Sub CloseForgottenDialogs(sender As Object, e As EventArgs)
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not (oForm.Visible AndAlso oForm.Modal) Then Continue For
            If Not oModalSeen.ContainsKey(oForm) Then oModalSeen(oForm) = Now
            If Now.Subtract(oModalSeen(oForm)).TotalSeconds > 10 Then
                oModalSeen.Remove(oForm)
                Console.WriteLine("Closing a forgotten dialog: " & oForm.Text & " " & If(TryCast(oForm, WelroRio.frmDialog)?.lblInfo.Text, ""))
                oForm.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>Runs the program's message loop briefly so timers and posted events run.</summary>
    Friend Sub Pump(Optional ByVal iMilliseconds As Integer = 100)
        Dim dEnd As Date = Now.AddMilliseconds(iMilliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < dEnd
    End Sub

End Module

''' <summary>
''' While in use, presses the given button (btn0 OK, btn1 No, btn2 Yes, btn3 Cancel) on every
''' frmDialog the program shows, and keeps the messages it showed.
''' </summary>
Friend NotInheritable Class DialogAnswerer
    Implements IDisposable

    Private ReadOnly oTimer As New Timer With {.Interval = 30}
    Private ReadOnly sButton As String
    Friend ReadOnly Messages As New List(Of String)

    Friend Sub New(Optional ByVal sAnswer As String = "btn0")
        sButton = sAnswer
        AddHandler oTimer.Tick, AddressOf Answer
        oTimer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim oDialog = TryCast(oForm, WelroRio.frmDialog)
            If oDialog IsNot Nothing AndAlso oDialog.Visible Then
                Messages.Add(oDialog.lblInfo.Text)
                Dim oButton = If(oDialog.Controls(sButton).Visible, oDialog.Controls(sButton), oDialog.btn0)
                CType(oButton, Button).PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Dispose()
    End Sub
End Class
