''' <summary>
''' Builds the learning help tree in tvLearning and fills the lesson list in cmbLearning.
''' SetLearningTree reads the udtLearning flags and adds a bold root with its lessons for each
''' selected section, using FillRootNode, FillChildNode1 and FillChildNode2. When the Projects flag
''' is set, it hands the whole job to SetLearningProjects instead. The helpers share the module
''' fields RootNode and Nodx, so each child call attaches to the root or first-level node added most
''' recently, and the calls must run in the order root, first level, second level. Nodes are
''' appended without clearing the tree, and the first root is selected at the end.
''' </summary>
Module modLearningHelpTrees
    ''' <summary>
    ''' Holds the most recent first-level node, and FillChildNode2 attaches under it. The value
    ''' persists between calls, so a FillChildNode2 issued before a section's FillChildNode1 lands
    ''' under the previous section's last child, or meets Nothing on the very first use.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    Private Nodx1 As TreeNode = Nothing
    ''' <summary>
    ''' Holds the root most recently added by FillRootNode. FillChildNode1 and every ExpandAll or
    ''' EnsureVisible call act on it, so an expand step only reaches the root created just before
    ''' it.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Fills the lesson selector with twelve entries: "View All Lessons" first, then one entry per
    ''' section. Items are appended, so calling this again lists every entry twice.
    ''' </summary>
    Friend Sub LoadLearningCombos()
        cmbLearning.Properties.Items.Add("View All Lessons")
        cmbLearning.Properties.Items.Add("View System Manager")
        cmbLearning.Properties.Items.Add("View Style Manager")
        cmbLearning.Properties.Items.Add("View Pattern Design")
        cmbLearning.Properties.Items.Add("View Made to Fit")
        cmbLearning.Properties.Items.Add("View Grading")
        cmbLearning.Properties.Items.Add("View Marker Layout")
        cmbLearning.Properties.Items.Add("View Specifications")
        cmbLearning.Properties.Items.Add("View Line for Line")
        cmbLearning.Properties.Items.Add("View Pattern Libraries")
        cmbLearning.Properties.Items.Add("View Printing")
        cmbLearning.Properties.Items.Add("View Projects")
    End Sub

    ''' <summary>
    ''' Adds one group of roots for each section whose udtLearning flag is set. The All flag turns
    ''' on every section's topic list but not its Project branch, which needs that section's own
    ''' flag; Pattern Design is the exception and builds its Project root under All too. For
    ''' example, with only GRD set, the "Grading" root gets eight topics plus a Project node holding
    ''' twelve steps; with All set, the same root shows just the eight topics. Expansion depends on
    ''' udtGlobal.HelpExpand.
    ''' </summary>
    Friend Sub SetLearningTree()
        Try

            ' Projects overrides every other flag. The project-only tree is built in place of the
            ' normal one, and the final node selection happens inside SetLearningProjects.
            If udtLearning.Projects Then
                Call SetLearningProjects()
                Exit Sub
            End If

            If udtLearning.SysMgr Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "SysMgr", "Learning Cameo   ")
                FillChildNode1(1, "SysMgr", "System Manager")
                FillChildNode1(1, "SysMgr", "Back Up and Restore")
                FillChildNode1(1, "SysMgr", "File Management")
                FillChildNode1(1, "SysMgr", "Program Settings")
                FillChildNode1(1, "SysMgr", "Program Updates")
                FillChildNode1(1, "SysMgr", "Technical Support")
                ' HelpExpand opens the root just built and all its descendants, and EnsureVisible
                ' scrolls it into view. Both act on RootNode, so they must run before the next
                ' FillRootNode replaces it.
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If

            If udtLearning.StyleMgr Or udtLearning.All Then
                ' Here the root and its children are tagged "Style Manager", while
                ' SetLearningProjects tags its Style Manager branch "StyleMgr".
                FillRootNode(tvLearning, 0, "Style Manager", "Style Manager   ")
                FillChildNode1(1, "Style Manager", "Style Sheets")
                FillChildNode1(1, "Style Manager", "Pattern Sheets")
                FillChildNode1(1, "Style Manager", "Materials and Vendors")
                ' The Project node and its three steps appear only when StyleMgr itself is set, so
                ' under All this section stops at three topics. The steps become second-level
                ' nodes under "Project" because FillChildNode2 uses the Nodx set by the call just
                ' before.
                If udtLearning.StyleMgr Then
                    FillChildNode1(1, "Style Manager", "Project")
                    FillChildNode2(2, "Style Manager", "1: Create Style Sheet")
                    FillChildNode2(2, "Style Manager", "2: Create Pattern Sheet")
                    FillChildNode2(2, "Style Manager", "3: Create Material Record")
                End If

                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If
            If udtLearning.PDS Or udtLearning.All Then

                ' This root is tagged "Pattern Design", while every child of all three Pattern
                ' Design roots is tagged "PDS".
                FillRootNode(tvLearning, 0, "Pattern Design", "Pattern Design   ")
                FillChildNode1(1, "PDS", "Pattern Design Steps")
                FillChildNode1(1, "PDS", "Navigation")
                FillChildNode1(1, "PDS", "Clicking vs Snapping")
                FillChildNode1(1, "PDS", "Creating Proper Patterns")
                FillChildNode1(1, "PDS", "Direct Distance Entry")
                FillChildNode1(1, "PDS", "Object Management")
                FillChildNode1(1, "PDS", "Point Types")
                FillChildNode1(1, "PDS", "Special Keys")
                FillChildNode1(1, "PDS", "Object Settings")
                FillChildNode1(1, "PDS", "Selecting Objects")
                FillChildNode1(1, "PDS", "Moving Objects")
                FillChildNode1(1, "PDS", "Grouping Objects")
                FillChildNode1(1, "PDS", "Zooms")
                FillChildNode1(1, "PDS", "Creating Objects")
                FillChildNode1(1, "PDS", "Editing Objects")
                FillChildNode1(1, "PDS", "Measuring Objects")
                FillChildNode1(1, "PDS", "Designing Patterns")
                FillChildNode1(1, "PDS", "Reference Card")

                ' Pattern Design is split into three roots: topics, tutorials (image index 4) and
                ' a numbered project. Each FillRootNode replaces RootNode, so the following
                ' children attach to the new root. The HelpExpand steps run only after the second
                ' and third roots, so this method never expands the first one.
                FillRootNode(tvLearning, 0, "Pattern Design", "Tutorials  ")
                FillChildNode1(4, "PDS", "Clicking and Snapping")
                FillChildNode1(4, "PDS", "Draw Line by Distance")
                FillChildNode1(4, "PDS", "Select Objects")
                FillChildNode1(4, "PDS", "Measure Objects")
                FillChildNode1(4, "PDS", "Zoom Tools")
                FillChildNode1(4, "PDS", "Group Objects")
                FillChildNode1(4, "PDS", "Align Objects")
                FillChildNode1(4, "PDS", "Copy Objects")
                FillChildNode1(4, "PDS", "Intersect Objects")
                FillChildNode1(4, "PDS", "Locate Points")
                FillChildNode1(4, "PDS", "Mirror Objects")
                FillChildNode1(4, "PDS", "Move Points")
                FillChildNode1(4, "PDS", "Offset Objects")
                FillChildNode1(4, "PDS", "Rotate Objects")
                FillChildNode1(4, "PDS", "Scale Objects")
                FillChildNode1(4, "PDS", "Scissors")
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

                ' Unlike in the other sections, these project steps are added with FillChildNode1,
                ' so they are first-level children of their own "Project" root. They are built
                ' whenever PDS or All is set.
                FillRootNode(tvLearning, 0, "Pattern Design", "Project  ")
                FillChildNode1(2, "PDS", "1: Draft Skirt Sloper")
                FillChildNode1(2, "PDS", "2: Grade Reference Lines")
                FillChildNode1(2, "PDS", "3: Transfer Darts")
                FillChildNode1(2, "PDS", "4: Redraw Waist and Hem")
                FillChildNode1(2, "PDS", "5: True Darts")
                FillChildNode1(2, "PDS", "6: Draft Waistband")
                FillChildNode1(2, "PDS", "7: Add Seam Allowances")
                FillChildNode1(2, "PDS", "8: Waistband Extension")
                FillChildNode1(2, "PDS", "9: Add Notches")
                FillChildNode1(2, "PDS", "10: Remove Sew Lines")
                FillChildNode1(2, "PDS", "11: Add Drill Holes")
                FillChildNode1(2, "PDS", "12: Add Grainlines")
                FillChildNode1(2, "PDS", "13: Pattern Labels")
                FillChildNode1(2, "PDS", "14: Group Patterns")
                FillChildNode1(2, "PDS", "15: Print Patterns")
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

            End If
            If udtLearning.MTF Or udtLearning.All Then

                FillRootNode(tvLearning, 0, "MTF", "Made to Fit   ")
                FillChildNode1(1, "MTF", "Made to Fit Steps")
                FillChildNode1(1, "MTF", "Garment Types")
                FillChildNode1(1, "MTF", "Determining Your Fit Models")
                FillChildNode1(1, "MTF", "Creating Proper Patterns")
                FillChildNode1(1, "MTF", "Closing Boundaries")
                FillChildNode1(1, "MTF", "Made to Fit Base Sizes")
                FillChildNode1(1, "MTF", "Determining Body Side")
                FillChildNode1(1, "MTF", "Selecting Tags")
                If udtLearning.MTF Then
                    FillChildNode1(1, "MTF", "Project")
                    FillChildNode2(2, "MTF", "1: Attach Tags")
                    FillChildNode2(2, "MTF", "2: Alter Style")
                    ' The expand and scroll steps sit inside the MTF-only block, so under All the
                    ' Made to Fit root is not expanded even when HelpExpand is on.
                    If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                    If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

                End If
            End If
            If udtLearning.GRD Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "GRD", "Grading   ")
                FillChildNode1(1, "GRD", "Grading Steps")
                FillChildNode1(1, "GRD", "Garment Types")
                FillChildNode1(1, "GRD", "Determining Your Fit Models")
                FillChildNode1(1, "GRD", "Creating Proper Patterns")
                FillChildNode1(1, "GRD", "Closing Boundaries")
                FillChildNode1(1, "GRD", "Grading Base Sizes")
                FillChildNode1(1, "GRD", "Determining Body Side")
                FillChildNode1(1, "GRD", "Selecting Tags")
                ' The twelve numbered steps become grandchildren of the "Project" node. The expand
                ' steps below sit outside this If, so the Grading root also opens under All.
                If udtLearning.GRD Then
                    FillChildNode1(1, "GRD", "Project")
                    FillChildNode2(2, "GRD", "1: Create Size Range")
                    FillChildNode2(2, "GRD", "2: Size Table")
                    FillChildNode2(2, "GRD", "3: Coordinate Rule Table")
                    FillChildNode2(2, "GRD", "4: Attach Tags")
                    FillChildNode2(2, "GRD", "5: Attach Grade Rules")
                    FillChildNode2(2, "GRD", "6: Grade - Measurement")
                    FillChildNode2(2, "GRD", "7: Grade - Coordinate")
                    FillChildNode2(2, "GRD", "8: Add Pattern Labels")
                    FillChildNode2(2, "GRD", "9: Grade - Point")
                    FillChildNode2(2, "GRD", "10: Correct Hip Curve")
                    FillChildNode2(2, "GRD", "11: Find New Coordinates")
                    FillChildNode2(2, "GRD", "12: Grade Reference Line")
                End If

                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

            End If
            If udtLearning.LYT Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "LYT", "Marker Layout   ")
                FillChildNode1(1, "LYT", "Marker Layout Steps")
                FillChildNode1(1, "LYT", "Laying Markers")
                If udtLearning.LYT Then
                    FillChildNode1(1, "LYT", "Project")
                    FillChildNode2(2, "LYT", "1: Create Marker Layout")
                    FillChildNode2(2, "LYT", "2: Lay the Marker")
                End If
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

            End If
            ' Specification Sheets has no project branch, so its six topics look the same whether
            ' Specs alone or All is set.
            If udtLearning.Specs Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "Specs", "Specification Sheets   ")
                FillChildNode1(1, "Specs", "Specifications Steps")
                FillChildNode1(1, "Specs", "Garment Specifications")
                FillChildNode1(1, "Specs", "Sewing Specifications")
                FillChildNode1(1, "Specs", "Pattern Specifications")
                FillChildNode1(1, "Specs", "Cost Sheet")
                FillChildNode1(1, "Specs", "Templates")
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

            End If
            If udtLearning.LFL Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "LFL", "Line for Line   ")
                FillChildNode1(1, "LFL", "Creating Tech Drawings")
                FillChildNode1(1, "LFL", "Editing Tech Drawings")
                If udtLearning.LFL Then
                    FillChildNode1(1, "LFL", "Project")
                    FillChildNode2(2, "LFL", "1: Create Technical Drawing")
                    FillChildNode2(2, "LFL", "2: Add Specifications")
                    FillChildNode2(2, "LFL", "3: Edit Images")
                End If
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

            End If
            If udtLearning.Libraries Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "Libraries", "Fit Garments and Libraries    ")
                FillChildNode1(1, "Libraries", "Intro to Fit Garments")
                FillChildNode1(1, "Libraries", "Intro to Pattern Libraries")
                FillChildNode1(1, "Libraries", "Fit Garments Get Started")
                FillChildNode1(1, "Libraries", "Libraries Getting Started")
                FillChildNode1(1, "Libraries", "Design Styles")
                FillChildNode1(1, "Libraries", "Adaptive Patterns")
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

            End If
            ' Printing has no HelpExpand step, so this method never expands its root.
            If udtLearning.Printing Or udtLearning.All Then
                FillRootNode(tvLearning, 0, "PRN", "Printing    ")
                FillChildNode1(1, "PRN", "Printing Patterns")
                FillChildNode1(1, "PRN", "Assembling Patterns")
            End If

            ' Selects the first root in the tree. If no section flag is set and the tree started
            ' empty, Item(0) throws, and the Catch below reports the exception instead of letting
            ' it escape.
            tvLearning.SelectedNode = tvLearning.Nodes.Item(0)
        Catch ex As Exception
            ' Reflection supplies the running method's name, so GeneralError receives
            ' "SetLearningTree" with the exception.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the project-only tree: six roots, each holding one first-level "… Project" node with
    ''' its numbered steps nested beneath it. There is no Try block here, so exceptions reach the
    ''' caller; when called from SetLearningTree, they are caught there. The last four roots carry
    ''' an empty tag while their children carry section tags, and only the Grading, Marker Layout
    ''' and Line for Line roots are expanded under HelpExpand.
    ''' </summary>
    Friend Sub SetLearningProjects()

        FillRootNode(tvLearning, 0, "StyleMgr", "Style Manager")
        FillChildNode1(1, "StyleMgr", "Style Manager Project")
        ' Each step is added with FillChildNode2, so it nests under the "Style Manager Project"
        ' node rather than directly under the root.
        FillChildNode2(2, "StyleMgr", "2: Create Style Sheet")
        FillChildNode2(2, "StyleMgr", "3: Create Pattern Sheet")
        FillChildNode2(2, "StyleMgr", "4: Create Material Record")

        FillRootNode(tvLearning, 0, "PDS", "Pattern Design")
        FillChildNode1(1, "PDS", "PDS Project")
        FillChildNode2(2, "PDS", "1: Draft Skirt Sloper")
        FillChildNode2(2, "PDS", "2: Grade Reference Lines")
        FillChildNode2(2, "PDS", "3: Transfer Darts")
        FillChildNode2(2, "PDS", "4: Redraw Waist and Hem")
        FillChildNode2(2, "PDS", "5: True Darts")
        FillChildNode2(2, "PDS", "6: Draft Waistband")
        FillChildNode2(2, "PDS", "7: Add Seam Allowances")
        FillChildNode2(2, "PDS", "8: Waistband Extension")
        FillChildNode2(2, "PDS", "9: Add Notches")
        FillChildNode2(2, "PDS", "10: Remove Sew Lines")
        FillChildNode2(2, "PDS", "11: Add Drill Holes")
        FillChildNode2(2, "PDS", "12: Add Grainlines")
        FillChildNode2(2, "PDS", "13: Pattern Labels")
        FillChildNode2(2, "PDS", "14: Group Patterns")
        FillChildNode2(2, "PDS", "15: Print Patterns")

        FillRootNode(tvLearning, 0, "", "Made to Fit")
        FillChildNode1(1, "MTF", "Made to Fit Project")
        FillChildNode2(2, "MTF", "1: Attach Tags")
        FillChildNode2(2, "MTF", "2: Alter Style")

        FillRootNode(tvLearning, 0, "", "Grading")
        FillChildNode1(1, "GRD", "Grading Project")
        FillChildNode2(2, "GRD", "1: Create Size Range")
        FillChildNode2(2, "GRD", "2: Size Table")
        FillChildNode2(2, "GRD", "3: Coordinate Rule Table")
        FillChildNode2(2, "GRD", "4: Attach Tags")
        FillChildNode2(2, "GRD", "5: Attach Grade Rules")
        FillChildNode2(2, "GRD", "6: Grade - Measurement")
        FillChildNode2(2, "GRD", "7: Grade - Coordinate")
        FillChildNode2(2, "GRD", "8: Add Pattern Labels")
        FillChildNode2(2, "GRD", "9: Grade - Point")
        FillChildNode2(2, "GRD", "10: Correct Hip Curve")
        FillChildNode2(2, "GRD", "11: Find New Coordinates")
        FillChildNode2(2, "GRD", "12: Grade Reference Line")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()


        FillRootNode(tvLearning, 0, "", "Marker Layout")
        FillChildNode1(1, "LYT", "Marker Layout Project")
        FillChildNode2(2, "LYT", "1: Create Marker Layout")
        FillChildNode2(2, "LYT", "2: Lay the Marker")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()


        FillRootNode(tvLearning, 0, "", "Line for Line")
        FillChildNode1(1, "LFL", "Line for Line Project")
        FillChildNode2(2, "LFL", "1: Create Technical Drawing")
        FillChildNode2(2, "LFL", "2: Add Specifications")
        FillChildNode2(2, "LFL", "3: Edit Images")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

        ' There is always a node to select here, because this method adds its six roots
        ' unconditionally.
        tvLearning.SelectedNode = tvLearning.Nodes.Item(0)


    End Sub
    ''' <summary>
    ''' Appends a root to tv, makes it bold with a new Font based on the tree's own font, and stores
    ''' it in RootNode for the child helpers. Using the same image index for the selected state
    ''' keeps the icon unchanged when the node is clicked. The caller's string goes into Tag as
    ''' given.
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
    ''' Appends a first-level node under the current RootNode and keeps it in Nodx for
    ''' FillChildNode2. A FillRootNode call must come first: before any root exists, RootNode is
    ''' Nothing and reading its Nodes throws.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub

    ''' <summary>
    ''' Appends a second-level node under Nodx, which is the last first-level node added. It must
    ''' therefore follow the FillChildNode1 call meant to be its parent.
    ''' </summary>
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

End Module
