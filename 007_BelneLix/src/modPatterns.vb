''' <summary>
''' The knit library's pattern dispatchers, which the shell's drawing code (modDraw) calls: each
''' clears gActiveCAD and draws the pieces of the chosen style (udtStyleText.UStyle for tops,
''' dresses and sheaths, LStyle for skirts) with the knit drafting routines. A style no case names
''' gets the garment's basic pieces. A front routine that draws its own back (and rib panel, skirt)
''' is called alone, so those pieces are drawn once. Garment types the knit library has no
''' patterns for (jackets, jumpsuits, pants, swimwear, toddlers, infants) and the facing draw
''' nothing. The collar, sleeve, cuff and pocket dispatchers are 005's (modPatterns.components.vb,
''' with its toddler pocket dispatcher, modToddlerPatterns.for007.vb), in the numbers of 005's
''' GetSleeveTag, GetSleeveCuffTag and GetCollarTag, which 007's lists set; the toddler collar,
''' sleeve and cuff dispatchers they call first are here, less the children's pieces.
''' With the overlay on (udtGlobal.ShowSloper, the toolbar's Show Overlay) the tops and dresses add the bodice
''' sloper at its arm drop (GetSloperArmDrop) and the skirts the skirt sloper, as 004's first-commit dispatchers do.
''' DisplaySummaries builds the pattern-guide summary from the knit summary and settings tables.
''' </summary>
Module modPatterns

    Private Sub BeginPattern()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
    End Sub

    Private Sub EndPattern()
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    Friend Sub DrawSlopers()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Fitting Skirt"
                Call SkirtFront()
                Call SkirtBack()
            Case Else
                Call SheathFront()
                Call SheathBack()
        End Select
        EndPattern()
    End Sub

    Friend Sub DrawBlouse()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Oversized", "Oversized Shirt", "Sweatshirt", "Hoodie"
                Call OversizedShirtFront()
            Case "Caftan"
                Call CaftanFront()
            Case "Handkerchief"
                Call HandkerchiefShirtFront()
            Case "Pleated Tunic", "Tunic"
                Call PleatedTunicFront()
            Case "Yoga Top", "Yoga Shirt"
                Call YogaShirtFront()
            Case "Twist"
                Call TwistTopFront()
                Call SheathBack()
            Case "Inset Top", "Ribbing Inset"
                Call InsetTopFront()
            Case Else
                Call SheathFront()
                Call SheathBack()
        End Select
        If udtGlobal.ShowSloper = True Then Call GetSloperArmDrop()
        EndPattern()
    End Sub

    Friend Sub DrawDressBodice()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "One Shoulder"
                Call DressOneShoulderFront()
                Call DressOneShoulderBack()
            Case "Cowl"
                Call DressCowlFront()
                Call DressBack()
            Case "Criss Cross"
                Call DressCrissCrossFront()
                Call DressBack()
            Case "Shoulder Cut Out"
                Call DressShoulderCutOutFront()
                Call DressShoulderCutOutBack()
            Case "Bandeau", "Strapless"
                Call DressBandeauFront()
                Call DressBandeauBack()
            Case "Off Shoulder"
                Call DressOffShoulderFront()
                Call DressOffShoulderBack()
            Case "Asian"
                Call DressAsianFront()
                Call DressBack()
            Case "Ballerina"
                Call DressBallerinaFront()
            Case "Cross Panel"
                Call DressCrossPanelFront()
                Call DressBack()
            Case "Raglan"
                Call DressRaglanFront()
            Case "Strapped"
                Call StrappedDressFront()
                Call StrappedDressBack()
            Case "Sundress"
                Call DressSundressFront()
            Case "Wrap Dress"
                Call DressWrapSideDartFront()
                Call DressBack()
            Case "Peplum"
                ' The princess seam is the front dart button's (007's 8, 12, 13; 9 and the rest Armscye)
                Select Case udtStyle.FDarts
                    Case 8 : Call PeplumShoulderPrincessFront() : Call PeplumShoulderPrincessBack()
                    Case 12 : Call PeplumNecklinePrincessFront() : Call PeplumNecklinePrincessBack()
                    Case 13 : Call PeplumPrincessPanelFront() : Call PeplumPrincessPanelBack()
                    Case Else : Call PeplumArmscyePrincessFront() : Call PeplumArmscyePrincessBack()
                End Select
            Case "Tank"
                Call DressFront()
                Call DressTankBack()
            Case Else
                Call DressFront()
                Call DressBack()
        End Select
        If udtGlobal.ShowSloper = True Then Call GetSloperArmDrop()
        EndPattern()
    End Sub

    Friend Sub DrawDressSkirt()
        BeginPattern()
        ' The Skirt tab's length buttons and box set SkirtFinLength; the knit skirts draft at FinLength
        udtSetting.FinLength = udtSetting.SkirtFinLength
        Select Case udtStyleText.LStyle
            Case "Yoked"
                Call SkirtYokeFront()
            Case "Chevron Yoke"
                Call ChevronSkirtYokeFront()
            Case "Stretch Yoke"
                Call StretchYokeSkirtFront()
                Call StretchYokeSkirtBack()
            Case Else
                Call SkirtFront()
                Call SkirtBack()
        End Select
        If udtStyle.TrainStyle > 0 Then Call DrawTrain()
        EndPattern()
    End Sub

    Friend Sub DrawSkirt()
        BeginPattern()
        ' The Skirts' length buttons and box set SkirtFinLength (GetSkirtLength); the knit skirts draft at FinLength
        udtSetting.FinLength = udtSetting.SkirtFinLength
        Select Case udtStyleText.LStyle
            Case "Stretch Yoke"
                Call StretchYokeSkirtFront()
                Call StretchYokeSkirtBack()
            Case "Puzzle"
                Call PuzzleSkirtFront()
                Call SkirtBack()
            Case "Side Panel"
                ' SidePanelSkirtFront sets the panel's waist that SidePanelSkirtBack reads.
                Call SidePanelSkirtFront()
                Call SidePanelSkirtBack()
            Case "Slash Waist"
                Call SlashWaistSkirt()
            Case "Shirred"
                Call ShirredSkirt()
            Case "Cabana"
                Call CabanaSkirtFront()
                Call SkirtBack()
            Case "Contoured"
                Call ContouredSkirtFront()
                Call ContouredSkirtBack()
            Case "Scarf Hem"
                Call ScarfHemSkirtFront()
                Call ScarfHemSkirtBack()
            Case "Yoked"
                Call SkirtYokeFront()
            Case "Chevron Yoke"
                Call ChevronSkirtYokeFront()
            Case Else
                Call SkirtFront()
                Call SkirtBack()
        End Select
        If udtGlobal.ShowSloper = True Then Call SkirtSloperFront()
        EndPattern()
    End Sub

    Friend Sub DrawAccessories()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Tiered Scallops Purse" : Call TieredScallopsPurse()
            Case "Scalloped Clutch" : Call ScallopedClutch()
            Case "Clam Shell Purse" : Call ClamShellPurse()
            Case "Gathered Clutch" : Call GatheredClutch()
            Case "Barrel Purse" : Call BarrelPurse()
            Case "Muff Reticule" : Call MuffReticule()
        End Select
        EndPattern()
    End Sub

    Friend Sub DrawJacket()
        BeginPattern()
        EndPattern()
    End Sub

    Friend Sub DrawJumpsuit()
        BeginPattern()
        EndPattern()
    End Sub

    Friend Sub DrawPants()
        BeginPattern()
        EndPattern()
    End Sub

    Friend Sub DrawSwimwear()
        BeginPattern()
        EndPattern()
    End Sub

    Friend Sub DrawToddlers()
        BeginPattern()
        EndPattern()
    End Sub

    ''' <summary>
    ''' The collars 005's DrawCollar (modPatterns.components.vb) takes from the toddler screen's collar dispatcher, which
    ''' it calls first: those of 005's first-commit DrawToddlerCollar (modToddlerPatterns.vb), in its numbers, that the
    ''' knit library compiles (no children's pieces: the hood is 004's Fitted Hood, 16 as in 004's DrawCollar; no vest,
    ''' tie front or no-collar facings, which 007's DrawFacing leaves out too).
    ''' </summary>
    Friend Sub DrawToddlerCollar()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.CollarStyle
            Case cCSpecial : Call BindingCollar()
            Case cCShirt : Call ShirtCollar()
            Case cCCollarStand : Call CollarStand()
            Case cCKnitBand : Call KnitBand()
            Case cCGathered : Call GatheredCollar()
            Case cCTurtleNeck : Call TurtleNeckCollar()
            Case cCRibbingCollar : Call RibbingCollar()
            Case cCRuffle : Call RuffleCollar()
            Case cCFlounce : Call FlounceCollar()
            Case cCFlat : Call FlatCollar()
            Case cCPeterPan : Call PeterPanCollar()
            Case cCSquare : Call SquareCollar()
            Case cCHood : Call FittedHood()
            Case cCSailor : Call SailorCollar()
            Case cCNotched : Call LapelNecklineFacing()
            Case cCReverse : Call RevereNecklineFacing()
        End Select
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    Friend Sub DrawInfants()
        BeginPattern()
        EndPattern()
    End Sub

    Friend Sub DrawInfantCollar()
    End Sub

    Friend Sub DrawInfantSleeve()
    End Sub

    ''' <summary>
    ''' The sleeves 005's DrawSleeve leaves to the toddler screen's sleeve dispatcher (its Case Else), as 005's first-commit
    ''' DrawToddlerSleeve drafts them, in its numbers, with their cuffs; the raglan and dolman pieces it drafts with the
    ''' children's fronts (30, 31) are not the knit library's.
    ''' </summary>
    Friend Sub DrawToddlerSleeve()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.SleeveStyle
            Case cSBinding : Call BoundArmholeFacing()
            Case cSFitted : Call FittedSleeve()
            Case cSPetal : Call PetalSleeve()
            Case cSCap : Call CapSleeve()
            Case cSPuff : Call PuffSleeve()
            Case cSOffsetCircle : Call OffsetCircleSleeve()
            Case cSHalfCircle : Call HalfCircleSleeve()
            Case cSFitFlare : Call FitFlareSleeve()
            Case cSOversized : Call OversizedSleeve()
            Case cSRuffle : Call RuffleSleeve()
            Case cSPuffed : Call PuffedCapSleeve()
            Case cSBell : Call BellSleeve()
        End Select
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
        If udtStyle.SleeveCuff > 0 Then Call DrawToddlerSleeveCuffs()
    End Sub

    ''' <summary>The cuffs of 005's first-commit DrawToddlerSleeveCuffs, which 005's DrawSleeveCuff calls first.</summary>
    Friend Sub DrawToddlerSleeveCuffs()
        gActiveCAD.Visible = False
        Select Case udtStyle.SleeveCuff
            Case cCuBinding : Call SleeveHemBinding()
            Case cCuHem : Call DrawSleeveHemFacing(udtSetting.SleeveLength, 0)
            Case cCuFoldBack : Call FoldBackCuff()
            Case cCuBarrel : Call BarrelCuff()
            Case cCuKnit : Call KnitCuff()
            Case cCuFlounce : Call FlounceCuff()
            Case cCuHandkerchief : Call HandkerchiefCuff()
            Case cCuRibbing : Call RibbingCuff()
            Case cCuMittens : Call Mittens()
            Case cCuRuffle : Call RuffleCuff()
            Case cCuCuff : Call ShirtCuff()
            Case cCuFrench : Call MockFrenchCuff()
        End Select
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    Friend Sub DrawFacing()
    End Sub

    ''' <summary>
    ''' Builds the style summary document (gsSummaryRTF) from the knit summary and settings
    ''' tables, in the section order of the other libraries' summaries.
    ''' </summary>
    Friend Sub PMKCreateSummaries()
        Try
            Using processor As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer()
            doc = processor.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            InsertHeader("SectionTitle", 1, 0, "Style Summary", "")
            CreateSummaryHeaderTable()

            Select Case giGarmentType
                Case GARMENT_TYPE_ACCESSORIES
                    PMKSection("Style") : AccessoriesStyleTable()
                Case GARMENT_TYPE_SKIRT
                    PMKSection("Style") : SkirtStylesTable()
                    PMKSection("Details") : SkirtDetailsTable()
                    PMKSection("Settings") : SkirtSettingsTable()
                    PMKSection("Seams and Ease") : SeamsAndEaseTable()
                Case GARMENT_TYPE_DRESS
                    PMKSection("Style") : DressesStyleTable()
                    PMKSection("Skirt") : DressSkirtsStyleTable()
                    PMKSection("Darts") : DartsSummaryTable()
                    DartsSettingsTable()
                    PMKSection("Sleeve") : SleevesStyleTable()
                    SleeveSettingsTable()
                    PMKSection("Details") : DetailsDressesTable()
                    PMKSection("Settings") : UpperSettingsTable()
                    DressSkirtSettingsTable()
                    PMKSection("Seams and Ease") : SeamsAndEaseTable()
                Case GARMENT_TYPE_SHEATH
                    PMKSection("Style") : SheathsStyleTable()
                    PMKSection("Darts") : DartsSummaryTable()
                    DartsSettingsTable()
                    PMKSection("Sleeve") : SleevesStyleTable()
                    SleeveSettingsTable()
                    PMKSection("Settings") : UpperSettingsTable()
                    PMKSection("Seams and Ease") : SeamsAndEaseTable()
                Case Else
                    PMKSection("Style") : BlousesStyleTable()
                    PMKSection("Darts") : DartsSummaryTable()
                    DartsSettingsTable()
                    PMKSection("Sleeve") : SleevesStyleTable()
                    SleeveSettingsTable()
                    PMKSection("Details") : DetailsTable()
                    PMKSection("Settings") : UpperSettingsTable()
                    PMKSection("Seams and Ease") : SeamsAndEaseTable()
            End Select

            InsertCopyright()
            processor.SaveDocument(gsSummaryRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End Using
        Catch excError As System.Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try
    End Sub

    Private Sub PMKSection(ByVal sTitle As String)
        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
        InsertHeader("SectionTitle", 1, 0, "", sTitle)
        AppendLineFeedText(1)
    End Sub

    Friend Sub DisplaySummaries(ByVal iSummaryType As Integer)
        Select Case iSummaryType
            Case 1
                PMKCreateSummaries()
                If IO.File.Exists(gsSummaryRTF) = True Then
                    RTFLoadDocument(rtfSummary, gsSummaryRTF)
                    SetRTFPageStyle(rtfSummary)
                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave", "frmCatalog"
                            RTFAddPaginationFooter(rtfSummary, udtStyleText.UStyle, True)
                    End Select
                End If
            Case 2
                DefaultsSummaries()
                If IO.File.Exists(gsDefaultsRTF) = True Then
                    RTFLoadDocument(rtfDefaults, gsDefaultsRTF)
                    SetRTFPageStyle(rtfDefaults)
                End If
            Case 3
                GarmentDimensions()
                If IO.File.Exists(gsDimensionsRTF) = True Then
                    RTFLoadDocument(rtfDimensions, gsDimensionsRTF)
                    SetRTFPageStyle(rtfDimensions)
                End If
        End Select
    End Sub

End Module
