''' <summary>
''' Builds the help index shown in tvIndex as a fixed three-level tree of topic nodes. SetHelpTree
''' appends seven top-level topics in order, each followed by its own subtopics, and then selects
''' the first node in the tree. The image index marks the depth: 0 for top-level topics, 1 for their
''' children and 2 for grandchildren. The three private fields are reusable cursors that hold the
''' node most recently added at each level, so each parent's Add must come before the Adds of the
''' children that hang from it.
''' </summary>
Module modHelpTrees
    ''' <summary>
    ''' Cursor for the current second-level node. It is reassigned at every second-level Add, so
    ''' grandchildren attach to whichever node it held last.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Cursor for third-level nodes. It is only written and never used as a parent.
    ''' </summary>
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' After SetHelpTree returns, this still points at the last root added, Image Gallery.
    ''' </summary>
    Private RootNode As TreeNode

    ''' <summary>
    ''' Each call appends a full new set of topics, because nothing here clears tvIndex.Nodes. A
    ''' second call would therefore produce duplicate roots.
    ''' </summary>
    Friend Sub SetHelpTree()
        RootNode = tvIndex.Nodes.Add("Stitch-n-Stash")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' Every node gets the same tag "SNS", so the tag alone cannot tell topics apart.
        RootNode.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Technical Support")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("System Tools")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        ' These four grandchildren hang from System Tools because Nodx was last set to it. Adding
        ' another Nodx assignment before this block would move them under a different parent.
        Nodx1 = Nodx.Nodes.Add("Back Up Files")
        ' Grandchildren get an explicit regular-style copy of the tree's font. The second-level
        ' nodes above leave NodeFont unset and inherit the tree's font.
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        Nodx1 = Nodx.Nodes.Add("Program Updates")
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        Nodx1 = Nodx.Nodes.Add("Product Activation")
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        Nodx1 = Nodx.Nodes.Add("Upgrade Wizard")
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        ' ExpandAll opens both levels beneath this root, and EnsureVisible scrolls the tree so the
        ' root is in view.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = tvIndex.Nodes.Add("Catalog Your Stash")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Enter Data")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Customize Lists")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Select Views")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Menu Functions")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Images")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        ' Images is the only Catalog Your Stash child that has subtopics.
        Nodx1 = Nodx.Nodes.Add("Open Image")
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        Nodx1 = Nodx.Nodes.Add("Clear Image")
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        Nodx1 = Nodx.Nodes.Add("Full Size")
        Nodx1.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx1.ImageIndex = 2
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Color Palettes")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Print Record and Sources have no children, so neither gets an ExpandAll call.
        RootNode = tvIndex.Nodes.Add("Print Record")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "SNS"

        RootNode = tvIndex.Nodes.Add("Report Editor")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Settings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = tvIndex.Nodes.Add("Sources")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "SNS"

        RootNode = tvIndex.Nodes.Add("View Stash")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Search Stash")
        ' Unlike other second-level nodes, the View Stash children also take the explicit regular
        ' font while keeping image index 1.
        Nodx.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Print Stash")
        Nodx.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        Nodx = RootNode.Nodes.Add("Export Stash")
        Nodx.NodeFont = New Font(tvIndex.Font, FontStyle.Regular)
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "SNS"
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = tvIndex.Nodes.Add("Image Gallery")
        RootNode.ForeColor = Color.SteelBlue
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "SNS"
        ' Image Gallery has no children, so ExpandAll changes nothing here; EnsureVisible still
        ' scrolls to it.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' Nodes(0) is the first node in the whole tree, which is Stitch-n-Stash only if tvIndex
        ' was empty before this call.
        tvIndex.SelectedNode = tvIndex.Nodes(0)
    End Sub

End Module
