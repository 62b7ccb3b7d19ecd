''' <summary>
''' Builds one help page as HTML text in a module-level string and writes it to the file named by
''' gsArticleHTML; it also maps video names to locations through per-area helpers. CreateHelpDoc
''' resets the string and picks a print or screen stylesheet. It then passes the string through the
''' heading, logo, topic, table-end, footer and document-end builders in that fixed order before
''' writing it out. The topic step goes through one of four lookup routines keyed on the article
''' type, each matching the caption text exactly and handing the same shared string to one article
''' builder, sometimes chosen further by product module or body type. Because the text lives in
''' module fields rather than parameters, the lookup routines only make sense when called from
''' inside CreateHelpDoc after the reset and heading steps, while GetVideoName uses none of that
''' state.
''' </summary>
Module modHelpDocs
    ''' <summary>
    ''' Holds the stylesheet path chosen for the current page; it is set before the heading builder
    ''' runs and is not otherwise read in this module.
    ''' </summary>
    Dim sCSSFile As String
    ''' <summary>
    ''' Text of the page currently being built; every builder called from this module receives this
    ''' same field, so its content at any moment is whatever the sequence in CreateHelpDoc has
    ''' produced so far.
    ''' </summary>
    Dim sBodyText As String

    ''' <summary>
    ''' sArticleType selects which lookup routine runs and sArticleName is the caption that routine
    ''' matches on. For example, ("GetFit", "Neck", False) uses the screen stylesheet and routes
    ''' through GetFitName to FGNeckArticle. An sArticleType other than the four handled still
    ''' yields a page with heading, logo and footer but no topic body.
    ''' </summary>
    Friend Sub CreateHelpDoc(sArticleType As String, sArticleName As String, bPrintMode As Boolean)
        '4/11/07
        'Create Articles
        Try

            ' Clearing first matters because the field outlives each call; without it, the
            ' previous page's text would be written ahead of the new one.
            sBodyText = String.Empty
            ' Set before any builder runs, so the mode is already in gbPrintDoc while the page is
            ' assembled.
            gbPrintDoc = bPrintMode

            'Select print / screen format
            If bPrintMode Then
                ' Print mode changes only the stylesheet here; the rest of the build sequence
                ' below is identical for both modes.
                sCSSFile = "css\helpprintdoc.css"
            Else
                sCSSFile = "css\help.css"
            End If

            'Include CSS File
            InsertArticleTableHeadingHTML("", sCSSFile, sBodyText)

            'Place the Cameo logo
            PlaceLogoImageHTML(sBodyText)

            'Select the appropriate help topic to insert
            Select Case sArticleType
                ' Each lookup routine hands sBodyText to the chosen builder rather than returning
                ' text, so the topic lands between the logo and the table end.
                Case Is = "Article"
                    GetArticleName(sArticleName)
                Case Is = "Class"
                    GetClassesName(sArticleName)
                Case Is = "GetFit"
                    GetFitName(sArticleName)
                Case Is = "Learning"
                    GetLearningName(sArticleName)
            End Select

            'End HTML Table
            EndHTMLTableHTML(sBodyText)

            'make the video icon and read more icon
            InsertHelpFooterHTML(sBodyText)

            'End the HTML Document
            EndHTMLDoc(sBodyText)

            'Now, output the final html body text to the html file
            Using objWriter As New IO.StreamWriter(gsArticleHTML, False)
                ' The writer is opened with append set to False, so the file is created or
                ' overwritten and holds just this page plus a trailing line break; Using closes it
                ' even if the write throws.
                objWriter.WriteLine(sBodyText)
            End Using

        Catch excError As Exception
            ' Any failure in the build or the write is reported with this method's name and not
            ' rethrown, so callers see no exception; if it happens before the writer opens, the
            ' file at gsArticleHTML keeps its previous contents.
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves a fit-related caption to its article builder. Unlike the other lookup routines
    ''' there is no fallback, so an unmatched caption leaves only the page frame with no topic body.
    ''' </summary>
    Private Sub GetFitName(sSelection As String)
        Select Case sSelection
            ' Both spellings are accepted, so a caption carrying one trailing space still reaches
            ' the same article.
            Case Is = "Get Fit", "Get Fit "
                GetFitArticle(sBodyText)
        Case Is = "Get Fit Support"
            GetFitSupportArticle(sBodyText)
        Case Is = "Picture Your Fit"
            PictureYourFitArticle(sBodyText)
        Case Is = "Fit Garment Photos"
            FitGarmentPhotosArticle(sBodyText)
        Case Is = "Style Defaults"
            SettingDefaultsArticle(sBodyText)
        Case Is = "Fitting Dress"
            FittingDressArticle(sBodyText)
        Case Is = "Fitting Top"
                ' Same caption, different article by product module: PMC gets its own version and
                ' every other module gets the general one.
                Select Case udtGlobal.CameoModule
                    Case Is = ProdModule.PMC
                        PMCFittingTopArticle(sBodyText)
                    Case Else
                        FittingTopArticle(sBodyText)
                End Select
        Case Is = "Fitting Shirt"
            PMTFittingShirtArticle(sBodyText)
        Case Is = "Fitting Pants"
            ' Three-way choice: PMC has its own pants article, PMM and PMT share the knit version,
            ' and all remaining modules use the general one.
            Select Case udtGlobal.CameoModule
                Case Is = ProdModule.PMC
                    PMCFittingPantsArticle(sBodyText)
                Case Is = ProdModule.PMM, ProdModule.PMT     '8.0
                    FittingKnitPantsArticle(sBodyText)
                Case Else
                    FittingPantsArticle(sBodyText)
            End Select
        Case Is = "Fitting Leotard"
            FittingLeotardArticle(sBodyText)
        Case Is = "Fitting Bra"
            FittingBrasArticle(sBodyText)
        Case Is = "Abdomen"
            FGAbdomenArticle(sBodyText)
        Case Is = "Armscye, Sleeves, Biceps"
            FGArmscyesArticle(sBodyText)
        Case Is = "Bras"
            FGBrasArticle(sBodyText)
        Case Is = "Bust and Bust Darts"
            FGBustArticle(sBodyText)
        Case Is = "Buttocks"
            FGButtocksArticle(sBodyText)
        Case Is = "Chest and Shoulder Blades"
            FGChestArticle(sBodyText)
        Case Is = "Crotch"
            FGCrotchArticle(sBodyText)
        Case Is = "Hips and Thighs"
            FGHipsArticle(sBodyText)
        Case Is = "Neck"
            FGNeckArticle(sBodyText)
        Case Is = "Shoulders"
            FGShouldersArticle(sBodyText)
        Case Is = "Tummy"
            FGTummyArticle(sBodyText)
        Case Is = "Upper Back"
            FGUpperBackArticle(sBodyText)
        Case Is = "Waist"
            FGWaistArticle(sBodyText)
        ' A second caption for the same builder as the Tummy case above, so both entries show
        ' identical content.
        Case Is = "Fit and Flatter a Tummy"
            FGTummyArticle(sBodyText)
        Case Is = "Understanding Ease"
            UnderstandingEaseArticle(sBodyText)
        Case Is = "Understanding Darts"
            UnderstandingDartsArticle(sBodyText)
        Case Is = "Understanding Pants"
            UnderstandingPantsArticle(sBodyText)
        Case Is = "Intro to Measurements"
            MeasuresIntroArticle(sBodyText)
        Case Is = "Marking the Body"
            MarkBodyArticle(sBodyText)
        Case Is = "Bra Cup Size"
            BraCupArticle(sBodyText) '8.0
        Case Is = "Optional Data"
            OptionalDataArticle(sBodyText)
        Case Is = "Taking Measurements"
                ' The measuring article depends on the product module, and for LFL also on body
                ' type. Several modules land on the same builders LFL uses: PMC gives the same
                ' article as an LFL child body, PMF the same as an LFL men's body, and DGA the
                ' same as the LFL default.
                Select Case udtGlobal.CameoModule
                    Case Is = ProdModule.LFL
                        ' Read only when the module is LFL; Child and Men have their own articles
                        ' and any other body type falls to the default one.
                        Select Case udtGlobal.BodyType
                            Case Is = BodyTypes.Child
                                VELSANIAMeasuresArticle(sBodyText)
                            Case Is = BodyTypes.Men
                                CYVERAMeasuresArticle(sBodyText)
                            Case Else
                                VELROVEXMeasuresArticle(sBodyText)
                        End Select
                    Case Is = ProdModule.DGA
                        VELROVEXMeasuresArticle(sBodyText)
                    Case Is = ProdModule.PMC
                        VELSANIAMeasuresArticle(sBodyText)
                    Case Is = ProdModule.PMT
                        FENTEVEXMeasuresArticle(sBodyText)
                    Case Is = ProdModule.PMF
                        CYVERAMeasuresArticle(sBodyText)
                    Case Is = ProdModule.PMM
                        BLBMeasuresArticle(sBodyText)
                    Case Else
                        VELROVEXMeasuresArticle(sBodyText)
                End Select
        ' These three captions end in spaces that must also be present in the incoming text, since
        ' matching compares whole strings.
        Case Is = "Measurements  "
            Measurements(sBodyText)
        Case Is = "Draft Fit Garments  "
            DraftFitGarments(sBodyText)
        Case Is = "Fit Guides "
            FitGuides(sBodyText)
    End Select
End Sub

''' <summary>
''' Resolves captions from the learning area; several topics accept two captions, and anything
''' unmatched falls back to the LearningCameo page instead of leaving the body empty.
''' </summary>
Private Sub GetLearningName(sSelection As String)
    Select Case sSelection
        Case Is = "Learning Cameo"
            LearningCameo(sBodyText)
        Case Is = "System Manager"
            CameoHomeScreen(sBodyText)
        Case Is = "Back Up and Restore"
            RestoreFiles(sBodyText)
        Case Is = "File Management"
            FileManagement(sBodyText)
        Case Is = "Program Updates"
            ProgramUpdates(sBodyText)
        Case Is = "Program Settings"
            ProgramSettings(sBodyText)
        Case Is = "Technical Support"
            TechSupport(sBodyText)
        Case Is = "Intro to Pattern Design", "Pattern Design"
            PDSIntro(sBodyText)
        Case Is = "Pattern Design Steps"
            PDSSteps(sBodyText)
        Case Is = "Navigation"
            PDSNavigation(sBodyText)
        Case Is = "Clicking vs Snapping"
            PDSClickSnap(sBodyText)
        Case Is = "Direct Distance Entry"
            PDSDDE(sBodyText)
        Case Is = "Special Keys"
            PDSKeys(sBodyText)
        Case Is = "Object Management"
            PDSObjectMgt(sBodyText)
        Case Is = "Point Types"
            PDSPointTypes(sBodyText)
        Case Is = "Object Settings"
            PDSSettings(sBodyText)
        Case Is = "Selecting Objects"
            PDSSelect(sBodyText)
        Case Is = "Moving Objects"
            PDSMoveObjects(sBodyText)
        Case Is = "Grouping Objects"
            PDSGroupObjects(sBodyText)
        Case Is = "Zooms"
            PDSZooms(sBodyText)
        Case Is = "Creating Objects"
            PDSCreateObjects(sBodyText)
        Case Is = "Editing Objects"
            PDSEditObjects(sBodyText)
        Case Is = "Measuring Objects"
            PDSMeasureObjects(sBodyText)
        Case Is = "Designing Patterns"
            PDSDesign(sBodyText)
        Case Is = "Tutorials"
            CADTutorialsIntro(sBodyText)
        Case Is = "Clicking and Snapping"
            CAD1ClickSnap(sBodyText)
        Case Is = "Draw Line by Distance"
            CAD2DirectDistance(sBodyText)
        Case Is = "Select Objects"
            CAD3Select(sBodyText)
        Case Is = "Measure Objects"
            CAD4Measure(sBodyText)
        Case Is = "Zoom Tools"
            CAD5Zooms(sBodyText)
        Case Is = "Group Objects"
            CAD6Group(sBodyText)
        Case Is = "Align Objects"
            CAD7Align(sBodyText)
        Case Is = "Copy Objects"
            CAD8Copy(sBodyText)
        Case Is = "Intersect Objects"
            CAD9Intersect(sBodyText)
        Case Is = "Locate Points"
            CAD10Locate(sBodyText)
        Case Is = "Mirror Objects"      'FlipSymetic
            CAD11Mirror(sBodyText)
        Case Is = "Move Points"
            CAD12MovePoints(sBodyText)
        Case Is = "Offset Objects"
            CAD13Offset(sBodyText)
        Case Is = "Rotate Objects"
            CAD14Rotate(sBodyText)
        Case Is = "Scale Objects"
            CAD15Scale(sBodyText)
        Case Is = "Scissors"
            CAD16Scissors(sBodyText)
        ' Numbered prefixes such as "1:" recur across the lesson and project series below, so only
        ' the full caption text tells, for example, "1: Draft Skirt Sloper" from "1: Create Style
        ' Sheet".
        Case Is = "1: Draft Skirt Sloper"
            PDSLesson1(sBodyText)
        Case Is = "2: Grade Reference Lines"
            PDSLesson2(sBodyText)
        Case Is = "3: Transfer Darts"
            PDSLesson3(sBodyText)
        Case Is = "4: Redraw Waist and Hem"
            PDSLesson4(sBodyText)
        Case Is = "5: True Darts"
            PDSLesson5(sBodyText)
        Case Is = "6: Draft Waistband"
            PDSLesson6(sBodyText)
        Case Is = "7: Add Seam Allowances"
            PDSLesson7(sBodyText)
        Case Is = "8: Waistband Extension"
            PDSLesson8(sBodyText)
        Case Is = "9: Add Notches"
            PDSLesson9(sBodyText)
        Case Is = "10: Remove Sew Lines"
            PDSLesson10(sBodyText)
        Case Is = "11: Add Drill Holes"
            PDSLesson11(sBodyText)
        Case Is = "12: Add Grainlines"
            PDSLesson12(sBodyText)
        Case Is = "13: Pattern Labels"
            PDSLesson13(sBodyText)
        Case Is = "14: Group Patterns"
            PDSLesson14(sBodyText)
        Case Is = "15: Print Patterns"
            PDSLesson15(sBodyText)
        Case Is = "Style Manager"
            StyleManager(sBodyText)
        Case Is = "Style Sheets"
            SMStyleSheets(sBodyText)
        Case Is = "Pattern Sheets"
            SMPatternSheets(sBodyText)
        Case Is = "Materials and Vendors"
            SMMaterialSheets(sBodyText)
        Case Is = "1: Create Style Sheet"
            SMProject1(sBodyText)
        Case Is = "2: Create Pattern Sheet"
            SMProject2(sBodyText)
        Case Is = "3: Create Material Record"
            SMProject3(sBodyText)
        Case Is = "Intro to Made to Fit", "Made to Fit"
            MTFIntro(sBodyText)
        Case Is = "Made to Fit Steps"
            MTFSteps(sBodyText)
        Case Is = "Made to Fit Base Sizes"
            MTFBaseSize(sBodyText)
        Case Is = "Determining Body Side"
            MTFBodySide(sBodyText)
        Case Is = "Determining Your Fit Models"
            MTFFitModels(sBodyText)
        Case Is = "Creating Proper Patterns"
            PDSProperPatterns(sBodyText)
        Case Is = "Closing Boundaries"
            PDSClosedBoundaries(sBodyText)
        Case Is = "Garment Types"
            GarmentTypeSelection(sBodyText)
        Case Is = "Selecting Tags"
            MTFTags(sBodyText)
        Case Is = "1: Attach Tags"
            MTFProject1(sBodyText)
        Case Is = "2: Alter Style"
            MTFProject2(sBodyText)
        Case Is = "Intro to Grading", "Grading"
            GRDINtro(sBodyText)
        Case Is = "Grading Steps"
            GRDSteps(sBodyText)
        Case Is = "Grading Base Sizes"
            GRDBaseSize(sBodyText)
        Case Is = "1: Create Size Range"
            GRDProject1(sBodyText)
        Case Is = "2: Size Table"
            GRDProject2(sBodyText)
        Case Is = "3: Coordinate Rule Table"
            GRDProject3(sBodyText)
        Case Is = "4: Attach Tags"
            GRDProject4(sBodyText)
        Case Is = "5: Attach Grade Rules"
            GRDProject5(sBodyText)
        Case Is = "6: Grade - Measurement"
            GRDProject6(sBodyText)
        Case Is = "7: Grade - Coordinate"
            GRDProject7(sBodyText)
        Case Is = "8: Add Pattern Labels"
            GRDProject8(sBodyText)
        Case Is = "9: Grade - Point"
            GRDProject9(sBodyText)
        Case Is = "10: Correct Hip Curve"
            GRDProject10(sBodyText)
        Case Is = "11: Find New Coordinates"
            GRDProject11(sBodyText)
        Case Is = "12: Grade Reference Line"
            GRDProject12(sBodyText)
        Case Is = "Intro to Marker Layout", "Marker Layout"
            LYTIntro(sBodyText)
        Case Is = "Marker Layout Steps"
            LYTSteps(sBodyText)
        Case Is = "Laying Markers"
            LYTLayingMarkers(sBodyText)
        Case Is = "1: Create Marker Layout"
            LYTProject1(sBodyText)
        Case Is = "2: Lay the Marker"
            LYTProject2(sBodyText)
        Case Is = "Line for Line", "Intro to Line for Line"
            LFLIntro(sBodyText)
        Case Is = "Creating Tech Drawings"
            LFLCreate(sBodyText)
        Case Is = "Editing Tech Drawings"
            LFLEdit(sBodyText)
        Case Is = "1: Create Technical Drawing"
            LFLProject1(sBodyText)
        Case Is = "2: Add Specifications"
            LFLProject2(sBodyText)
        Case Is = "3: Edit Images"
            LFLProject3(sBodyText)
        Case Is = "Specification Sheets"        '8.0
            SpecSheets(sBodyText)
        Case Is = "Specifications Steps"
            SpecsSteps(sBodyText)
        Case Is = "Garment Specifications"
            SpecsGarments(sBodyText)
        Case Is = "Sewing Specifications"
            SpecsSewing(sBodyText)
        Case Is = "Pattern Specifications"
            SpecsPatterns(sBodyText)
        Case Is = "Cost Sheet"
            SpecsCosting(sBodyText)
        Case Is = "Templates"
            SpecsTemplates(sBodyText)
        Case Is = "1: Garment Spec Sheet"
        Case Is = "2: Sewing Spec Sheet"
        Case Is = "3: Pattern Spec Sheet"
        Case Is = "4: Costing Sheet"
        Case Is = "Intro to Fit Garments"
            FGIntro(sBodyText)
        Case Is = "Fit Garments and Libraries"
            FGIntro(sBodyText)
        Case Is = "Fit Garments Get Started"
            FGGetStarted(sBodyText)
        Case Is = "Intro to Pattern Libraries"
            PLIntro(sBodyText)
        Case Is = "Libraries Getting Started"
            PLSteps(sBodyText)
        Case Is = "Design Styles"
            PLProject1(sBodyText)
        Case Is = "Adaptive Patterns"
            AdaptiveClothingArticle(sBodyText)
        Case Is = "Printing"
            PrintIntro(sBodyText)
        Case Is = "Printing Patterns"
            PrintingPatterns(sBodyText)
        Case Is = "Assembling Patterns"
            PrintAssembly(sBodyText)

        ' The fallback means every learning request produces some topic text, including an empty
        ' or misspelled caption.
        Case Else
            LearningCameo(sBodyText)
    End Select
End Sub

''' <summary>
''' Resolves class captions; unmatched captions show the classes introduction from PDSClassesIntro.
''' </summary>
Private Sub GetClassesName(sSelection As String)
    Select Case sSelection
        Case Is = "Anatomy of the Sloper"
            AnatomySlopersArticle(sBodyText)
        Case Is = "Anatomy of the Collar"
            AnatomyCollarsArticle(sBodyText)
        Case Is = "Anatomy of the Sleeve"
            AnatomySleevesArticle(sBodyText)
        Case Is = "Anatomy of the Pocket"
            AnatomyPocketsArticle(sBodyText)
        Case Is = "Anatomy of the Dart"
            AnatomyDartsArticle(sBodyText)
        Case Is = "Add Seams"
            HelpAddSeams(sBodyText)
        Case Is = "Design with Darts"
            DesignWithDarts(sBodyText)
        Case Is = "Design with Style Lines"
            DesignWithStyleLines(sBodyText)
        Case Is = "Draft Facings"
            DraftFacings(sBodyText)
        Case Is = "Draft French Dart"
            DraftFrenchDart(sBodyText)
        Case Is = "True Darts"
            TrueDarts(sBodyText)
        Case Is = "Draft Circles"
            DraftCircles(sBodyText)
        Case Is = "Gored Skirt"
            DraftGoredSkirt(sBodyText)
        Case Is = "Wrap Skirt"
            DraftWrapSkirt(sBodyText)
        Case Is = "Pant Leg Styles"
            PantLegStyles(sBodyText)
        Case Is = "Culottes"
            DraftCulottes(sBodyText)
        Case Is = "Petal Sleeve"
            DraftPetalSleeve(sBodyText)
        Case Is = "Puff Sleeve"
            DraftPuffSleeve(sBodyText)
        Case Is = "Applied Pockets"
            DraftAppliedPockets(sBodyText)
        Case Is = "Cut-On Pockets"
            DraftCutOnPockets(sBodyText)
        Case Is = "Integrated Pockets"
            DraftIntegratedPockets(sBodyText)
        Case Else
            PDSClassesIntro(sBodyText)
    End Select
End Sub

''' <summary>
''' Resolves general article captions. "Upgrading Your Program" and "Importing Data" map to one
''' builder, and "Adaptive Patterns" and "Adaptive Clothing" share AdaptiveClothingArticle, which
''' GetLearningName also uses for its own "Adaptive Patterns" caption.
''' </summary>
Private Sub GetArticleName(sSelection As String)
    Select Case sSelection
        Case Is = "Cameo Import/Export"
            ExportOptionsArticle(sBodyText)
        Case Is = "Upgrading Your Program", "Importing Data"
            UpgradingArticle(sBodyText)
        Case Is = "Email Support"
            EmailArticle(sBodyText)
        Case Is = "Frequently Asked Questions"
            FAQArticle(sBodyText)
        Case Is = "Move Your Program"
            MoveProgramArticle(sBodyText)
        Case Is = "Common Error Messages"
            ErrorsArticle(sBodyText)
        Case Is = "Recommended Texts"
            PatternMakingTexts(sBodyText)
        Case Is = "Adaptive Patterns"
            AdaptiveClothingArticle(sBodyText)
        Case Is = "Adjusting for Knits"
            KnitsArticle(sBodyText)
        Case Is = "Printing"
        Case Is = "Custom Paper Sizes"
            CustomPaperSizesArticle(sBodyText)
        Case Is = "Printing to PDF"
            PrintingPDFArticle(sBodyText)
        Case Is = "Projecting Your Patterns"
            ProjectorPrintingArticle(sBodyText)
        Case Is = "Installing a PDF Driver"
            PDFDriversArticle(sBodyText)
        Case Is = "Adaptive Clothing"
            AdaptiveClothingArticle(sBodyText)
        Case Is = "Color Blocking"
            ColorBlockingArticle(sBodyText)
        Case Is = "Editing Digital Photos"
            EditPhotosArticle(sBodyText)
        Case Is = "Trace Digital Patterns"
            TracingPatternsArticle(sBodyText)
        Case Is = "Specialty Fabrics"
        ' Unmatched captions fall back to IntroductionToCameo, so an empty or unknown name still
        ' produces a page body.
        Case Else
            IntroductionToCameo(sBodyText)
    End Select
End Sub

''' <summary>
''' Returns the video location for sMovieName within the area named by sModule. The area key picks a
''' helper, and the result is whatever that helper leaves in sReturn; an unrecognised key returns an
''' empty string without calling any helper.
''' </summary>
Friend Function GetVideoName(sMovieName As String, sModule As String) As String
    ' Starts empty so that a helper which assigns nothing, or an unmatched key, yields an empty
    ' string rather than Nothing.
    Dim sReturn As String = ""

    ' Keys are compared as whole strings, so values such as "Spec", "Meas" and "StyleMgr" must
    ' arrive spelled exactly as written here.
    Select Case sModule
        Case Is = "StyleMgr"
            PlayStyleMgrVideo(sMovieName, sReturn)
        Case Is = "PDS"
            PlayPDSVideo(sMovieName, sReturn)
        Case Is = "MTF"
            PlayMTFVideo(sMovieName, sReturn)
        Case Is = "GRD"
            PlayGRDVideo(sMovieName, sReturn)
        Case Is = "LYT"
            PlayLYTVideo(sMovieName, sReturn)
        Case Is = "PRN"
            PlayPRNVideo(sMovieName, sReturn)
        Case Is = "Spec"
            PlaySpecVideo(sMovieName, sReturn)
        Case Is = "Meas"
            PlayMeasVideo(sMovieName, sReturn)
        Case Is = "LIB"
            PlayLIBVideo(sMovieName, sReturn)
        Case Is = "LFL" '8.0
            PlayLFLVideo(sMovieName, sReturn)
        Case Else
            sReturn = ""
    End Select

    Return sReturn
End Function

End Module
