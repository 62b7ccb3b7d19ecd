' Builds the Learning help tree and the list of lesson views that goes with it. SetLearningTree
' reads the udtLearning flags and, section by section, calls three private fill routines that work
' as a cursor: FillRootNode adds a bold top-level node and keeps it in RootNode, FillChildNode1
' adds a node under that root and keeps it in Nodx, and FillChildNode2 adds a node under Nodx. The
' order of the calls therefore decides where each node lands. When the Projects flag is set,
' SetLearningProjects builds a tree of projects only. Neither routine clears the tree, so new
' nodes are added after whatever it already holds.
#Region "Specific Imports"
Option Strict On
Option Explicit On
#End Region

Module modLearningHelpTrees

#Region "Constant Declaration - Private"
#End Region

#Region "Variable Declaration - Module Private"
    ''' <summary>
    ''' Most recent first-level node, set by FillChildNode1. FillChildNode2 adds its nodes under
    ''' this one, so a second-level node always belongs to the last first-level node added before
    ''' it. It stays Nothing until FillChildNode1 has run once.
    ''' </summary>
    Dim Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Most recent second-level node, set by FillChildNode2. Nothing else in this module reads it.
    ''' </summary>
    Dim Nodx1 As TreeNode = Nothing
    ''' <summary>
    ''' Most recent top-level node, set by FillRootNode. FillChildNode1 adds under it, and the
    ''' HelpExpand steps expand only this node. Because it is module state, it still points at the
    ''' last root after a build.
    ''' </summary>
    Dim RootNode As TreeNode = Nothing
#End Region

    ''' <summary>
    ''' Each call appends all twelve entries, so calling it twice leaves every entry in the combo
    ''' twice. Nothing here clears the list or selects an entry.
    ''' </summary>
    Friend Sub LoadLearningCombos()
        'Loads the Learning Combo with the available lesson views
        modControlArrays.cmbLearning.Properties.Items.Add("View All Lessons")
        modControlArrays.cmbLearning.Properties.Items.Add("View System Manager")
        modControlArrays.cmbLearning.Properties.Items.Add("View Style Manager")
        modControlArrays.cmbLearning.Properties.Items.Add("View Pattern Design")
        modControlArrays.cmbLearning.Properties.Items.Add("View Made to Fit")
        modControlArrays.cmbLearning.Properties.Items.Add("View Grading")
        modControlArrays.cmbLearning.Properties.Items.Add("View Marker Layout")
        modControlArrays.cmbLearning.Properties.Items.Add("View Specifications")
        modControlArrays.cmbLearning.Properties.Items.Add("View Line for Line")
        modControlArrays.cmbLearning.Properties.Items.Add("View Pattern Libraries")
        modControlArrays.cmbLearning.Properties.Items.Add("View Printing")
        modControlArrays.cmbLearning.Properties.Items.Add("View Projects")
    End Sub

    ''' <summary>
    ''' Adds one block of nodes for each lesson section whose flag is set, or for every section when
    ''' All is set. Each block starts with FillRootNode, which moves the cursor, so the
    ''' FillChildNode calls that follow attach to that block's own root. When HelpExpand is set, the
    ''' block's root is expanded and scrolled into view before the next block begins. Any exception
    ''' is passed to the shared error handler.
    ''' </summary>
    Friend Sub SetLearningTree()
        Try
            ' Projects wins over every other flag. Once it is set, the section flags and All are
            ' ignored and this routine ends early.
            If udtLearning.Projects Then
                SetLearningProjects()
                Return
            End If
            '------ SYS MANAGER TOPICS
            If udtLearning.SysMgr Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "SysMgr", "Learning Cameo   ")
                ' The root is tagged "SysMgr" and uses image 0. Its topics share that tag and use
                ' image 1.
                FillChildNode1(1, "SysMgr", "System Manager")
                FillChildNode1(1, "SysMgr", "Back Up and Restore")
                FillChildNode1(1, "SysMgr", "File Management")
                FillChildNode1(1, "SysMgr", "Program Settings")
                FillChildNode1(1, "SysMgr", "Program Updates")
                FillChildNode1(1, "SysMgr", "Technical Support")
                ' RootNode still holds this section's root here, so only this block is expanded.
                ' The next FillRootNode call moves RootNode to a new root.
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If
            '------ STYLE MANAGER TOPICS
            If udtLearning.StyleMgr Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "Style Manager", "Style Manager   ")
                FillChildNode1(1, "Style Manager", "Style Sheets")
                FillChildNode1(1, "Style Manager", "Pattern Sheets")
                FillChildNode1(1, "Style Manager", "Materials and Vendors")
                ' The Project subtree is added only when this section is picked on its own. With
                ' only All set, the section shows its topics without the Project node or its
                ' numbered steps.
                If udtLearning.StyleMgr Then
                    FillChildNode1(1, "Style Manager", "Project")
                    ' These steps go under the "Project" node that the previous line just made the
                    ' current Nodx. They use image 2.
                    FillChildNode2(2, "Style Manager", "1: Create Style Sheet")
                    FillChildNode2(2, "Style Manager", "2: Create Pattern Sheet")
                    FillChildNode2(2, "Style Manager", "3: Create Material Record")
                End If
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If
            '------ PDS TOPICS
            If udtLearning.PDS Or udtLearning.All Then
                ' The root's tag is "Pattern Design", but its topics are tagged "PDS".
                FillRootNode(modControlArrays.tvLearning, 0, "Pattern Design", "Pattern Design   ")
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
                ' Pattern Design has three top-level nodes: the topics root, a Tutorials root, and
                ' a Project root. Tutorials items use image 4.
                FillRootNode(modControlArrays.tvLearning, 0, "Pattern Design", "Tutorials  ")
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
                ' By now RootNode points at the Tutorials root, so the first Pattern Design root
                ' added above is not expanded by these lines.
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
                ' Unlike the other sections, the project steps are direct children of this root
                ' with image 2, not grandchildren under a "Project" node. This root is added even
                ' when the section is included only through All.
                FillRootNode(modControlArrays.tvLearning, 0, "Pattern Design", "Project  ")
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
            '------ MTF TOPICS
            If udtLearning.MTF Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "MTF", "Made to Fit   ")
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
                    ' Here the expand steps are inside the MTF-only block. When the section comes
                    ' in through All, its root is left collapsed, unlike the Grading root below.
                    If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                    If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
                End If
            End If
            '------ GRD TOPICS
            If udtLearning.GRD Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "GRD", "Grading   ")
                FillChildNode1(1, "GRD", "Grading Steps")
                FillChildNode1(1, "GRD", "Garment Types")
                FillChildNode1(1, "GRD", "Determining Your Fit Models")
                FillChildNode1(1, "GRD", "Creating Proper Patterns")
                FillChildNode1(1, "GRD", "Closing Boundaries")
                FillChildNode1(1, "GRD", "Grading Base Sizes")
                FillChildNode1(1, "GRD", "Determining Body Side")
                FillChildNode1(1, "GRD", "Selecting Tags")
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
                ' Here the expand steps are outside the GRD-only block, so the Grading root
                ' expands whenever HelpExpand is set.
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If
            '------ LYT TOPICS
            If udtLearning.LYT Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "LYT", "Marker Layout   ")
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
            '------ SPEC SHEET TOPICS
            If udtLearning.Specs Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "Specs", "Specification Sheets   ")
                FillChildNode1(1, "Specs", "Specifications Steps")
                FillChildNode1(1, "Specs", "Garment Specifications")
                FillChildNode1(1, "Specs", "Sewing Specifications")
                FillChildNode1(1, "Specs", "Pattern Specifications")
                FillChildNode1(1, "Specs", "Cost Sheet")
                FillChildNode1(1, "Specs", "Templates")
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If
            '------ LINE FOR LINE TOPICS
            If udtLearning.LFL Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "LFL", "Line for Line   ")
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
            '------ LIBRARIES TOPICS
            If udtLearning.Libraries Or udtLearning.All Then
                FillRootNode(modControlArrays.tvLearning, 0, "Libraries", "Fit Garments and Libraries    ")
                FillChildNode1(1, "Libraries", "Intro to Fit Garments")
                FillChildNode1(1, "Libraries", "Intro to Pattern Libraries")
                FillChildNode1(1, "Libraries", "Fit Garments Get Started")
                FillChildNode1(1, "Libraries", "Libraries Getting Started")
                FillChildNode1(1, "Libraries", "Design Styles")
                FillChildNode1(1, "Libraries", "Adaptive Patterns")
                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
            End If
            '------ PRINTING TOPICS
            If udtLearning.Printing Or udtLearning.All Then
                ' The Printing block has no expand step, so this root is never expanded here.
                FillRootNode(modControlArrays.tvLearning, 0, "PRN", "Printing    ")
                FillChildNode1(1, "PRN", "Printing Patterns")
                FillChildNode1(1, "PRN", "Assembling Patterns")
            End If
            ' Selects the tree's first top-level node, which may be a node that was in the tree
            ' before this call. If no flag added a node and the tree was empty, the Nodes(0)
            ' lookup throws, and the Catch below reports it.
            modControlArrays.tvLearning.SelectedNode = modControlArrays.tvLearning.Nodes(0)
        Catch ex As Exception
            ' The method's own name is passed with the exception so the error handler can show
            ' where it happened.
            Dim sFuncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(sFuncName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tree of project walkthroughs, one root for each section with one first-level node
    ''' and its numbered steps under it. It has no Try block, so an exception goes up to the caller;
    ''' when it is called from SetLearningTree, that caller's Catch handles it.
    ''' </summary>
    Friend Sub SetLearningProjects()
        '------ STYLE MANAGER PROJECT
        FillRootNode(modControlArrays.tvLearning, 0, "StyleMgr", "Style Manager")
        FillChildNode1(1, "StyleMgr", "Style Manager Project")
        FillChildNode2(2, "StyleMgr", "2: Create Style Sheet")
        FillChildNode2(2, "StyleMgr", "3: Create Pattern Sheet")
        FillChildNode2(2, "StyleMgr", "4: Create Material Record")
        '------ PDS PROJECT
        FillRootNode(modControlArrays.tvLearning, 0, "PDS", "Pattern Design")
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
        '------ MTF PROJECT
        FillRootNode(modControlArrays.tvLearning, 0, "", "Made to Fit")
        FillChildNode1(1, "MTF", "Made to Fit Project")
        FillChildNode2(2, "MTF", "1: Attach Tags")
        FillChildNode2(2, "MTF", "2: Alter Style")
        '------ GRD PROJECT
        FillRootNode(modControlArrays.tvLearning, 0, "", "Grading")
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
        ' Only the Grading, Marker Layout and Line for Line roots have expand steps. The Style
        ' Manager, Pattern Design and Made to Fit roots stay collapsed.
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        '------ LYT PROJECT
        FillRootNode(modControlArrays.tvLearning, 0, "", "Marker Layout")
        FillChildNode1(1, "LYT", "Marker Layout Project")
        FillChildNode2(2, "LYT", "1: Create Marker Layout")
        FillChildNode2(2, "LYT", "2: Lay the Marker")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        '------ LFL PROJECT
        FillRootNode(modControlArrays.tvLearning, 0, "", "Line for Line")
        FillChildNode1(1, "LFL", "Line for Line Project")
        FillChildNode2(2, "LFL", "1: Create Technical Drawing")
        FillChildNode2(2, "LFL", "2: Add Specifications")
        FillChildNode2(2, "LFL", "3: Edit Images")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        ' Nodes(0) is the tree's first top-level node. It is Style Manager only when the tree was
        ' empty before this call.
        modControlArrays.tvLearning.SelectedNode = modControlArrays.tvLearning.Nodes(0)
    End Sub

#Region "Private Routines"

    ''' <summary>
    ''' Adds sText as a new top-level node of tv and makes it the current root, so later
    ''' FillChildNode1 calls add under it. The image index is used for both the normal and the
    ''' selected state, so the icon does not change when the node is clicked. sTag is stored
    ''' unchanged in Tag.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As System.Windows.Forms.TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        '------ Fills the root node
        RootNode = tv.Nodes.Add(sText)
        ' Builds a bold copy of the tree's own font for this node only, so roots stand out from
        ' their children. TreeView sizes a node's label with the control's font, so bold text can
        ' be clipped. The trailing spaces in some root texts give the label extra width.
        RootNode.NodeFont = New System.Drawing.Font(tv.Font, System.Drawing.FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub
    ''' <summary>
    ''' Adds a node under the current RootNode and makes it the current Nodx, so later
    ''' FillChildNode2 calls add under it. FillRootNode must have run first; otherwise RootNode is
    ''' Nothing and the Add call throws.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        '------ Fills the 1st child
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub
    ''' <summary>
    ''' Adds a node under the current Nodx. FillChildNode1 must have run first. If no first-level
    ''' node exists yet, Nodx is Nothing and the Add call throws.
    ''' </summary>
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        '------ Fills the 2nd child
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

#End Region

End Module
