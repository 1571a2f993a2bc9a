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

    ''' <summary>The texts of a catalogue tree's top nodes, one a record.</summary>
    Friend Function NodeNames(oTree As TreeView) As String()
        Return oTree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>Runs the program's message loop briefly so timers and posted events run.</summary>
    Friend Sub Pump(Optional ByVal iMilliseconds As Integer = 100)
        Dim dEnd As Date = Now.AddMilliseconds(iMilliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < dEnd
    End Sub

    ''' <summary>A fresh program folder with frmMain and Welcome shown; oClick then opens a screen from Welcome.</summary>
    Friend Function OpenFromWelcome(Optional oClick As Action = Nothing, Optional iWait As Integer = 100) As String
        Dim sFolder As String = NewProgramFolder()
        WelroRio.LoadSettings()
        Forms.frmMain.Show()
        Forms.frmWelcome.MdiParent = Forms.frmMain
        Forms.frmWelcome.Show()
        If oClick IsNot Nothing Then oClick() : Pump(iWait)
        Return sFolder
    End Function

    ''' <summary>Closes every screen a test opened (frmMain stays) and checks the program logged no error.</summary>
    Friend Sub CloseScreens()
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If oForm IsNot Forms.frmMain AndAlso Not TypeOf oForm Is WelroRio.frmDialog Then oForm.Dispose()
        Next
        Dim sError As String = WelroRio.gsSystemPath & "/error.txt"
        Assert.False(File.Exists(sError), If(File.Exists(sError), File.ReadAllText(sError), ""))
    End Sub

    ''' <summary>Raises a tree node's click or double-click as the mouse does.</summary>
    Friend Sub ClickNode(oTree As TreeView, oNode As TreeNode, bDouble As Boolean)
        Raise(oTree, If(bDouble, "OnNodeMouseDoubleClick", "OnNodeMouseClick"), New TreeNodeMouseClickEventArgs(oNode, MouseButtons.Left, If(bDouble, 2, 1), 0, 0))
    End Sub

    ''' <summary>Calls a control's protected On... method, as the control does on a user's action.</summary>
    Friend Sub Raise(oControl As Control, sMethod As String, Optional e As EventArgs = Nothing)
        oControl.GetType().GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, {If(e, EventArgs.Empty)})
    End Sub

    Friend Function Descendants(oControl As Control) As IEnumerable(Of Control)
        Return oControl.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ''' <summary>A 400 x 300 photo in the program folder.</summary>
    Friend Function MakePhoto() As String
        Dim sPhoto As String = Path.Combine(WelroRio.gsSystemPath, "photo.jpg")
        Using oBitmap As New Bitmap(400, 300)
            Using g = Graphics.FromImage(oBitmap) : g.Clear(Color.SkyBlue) : End Using
            oBitmap.Save(sPhoto, Imaging.ImageFormat.Jpeg)
        End Using
        Return sPhoto
    End Function

    ''' <summary>Presses a picture's Open button and picks a new photo in the open-file dialog.</summary>
    Friend Sub AddPhoto(oButton As Button)
        Using New FileDialogAnswer(MakePhoto())
            oButton.PerformClick()
        End Using
    End Sub

    Friend Function WidthOf(sFile As String) As Integer
        Using oImage As Image = Image.FromFile(sFile)
            Return oImage.Width
        End Using
    End Function

    ''' <summary>A form's control or bar item by name (the designer's members are Friend, out of late binding's reach).</summary>
    Friend Function Item(oForm As Object, sName As String) As Object
        Return oForm.GetType().GetProperty(sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(oForm)
    End Function

    ''' <summary>An item screen (ItemScreens) opened from Welcome in a fresh program folder; an instance another test left behind is not the screen Welcome opens.</summary>
    Friend Function OpenItemScreen(sScreen As String) As Object
        Item(Forms, "frm" & sScreen).Dispose()
        OpenFromWelcome(Sub() Item(Forms.frmWelcome, "btn" & sScreen).PerformClick(), 200)
        Return Item(Forms, "frm" & sScreen)
    End Function

    ''' <summary>Types a record into an item screen: the name box (bare in sBoxes) gets sName, each "box=text" its text.</summary>
    Friend Sub FillRecord(f As Object, sName As String, sBoxes As String())
        For Each sBox In sBoxes
            Item(f, sBox.Split("="c)(0)).Text = If(sBox.Contains("="), sBox.Split("="c)(1), sName)
        Next
    End Sub

    ''' <summary>Presses a Print button and checks the report editor shows sText from the written page sHtml.</summary>
    Friend Sub AssertReportShows(oPrint As DevExpress.XtraBars.BarItem, sHtml As String, sText As String)
        Using New DialogAnswerer()
            oPrint.PerformClick()
            Pump()
        End Using
        Assert.True(File.Exists(sHtml))
        Assert.True(Forms.frmReport.Visible)
        Assert.Same(Forms.frmMain, Forms.frmReport.MdiParent)
        Assert.Contains(sText, Forms.frmReport.rtfEdit.Text)
    End Sub

End Module

''' <summary>
''' The seven item screens, for a test that covers them all (xunit MemberData): the screen's name (its frm
''' and Welcome btn), its table, its tree, then the boxes a record needs ("box=text"; the name box bare).
''' Each screen's folder bears its name.
''' </summary>
Public NotInheritable Class ItemScreens
    Public Shared ReadOnly Property All As New List(Of Object()) From {
        New Object() {"Notions", "Notions", "tvNotions", New String() {"txtName", "cboConstruction=Metal", "cboType=Zipper"}},
        New Object() {"Patterns", "Patterns", "tvPatterns", New String() {"txtName", "cboCompany=Simplicity", "cboCategory=Tops", "cboBodyType=Misses"}},
        New Object() {"Publications", "Books", "tvPublications", New String() {"txtTitle1", "cboCategory=Book", "cboPublisher=Dover", "cboAuthor=Ann", "cboSubject=Quilting", "cboFormat=Paperback"}},
        New Object() {"Embroidery", "Embroidery", "tvEmbroidery", New String() {"txtName", "cboCategory=Flowers", "cboCompany=Acme", "txtArtist=Ann", "cboColorFamily=Blue"}},
        New Object() {"Equipment", "Equipment", "tvEquipment", New String() {"txtName", "cboType=Sewing", "txtMfg=Brother"}},
        New Object() {"Fabrics", "Fabrics", "tvMaterials", New String() {"txtName", "cboConstruction=Woven", "txtWidth=45"}},
        New Object() {"Projects", "Projects", "tvProjects", New String() {"txtName", "cboType=Quilt", "txtColor=Indigo"}}
    }
End Class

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

''' <summary>
''' While in use, acts once on the first visible form that matches (a dialog the program shows); on
''' Dispose, fails if none was shown and re-raises what failed inside it.
''' </summary>
Friend Class WhenShown
    Implements IDisposable
    Private ReadOnly oTimer As New Timer With {.Interval = 50}
    Private bShown As Boolean
    Private oError As Exception

    Friend Sub New(fMatch As Func(Of Form, Boolean), aAct As Action(Of Form))
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso fMatch(f))
                                    If oForm Is Nothing Then Return
                                    oTimer.Stop()
                                    bShown = True
                                    Try
                                        aAct(oForm)
                                    Catch ex As Exception
                                        oError = ex
                                        oForm.Dispose()
                                    End Try
                                End Sub
        oTimer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Dispose()
        If oError IsNot Nothing Then Throw New Exception("In the dialog: " & oError.Message, oError)
        Assert.True(bShown, "The expected dialog was not shown.")
    End Sub
End Class

Friend Class FormAction(Of T As Form)
    Inherits WhenShown
    Friend Sub New(aAct As Action(Of T))
        MyBase.New(Function(f) TypeOf f Is T, Sub(f) aAct(CType(f, T)))
    End Sub
End Class

''' <summary>Picks a file in Mono's open-file dialog as the user does: the name typed, then Open.</summary>
Friend Class FileDialogAnswer
    Inherits WhenShown
    Friend Sub New(sFile As String)
        MyBase.New(Function(f) f.GetType().Name = "DialogForm",
                   Sub(f)
                       Descendants(f).OfType(Of ComboBox).First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFile
                       Descendants(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                   End Sub)
    End Sub
End Class
