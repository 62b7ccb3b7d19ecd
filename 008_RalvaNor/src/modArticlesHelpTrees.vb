''' <summary>
''' Builds two help navigation trees by appending nodes: SetArticlesTree fills tvArticles and
''' SetGetFitTree fills tvFit. Each group starts with FillRootNode, which stores the new bold
''' top-level node in the shared RootNode field. FillChildNode1 calls then attach leaves to whatever
''' RootNode holds at that moment, so each leaf lands under the most recent header. Nothing clears a
''' tree first, so each call to a Set procedure adds another full copy of its groups. In the Get Fit
''' tree, udtGlobal.CameoModule and udtGlobal.BodyType decide which leaves appear.
''' </summary>
Friend Module modArticlesHelpTrees
    ''' <summary>
    ''' Last leaf created. Only FillChildNode1 writes it, and nothing here reads it back.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Current group header, used by FillChildNode1 and by the ExpandAll and EnsureVisible calls.
    ''' It starts as Nothing, so a leaf added before any FillRootNode call would throw a
    ''' NullReferenceException.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    Friend Sub SetArticlesTree()
        'Articles - General ------------------------------------------------------------------------------------------------------------------------
        FillRootNode(tvArticles, 6, "General", "General   ")
        ' Article leaves use image index 7 and headers use 6. Both index into the tree's image
        ' list.
        FillChildNode1(7, "Cameo Import/Export")
        FillChildNode1(7, "Common Error Messages")
        FillChildNode1(7, "Importing Data")
        ' Opens this group so its leaves show without a click. Every group in both trees is
        ' expanded the same way right after its last leaf is added.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Articles - Tutorial --------------------------------------------------------------------------------------------------------
        FillRootNode(tvArticles, 6, "Tutorials", "Tutorials   ")
        FillChildNode1(7, "Adaptive Patterns")
        FillChildNode1(7, "Adjusting for Knits")
        FillChildNode1(7, "Color Blocking")
        FillChildNode1(7, "Digital Flat Pattern")
        FillChildNode1(7, "Editing Digital Photos")
        FillChildNode1(7, "Picture Your Fit")
        FillChildNode1(7, "Trace Digital Patterns")
        FillChildNode1(7, "Recommended Texts")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Articles - Printing --------------------------------------------------------------------------------------------------------
        FillRootNode(tvArticles, 6, "Printing", "Printing   ")
        FillChildNode1(7, "Custom Paper Sizes")
        FillChildNode1(7, "Installing a PDF Driver")
        FillChildNode1(7, "Printing to PDF")
        FillChildNode1(7, "Projecting Your Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nodes(0) is the first root added, General, so the tree opens with that header selected.
        ' The three FillRootNode calls above guarantee the index exists.
        tvArticles.SelectedNode = tvArticles.Nodes(0)
    End Sub

    ''' <summary>
    ''' Fills tvFit with five groups in a fixed order. The leaves under Measurements, Fit Garments
    ''' and Fit Guides depend on the udtGlobal values at the moment of the call, and a later change
    ''' to those values does not reshape the tree.
    ''' </summary>
    Friend Sub SetGetFitTree()
        'Get Fit----------------------------------------------------------------------------------------------------------------------------
        FillRootNode(tvFit, 6, "Get Fit", "Get Fit ")
        FillChildNode1(4, "Get Fit Support")
        FillChildNode1(4, "Fit Garment Photos")
        FillChildNode1(4, "Picture Your Fit")
        FillChildNode1(4, "Style Defaults")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Measurements
        FillRootNode(tvFit, 6, "Measurements", "Measurements  ")
        FillChildNode1(4, "Intro to Measurements")
        FillChildNode1(4, "Marking the Body")
        FillChildNode1(4, "Taking Measurements")
        FillChildNode1(4, "Optional Data")
        ' Bra Cup Size is added only when CameoModule is 4, 7 or 8. Any other value leaves
        ' Measurements with four leaves.
        Select Case udtGlobal.CameoModule
            Case 4, 7, 8
                FillChildNode1(4, "Bra Cup Size")
        End Select
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Fit Garments
        FillRootNode(tvFit, 6, "Fit Garments", "Draft Fit Garments  ")
        ' Module 11 picks its garments by BodyType: 2 gives Top, 1 gives Shirt, anything else
        ' gives Dress, and each is followed by Pants. Every other module chooses by CameoModule
        ' itself in the Case Else branch.
        Select Case udtGlobal.CameoModule
            Case 11
                Select Case udtGlobal.BodyType
                    Case 2
                        FillChildNode1(4, "Fitting Top")
                        FillChildNode1(4, "Fitting Pants")
                    Case 1
                        FillChildNode1(4, "Fitting Shirt")
                        FillChildNode1(4, "Fitting Pants")
                    Case Else
                        FillChildNode1(4, "Fitting Dress")
                        FillChildNode1(4, "Fitting Pants")
                End Select
            Case Else
                ' First leaf by module: 5 gives Shirt, 6 to 8 give Top, and all other values give
                ' Dress.
                Select Case udtGlobal.CameoModule
                    Case 5
                        FillChildNode1(4, "Fitting Shirt")
                    Case 6, 7, 8
                        FillChildNode1(4, "Fitting Top")
                    Case Else
                        FillChildNode1(4, "Fitting Dress")
                End Select

                FillChildNode1(4, "Fitting Pants")
                ' Extra leaves after Pants: module 5 adds Leotard, and module 7 adds Leotard and
                ' Bra. Traced through, module 7 yields Top, Pants, Leotard, Bra, while module 3
                ' yields Dress, Pants.
                Select Case udtGlobal.CameoModule
                    Case 5
                        FillChildNode1(4, "Fitting Leotard")
                    Case 7
                        FillChildNode1(4, "Fitting Leotard")
                        FillChildNode1(4, "Fitting Bra")
                End Select
        End Select
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Style Guides
        FillRootNode(tvFit, 6, "Style Guides", "Style Guides   ")
        FillChildNode1(4, "Fit and Flatter a Tummy")
        FillChildNode1(4, "Understanding Ease")
        FillChildNode1(4, "Understanding Darts")
        FillChildNode1(4, "Understanding Pants")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Fit Guides
        FillRootNode(tvFit, 6, "Fit Guides", "Fit Guides ")
        FillChildNode1(4, "Abdomen")
        FillChildNode1(4, "Armscye, Sleeves, Biceps")
        ' Only module 7 gets the Bras guide, inserted at this point so the list stays
        ' alphabetical.
        If udtGlobal.CameoModule = 7 Then FillChildNode1(4, "Bras")
        FillChildNode1(4, "Buttocks")
        FillChildNode1(4, "Bust and Bust Darts")
        FillChildNode1(4, "Chest and Shoulder Blades")
        FillChildNode1(4, "Crotch")
        FillChildNode1(4, "Hips and Thighs")
        FillChildNode1(4, "Neck")
        FillChildNode1(4, "Shoulders")
        FillChildNode1(4, "Tummy")
        FillChildNode1(4, "Upper Back")
        FillChildNode1(4, "Waist")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the Get Fit header, the first root added above.
        tvFit.SelectedNode = tvFit.Nodes(0)
    End Sub

    ''' <summary>
    ''' The node Text is what the user sees and may carry trailing spaces. sTag keeps the bare group
    ''' name in Tag, so the name can be read back without trimming.
    ''' </summary>
    Private Sub FillRootNode(tv As System.Windows.Forms.TreeView, imgIndex As Integer, sTag As String, sText As String)
        RootNode = tv.Nodes.Add(sText)
        ' Each header gets its own bold Font built from the tree's font, so headers keep the
        ' tree's family and size. Leaves keep the plain tree font.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        ' Setting the selected image to the same index keeps the icon unchanged when the node is
        ' selected.
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Adds a leaf under the current RootNode. Call it only after FillRootNode has created the
    ''' intended group.
    ''' </summary>
    Private Sub FillChildNode1(imgIndex As Integer, sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
    End Sub
End Module
