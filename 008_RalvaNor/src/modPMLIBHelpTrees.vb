' Builds a contents tree in tvContents from several bold top-level sections, using the same helper
' chain. FillRootNode sets RootNode, FillChildNode1 adds a node under it and records it as Nodx,
' and FillChildNode2 adds a node under Nodx. Each heading's Tag repeats its heading text, while
' entries carry LIB or PRN. Because only FillRootNode moves RootNode, the order of calls decides
' where each entry lands.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting

Module modPMLIBHelpTrees

	Private Nodx As System.Windows.Forms.TreeNode
	Private Nodx1 As System.Windows.Forms.TreeNode
	Private RootNode As System.Windows.Forms.TreeNode

	''' <summary>
	''' Section groups are added in display order, each expanded after its last child. The final
	''' selection assumes the tree started empty.
	''' </summary>
	Friend Sub PMSetContentsTree()

		FillRootNode(tvContents, 0, "Help", "Cameo Help   ")

		FillChildNode1(1, "LIB", "Activation")
		FillChildNode1(1, "LIB", "Getting Started")

		RootNode.ExpandAll()
		RootNode.EnsureVisible()

		FillRootNode(tvContents, 0, "Navigation", "Navigation  ")

		FillChildNode1(1, "LIB", "Home Screen")
		FillChildNode1(1, "LIB", "System Settings")
		FillChildNode1(1, "LIB", "Back Up Files")
		FillChildNode1(1, "LIB", "Program Alerts")
		FillChildNode1(1, "LIB", "Program Reminders")
		FillChildNode1(1, "LIB", "Program Updates")
		FillChildNode1(1, "LIB", "Deactivation")
		FillChildNode1(1, "LIB", "Clients")
		FillChildNode1(1, "LIB", "Editor")
		FillChildNode1(1, "LIB", "Upgrade Wizard")
		FillChildNode1(1, "LIB", "Program Help")

		RootNode.ExpandAll()
		RootNode.EnsureVisible()

		FillRootNode(tvContents, 0, "Measurements", "Measurement Charts   ")

		FillChildNode1(1, "LIB", "Chart Functions")
		FillChildNode1(1, "LIB", "Chart Summary")
		FillChildNode1(1, "LIB", "Optional Bra Measures")
		FillChildNode1(1, "LIB", "Optional Data")
		FillChildNode1(1, "LIB", "Chart Notes")
		FillChildNode1(1, "LIB", "Chart Photos")
		FillChildNode1(1, "LIB", "Measuring Videos")

		RootNode.ExpandAll()
		RootNode.EnsureVisible()

		' RootNode still points at Measurement Charts, so Print Screen is added as its last child,
		' after that heading was already expanded.
		FillChildNode1(1, "LIB", "Print Screen  ")

		' Bolds this entry like a heading, since FillChildNode1 sets no font itself.
		Nodx.NodeFont = New System.Drawing.Font(tvContents.Font, System.Drawing.FontStyle.Bold)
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
		FillChildNode2(4, "PRN", "Scale Patterns")
		FillChildNode2(4, "PRN", "Select Patterns")
		FillChildNode2(4, "PRN", "Select Pages")
		FillChildNode2(4, "PRN", "Update Preview")
		' The earlier ExpandAll ran before these nodes existed, so Print Screen is expanded
		' separately here.
		Nodx.ExpandAll()
		Nodx.EnsureVisible()

		' Pattern Editor and Yardage Calculator get no children and no expand call; the next
		' FillRootNode simply moves RootNode on.
		FillRootNode(tvContents, 0, "Pattern Editor", "Pattern Editor  ")

		FillRootNode(tvContents, 0, "Yardage Calculator", "Yardage Calculator   ")

		FillRootNode(tvContents, 0, "Sewing Help", "Sewing  ")
		FillChildNode1(1, "LIB", "Guide Sheets")
		FillChildNode1(1, "LIB", "Sewing Help")

		RootNode.ExpandAll()
		RootNode.EnsureVisible()

		' Selects the first heading added in this method when the tree started empty.
		tvContents.SelectedNode = tvContents.Nodes.Item(0)

	End Sub

	''' <summary>
	''' Appends a bold heading, built from a new Font based on the tree's font, and makes it the
	''' RootNode that later entries attach to.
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
	''' Appends under RootNode and records the node in Nodx for FillChildNode2.
	''' </summary>
	Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

		'FIRST LEVEL
		Nodx = RootNode.Nodes.Add(sText)
		Nodx.ImageIndex = imgIndex
		Nodx.SelectedImageIndex = imgIndex
		Nodx.Tag = sTag

	End Sub

	''' <summary>
	''' Nests under whichever node FillChildNode1 added last.
	''' </summary>
	Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

		'2ND LEVEL
		Nodx1 = Nodx.Nodes.Add(sText)
		Nodx1.ImageIndex = imgIndex
		Nodx1.SelectedImageIndex = imgIndex
		Nodx1.Tag = sTag

	End Sub

End Module
