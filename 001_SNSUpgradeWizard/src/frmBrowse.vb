Public Class frmBrowse
    Dim bIsLoading As Boolean = True

    Dim SearchNode As Windows.Forms.TreeNode
    Dim varDirectory As String = ""
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Private Sub frmBrowse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bIsLoading = True
        LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        Call FillTree()
        bIsLoading = False
    End Sub

    Private Sub subDirs(ByVal Path As String)
        Try
            Dim sDirectories() As String = System.IO.Directory.GetDirectories(Path)
            Dim N As TreeNode
            Dim i As Integer = TreeView.SelectedNode.Index
            Dim dirInfo As System.IO.DirectoryInfo
            Dim strDir As String
            Dim strNodeLabel As String
            For Each strDir In sDirectories
                dirInfo = New System.IO.DirectoryInfo(strDir)
                strNodeLabel = dirInfo.Name
                ' Children go under the selected node, not the node for Path, so the caller must
                ' select that node first.
                N = TreeView.SelectedNode.Nodes.Add(strNodeLabel)
                N.ImageIndex = 5
                N.Tag = strDir
            Next
        Catch ex As Exception
            ' Errors - ignore them

        End Try
    End Sub


    Private Sub FillTree()
        Dim iDrv As Integer = 0
        Dim iFld As Integer = 0
        Dim Drives() As String


        Try
            Drives = System.IO.Directory.GetLogicalDrives()

            Dim N As TreeNode
            ' Add Desktop
            N = TreeView.Nodes.Add("Desktop")
            N.Tag = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            N.ImageIndex = 8
            N.SelectedImageIndex = 8

            ' Add My Documents
            N = TreeView.Nodes.Add("Documents")
            N.Tag = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            N.ImageIndex = 5
            N.SelectedImageIndex = 6
            ' Computer
            Dim N2 As TreeNode
            N2 = TreeView.Nodes.Add("Computer")
            N2.Tag = "Computer"
            N2.ImageIndex = 9
            N2.SelectedImageIndex = 9
            ' Drives
            For iDrv = Drives.GetLowerBound(0) To Drives.GetUpperBound(0)
                N = N2.Nodes.Add(Drives(iDrv))
                N.Tag = Drives(iDrv)
                SetTVIcon(N)
                If Microsoft.VisualBasic.LCase(N.Tag) = "c:\" Then
                    ' Selecting the drive fires AfterSelect, which lists its subfolders and sets
                    ' gsSNSPath, so the path search below can find child nodes.
                    Me.TreeView.SelectedNode = N
                    Me.TreeView.SelectedNode.EnsureVisible()
                    Me.TreeView.SelectedNode.Expand()
                End If

            Next

            ' This must come after the drive loop, because selecting C:\ has just set gsSNSPath to
            ' the drive root.
            If System.IO.Directory.Exists("C:\ObviLin2") Then gsSNSPath = "C:\ObviLin2"  'Set Scan Path

            ' Get the scan path to set tree node in directory
            Dim iCnt As Integer = modUtilities.GetSubNodes()
            ' Static keeps the value between calls, but it is reset before use.
            Static varSearch As String = ""

            varSearch = FileNodes(iFld) & "\" & FileNodes(iFld + 1)
            For iFld = 0 To iCnt - 1
                ' Each match selects its node, and AfterSelect lists that node's subfolders, so
                ' the next, longer path can be found on the next pass. On no match the path is not
                ' extended.
                If SearchForNode(varSearch) Then
                    Me.TreeView.SelectedNode = SearchNode
                    Me.TreeView.SelectedNode.Expand()
                    Me.TreeView.SelectedNode.EnsureVisible()
                    If Me.TreeView.SelectedNode Is Nothing Then
                        Exit Sub
                    Else
                        varDirectory = Me.TreeView.SelectedNode.Tag
                        If varSearch.ToUpper = "C:\" Then
                        Else
                            varSearch = varSearch & "\" & FileNodes(iFld + 2)
                        End If
                    End If
                End If
            Next
            ' End GetScanPath

        Catch ex As Exception

        End Try
    End Sub

    Private Sub folderTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView.AfterSelect
        Dim strPath As String = CStr(TreeView.SelectedNode.Tag)

        ' Clearing first stops a reselected node from collecting duplicate children. Only one
        ' level is ever listed.
        TreeView.SelectedNode.Nodes.Clear()
        ' The "Computer" tag is not a folder, so its listing fails silently and Ok rejects it.
        If Not strPath Is Nothing Then
            Call subDirs(strPath)
        End If
        gsSNSPath = strPath  'Set Scan Path
        ' Folder nodes set no selected image of their own, so they use this tree-wide index.
        TreeView.SelectedImageIndex = 6
    End Sub

    Private Sub SetTVIcon(Nodx As TreeNode)
        Dim index As Integer

        ' A tag of four characters or fewer is taken as a drive root, e.g. "C:\" is three.
        If Len(Nodx.Tag) <= 4 Then
            index = DriveImageIndex(Nodx.Tag)
            Nodx.ImageIndex = index
            Nodx.SelectedImageIndex = Nodx.ImageIndex
        Else
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 6
        End If
    End Sub

    Private Function DriveImageIndex(driveName As String) As Integer

        Dim result As Integer
        result = 3

        Return result
    End Function

    Public Function SearchForNode(ByVal strNodeTag As String) As Boolean
        SearchNode = FindNode(strNodeTag)
        If Not SearchNode Is Nothing Then Return True
        Return False
    End Function

    Private Function FindNode(ByVal strNodeTag As String) As TreeNode
        For Each n As TreeNode In TreeView.Nodes
            ' Tags are compared as exact, case-sensitive strings.
            If n.Tag.ToString = strNodeTag Then Return n
            Dim n2 As TreeNode = FindNodeRecursive(n, strNodeTag)
            If Not n2 Is Nothing Then
                Return n2
            End If
        Next
        Return Nothing
    End Function
    Private Function FindNodeRecursive(ByVal n As TreeNode, ByVal strNodeTag As String) As TreeNode
        For Each ns As TreeNode In n.Nodes
            If ns.Tag.ToString = strNodeTag Then Return ns
            Dim n2 As TreeNode = FindNodeRecursive(ns, strNodeTag)
            If Not n2 Is Nothing Then
                Return n2
            End If
        Next
        Return Nothing
    End Function

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The folder is accepted only if it holds Databases\SNS.sdf.
        If Not IO.File.Exists(gsSNSPath & "\Databases\SNS.sdf") Then
            sMsg = "The Stitch-n-Stash v2 files are not located in this folder.  Please browse to the location of the Stitch-n-Stash v2 files."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' The folder is passed back before the form is disposed.
            frmUpgrade.txtFolder.Text = gsSNSPath
            Me.Dispose()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
