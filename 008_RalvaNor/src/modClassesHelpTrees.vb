''' <summary>
''' Builds the tvClasses tree as five bold top-level groups of topic nodes, all tagged "PDS", with
''' image 0 on groups and image 1 on topics. FillRootNode leaves each new group in RootNode, and
''' FillChildNode1 appends under whatever RootNode holds at that moment, so every group must be
''' added before its children. A child call made before any root call finds RootNode still Nothing
''' and throws. Each group is expanded once its children are in.
''' </summary>
Module modClassesHelpTrees
    Private Nodx As TreeNode = Nothing
    Private Nodx1 As TreeNode = Nothing
    Private RootNode As TreeNode = Nothing

    Friend Sub SetClassesTree()
        'PatternAnatomy
        FillRootNode(tvClasses, 0, "PDS", "Pattern Anatomy  ")
        FillChildNode1(1, "PDS", "Anatomy of the Collar")
        FillChildNode1(1, "PDS", "Anatomy of the Dart")
        FillChildNode1(1, "PDS", "Anatomy of the Pocket")
        FillChildNode1(1, "PDS", "Anatomy of the Sleeve")
        FillChildNode1(1, "PDS", "Anatomy of the Sloper")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'General
        FillRootNode(tvClasses, 0, "PDS", "General  ")
        FillChildNode1(1, "PDS", "Add Seams")
        FillChildNode1(1, "PDS", "Design with Darts")
        FillChildNode1(1, "PDS", "Design with Style Lines")
        FillChildNode1(1, "PDS", "Draft Facings")
        FillChildNode1(1, "PDS", "True Darts")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Skirts and Pants
        FillRootNode(tvClasses, 0, "PDS", "Skirts and Pants  ")
        FillChildNode1(1, "PDS", "Draft Circles")
        FillChildNode1(1, "PDS", "Gored Skirt")
        FillChildNode1(1, "PDS", "Wrap Skirt")
        FillChildNode1(1, "PDS", "Culottes")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Sleeves
        FillRootNode(tvClasses, 0, "PDS", "Sleeves  ")
        FillChildNode1(1, "PDS", "Petal Sleeve")
        FillChildNode1(1, "PDS", "Puff Sleeve")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Pockets
        FillRootNode(tvClasses, 0, "PDS", "Pockets  ")
        FillChildNode1(1, "PDS", "Applied Pockets")
        FillChildNode1(1, "PDS", "Cut-On Pockets")
        FillChildNode1(1, "PDS", "Integrated Pockets")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nodes(0) is the Pattern Anatomy group, the first root added above.
        tvClasses.SelectedNode = tvClasses.Nodes(0)
    End Sub

    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, _
                               ByVal sTag As String, ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        ' The trailing spaces in the group labels give the bold text room, since labels are
        ' measured with the tree's regular font.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub

    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        ' This nests a third level under the node most recently added by FillChildNode1, so it
        ' needs Nodx set first.
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

End Module
