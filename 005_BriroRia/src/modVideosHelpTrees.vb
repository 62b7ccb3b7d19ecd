''' <summary>
''' Builds the help-video tree in the tvVideos TreeView, with one bold root per help topic,
''' level-one child nodes under it, and level-two nodes beneath those. SetVideosHelpTree reads the
''' udtVideos flags and calls the topic builders in a fixed order, so roots appear in that order.
''' The builders share three module fields: FillRootNode sets RootNode, FillChildNode1 adds under
''' the current RootNode and sets Nodx, and FillChildNode2 adds under the current Nodx. Calls must
''' therefore run root, then level one, then level two. Each builder ends by expanding the last root
''' it created when udtGlobal.HelpExpand is set.
''' </summary>
Module modVideosHelpTrees
   ''' <summary>
   ''' The level-one node most recently added by FillChildNode1. Every later FillChildNode2 call
   ''' attaches beneath it until the next FillChildNode1 call replaces it.
   ''' </summary>
   Private Nodx As TreeNode
   ''' <summary>
   ''' The level-two node most recently added. It is only written, and nothing below reads it back.
   ''' </summary>
   Private Nodx1 As TreeNode 
   ''' <summary>
   ''' The root most recently added by FillRootNode. Both FillChildNode1 and the trailing
   ''' ExpandAll/EnsureVisible calls act on it, so after a builder that adds two roots, only the
   ''' second one is expanded.
   ''' </summary>
   Private RootNode As TreeNode

#Region " Set Help Trees By Module "
   ''' <summary>
   ''' Adds each topic tree whose own flag is set, or every topic when udtVideos.All is set. Topics
   ''' are added in the order of the calls below, so reordering them reorders the roots. When
   ''' SINGLELIC is defined, this adds nothing.
   ''' </summary>
   Friend Sub SetVideosHelpTree()
#If Not SINGLELIC Then
      If udtVideos.StyleMgr Or udtVideos.All Then SetStyleMgrVideosTree()
      If udtVideos.PDS Or udtVideos.All Then SetPDSVideosTree()
      If udtVideos.GRD Or udtVideos.All Then SetGRDVideosTree()
      If udtVideos.MTF Or udtVideos.All Then SetMTFVideosTree()
      If udtVideos.LYT Or udtVideos.All Then SetLYTVideosTree()
      If udtVideos.LFL Or udtVideos.All Then SetLFLVideosTree()
      ' The measurements tree follows the libraries tree, but only here when Meas is not set. If
      ' it is set, the next If adds it. With Libraries and Meas both set, Meas goes out once
      ' through the next line. With only All set, it goes out here once. It is never added twice.
      If udtVideos.Libraries Or udtVideos.All Then 
         SetLibrariesVideosTree(): If Not udtVideos.Meas Then SetMeasVideosTree()
      End If
      ' Meas alone also adds the measurements tree, even when neither Libraries nor All is set.
      If udtVideos.Meas Then SetMeasVideosTree()
      If udtVideos.Print Or udtVideos.All Then SetPrintVideosTree()
      If udtVideos.Projects Or udtVideos.All Then SetProjectsVideosTree()
#Else

#End If

   End Sub

   ''' <summary>
   ''' Adds the Style Manager introduction root and, only when the StyleMgr flag itself is set (All
   ''' is not enough), a second project root with its three steps.
   ''' </summary>
   Private Sub SetStyleMgrVideosTree()
#If Not SINGLELIC Then
      ' This root uses image index 6, while every other root in the module uses 0.
      FillRootNode(tvVideos, 6,  "StyleMgr", "Style Manager   ")
      FillChildNode1(1, "StyleMgr", "Introduction")
      ' Within this block a second root is created, so the later FillChildNode1 calls go under
      ' "Style Manager Project" and not under the introduction root.
      If udtVideos.StyleMgr Then 
         FillRootNode(tvVideos, 0,  "StyleMgr", "Style Manager Project")
         FillChildNode1(1, "StyleMgr", "Create Style Sheet")
         FillChildNode1(1, "StyleMgr", "Create Pattern Sheet")
         FillChildNode1(1, "StyleMgr", "Create Material Record")
      End If
#Else

#End If
      ' Acts only on the current RootNode. If the project root was added, the introduction root
      ' stays collapsed.
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Builds the Pattern Design tree in three levels. Each FillChildNode2 item lands under the
   ''' FillChildNode1 heading called just before it. For example, "Draw Lines" through "Draw Text"
   ''' go under "Create Objects".
   ''' </summary>
   Private Sub SetPDSVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0,  "PDS", "Pattern Design   ")
      FillChildNode1(1, "PDS", "Introduction")
      FillChildNode1(1, "PDS", "General")
      ' Level-two nodes need Nodx set by the FillChildNode1 call above. "Navigating Pattern
      ' Design" therefore attaches to "General".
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
      ' Unlike the other topics, the project steps here are added as a "Project" heading under the
      ' same root, not as a separate root. They appear only when the PDS flag itself is set.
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
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Adds the grading introduction root. When the GRD flag is set, it also adds a separate
   ''' "Grading Project" root with the project steps.
   ''' </summary>
   Private Sub SetGRDVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0,  "GRD", "Grading   ")
      FillChildNode1(1, "GRD", "Introduction")
      FillChildNode1(1, "GRD", "Determining Body Side")
      FillChildNode1(1, "GRD", "Closing Boundaries")
      ' Once the second FillRootNode runs, RootNode points to the project root, so the expansion
      ' below applies only to it.
      If udtVideos.GRD Then
         FillRootNode(tvVideos, 0,  "GRD", "Grading Project   ")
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
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Same pattern as grading: an introduction root always, and a "Made to Fit Project" root only
   ''' when udtVideos.MTF is set.
   ''' </summary>
   Private Sub SetMTFVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0,  "MTF", "Made to Fit   ")
      FillChildNode1(1, "MTF", "Introduction")
      FillChildNode1(1, "MTF", "Determining Body Side")
      FillChildNode1(1, "MTF", "Closing Boundaries")
      If udtVideos.MTF Then
         FillRootNode(tvVideos, 0, "MTF", "Made to Fit Project")
         FillChildNode1(1, "MTF", "Attach Tags")
         FillChildNode1(1, "MTF", "Alter Style")
      End If
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' An introduction root for marker layout, plus a project root with a single step when
   ''' udtVideos.LYT is set.
   ''' </summary>
   Private Sub SetLYTVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0, "LYT", "Marker Layout   ")
      FillChildNode1(1, "LYT", "Introduction")
      If udtVideos.LYT Then
         FillRootNode(tvVideos, 0, "LYT", "Marker Layout Project")
         FillChildNode1(1, "LYT", "Create Marker Layout")
      End If
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' An introduction root for Line for Line, plus a project root with three numbered steps when
   ''' udtVideos.LFL is set.
   ''' </summary>
   Private Sub SetLFLVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0, "LFL", "Line for Line   ")
      FillChildNode1(1, "LFL", "Introduction")
      If udtVideos.LFL Then
         FillRootNode(tvVideos, 0, "LFL", "Line for Line Project")
         FillChildNode1(1, "LFL", "1: Create Technical Drawing")
         FillChildNode1(1, "LFL", "2: Add Specifications")
         FillChildNode1(1, "LFL", "3: Edit Technical Images")
      End If
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Adds a single root with one introduction child. It has no project section.
   ''' </summary>
   Private Sub SetLibrariesVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0, "LIB", "Pattern Libraries   ")
      FillChildNode1(1, "LIB", "Introduction")
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Adds one printing root with five level-one children and no second level.
   ''' </summary>
   Private Sub SetPrintVideosTree()
#If Not SINGLELIC Then
      FillRootNode(tvVideos, 0, "PRN", "Printing   ")
      FillChildNode1(1, "PRN", "Assemble Patterns")
      FillChildNode1(1, "PRN", "Custom Paper Sizes")
      FillChildNode1(1, "PRN", "Printing Patterns")
      FillChildNode1(1, "PRN", "Printer Setup")
      FillChildNode1(1, "PRN", "Projector Printing")
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Collects the project tutorials of several topics under separate roots, each tagged with its
   ''' topic name so its nodes carry the same tag as in the topic trees.
   ''' </summary>
   Private Sub SetProjectsVideosTree()
#If Not SINGLELIC Then
   ' *** pds ***
      FillRootNode(tvVideos, 0, "PDS", "Projects   ")
      FillChildNode1(1, "PDS", "Pattern Design Project")
      ' These level-two nodes attach to the "Pattern Design Project" node just added, and they use
      ' image index 1 instead of the 2 used for level two elsewhere.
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
   ' *** Style Manager ***
      FillRootNode(tvVideos, 0,  "StyleMgr", "Style Manager   ")
      FillChildNode1(1, "StyleMgr", "Create Style Sheet")
      FillChildNode1(1, "StyleMgr", "Create Pattern Sheet")
      FillChildNode1(1, "StyleMgr", "Create Material Record")
      ' Expansion here and after each following section affects only the root created just before
      ' it, because each later FillRootNode replaces RootNode.
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   ' *** MTF Project ***
      FillRootNode(tvVideos, 0, "MTF", "Made to Fit Project   ")
      FillChildNode1(1, "MTF", "Attach Tags")
      FillChildNode1(1, "MTF", "Alter Style")
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   ' *** GRD Project ***
      FillRootNode(tvVideos, 0,  "GRD", "Grading Project   ")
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
   ' *** LYT Project ***
      FillRootNode(tvVideos, 0, "LYT", "Marker Layout Project   ")
      FillChildNode1(1, "LYT", "Create Marker Layout")
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   ' *** LFL Project ***
      FillRootNode(tvVideos, 0, "LFL", "Line for Line Project   ")
      FillChildNode1(1, "LFL", "1: Create Technical Drawing")
      FillChildNode1(1, "LFL", "2: Add Specifications")
      FillChildNode1(1, "LFL", "3: Edit Technical Images")
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
#Else

#End If
   End Sub

   ''' <summary>
   ''' Friend, so it can be called from outside this module as well as from SetVideosHelpTree. It
   ''' adds one flat measurements root with twenty-two level-one entries.
   ''' </summary>
   Friend Sub SetMeasVideosTree()
#If Not SINGLELIC Then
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
#Else

#End If
      If udtGlobal.HelpExpand Then RootNode.ExpandAll()
      If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
   End Sub

   ''' <summary>
   ''' Appends a new top-level node to tv and makes it the current RootNode. Any FillChildNode1
   ''' calls made before the next FillRootNode attach to it.
   ''' </summary>
   Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer,  ByVal sTag As String,  ByVal sText As String)
      RootNode = tv.Nodes.Add(sText)          ' *** Create initial root Node. ***
      ' The bold font is derived from the TreeView's own font, so roots keep its family and size
      ' and differ from children only by style.
      RootNode.NodeFont = New Font(tv.Font,  FontStyle.Bold)
      RootNode.ImageIndex = imgIndex
      ' Setting both image indexes keeps the icon the same whether or not the node is selected.
      RootNode.SelectedImageIndex = imgIndex
      ' The tag holds the topic name as a string, and every node of a topic shares it, so a node's
      ' topic can be read from its Tag while its Text names the video.
      RootNode.Tag = CObj(sTag)
   End Sub

   ''' <summary>
   ''' Adds a level-one node under the current RootNode and stores it in Nodx. It requires
   ''' FillRootNode to have run first, since it uses RootNode directly.
   ''' </summary>
   Private Sub FillChildNode1(ByVal imgIndex As Integer,  ByVal sTag As String,  ByVal sText As String)
      Nodx = RootNode.Nodes.Add(sText)
      Nodx.ImageIndex = imgIndex
      Nodx.SelectedImageIndex = imgIndex
      Nodx.Tag = CObj(sTag)
   End Sub

   ''' <summary>
   ''' Adds a level-two node under the current Nodx, so it requires a prior FillChildNode1 call. The
   ''' node goes under whichever level-one heading was added last, even if that belongs to an
   ''' earlier root.
   ''' </summary>
   Private Sub FillChildNode2(ByVal imgIndex As Integer,  ByVal sTag As String,  ByVal sText As String)
      Nodx1 = Nodx.Nodes.Add(sText)
      Nodx1.ImageIndex = imgIndex
      Nodx1.SelectedImageIndex = imgIndex
      Nodx1.Tag = CObj(sTag)
   End Sub
   
#End Region
End Module
