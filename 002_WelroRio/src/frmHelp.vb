''' <summary>
''' Shows the help window. Loading applies the skin and the saved position and size, shrinks the
''' form to fit a smaller display, fills the help tree, then calls GenerateHelpHTML for a fixed item
''' and opens the help-center page. Tree selections and tab changes call GenerateHelpHTML and show
''' gsHelpHTML whenever that file exists. gbShowHelp is set while the form is open and cleared on
''' close or Done.
''' </summary>
Public Class frmHelp
    Dim Nodx As TreeNode, Nodx2 As TreeNode
    Dim RootNode As TreeNode
    Dim sNodeText As String = ""
    Dim sDictItem As String = ""
    Dim sHelpItem As String = ""
    ''' <summary>
    ''' Stays True during Load so AfterSelect events raised while the tree is filled are ignored;
    ''' the Finally block clears it even if loading fails.
    ''' </summary>
    Dim bIsLoading As Boolean = False
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' Built once when the form is created, from gsSystemPath as it is at that moment.
    ''' </summary>
    Dim sHTMLName As String = gsSystemPath & "\Help\HelpCenter\helpcenter.htm"

    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            gbShowHelp = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.Location = udtGlobal.formHelpPt
            Me.Size = udtGlobal.formHelpSize
            ' For example, a 1024-wide display gives a width of 924; displays 1200 or wider keep
            ' the saved width.
            If udtDisplay.Width < 1200 Then Me.Width = udtDisplay.Width - 100
            If udtDisplay.Height < 825 Then Me.Height = udtDisplay.Height - 100

            LoadHelpControlArrays()

            'Set the Tree views
            SetHelpTree()

            sHelpItem = "Stitch-n-Stash"
            GenerateHelpHTML(sHelpItem)
            If IO.File.Exists(sHTMLName) Then webCenter.Navigate(sHTMLName)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmHelp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        gbShowHelp = False
        Me.Dispose()
    End Sub

    Private Sub tvIndex_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvIndex.AfterSelect
        If Not bIsLoading Then
            ' The node's visible text is the key passed to GenerateHelpHTML.
            sHelpItem = tvIndex.SelectedNode.Text
            GenerateHelpHTML(sHelpItem)

            If IO.File.Exists(gsHelpHTML) Then webIndex.Navigate(gsHelpHTML)
        End If
    End Sub

    Private Sub btnEUlA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEUlA.ItemClick
        If IO.File.Exists(gsSystemPath & "\Help\SNSEula.pdf") Then Process.Start(gsSystemPath & "\Help\SNSEula.pdf")
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles tbDone.ItemClick
        ' Geometry is saved only here; closing through the window's close box clears gbShowHelp
        ' without saving it.
        UdtGlobal.formHelpSize.Width = Me.Width
        UdtGlobal.formHelpSize.Height = Me.Height
        UdtGlobal.formHelpPt.X = Me.Location.X
        UdtGlobal.formHelpPt.Y = Me.Location.Y
        Call UpdateSettings()
        gbShowHelp = False
        webIndex.Dispose()
        Me.Dispose()
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        If e.Page Is tabAll.TabPages(0) Then
            If IO.File.Exists(sHTMLName) Then webCenter.Navigate(sHTMLName)

        ElseIf e.Page Is tabAll.TabPages(1) Then
            ' Each switch to the second tab restarts the index at Introduction.
            sHelpItem = "Introduction"
            GenerateHelpHTML(sHelpItem)
            If IO.File.Exists(gsHelpHTML) Then webIndex.Navigate(gsHelpHTML)
        End If
    End Sub

End Class
