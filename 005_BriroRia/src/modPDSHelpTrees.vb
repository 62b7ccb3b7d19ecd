''' <summary>
''' Fills two help TreeViews for the pattern design section, a contents tree and an index grouped
''' under letter headings, through a fixed sequence of calls to three private helpers. FillRootNode
''' adds a bold top-level node to the given control and keeps it in RootNode. FillChildNode1 adds a
''' node under that kept root and keeps it in Nodx, and FillChildNode2 adds a node under Nodx. Each
''' helper builds on what the previous one left in these module fields, so calls must run root
''' first, then children, then grandchildren. Neither builder clears its control, so each run
''' appends another full copy.
''' </summary>
Module modPDSHelpTrees

    ' PDS help
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' Holds the node most recently added by FillChildNode1. FillChildNode2 nests under it, so it
    ''' must point at the intended parent before any sub-entries are added.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Holds the top-level node most recently added by FillRootNode. Every FillChildNode1 call
    ''' attaches to it, and the ExpandAll and EnsureVisible calls after each group act on it.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Builds the contents tree in tvContents as one root with twelve first-level topics. The root
    ''' and its topics all carry the same tag, and the topics sit in the order of these calls.
    ''' </summary>
    Friend Sub SetPDSContentsTree()
        ' ********************************************************************************************
        'DESCRIPTION:   Creates the PDS Help Contents TreeView
        ' ********************************************************************************************

        FillRootNode(tvContents, 0, "PDS", "Pattern Design   ")
        FillChildNode1(1, "PDS", "Introduction")
        FillChildNode1(1, "PDS", "Navigation")
        FillChildNode1(1, "PDS", "Essential Concepts")
        FillChildNode1(1, "PDS", "Program Folders")
        FillChildNode1(1, "PDS", "Managing Objects")
        FillChildNode1(1, "PDS", "Creating Objects")
        FillChildNode1(1, "PDS", "Editing Objects")
        FillChildNode1(1, "PDS", "Measuring Objects")
        FillChildNode1(1, "PDS", "Transforming Objects")
        FillChildNode1(1, "PDS", "Designing Styles")
        FillChildNode1(1, "PDS", "Printing Patterns")
        FillChildNode1(1, "PDS", "Reference Card")
        ' Expanding only after all the children exist opens the whole branch at once.
        ' EnsureVisible then scrolls the control so the root is in view.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

    End Sub

    ''' <summary>
    ''' Builds the index tree in tvIndex with one bold letter heading per group, each followed by
    ''' its topic entries. Headings are added with image index 0 and a tag different from the tag of
    ''' the topics under them.
    ''' </summary>
    Friend Sub SetPDSIndexTree()
        ' ********************************************************************************************
        'DESCRIPTION:   Creates the PDS Help Index TreeView
        ' ********************************************************************************************

        FillRootNode(tvIndex, 0, "", "A")
        ' Each topic lands under the heading made by the latest FillRootNode call. A group's
        ' entries must therefore follow their own heading and come before the next one.
        FillChildNode1(1, "PDS", "Align (AL)")
        FillChildNode1(1, "PDS", "Arc (AR)")
        ' This call is repeated after every group because the next FillRootNode replaces RootNode.
        ' Here is the only point where this heading can still be reached through RootNode.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "C")
        FillChildNode1(1, "PDS", "Calculate and Scale (CT)")
        FillChildNode1(1, "PDS", "Calculator (CA)")
        FillChildNode1(1, "PDS", "Change Object Settings (CH)")
        FillChildNode1(1, "PDS", "Classes")
        FillChildNode1(1, "PDS", "Clicking")
        FillChildNode1(1, "PDS", "Circle (CI)")
        FillChildNode1(1, "PDS", "Command Line")
        FillChildNode1(1, "PDS", "Construction Pts (CP)")
        FillChildNode1(1, "PDS", "Continuous Curve (CC)")
        FillChildNode1(1, "PDS", "Continuous Line (CL)")
        FillChildNode1(1, "PDS", "Copy Objects (CO)")
        FillChildNode1(1, "PDS", "Copy Radial (RC)")
        FillChildNode1(1, "PDS", "Curve (CV)")
        FillChildNode1(1, "PDS", "Cut File (FT)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "D")
        FillChildNode1(1, "PDS", "Dart Transfer (DT)")
        FillChildNode1(1, "PDS", "Delete Invalid Objects (DI)")
        FillChildNode1(1, "PDS", "Digital Flat Pattern")
        FillChildNode1(1, "PDS", "Direct Distance Entry")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "E")
        FillChildNode1(1, "PDS", "Erase Objects (ER)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "F")
        FillChildNode1(1, "PDS", "Flip Horizontal (FH)")
        FillChildNode1(1, "PDS", "Flip Vertical (FV)")
        FillChildNode1(1, "PDS", "Fold Out (FO)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "G")
        FillChildNode1(1, "PDS", "Grid (GR)")
        FillChildNode1(1, "PDS", "Group (Ctrl G)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "I")
        FillChildNode1(1, "PDS", "Intersect (IN)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "K")
        FillChildNode1(1, "PDS", "Keys")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "L")
        FillChildNode1(1, "PDS", "Line (LI)")
        FillChildNode1(1, "PDS", "Locate Mid Point (LM)")
        FillChildNode1(1, "PDS", "Locate Points (LP)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "M")
        FillChildNode1(1, "PDS", "Match Object (MO)")
        FillChildNode1(1, "PDS", "Measure")
        FillChildNode1(1, "PDS", "Measure Angle (MA)")
        FillChildNode1(1, "PDS", "Measure Distance (MS)")
        FillChildNode1(1, "PDS", "Measure XY (MX)")
        FillChildNode1(1, "PDS", "Mirror (MI)")
        FillChildNode1(1, "PDS", "Mitre (MT)")
        FillChildNode1(1, "PDS", "Move Dart Point (MD)")
        FillChildNode1(1, "PDS", "Move Objects")
        FillChildNode1(1, "PDS", "Move Point (MP)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "N")
        FillChildNode1(1, "PDS", "Name and Group (NG)")
        FillChildNode1(1, "PDS", "Notches (NT)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "O")
        FillChildNode1(1, "PDS", "Object Information (OI)")
        FillChildNode1(1, "PDS", "Object Management (OM)")
        FillChildNode1(1, "PDS", "Object Settings (OP)")
        FillChildNode1(1, "PDS", "Offset (OF)")
        FillChildNode1(1, "PDS", "Open Files (Ctrl O)")
        FillChildNode1(1, "PDS", "Ortho Mode")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "P")
        FillChildNode1(1, "PDS", "Pan (ALT)")
        FillChildNode1(1, "PDS", "Pan Once (PA)")
        FillChildNode1(1, "PDS", "Pattern Classes")
        FillChildNode1(1, "PDS", "Pattern Viewer (PV)")
        FillChildNode1(1, "PDS", "Place Symbol (PS)")
        FillChildNode1(1, "PDS", "Point (PO)")
        FillChildNode1(1, "PDS", "Point Types")
        FillChildNode1(1, "PDS", "PDF Patterns")
        ' Print Screen is the one index topic with sub-entries and is tagged PRN. The
        ' FillChildNode2 calls below nest under it because Nodx still points at it.
        FillChildNode1(1, "PRN", "Print Screen")
        ' Sub-entries use image index 4 and tag PRN, while ordinary topics use image index 1 and
        ' tag PDS.
        FillChildNode2(4, "PRN", "All to Black")
        FillChildNode2(4, "PRN", "Assembling the Patterns")
        FillChildNode2(4, "PRN", "Default Print Settings")
        FillChildNode2(4, "PRN", "Flip Patterns")
        FillChildNode2(4, "PRN", "Line Width")
        FillChildNode2(4, "PRN", "Middle Mouse Button")
        FillChildNode2(4, "PRN", "Page Numbering")
        FillChildNode2(4, "PRN", "Pop Up Menu")
        FillChildNode2(4, "PRN", "Print Button")
        FillChildNode2(4, "PRN", "Printer Setup")
        FillChildNode2(4, "PRN", "Registration Marks")
        FillChildNode2(4, "PRN", "Rotate Patterns")
        FillChildNode2(4, "PRN", "Save Paper")
        FillChildNode2(4, "PRN", "Scale Patterns")
        FillChildNode2(4, "PRN", "Select Patterns")
        FillChildNode2(4, "PRN", "Select Pages")
        FillChildNode2(4, "PRN", "Update Preview")
        ' This call moves Nodx to a new sibling under the P heading, placed after the nested print
        ' entries. Any later FillChildNode2 call would nest under Print Test Square instead of
        ' Print Screen.
        FillChildNode1(1, "PDS", "Print Test Square")
        ' ExpandAll expands every descendant, so the Print Screen branch opens along with the P
        ' heading.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "R")
        FillChildNode1(1, "PDS", "Rectangle (RE)")
        FillChildNode1(1, "PDS", "Reference Card")
        FillChildNode1(1, "PDS", "Reprint Patterns (RP)")
        FillChildNode1(1, "PDS", "Rotate (RO)")
        FillChildNode1(1, "PDS", "Rotate by Angle (RA)")
        FillChildNode1(1, "PDS", "Rotate by Units (RU)")
        FillChildNode1(1, "PDS", "Rounding (RN)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "S")
        FillChildNode1(1, "PDS", "Save File As (FA)")
        FillChildNode1(1, "PDS", "Save File (Ctrl S)")
        FillChildNode1(1, "PDS", "Save Symbol (SY)")
        FillChildNode1(1, "PDS", "Scale (SZ)")
        FillChildNode1(1, "PDS", "Scissors (BR)")
        FillChildNode1(1, "PDS", "Seam Allowance (SL)")
        FillChildNode1(1, "PDS", "Segment (SG)")
        FillChildNode1(1, "PDS", "Select - Shift Key")
        FillChildNode1(1, "PDS", "Select Objects (BF)")
        FillChildNode1(1, "PDS", "Select Objects by Type (TF)")
        FillChildNode1(1, "PDS", "Selection Filter (SF)")
        FillChildNode1(1, "PDS", "Selecting Objects")
        FillChildNode1(1, "PDS", "Settings")
        FillChildNode1(1, "PDS", "Size Manager")
        FillChildNode1(1, "PDS", "Slash/Pivot (SV)")
        FillChildNode1(1, "PDS", "Slash/Spread (SS)")
        FillChildNode1(1, "PDS", "Snapping")
        FillChildNode1(1, "PDS", "Specification (SK)")
        FillChildNode1(1, "PDS", "Square Line (SQ)")
        FillChildNode1(1, "PDS", "Stretch (ST)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "T")
        FillChildNode1(1, "PDS", "Tape Measure (TM)")
        FillChildNode1(1, "PDS", "Trace Mode (TR)")
        FillChildNode1(1, "PDS", "Trap Angle")
        FillChildNode1(1, "PDS", "Touch Screen Mode")
        FillChildNode1(1, "PDS", "Text (TE)")
        FillChildNode1(1, "PDS", "Trace Digital Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "U")
        FillChildNode1(1, "PDS", "UnAlign (UA)")
        FillChildNode1(1, "PDS", "Ungroup (Ctrl U)")
        FillChildNode1(1, "PDS", "Undo (Ctrl Z)")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "Z")
        FillChildNode1(1, "PDS", "Zooms")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the first heading added, the A group. Nodes(0) exists here because the heading
        ' calls above run unconditionally.
        tvIndex.SelectedNode = tvIndex.Nodes(0)

    End Sub

    ''' <summary>
    ''' Adds sText as a new top-level node of tv with a bold font built from the control's font, the
    ''' same image whether or not it is selected, and sTag as its Tag. It then leaves the node in
    ''' RootNode for the child calls that follow.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Adds a child under RootNode and leaves it in Nodx so that FillChildNode2 can nest beneath
    ''' it. RootNode must already be set, otherwise the Nodes access fails on Nothing.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub

    ''' <summary>
    ''' Adds a grandchild under Nodx, the latest FillChildNode1 node. No NodeFont is set, so it
    ''' shows in the control's own font.
    ''' </summary>
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub
End Module
