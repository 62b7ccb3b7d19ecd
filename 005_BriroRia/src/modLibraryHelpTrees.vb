''' <summary>
''' Builds the alphabetical library help index in tvIndex, with one bold root per initial letter
''' holding that letter's topics. It uses private copies of FillRootNode, FillChildNode1 and
''' FillChildNode2, and their RootNode, Nodx and Nodx1 fields are separate from the learning
''' module's. The same order applies: root, then first level, then second level. Every letter root
''' is expanded and scrolled into view without any HelpExpand check, and the first node is selected
''' at the end.
''' </summary>
Module modLibraryHelpTrees
    ''' <summary>
    ''' Holds the last first-level node added. The Full Screen tool list under "F" nests beneath it.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' Holds the current letter root, which every ExpandAll and EnsureVisible call below acts on.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Adds fourteen letter roots with image index 2. Their topics use image index 1 and the tag
    ''' "LIB", except "Print Style Summary", which is tagged "RPT". Nodes are appended, so a repeat
    ''' call duplicates the index. There is no Try block, so any exception goes to the caller.
    ''' </summary>
    Friend Sub SetLibraryIndexTree()
        FillRootNode(tvIndex, 2, "", "A")
        FillChildNode1(1, "LIB", "Active Chart")
        FillChildNode1(1, "LIB", "Active Style")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "C")
        FillChildNode1(1, "LIB", "Calibration Square")
        FillChildNode1(1, "LIB", "Collars Tab")
        FillChildNode1(1, "LIB", "Compare Patterns")
        FillChildNode1(1, "LIB", "Components")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "D")
        FillChildNode1(1, "LIB", "Darts Tab")
        FillChildNode1(1, "LIB", "Decimal Chart")
        FillChildNode1(1, "LIB", "Default Style Settings")
        FillChildNode1(1, "LIB", "Defaults Tab")
        FillChildNode1(1, "LIB", "Delete Style")
        FillChildNode1(1, "LIB", "Design and Fit Settings")
        FillChildNode1(1, "LIB", "Design Toolbar")
        FillChildNode1(1, "LIB", "Designing Styles")
        FillChildNode1(1, "LIB", "Details Tab")
        FillChildNode1(1, "LIB", "Dimensions Tab")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "E")
        FillChildNode1(1, "LIB", "Ease Chart")
        FillChildNode1(1, "LIB", "Edit Patterns")
        FillChildNode1(1, "LIB", "Edit Style Record")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "F")
        FillChildNode1(1, "LIB", "Fit Garment Overlay")
        FillChildNode1(1, "LIB", "Fit and Design Settings")
        FillChildNode1(1, "LIB", "Full Screen")
        ' Only when gsHelpFlag equals "frmFullScreen" does "Full Screen" gain twenty-two tool
        ' entries with image index 3. They nest under it because it was the most recent
        ' FillChildNode1 call.
        If gsHelpFlag = "frmFullScreen" Then
            FillChildNode2(3, "", "Align (AL)")
            FillChildNode2(3, "", "Arc (AR)")
            FillChildNode2(3, "", "Change Prop (CH)")
            FillChildNode2(3, "", "Clicking")
            FillChildNode2(3, "", "Construction Pts (CP)")
            FillChildNode2(3, "", "Direct Distance Entry")
            FillChildNode2(3, "", "Flip Vertical (FV)")
            FillChildNode2(3, "", "Flip Horizontal (FH)")
            FillChildNode2(3, "", "Group (GP)")
            FillChildNode2(3, "", "Ungroup (GX)")
            FillChildNode2(3, "", "Intersect (IN)")
            FillChildNode2(3, "", "Keys")
            FillChildNode2(3, "", "Line (LI)")
            FillChildNode2(3, "", "Measure Distance (MS)")
            FillChildNode2(3, "", "Measure Angle (MA)")
            FillChildNode2(3, "", "Move Point (MP)")
            FillChildNode2(3, "", "Open Files (FO)")
            FillChildNode2(3, "", "Pan")
            FillChildNode2(3, "", "Selecting Objects")
            FillChildNode2(3, "", "Snapping")
            FillChildNode2(3, "", "Trap Angle")
            FillChildNode2(3, "", "Zoom All (ZA)")
        End If
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "G")
        FillChildNode1(1, "LIB", "Garment Dimensions")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "M")
        FillChildNode1(1, "LIB", "Measure Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "O")
        FillChildNode1(1, "LIB", "Overlay Tab")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "P")
        FillChildNode1(1, "LIB", "Patterns Tab")
        FillChildNode1(1, "LIB", "Pockets Tab")
        FillChildNode1(1, "LIB", "Print Style")
        FillChildNode1(1, "RPT", "Print Style Summary")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "R")
        FillChildNode1(1, "LIB", "Reprint Patterns")
        FillChildNode1(1, "LIB", "Reset Defaults")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "S")
        FillChildNode1(1, "LIB", "Save Style")
        FillChildNode1(1, "LIB", "Settings Help")
        FillChildNode1(1, "LIB", "Show Full Screen")
        FillChildNode1(1, "LIB", "Sleeves Tab")
        FillChildNode1(1, "LIB", "Style Catalog")
        FillChildNode1(1, "LIB", "Style Components")
        FillChildNode1(1, "LIB", "Style Settings")
        FillChildNode1(1, "LIB", "Style Tab")
        FillChildNode1(1, "LIB", "Style Sketches")
        FillChildNode1(1, "LIB", "Style Summary")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "T")
        FillChildNode1(1, "LIB", "Tabs")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "V")
        FillChildNode1(1, "LIB", "View Menu")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 2, "", "Z")
        FillChildNode1(1, "LIB", "Zooms")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the first node in the collection, which is the "A" root when the tree started
        ' empty.
        tvIndex.SelectedNode = tvIndex.Nodes.Item(0)

    End Sub


    ''' <summary>
    ''' Works like the learning module's root helper but writes this module's RootNode. Each call
    ''' creates a new bold Font from tv.Font.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer,
                             ByVal sTag As String, ByVal sText As String)
        RootNode = tv.Nodes.Add(sText)
        RootNode.NodeFont = New System.Drawing.Font(tv.Font, System.Drawing.FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Attaches to this module's RootNode, so a FillRootNode call must come first.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub

    ''' <summary>
    ''' Attaches under the Nodx set by the latest FillChildNode1 in this module.
    ''' </summary>
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

End Module
