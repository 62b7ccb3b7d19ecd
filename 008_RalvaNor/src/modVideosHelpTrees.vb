''' <summary>
''' Builds the videos help TreeView from the flags in udtVideos by adding one bold root per topic
''' group, with up to two levels of entries beneath it. SetVideosHelpTree checks each flag in a
''' fixed order and calls the matching builder, so roots appear in the tree in that order. Every
''' builder goes through three helpers that share module-level cursors. FillRootNode appends a root
''' and sets RootNode, FillChildNode1 adds under RootNode and sets Nodx, and FillChildNode2 adds
''' under Nodx, so a second-level entry lands under the most recent first-level entry and calls must
''' follow tree order. Nothing here clears tvVideos, so each run appends to whatever nodes it
''' already holds.
''' </summary>
Module modVideosHelpTrees
    ''' <summary>
    ''' Most recent first-level node. FillChildNode2 attaches under it, and it keeps its value
    ''' across roots and across calls.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Last second-level node made by FillChildNode2; only that helper writes it.
    ''' </summary>
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' Most recent root made by FillRootNode. FillChildNode1 and each builder's expand step act on
    ''' it.
    ''' </summary>
    Private RootNode As TreeNode

    ''' <summary>
    ''' Entry point. A group is added when its own flag or All is set, in the order written here, so
    ''' reordering these lines reorders the roots. Measurements has no All check of its own and is
    ''' tied to Libraries instead.
    ''' </summary>
    Friend Sub SetVideosHelpTree()
        If udtVideos.StyleMgr Or udtVideos.All Then SetStyleMgrVideosTree()
        If udtVideos.PDS Or udtVideos.All Then SetPDSVideosTree()
        If udtVideos.GRD Or udtVideos.All Then SetGRDVideosTree()
        If udtVideos.MTF Or udtVideos.All Then SetMTFVideosTree()
        If udtVideos.LYT Or udtVideos.All Then SetLYTVideosTree()
        If udtVideos.LFL Or udtVideos.All Then SetLFLVideosTree()
        If udtVideos.Libraries Or udtVideos.All Then
            SetLibrariesVideosTree()
            ' Measurements follows Libraries even when its own flag is clear, and the Not Meas
            ' test stops a duplicate because the next check adds it whenever Meas is set. For
            ' example, All=True with Meas=False adds it from here, while All=True with Meas=True
            ' skips this and the next check adds it once.
            If Not udtVideos.Meas Then SetMeasVideosTree()
        End If
        ' Runs whether or not Libraries was added, so Meas alone yields only the Measurements
        ' root.
        If udtVideos.Meas Then SetMeasVideosTree()
        If udtVideos.Print Or udtVideos.All Then SetPrintVideosTree()
        If udtVideos.Projects Or udtVideos.All Then SetProjectsVideosTree()
    End Sub

    ''' <summary>
    ''' The introduction root here uses image 6, where every other builder's roots use 0.
    ''' </summary>
    Private Sub SetStyleMgrVideosTree()
        FillRootNode(tvVideos, 6, "StyleMgr", "Style Manager   ")
        FillChildNode1(1, "StyleMgr", "Introduction")
        ' The project root is added only for the group's own flag, so All alone gives just the
        ' introduction; the GRD, MTF, LYT and LFL builders follow the same pattern.
        If udtVideos.StyleMgr Then
            FillRootNode(tvVideos, 0, "StyleMgr", "Style Manager Project")
            FillChildNode1(1, "StyleMgr", "Create Style Sheet")
            FillChildNode1(1, "StyleMgr", "Create Pattern Sheet")
            FillChildNode1(1, "StyleMgr", "Create Material Record")
        End If
        ' RootNode is the last root added, so when the project root exists it is the one expanded
        ' and scrolled to, not the introduction root.
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Uses both levels: each FillChildNode1 heading starts a section, and the FillChildNode2 calls
    ''' after it nest under that heading until the next heading.
    ''' </summary>
    Private Sub SetPDSVideosTree()
        FillRootNode(tvVideos, 0, "PDS", "Pattern Design   ")
        FillChildNode1(1, "PDS", "Introduction")
        FillChildNode1(1, "PDS", "General")
        FillChildNode2(2, "PDS", "Navigating Pattern Design")
        FillChildNode2(2, "PDS", "Trace Digital Patterns")
        FillChildNode2(2, "PDS", "Point Types")
        FillChildNode2(2, "PDS", "Clicking/Snapping")
        FillChildNode2(2, "PDS", "Select Objects")
        FillChildNode2(2, "PDS", "Move Objects")
        FillChildNode2(2, "PDS", "Zooms")
        FillChildNode2(2, "PDS", "Group Objects")
        FillChildNode2(2, "PDS", "Calculate and Scale")
        FillChildNode1(1, "PDS", "Create Objects")
        FillChildNode2(2, "PDS", "Draw Lines")
        FillChildNode2(2, "PDS", "Draw Arcs")
        FillChildNode2(2, "PDS", "Draw Circles")
        FillChildNode2(2, "PDS", "Draw Rectangles")
        FillChildNode2(2, "PDS", "Draw Text")
        FillChildNode1(1, "PDS", "Design")
        FillChildNode2(2, "PDS", "Dart Transfer")
        FillChildNode2(2, "PDS", "Slash/Spread")
        FillChildNode2(2, "PDS", "Slash/Pivot")
        FillChildNode2(2, "PDS", "True Dart")
        FillChildNode2(2, "PDS", "Move Dart Point")
        FillChildNode1(1, "PDS", "Tools")
        FillChildNode2(2, "PDS", "Align Objects")
        FillChildNode2(2, "PDS", "Copy Objects")
        FillChildNode2(2, "PDS", "Intersect")
        FillChildNode2(2, "PDS", "Locate Points")
        FillChildNode2(2, "PDS", "Mirror Objects")
        FillChildNode2(2, "PDS", "Move Points")
        FillChildNode2(2, "PDS", "Offset Objects")
        FillChildNode2(2, "PDS", "Rotate by Angle")
        FillChildNode2(2, "PDS", "Rotate by Units")
        FillChildNode2(2, "PDS", "Scale Objects")
        FillChildNode2(2, "PDS", "Scissors")
        FillChildNode2(2, "PDS", "Segment Objects")
        FillChildNode2(2, "PDS", "Square Line")
        FillChildNode1(1, "PDS", "Measure")
        FillChildNode2(2, "PDS", "Measure Tools")
        ' The project steps go under a Project heading inside this same root, rather than under a
        ' separate root as in the other groups.
        If udtVideos.PDS Then
            FillChildNode1(1, "PDS", "Project")
            FillChildNode2(2, "PDS", "Draft Slopers")
            FillChildNode2(2, "PDS", "Grade Reference Lines")
            FillChildNode2(2, "PDS", "Transfer Darts")
            FillChildNode2(2, "PDS", "Redraw Waist and Hem")
            FillChildNode2(2, "PDS", "True Darts")
            FillChildNode2(2, "PDS", "Draw Waistband")
            FillChildNode2(2, "PDS", "Add Seam Allowances")
            FillChildNode2(2, "PDS", "Waistband Extension")
            FillChildNode2(2, "PDS", "Add Notches")
            FillChildNode2(2, "PDS", "Remove Sew Lines")
            FillChildNode2(2, "PDS", "Add Drill Holes")
            FillChildNode2(2, "PDS", "Add Grainlines")
            FillChildNode2(2, "PDS", "Print Patterns")
        End If
        ' ExpandAll opens every level below the root, and EnsureVisible scrolls the tree to it;
        ' when several builders run, each later call can scroll earlier roots out of view.
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetGRDVideosTree()
        FillRootNode(tvVideos, 0, "GRD", "Grading   ")
        FillChildNode1(1, "GRD", "Introduction")
        FillChildNode1(1, "GRD", "Determining Body Side")
        FillChildNode1(1, "GRD", "Closing Boundaries")
        ' The project root carries the same GRD tag as the introduction root, so both roots and
        ' all their entries share one key.
        If udtVideos.GRD Then
            FillRootNode(tvVideos, 0, "GRD", "Grading Project   ")
            FillChildNode1(1, "GRD", "Create Size Range")
            FillChildNode1(1, "GRD", "Measurement Size Table")
            FillChildNode1(1, "GRD", "Attach Tags")
            FillChildNode1(1, "GRD", "Coordinate Rule Table")
            FillChildNode1(1, "GRD", "Attach Grade Rules")
            FillChildNode1(1, "GRD", "Grade Style")
            FillChildNode1(1, "GRD", "Add Lables")
            FillChildNode1(1, "GRD", "Point Grade")
            FillChildNode1(1, "GRD", "Find Coordinates")
            FillChildNode1(1, "GRD", "Rotate Patterns")
        End If
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Same shape as the grading builder: three shared introduction entries, plus a separate
    ''' project root only for the MTF flag.
    ''' </summary>
    Private Sub SetMTFVideosTree()
        FillRootNode(tvVideos, 0, "MTF", "Made to Fit   ")
        FillChildNode1(1, "MTF", "Introduction")
        FillChildNode1(1, "MTF", "Determining Body Side")
        FillChildNode1(1, "MTF", "Closing Boundaries")
        If udtVideos.MTF Then
            FillRootNode(tvVideos, 0, "MTF", "Made to Fit Project")
            FillChildNode1(1, "MTF", "Attach Tags")
            FillChildNode1(1, "MTF", "Alter Style")
        End If
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetLYTVideosTree()
        FillRootNode(tvVideos, 0, "LYT", "Marker Layout   ")
        FillChildNode1(1, "LYT", "Introduction")
        If udtVideos.LYT Then
            FillRootNode(tvVideos, 0, "LYT", "Marker Layout Project")
            FillChildNode1(1, "LYT", "Create Marker Layout")
        End If
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' The project steps carry a number prefix inside their label text, which is stored exactly as
    ''' written.
    ''' </summary>
    Private Sub SetLFLVideosTree()
        FillRootNode(tvVideos, 0, "LFL", "Line for Line   ")
        FillChildNode1(1, "LFL", "Introduction")
        If udtVideos.LFL Then
            FillRootNode(tvVideos, 0, "LFL", "Line for Line Project")
            FillChildNode1(1, "LFL", "1: Create Technical Drawing")
            FillChildNode1(1, "LFL", "2: Add Specifications")
            FillChildNode1(1, "LFL", "3: Edit Technical Images")
        End If
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Only an introduction entry and no project root; the Measurements root that follows it is
    ''' added by the caller.
    ''' </summary>
    Private Sub SetLibrariesVideosTree()
        FillRootNode(tvVideos, 0, "LIB", "Pattern Libraries   ")
        FillChildNode1(1, "LIB", "Introduction")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub
    ''' <summary>
    ''' Friend, unlike the other builders, so it can be called from elsewhere in the assembly; it
    ''' appends to tvVideos like the rest.
    ''' </summary>
    Friend Sub SetMeasVideosTree()
        FillRootNode(tvVideos, 0, "Meas", "Measurements   ")
        FillChildNode1(1, "Meas", "Introduction")
        FillChildNode1(1, "Meas", "Marking the Body")
        FillChildNode1(1, "Meas", "Locating the Waistline")
        FillChildNode1(1, "Meas", "Chest Circumference")
        FillChildNode1(1, "Meas", "Center Back Length")
        FillChildNode1(1, "Meas", "Back Shoulder Width")
        FillChildNode1(1, "Meas", "Back Shoulder Slope")
        FillChildNode1(1, "Meas", "Neck Circumference")
        FillChildNode1(1, "Meas", "Waist Circumference")
        FillChildNode1(1, "Meas", "Hip Circumference")
        FillChildNode1(1, "Meas", "Crotch Length")
        FillChildNode1(1, "Meas", "Shoulder to Wrist")
        FillChildNode1(1, "Meas", "Bicep Circumference")
        FillChildNode1(1, "Meas", "Height")
        FillChildNode1(1, "Meas", "Bust Depth")
        FillChildNode1(1, "Meas", "Bust Point")
        FillChildNode1(1, "Meas", "Bra Cup Size")
        FillChildNode1(1, "Meas", "Bra Bust Circumference")
        FillChildNode1(1, "Meas", "Bra Bust Point")
        FillChildNode1(1, "Meas", "Bust Mound")
        FillChildNode1(1, "Meas", "Bust Curve")
        FillChildNode1(1, "Meas", "Bust Radius")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Every entry is first-level, so only FillChildNode1 is used.
    ''' </summary>
    Private Sub SetPrintVideosTree()
        FillRootNode(tvVideos, 0, "PRN", "Printing   ")
        FillChildNode1(1, "PRN", "Assemble Patterns")
        FillChildNode1(1, "PRN", "Custom Paper Sizes")
        FillChildNode1(1, "PRN", "Printing Patterns")
        FillChildNode1(1, "PRN", "Printer Setup")
        FillChildNode1(1, "PRN", "Projector Printing")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub
    ''' <summary>
    ''' Gathers the project roots of several groups into one run. In its PDS section the steps nest
    ''' one level below the Pattern Design Project entry and use image 1, where the PDS builder uses
    ''' image 2 for its steps.
    ''' </summary>
    Private Sub SetProjectsVideosTree()
        FillRootNode(tvVideos, 0, "PDS", "Projects   ")
        FillChildNode1(1, "PDS", "Pattern Design Project")
        ' Nests under the Pattern Design Project entry, which is the Nodx set just above.
        FillChildNode2(1, "PDS", "Draft Slopers")
        FillChildNode2(1, "PDS", "Grade Reference Lines")
        FillChildNode2(1, "PDS", "Transfer Darts")
        FillChildNode2(1, "PDS", "Redraw Waist and Hem")
        FillChildNode2(1, "PDS", "True Darts")
        FillChildNode2(1, "PDS", "Draw Waistband")
        FillChildNode2(1, "PDS", "Add Seam Allowances")
        FillChildNode2(1, "PDS", "Waistband Extension")
        FillChildNode2(1, "PDS", "Add Notches")
        FillChildNode2(1, "PDS", "Remove Sew Lines")
        FillChildNode2(1, "PDS", "Add Drill Holes")
        FillChildNode2(1, "PDS", "Add Grainlines")
        FillChildNode2(1, "PDS", "Print Patterns")
        ' Adding this root moves RootNode, so the expand step that follows applies to Style
        ' Manager, and this method never expands the Projects root added above.
        FillRootNode(tvVideos, 0, "StyleMgr", "Style Manager   ")
        FillChildNode1(1, "StyleMgr", "Create Style Sheet")
        FillChildNode1(1, "StyleMgr", "Create Pattern Sheet")
        FillChildNode1(1, "StyleMgr", "Create Material Record")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        FillRootNode(tvVideos, 0, "MTF", "Made to Fit Project   ")
        FillChildNode1(1, "MTF", "Attach Tags")
        FillChildNode1(1, "MTF", "Alter Style")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        ' This list leaves out the Create Size Range and Add Lables entries that the GRD builder
        ' shows under its project root.
        FillRootNode(tvVideos, 0, "GRD", "Grading Project   ")
        FillChildNode1(1, "GRD", "Measurement Size Table")
        FillChildNode1(1, "GRD", "Attach Tags")
        FillChildNode1(1, "GRD", "Coordinate Rule Table")
        FillChildNode1(1, "GRD", "Attach Grade Rules")
        FillChildNode1(1, "GRD", "Grade Style")
        FillChildNode1(1, "GRD", "Point Grade")
        FillChildNode1(1, "GRD", "Find Coordinates")
        FillChildNode1(1, "GRD", "Rotate Patterns")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        FillRootNode(tvVideos, 0, "LYT", "Marker Layout Project   ")
        FillChildNode1(1, "LYT", "Create Marker Layout")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        FillRootNode(tvVideos, 0, "LFL", "Line for Line Project   ")
        FillChildNode1(1, "LFL", "1: Create Technical Drawing")
        FillChildNode1(1, "LFL", "2: Add Specifications")
        FillChildNode1(1, "LFL", "3: Edit Technical Images")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Appends a root at the end of tv's top-level nodes and makes it the current RootNode for the
    ''' child calls that follow. The label is stored as given, trailing spaces included.
    ''' </summary>
    Private Sub FillRootNode(tv As TreeView, imgIndex As Integer, sTag As String, sText As String)
        RootNode = tv.Nodes.Add(sText)
        ' The bold font is built from the control's font, so family and size match. WinForms sizes
        ' node labels by the TreeView's font, so a bolder NodeFont can clip the text, and the
        ' trailing spaces many callers pass leave room for it.
        RootNode.NodeFont = New Drawing.Font(tv.Font, Drawing.FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        ' The same index is used for the selected image, so the icon does not change when the node
        ' is selected.
        RootNode.SelectedImageIndex = imgIndex
        ' Tag holds the group key that the children repeat, so every node's group can be read from
        ' the node itself.
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Adds under RootNode, so a FillRootNode call must come first. If none has run, RootNode is
    ''' Nothing and the Nodes access throws a NullReferenceException.
    ''' </summary>
    Private Sub FillChildNode1(imgIndex As Integer, sTag As String, sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub

    ''' <summary>
    ''' Adds under Nodx, the latest FillChildNode1 node, even when that node belongs to an earlier
    ''' root. Each root that uses this helper therefore needs a FillChildNode1 call before it.
    ''' </summary>
    Private Sub FillChildNode2(imgIndex As Integer, sTag As String, sText As String)
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub
End Module
