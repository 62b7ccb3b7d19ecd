''' <summary>
''' Builds the pattern-class help tree as five bold top-level topics, each with its child topics,
''' and every node is tagged "PDS". Three module fields hold the most recently added node at each
''' depth, so FillRootNode must run before FillChildNode1, and FillChildNode1 before FillChildNode2.
''' Each child call attaches to whatever node the previous call left in the field one level up.
''' </summary>
Friend Module modClassesHelpTrees

    ''' <summary>
    ''' Holds the last node added by FillChildNode1, so FillChildNode2 can nest under it.
    ''' </summary>
    Private Nodx As System.Windows.Forms.TreeNode = Nothing
    Private Nodx1 As System.Windows.Forms.TreeNode = Nothing
    ''' <summary>
    ''' Newest top-level node; each FillRootNode call replaces it, and FillChildNode1 adds under it.
    ''' </summary>
    Private RootNode As System.Windows.Forms.TreeNode = Nothing

    Friend Sub SetClassesTree()

        ' Each block adds a root, then its children, then expands it. Image index 0 marks roots
        ' and 1 marks children, and the trailing spaces lengthen the bold label.
        FillRootNode(tvClasses, 0, "PDS", "Pattern Anatomy" & Space(2))
        FillChildNode1(1, "PDS", "Anatomy of the Collar")
        FillChildNode1(1, "PDS", "Anatomy of the Dart")
        FillChildNode1(1, "PDS", "Anatomy of the Pocket")
        FillChildNode1(1, "PDS", "Anatomy of the Sleeve")
        FillChildNode1(1, "PDS", "Anatomy of the Sloper")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvClasses, 0, "PDS", "General" & Space(2))
        FillChildNode1(1, "PDS", "Add Seams")
        FillChildNode1(1, "PDS", "Design with Darts")
        FillChildNode1(1, "PDS", "Design with Style Lines")
        FillChildNode1(1, "PDS", "Draft Facings")
        FillChildNode1(1, "PDS", "True Darts")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvClasses, 0, "PDS", "Skirts and Pants" & Space(2))
        FillChildNode1(1, "PDS", "Draft Circles")
        FillChildNode1(1, "PDS", "Gored Skirt")
        FillChildNode1(1, "PDS", "Wrap Skirt")
        FillChildNode1(1, "PDS", "Culottes")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvClasses, 0, "PDS", "Sleeves" & Space(2))
        FillChildNode1(1, "PDS", "Petal Sleeve")
        FillChildNode1(1, "PDS", "Puff Sleeve")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvClasses, 0, "PDS", "Pockets" & Space(2))
        FillChildNode1(1, "PDS", "Applied Pockets")
        FillChildNode1(1, "PDS", "Cut-On Pockets")
        FillChildNode1(1, "PDS", "Integrated Pockets")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nodes.Item(0) is the first root added, "Pattern Anatomy".
        tvClasses.SelectedNode = tvClasses.Nodes.Item(0)

    End Sub
    Private Sub FillRootNode(ByVal tv As System.Windows.Forms.TreeView,
                            ByVal imgIndex As Integer,
                            ByVal sTag As String,
                            ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        RootNode.NodeFont = New System.Drawing.Font(tv.Font, System.Drawing.FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag

    End Sub
    Private Sub FillChildNode1(ByVal imgIndex As Integer,
                                ByVal sTag As String,
                                ByVal sText As String)

        ' RootNode starts as Nothing, so calling this before any FillRootNode throws a
        ' NullReferenceException.
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag

    End Sub
    Private Sub FillChildNode2(ByVal imgIndex As Integer,
                                ByVal sTag As String,
                                ByVal sText As String)

        ' Nests under the last FillChildNode1 node, even when that node belongs to an earlier
        ' root.
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag

    End Sub


End Module
