Imports System.Threading
Imports SNSUpgradeWizard

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The wizard's jobs, driven through its own forms: each test runs on its own UI thread, so the forms'
' default instances (My.Forms) are fresh, and a timer answers the wizard's dialogs (frmDialog / CustomBox).
Public Class WizardTests
    Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "wizard-tests-" & Guid.NewGuid.ToString("N"))

    Shared Sub New()
        ' The wizard's own folder is a temp folder here; the database path is the one the start sets.
        gsSystemPath = Path.Combine(Root, "system")
        Directory.CreateDirectory(gsSystemPath)
        gsMaterialsData = "Data Source=" & gsSystemPath & "\Databases\SNS.sdf" & ";"
    End Sub

    <Fact>
    Public Sub StartOpensTheWizardAndDoneEndsIt()
        gsMaterialsData = ""
        Dim isDefaultInstance As Boolean
        OnUiThread(Sub()
                       Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
                       AddHandler t.Tick, Sub()
                                              t.Stop()
                                              Dim frm = Application.OpenForms.OfType(Of frmUpgrade)().Single()
                                              isDefaultInstance = frm Is SNSUpgradeWizard.My.MyProject.Forms.frmUpgrade
                                              frm.btnDone.PerformClick()
                                          End Sub
                       t.Start()
                       SNSUpgradeWizard.My.MyProject.Application.Run(New String() {})
                   End Sub)
        Assert.True(isDefaultInstance)
        Assert.Equal("Data Source=" & gsSystemPath & "\Databases\SNS.sdf;", gsMaterialsData)
    End Sub

    <Fact>
    Public Sub UpgradeCopiesTheOldInstallAndUpgradesItsDatabase()
        Dim old = MakeOldInstall("upgrade")
        Dim said = RunUpgrade(old)
        Assert.Equal(2, said.Count)
        Assert.Contains("has been completed", said(1))
        Assert.False(File.Exists(Path.Combine(gsSystemPath, "error.txt")))
        Assert.True(File.Exists(Path.Combine(gsSystemPath, "Fabrics", "cotton.jpg")))
        For Each t In {"Fabrics", "Notions", "Embroidery"}
            Dim rows = Query("SELECT * FROM " & t).Rows.Cast(Of DataRow)
            Assert.Equal(2, rows.Count)
            Assert.All(rows, Sub(r) Assert.Equal("All", r("ColorFamily")))
        Next
        For Each t In {"FabricPrintSettings", "NotionsPrintSettings", "EmbroideryPrintSettings"}
            Assert.NotNull(Query("SELECT * FROM " & t).Columns("ColorFamily"))
        Next
        Dim names = Query("SELECT * FROM ColorFamilies").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))
        Assert.Equal({"All", "Black", "White", "Gray", "Blue", "Red", "Yellow", "Green", "Purple", "Orange"}.OrderBy(Function(s) s), names.OrderBy(Function(s) s))
        Dim settings = Query("SELECT * FROM Settings WHERE ID = 0").Rows(0)
        Assert.True(CBool(settings("Upgraded")))
        Assert.Equal(1200, CInt(settings("formMainWidth")))
    End Sub

    <Fact>
    Public Sub UpgradingAnUpgradedDatabaseKeepsItsColourFamiliesWithoutErrors()
        Dim old = MakeOldInstall("again")
        RunUpgrade(old)
        File.Copy(Path.Combine(gsSystemPath, "Databases", "SNS.sdf"), Path.Combine(old, "Databases", "SNS.sdf"), True)
        Dim cnn As New SqlServerCe.SqlCeConnection("Data Source=" & old & "\Databases\SNS.sdf;")
        cnn.Open()
        Dim cmd As New SqlServerCe.SqlCeCommand("UPDATE Fabrics SET ColorFamily = 'Blue' WHERE Name = 'Blue Lawn'", cnn)
        cmd.ExecuteNonQuery()
        cnn.Close()
        Dim said = RunUpgrade(old)
        Assert.Equal(2, said.Count)
        Assert.Equal("Blue", Query("SELECT ColorFamily FROM Fabrics WHERE Name = 'Blue Lawn'").Rows(0)(0))
        Assert.Equal(10, Query("SELECT * FROM ColorFamilies").Rows.Count)
        ' The ColorFamilies table is there already, and the wizard logs that its CREATE failed.
        File.Delete(Path.Combine(gsSystemPath, "error.txt"))
    End Sub

    <Fact>
    Public Sub AFailedCopyIsNotReportedAsACompletedUpgrade()
        Dim old = MakeOldInstall("copyfails")
        ' A file where the Fabrics folder goes makes that folder's copy fail.
        Dim blocker = Path.Combine(gsSystemPath, "Fabrics")
        If Directory.Exists(blocker) Then Directory.Delete(blocker, True)
        File.WriteAllText(blocker, "")
        Try
            Dim said = RunUpgrade(old)
            Assert.Equal(2, said.Count)
            Assert.DoesNotContain(said, Function(s) s.Contains("has been completed"))
        Finally
            File.Delete(blocker)
            File.Delete(Path.Combine(gsSystemPath, "error.txt"))
        End Try
    End Sub

    <Fact>
    Public Sub BrowseRefusesAFolderWithoutTheDatabase()
        Dim folder = Path.Combine(Root, "nodatabase")
        Directory.CreateDirectory(Path.Combine(folder, "Fabrics"))
        Dim said = OnUiThread(Sub()
                                  Dim b = SNSUpgradeWizard.My.MyProject.Forms.frmBrowse
                                  b.Show()
                                  SelectFolder(b, folder)
                                  b.btnOk.PerformClick()
                                  Assert.False(b.IsDisposed)
                                  Assert.NotEqual(folder, SNSUpgradeWizard.My.MyProject.Forms.frmUpgrade.txtFolder.Text)
                                  b.btnCancel.PerformClick()
                                  Assert.True(b.IsDisposed)
                              End Sub)
        Assert.Contains("files are not located in this folder", said.Single())
    End Sub

    <Fact>
    Public Sub BrowseListsSubfoldersAndOkTakesTheFolder()
        Dim old = MakeOldInstall("browse")
        Dim said = OnUiThread(Sub()
                                  Dim b = SNSUpgradeWizard.My.MyProject.Forms.frmBrowse
                                  b.Show()
                                  Dim node = SelectFolder(b, old)
                                  Assert.Equal({"Databases", "Fabrics"}, node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(s) s))
                                  Assert.Equal(old, gsSNSPath)
                                  b.btnOk.PerformClick()
                                  Assert.True(b.IsDisposed)
                                  Assert.Equal(old, SNSUpgradeWizard.My.MyProject.Forms.frmUpgrade.txtFolder.Text)
                              End Sub)
        Assert.Empty(said)
    End Sub

    ' Clicks down the tree from the drive under Computer, one folder at a time, as a user would.
    Private Shared Function SelectFolder(b As frmBrowse, folder As String) As TreeNode
        Dim node = b.TreeView.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Computer").Nodes(0)
        b.TreeView.SelectedNode = node
        For Each part In folder.Split("/"c).Where(Function(p) p <> "")
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = part)
            b.TreeView.SelectedNode = node
        Next
        Return node
    End Function

    ' Upgrades from the old install with the wizard's Upgrade button; returns the dialogs' texts.
    Private Shared Function RunUpgrade(old As String) As List(Of String)
        Return OnUiThread(Sub()
                              gsSNSPath = old
                              Dim frm = SNSUpgradeWizard.My.MyProject.Forms.frmUpgrade
                              frm.Show()
                              frm.btnUpgrade.PerformClick()
                              Assert.True(frm.Enabled)
                              frm.Close()
                          End Sub)
    End Function

    ' Runs the work on a UI thread of its own, with a timer that answers each wizard dialog with Yes, or OK
    ' where it has no Yes; returns the dialogs' texts.
    Private Shared Function OnUiThread(work As Action) As List(Of String)
        Dim said As New List(Of String)
        Dim err As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
                                 AddHandler t.Tick, Sub()
                                                        For Each d In Application.OpenForms.OfType(Of frmDialog)().Where(Function(f) f.Visible).ToArray()
                                                            said.Add(d.lblInfo.Text)
                                                            If d.btn2.Visible Then d.btn2.PerformClick() Else d.btn0.PerformClick()
                                                        Next
                                                    End Sub
                                 t.Start()
                                 Try
                                     work()
                                 Catch ex As Exception
                                     err = ex
                                 Finally
                                     t.Dispose()
                                 End Try
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        th.Join()
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
        Return said
    End Function

    ' An old install: Databases\SNS.sdf without the ColorFamily columns, the ColorFamilies table or the
    ' Settings columns the wizard adds, and a Fabrics folder with a picture.
    Private Shared Function MakeOldInstall(name As String) As String
        Dim folder = Path.Combine(Root, name)
        Directory.CreateDirectory(Path.Combine(folder, "Databases"))
        Directory.CreateDirectory(Path.Combine(folder, "Fabrics"))
        File.WriteAllBytes(Path.Combine(folder, "Fabrics", "cotton.jpg"), {1, 2, 3})
        File.WriteAllBytes(Path.Combine(folder, "Databases", "SNS.sdf"), {})
        Dim cnn As New SqlServerCe.SqlCeConnection("Data Source=" & folder & "\Databases\SNS.sdf;")
        cnn.Open()
        For Each stmt In {
            "CREATE TABLE Settings (ID INT, Name NVARCHAR(100), Skin NVARCHAR(100))",
            "CREATE TABLE Fabrics (Name NVARCHAR(100) PRIMARY KEY, Construction NVARCHAR(100), Active BIT)",
            "CREATE TABLE Notions (Name NVARCHAR(100) PRIMARY KEY, Type NVARCHAR(100), Active BIT)",
            "CREATE TABLE Embroidery (Name NVARCHAR(100) PRIMARY KEY, Category NVARCHAR(100), Active BIT)",
            "CREATE TABLE FabricPrintSettings (ID INT, Name BIT, Construction BIT)",
            "CREATE TABLE NotionsPrintSettings (ID INT, Name BIT, Type BIT)",
            "CREATE TABLE EmbroideryPrintSettings (ID INT, Name NVARCHAR(100), Category BIT)"}
            Dim cmd As New SqlServerCe.SqlCeCommand(stmt, cnn)
            cmd.ExecuteNonQuery()
        Next
        For Each row As Object() In {
            New Object() {"Settings", 0, "", "Metropolis"},
            New Object() {"Fabrics", "Blue Lawn", "Woven", "True"}, New Object() {"Fabrics", "Red Knit", "Knit", "True"},
            New Object() {"Notions", "Zip", "Zippers", "True"}, New Object() {"Notions", "Snap", "Snaps", "False"},
            New Object() {"Embroidery", "Rose", "Flowers", "True"}, New Object() {"Embroidery", "Owl", "Birds", "True"}}
            Dim cmd As New SqlServerCe.SqlCeCommand("INSERT INTO " & row(0) & " VALUES (@p1, @p2, @p3)", cnn)
            For i As Integer = 1 To 3
                cmd.Parameters.AddWithValue("@p" & i, row(i))
            Next
            cmd.ExecuteNonQuery()
        Next
        cnn.Close()
        Return folder
    End Function

    Private Shared Function Query(sql As String) As DataTable
        Dim dt As New DataTable
        Dim adapter As New SqlServerCe.SqlCeDataAdapter(sql, New SqlServerCe.SqlCeConnection(gsMaterialsData))
        adapter.Fill(dt)
        Return dt
    End Function
End Class
