''' <summary>
''' Builds the two help navigation trees, tvArticles and tvFit, each as bold heading nodes holding a
''' flat list of topic nodes. SetArticlesTree adds a fixed set of topics. SetGetFitTree adds some
''' topics only for certain udtGlobal.CameoModule values, and for module 11 it also checks
''' udtGlobal.BodyType. Both entry points use the two helpers in a set order: FillRootNode creates a
''' heading and stores it in the shared RootNode field, and each later FillChildNode1 call attaches
''' a topic under that stored heading.
''' </summary>
Module modArticlesHelpTrees
    ''' <summary>
    ''' The heading most recently added by FillRootNode, which FillChildNode1 adds under. It is
    ''' Nothing until the first heading exists, so adding a topic before any heading throws
    ''' NullReferenceException.
    ''' </summary>
    Private RootNode As TreeNode = Nothing
    ''' <summary>
    ''' Scratch reference to the topic node FillChildNode1 has just created.
    ''' </summary>
    Private Nodx As TreeNode = Nothing

    Friend Sub SetArticlesTree()

        ' Every heading in both trees uses image index 6, and every topic in this tree uses 7. The
        ' Tag keeps the heading name without the trailing spaces that pad the displayed text.
        FillRootNode(tvArticles, 6, "General", "General   ")
        FillChildNode1(7, "Cameo Import/Export")
        FillChildNode1(7, "Common Error Messages")
        FillChildNode1(7, "Importing Data")
        ' This is repeated after each group because RootNode moves to the next heading on the next
        ' FillRootNode call, so every group ends up open.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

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

        FillRootNode(tvArticles, 6, "Printing", "Printing   ")
        FillChildNode1(7, "Custom Paper Sizes")
        FillChildNode1(7, "Installing a PDF Driver")
        FillChildNode1(7, "Printing to PDF")
        FillChildNode1(7, "Projecting Your Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nothing clears the tree first, so Nodes(0) is the General heading only when tvArticles
        ' started empty; each call appends another full set of headings.
        tvArticles.SelectedNode = tvArticles.Nodes(0)

    End Sub

    Friend Sub SetGetFitTree()

        FillRootNode(tvFit, 6, "Get Fit", "Get Fit ")
        FillChildNode1(4, "Get Fit Support")
        FillChildNode1(4, "Fit Garment Photos")
        FillChildNode1(4, "Picture Your Fit")
        FillChildNode1(4, "Style Defaults")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvFit, 6, "Measurements", "Measurements  ")
        FillChildNode1(4, "Intro to Measurements")
        FillChildNode1(4, "Marking the Body")
        FillChildNode1(4, "Taking Measurements")
        FillChildNode1(4, "Optional Data")
        ' Traced: CameoModule 7 gives five measurement topics ending with Bra Cup Size, while
        ' module 5 gives only the four above.
        Select Case udtGlobal.CameoModule
            Case 4, 7, 8
                FillChildNode1(4, "Bra Cup Size")
        End Select
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Here the Tag "Fit Garments" does not match the displayed "Draft Fit Garments".
        FillRootNode(tvFit, 6, "Fit Garments", "Draft Fit Garments  ")
        ' Module 11 chooses the upper garment from BodyType and always adds pants after it. Every
        ' other module chooses the upper garment from the module number, then adds pants and any
        ' extras. Traced: module 5 gives Shirt, Pants, Leotard; module 7 gives Top, Pants,
        ' Leotard, Bra; module 11 with Vest gives Top, Pants.
        Select Case udtGlobal.CameoModule
            Case 11
                Select Case udtGlobal.BodyType
                    Case ebtBodyTypes.Vest
                        FillChildNode1(4, "Fitting Top")
                        FillChildNode1(4, "Fitting Pants")
                    Case ebtBodyTypes.Shirt
                        FillChildNode1(4, "Fitting Shirt")
                        FillChildNode1(4, "Fitting Pants")
                    Case Else
                        FillChildNode1(4, "Fitting Dress")
                        FillChildNode1(4, "Fitting Pants")
                End Select
            Case Else
                Select Case udtGlobal.CameoModule
                    Case 5
                        FillChildNode1(4, "Fitting Shirt")
                    Case 6, 7, 8
                        FillChildNode1(4, "Fitting Top")
                    Case Else
                        FillChildNode1(4, "Fitting Dress")

                End Select
                FillChildNode1(4, "Fitting Pants")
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

        FillRootNode(tvFit, 6, "Style Guides", "Style Guides   ")
        FillChildNode1(4, "Fit and Flatter a Tummy")
        FillChildNode1(4, "Understanding Ease")
        FillChildNode1(4, "Understanding Darts")
        FillChildNode1(4, "Understanding Pants")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvFit, 6, "Fit Guides", "Fit Guides ")

        FillChildNode1(4, "Abdomen")
        FillChildNode1(4, "Armscye, Sleeves, Biceps")
        ' The Bras topic appears only for module 7, between Armscye and Buttocks.
        Select Case udtGlobal.CameoModule
            Case 7
                FillChildNode1(4, "Bras")
        End Select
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

        tvFit.SelectedNode = tvFit.Nodes(0)

    End Sub
    ''' <summary>
    ''' Adds a top-level node to tv and makes it the current heading for FillChildNode1.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        ' The bold font is built from the tree's own font, so headings keep its family and size.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        ' Setting both indexes alike keeps the icon unchanged when the node is selected.
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag


    End Sub
    ''' <summary>
    ''' Topics get no Tag, and they land under whichever heading FillRootNode added last.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sText As String)

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex

    End Sub

End Module
