' Builds two topic trees for pattern design: a contents tree in tvContents with one bold heading
' over twelve topics, and an alphabetical index in tvIndex with one bold letter heading per group.
' Three private fields carry state between the helper calls. FillRootNode sets RootNode.
' FillChildNode1 adds a node under RootNode and records it in Nodx. FillChildNode2 adds a node
' under Nodx. Calls must therefore run heading first, then first level, then second level, because
' a child helper called before its parent exists dereferences Nothing. Neither public method
' clears its tree, so running one twice appends a second copy of every node.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting

Module modPDSHelpTrees

	''' <summary>
	''' Holds the last first-level node added. FillChildNode2 nests under it, which is how the Print
	''' Screen entry in the index gets its sub-entries.
	''' </summary>
	Private Nodx As System.Windows.Forms.TreeNode = Nothing
	''' <summary>
	''' Holds the last second-level node added; it is overwritten on every FillChildNode2 call.
	''' </summary>
	Private Nodx1 As System.Windows.Forms.TreeNode
	''' <summary>
	''' Holds the current heading. Each FillRootNode call replaces it, so every FillChildNode1 call
	''' attaches to the most recently added heading.
	''' </summary>
	Private RootNode As System.Windows.Forms.TreeNode = Nothing

	''' <summary>
	''' Fills tvContents with a single heading whose twelve children are added in call order, then
	''' expands it.
	''' </summary>
	Friend Sub SetPDSContentsTree()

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

		' ExpandAll opens the heading and every descendant, and EnsureVisible then scrolls so the
		' heading itself is in view.
		RootNode.ExpandAll()
		RootNode.EnsureVisible()


	End Sub

	''' <summary>
	''' Builds the index as a series of letter groups. Each group is one FillRootNode call followed
	''' by its entries and then an expand, so a group's entries must be added before the next
	''' FillRootNode moves RootNode on.
	''' </summary>
	Friend Sub SetPDSIndexTree()

		' Letter headings pass an empty tag while their entries carry PDS or PRN, so the two kinds
		' of node hold different Tag values.
		FillRootNode(tvIndex, 0, "", "A")

		FillChildNode1(1, "PDS", "Align (AL)")
		FillChildNode1(1, "PDS", "Arc (AR)")

		' Each letter group is expanded as soon as it is complete, and the next FillRootNode then
		' appends a new heading after it in tvIndex.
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

		' Print Screen becomes Nodx, so the seventeen PRN calls below nest under it as a second
		' level inside the P group.
		FillChildNode1(1, "PRN", "Print Screen")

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

		' A FillChildNode1 call returns to the first level, so this entry goes under the P heading
		' as a sibling of Print Screen, not under it.
		FillChildNode1(1, "PDS", "Print Test Square")

		' Expanding the P heading also opens Print Screen's nested entries, since ExpandAll covers
		' all descendants.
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


		' Selects the first top-level node, which is the A heading when tvIndex started empty.
		' Item(0) would throw on an empty collection, but the adds above guarantee at least one
		' node.
		tvIndex.SelectedNode = tvIndex.Nodes.Item(0)

	End Sub

	''' <summary>
	''' Appends a heading to tv and makes it the current RootNode for later FillChildNode1 calls. A
	''' new bold Font is built from the tree's own font for every heading.
	''' </summary>
	Private Sub FillRootNode(ByVal tv As System.Windows.Forms.TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

		'ROOT NODE
		RootNode = tv.Nodes.Add(sText)
		RootNode.NodeFont = New System.Drawing.Font(tv.Font, System.Drawing.FontStyle.Bold) 'MAKE ROOT NODES BOLD
		RootNode.ImageIndex = imgIndex
		RootNode.SelectedImageIndex = imgIndex
		RootNode.Tag = sTag

	End Sub

	''' <summary>
	''' Appends a first-level node under the current RootNode and keeps it in Nodx so a following
	''' FillChildNode2 can nest under it. Setting the same index for normal and selected images
	''' keeps the icon unchanged when the node is selected.
	''' </summary>
	Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

		'FIRST LEVEL
		Nodx = RootNode.Nodes.Add(sText)
		Nodx.ImageIndex = imgIndex
		Nodx.SelectedImageIndex = imgIndex
		Nodx.Tag = sTag

	End Sub

	''' <summary>
	''' Appends a second-level node under Nodx. It relies on a prior FillChildNode1 in the same
	''' group to point Nodx at the intended parent.
	''' </summary>
	Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

		'2ND LEVEL
		Nodx1 = Nodx.Nodes.Add(sText)
		Nodx1.ImageIndex = imgIndex
		Nodx1.SelectedImageIndex = imgIndex
		Nodx1.Tag = sTag

	End Sub

End Module
