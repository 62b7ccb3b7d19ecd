' Chooses and places named drawing symbols for a garment's neckline, collar, closure extensions,
' raglan neck, criss-cross straps and skirt wrap shape. Each name is built from the selections in
' udtStyle, udtStyleText and giGarmentType, then passed with dpP0 to PlaceDrawingSymbolBP.
' GetNecklineDrawing is the main path: it refreshes the length, runs GetNeckClosure to fill the
' shared sClosure, sNeck, sCollar and sOpenExt fragments, places the raglan and then the collar or
' collarless neck symbols, then the front opening extension, and last the back empire or neckline
' extensions. The fragments are module fields, and every call to GetNeckClosure clears and
' rebuilds them, so any in-between edit lasts only until the next such call. GetCrissCrossDrawing
' and GetSkirtWrapShapeDrawing never call GetNeckClosure and read the style selections directly.
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Imports PLUSManaged

Module modDrawingsNecklines
''' <summary>
''' Insertion point passed to every PlaceDrawingSymbolBP call in this module; it is created once
''' with Point2d's default constructor, and no code here reassigns it.
''' </summary>
Private dpP0 As New Point2d
''' <summary>
''' Shared scratch holding the name about to be placed; the methods overwrite it freely, so nothing
''' should rely on its value after a call returns.
''' </summary>
Private SymbolName As String
''' <summary>
''' Closure prefix such as Sng, Dbl, Zip, Back, Hid or Dia, filled by GetNeckClosure from
''' udtStyle.UClosure and then edited in place by several branches; because GetNeckClosure clears it
''' first, any edit survives only until the next GetNeckClosure call.
''' </summary>
Private sClosure As String
Private sBClosure As String
''' <summary>
''' Front neckline fragment from GetNeckClosure: either a fixed name for some FNeckline codes or the
''' neckline's text from udtStyleText.
''' </summary>
Private sNeck As String
''' <summary>
''' Collar fragment from GetNeckClosure. It is empty for CollarStyle 0 and 38 and for collar codes
''' whose sub-selection matches no case, and it carries a JeweledVee or VNeck suffix for some
''' necklines.
''' </summary>
Private sCollar As String
''' <summary>
''' Length class from GetDrawingLength; the branches here treat 1, 2 and 3 as the short (or waist or
''' jumpsuit), knee and long variants, and other values either place nothing or fall to a Case Else.
''' </summary>
Private iLength As Integer
''' <summary>
''' Name of the front opening extension symbol. GetNeckClosure chooses it from the neckline, lets
''' the collar override that choice, and clears it when the style has a front yoke.
''' </summary>
Private sOpenExt As String
Private sLength As String
Private sPantLeg As String

    ''' <summary>
    ''' Places the whole neckline group in a fixed order: raglan neck, then the collarless neck or
    ''' GetCollarDrawing, then the front opening extension, then the back pieces by garment type.
    ''' The order matters because the collarless branch rewrites sClosure, sNeck and sOpenExt for
    ''' Bib Top, Sundress and Tie Top. The extension step reads that rewritten sOpenExt before the
    ''' back-piece methods call GetNeckClosure again and reset it.
    ''' </summary>
    Friend Sub GetNecklineDrawing()

    ' Refreshes iLength before any length-based choice below; GetNeckClosure on the next call
    ' clears and rebuilds sClosure, so whatever GetDrawingLength leaves in sClosure never reaches
    ' a symbol name.
    Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

'======== Neck Closure ====================================================

    Call GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

'======= Raglan Drawing ====================================================

    If udtStyle.SleeveStyle = 30 Then
        Call GetRaglanDrawing()
    End If

'======= Collars ==========================================================

    Select Case udtStyle.CollarStyle
    ' Collar codes 0 and 38 both get an empty sCollar from GetNeckClosure, so this branch draws
    ' the neck from the closure and neckline alone; every other collar goes to GetCollarDrawing.
    Case 0, 38

        Select Case udtStyle.UClosure
        ' Closure 12 places the back jewel, the jewel-for-jewel join and the diagonal front, then
        ' one diagonal length piece. Garment types 3 and 5 pick that piece by udtStyle.ULength: 0
        ' gives DiagonalJumpsuit, 1 DiagonalWaist, 2 or 3 DiagonalEmpire and 4 DiagonalShort.
        Case 12
            SymbolName = "BackJewel"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "JewelForJewel"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "DiagonalJewel"
            PlaceDrawingSymbolBP(SymbolName, dpP0)

            Select Case giGarmentType
            Case 3, 5
                Select Case udtStyle.ULength
                Case 0
                    SymbolName = "DiagonalJumpsuit"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "DiagonalWaist"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2, 3
                    SymbolName = "DiagonalEmpire"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "DiagonalShort"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' For other garment types a Peplum always takes DiagonalWaist. Otherwise iLength
            ' decides: iLength 1 gives DiagonalWaist for crop and box styles and DiagonalShort for
            ' the rest, 2 gives DiagonalKnee and 3 DiagonalLong. Any other iLength places no
            ' length piece.
            Case Else
                Select Case udtStyleText.UStyle
                Case "Peplum"
                    SymbolName = "DiagonalWaist"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case iLength
                    Case 1
                        Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Box"
                            SymbolName = "DiagonalWaist"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "DiagonalShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        SymbolName = "DiagonalKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "DiagonalLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End Select

            End Select
        ' Closure 11 places only one vee-front piece and no separate back or jewel symbols. The
        ' piece is chosen by ULength for garment types 3 and 5, and by style text and then iLength
        ' for others; for example a Box or Jeans style gets VeeFrontBox whatever its length.
        Case 11
            Select Case giGarmentType
            Case 3, 5
                Select Case udtStyle.ULength
                Case 1
                    SymbolName = "VeeFrontWaist"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2, 3
                    SymbolName = "VeeFrontEmpire"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "VeeFrontDrop"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 0
                    SymbolName = "VeeFrontJumpsuit"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                Case "Cropped", "Crop Top", "Peplum"
                    SymbolName = "VeeFrontWaist"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Box", "Jeans"
                    SymbolName = "VeeFrontBox"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case iLength
                    Case 1
                        SymbolName = "VeeFrontShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "VeeFrontKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "VeeFrontLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End Select
            End Select
        ' Surplice closure: the name is chosen first and placed once after the inner Selects, so
        ' every path through this case places exactly one symbol. ULength 2 or 3 selects the
        ' empire variant, the same split GetNeckClosure uses for EmpireSurpliceNeck on FNeckline
        ' 13.
        Case 13
            Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                Case 2, 3
                    SymbolName = "EmpireSurpliceJumpsuit"
                Case Else
                    SymbolName = "SurpliceJumpsuit"
                End Select
            Case Else
                Select Case udtStyle.ULength
                Case 2, 3
                    SymbolName = "EmpireSurpliceNeck"
                Case Else
                    SymbolName = "SurpliceNeck"
                End Select
            End Select
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        ' Closure 14 places a single band-neck symbol, with its own variant for garment type 5.
        Case 14
            Select Case giGarmentType
            Case 5
                SymbolName = "BandNeckForJumpsuit"
            Case Else
                SymbolName = "BandNeck"
            End Select
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        ' All remaining closures draw closure plus neckline. The two style cases below first
        ' rewrite the shared fragments, and those rewrites also decide which opening extension is
        ' placed after this Select.
        Case Else
            Select Case udtStyleText.UStyle
            Case "Bib Top"
                ' Bib Top prefixes the closure and forces a straight neck. Closure 3 gives
                ' SemiFittedBibTopZip joined with Straight, so SemiFittedBibTopZipStraight is
                ' placed, and sOpenExt is replaced outright for the extension step.
                sClosure = "SemiFittedBibTop" & sClosure
                sNeck = "Straight"
                sOpenExt = "BibTopFOpenStraight"
                SymbolName = sClosure & sNeck
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "Sundress", "Tie Top"
                ' Only Sundress and Tie Top reach here, so each group of If lines applies to
                ' exactly one style. A Sundress with closure 1 is placed as SundressSngStraight,
                ' and its opening extension gets a Sundress prefix. A Tie Top forces a scoop neck
                ' and a fixed TieTopFOpenScoop extension.
                If udtStyleText.UStyle = "Sundress" Then sNeck = "Straight"
                If udtStyleText.UStyle = "Sundress" Then sClosure = "Sundress" & sClosure
                If udtStyleText.UStyle = "Sundress" Then sOpenExt = "Sundress" & sOpenExt
                If udtStyleText.UStyle = "Tie Top" Then sClosure = "TieTop" & sClosure
                If udtStyleText.UStyle = "Tie Top" Then sNeck = "Scoop"
                If udtStyleText.UStyle = "Tie Top" Then sOpenExt = "TieTopFOpenScoop"
                SymbolName = sClosure & sNeck
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                ' Default closure-plus-neck name; for example closure 1 with FNeckline 3 joins Sng
                ' and VNeck, so SngVNeck is placed.
                SymbolName = sClosure & sNeck
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Adds a join to the back jewel neckline. For the first group of front necklines
                ' only back necklines 1, 7, 14 and 17 qualify, and the join is always
                ' JewelForJewel. For the second group only back neckline 1 qualifies, and the join
                ' takes its name from the front, so FNeckline 16 gives JewelForCurvedVee.
                Select Case udtStyle.FNeckline
                Case 1, 9, 10, 18, 24, 25, 26, 27, 28
                    Select Case udtStyle.BNeckline
                    Case 1, 7, 14, 17
                        SymbolName = "JewelForJewel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2, 3, 5, 6, 16, 19
                    If udtStyle.BNeckline = 1 Then
                        SymbolName = "JewelFor" & sNeck
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End Select
            End Select

            ' A centre-front box pleat adds one pleat piece, whichever style case ran above. Crop
            ' and box styles always use the waist piece. Other styles choose by iLength 3, 2 or 1
            ' and add CfPleatForJeweled for FNeckline 28. Because that add-on sits inside the Case
            ' Else, a cropped top on FNeckline 28 does not get it here.
            If udtStyle.CFBoxPleat Then
                Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped", "Box"
                    SymbolName = "JewelBoxPleatWaist"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case iLength
                    Case 3
                        SymbolName = "JewelBoxPleatLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "JewelBoxPleatKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "JewelBoxPleatShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    Select Case udtStyle.FNeckline
                    Case 28
                        SymbolName = "CfPleatForJeweled"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End Select
            End If
        End Select
    Case Else
        ' GetCollarDrawing reruns GetNeckClosure from the same udtStyle and afterwards edits only
        ' sClosure, so the sOpenExt used by the next section has the same value as before the
        ' call.
        Call GetCollarDrawing()
    End Select

'======= Neck Extensions ==================================================

    If giGarmentType = 5 Or udtStyleText.UStyle = "Jumpsuit" Then
        Select Case udtStyle.UClosure
        Case 0, 4, 5, 6
            Select Case udtStyleText.UStyle
            Case "Leotard", "Skirted Leotard"
                If udtStyle.LeotardLegStyle = 5 Then
                    SymbolName = sOpenExt
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case Else
                SymbolName = sOpenExt
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    Else
        ' Other garments place the extension on FNeckline 9, 10, 15 and 18 only with closure 0 or
        ' 5. For 9, 10 and 18 with those closures, GetNeckClosure has built the name as FOpen plus
        ' the neckline text, unless a front yoke cleared it. Any other neckline needs closure 17,
        ' FDarts 4 or a centre-front box pleat.
        Select Case udtStyle.FNeckline
        Case 9, 10, 15, 18
            Select Case udtStyle.UClosure
            Case 0, 5
                SymbolName = sOpenExt
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Case Else
            If udtStyle.UClosure = 17 Or udtStyle.FDarts = 4 Or udtStyle.CFBoxPleat Then
                SymbolName = sOpenExt
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End Select
    End If

'===== Back Pants =================================================================================

    Select Case giGarmentType
    Case 5

        ' Type 5 places PantCrotch for closures 0, 5 and 14 except on leotards. FNeckline 30 then
        ' adds PantCrotch for ULength 1, or BackEmpire and PantCrotch for ULength 2 or 3,
        ' independently of the closure test.
        Select Case udtStyle.UClosure
        Case 0, 5, 14
            Select Case udtStyleText.UStyle
            Case "Leotard", "Skirted Leotard"
            Case Else
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
        If udtStyle.FNeckline = 30 Then
            Select Case udtStyle.ULength
            Case 1
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2, 3
                SymbolName = "BackEmpire"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Collar 33 and hem shape 6 skip the neckline extension for type 5. When it does run,
        ' GetNecklineExtensionDrawing places the empire extension itself before its length pieces.
        If udtStyle.CollarStyle <> 33 And udtStyle.HemShape <> 6 Then
            Call GetNecklineExtensionDrawing()
        End If
    Case 2, 4, 13, 14
        Select Case udtStyleText.UStyle
        ' These styles run only GetEmpireExtensionDrawing, so they get no closure length pieces
        ' from GetNecklineExtensionDrawing.
        Case "Vest", "Classic Vest", "Crop Top", "Pinafore", "Pinafore Vest", "Tail Coat", "Tie Front", "Cropped", "Jeans", "Box", "Capelet"
            Call GetEmpireExtensionDrawing()
        ' Jumpsuits with closure 4 or 6 add PantCrotch here, and then GetEmpireExtensionDrawing
        ' runs for every Jumpsuit.
        Case "Jumpsuit"
            If udtStyle.UClosure = 6 Or udtStyle.UClosure = 4 Then
                SymbolName = "PantCrotch"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
            Call GetEmpireExtensionDrawing()
        ' A waistband peplum runs only the empire extension. Other peplums go through
        ' GetNecklineExtensionDrawing, which skips the closure length piece for petal, split and
        ' handkerchief peplums.
        Case "Peplum"
            Select Case udtStyleText.PeplumStyle
            Case "Waistband"
                Call GetEmpireExtensionDrawing()
            Case Else
                Call GetNecklineExtensionDrawing()
            End Select
        Case Else
            ' Closures 11 and 12 get no back extension here. Hem shape 6 gets only the empire
            ' extension, and collar 33 gets nothing.
            Select Case udtStyle.UClosure
            Case 11, 12
            Case Else
                If udtStyle.HemShape = 6 Then
                    Call GetEmpireExtensionDrawing()
                Else
                    If udtStyle.CollarStyle <> 33 Then
                        Call GetNecklineExtensionDrawing()
                    End If
                End If
            End Select
        End Select
    Case 3
        ' Type 3 places the neckline extension for every closure except 11 and 12.
        If udtStyle.UClosure <> 12 And udtStyle.UClosure <> 11 Then
            Call GetNecklineExtensionDrawing()
        End If
    End Select

End Sub

'====================================================================
' Neck Collars

    Friend Sub GetCollarDrawing()

    ' Places the collar, its join to the closure, optional triangle extensions, the triangle-drape
    ' and box-pleat add-ons, and for closure 12 the diagonal front. Rerunning GetNeckClosure lets
    ' it work from fresh fragments whatever a caller left in the shared fields.
    Call GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

    ' FNeckline 9, 10 and 18 use a Back-prefixed collar. FNeckline 28 places the collar alone,
    ' then a closure-for-jeweled join, except collars 10 and 32, which join closure and collar.
    ' Everything else places closure plus collar. Example: closure 1, collar 7 and FNeckline 28
    ' place WingTipJeweledVee and then SngForJeweled.
    Select Case udtStyle.FNeckline
    Case 9, 10, 18
        SymbolName = "Back" & sCollar
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    Case 28
        Select Case udtStyle.CollarStyle
        Case 10, 32
            SymbolName = sClosure & sCollar
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case Else
            SymbolName = sCollar
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' sClosure itself is changed here, not just SymbolName; the FNeckline 9, 10, 18 block
            ' below never sees it because FNeckline 28 cannot reach that block.
            sClosure = sClosure & "ForJeweled"
            SymbolName = sClosure
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select
    Case Else
        SymbolName = sClosure & sCollar
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    End Select

    ' Second pass for FNeckline 9, 10 and 18. It places closure-for-neckline using the neckline
    ' text GetNeckClosure put in sNeck, then a triangle extension chosen by collar group and
    ' closure. Closures 1 and 3 take the plain triangle; 0, 5 and 17 take the front-open one.
    Select Case udtStyle.FNeckline
    Case 9, 10, 18
        SymbolName = sClosure & "For" & sNeck
        PlaceDrawingSymbolBP(SymbolName, dpP0)
        Select Case udtStyle.CollarStyle
        Case 4, 5, 6, 37, 41
            ' Closures not assigned here (2, 4 and unlisted) place no triangle extension.
            ' The same holds for the three blocks below.
            Select Case udtStyle.UClosure
            Case 1, 3
                SymbolName = "TriangleExtForBand"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 0, 5, 17
                SymbolName = "FOpenTriangleExtForBand"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
            Case 4
            End Select
        Case 16, 17, 39
            Select Case udtStyle.UClosure
            Case 1, 3
                SymbolName = "TriangleExtForHood"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 0, 5, 17
                SymbolName = "FOpenTriangleExtForHood"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
            Case 4
            End Select
        Case 1, 2, 42
            Select Case udtStyle.UClosure
            Case 1, 3
                SymbolName = "TriangleExtForShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 0, 5, 17
                SymbolName = "FOpenTriangleExtForShirt"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
            Case 4
            End Select
        Case 7, 8, 30, 35, 36, 43
            Select Case udtStyle.UClosure
            Case 1, 3
                SymbolName = "TriangleExtForDarted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 0, 5, 17
                SymbolName = "FOpenTriangleExtForDarted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
            Case 4
            End Select
        ' Collar codes 3, 9 to 15, 31 to 34, 38 and 40 are listed with no action, so they place no
        ' triangle extension.
        Case 3
        Case 9
        Case 10
        Case 11
        Case 12
        Case 13
        Case 14
        Case 15
        Case 31
        Case 32
        Case 33
        Case 34
        Case 38
        Case 40
        End Select
    End Select

    ' The triangle-drape collar always adds the JewelForJewel join, whatever the neckline.
    If udtStyle.CollarStyle = 33 Then
        SymbolName = "JewelForJewel"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    End If

    ' Box pleat add-on: FNeckline 28 uses the jeweled pleat piece. Other necklines, unless the
    ' collar is 32, use FOpen followed by the neckline text after it passes through RemoveSpaces.
    If udtStyle.CFBoxPleat Then
        Select Case udtStyle.FNeckline
        Case 28
            SymbolName = "CfPleatForJeweled"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case Else
            If udtStyle.CollarStyle <> 32 Then
                SymbolName = "FOpen" & RemoveSpaces(udtStyleText.FNeckline)
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End Select
    End If

    ' Closure 12 ends with a diagonal length piece, using the same ULength and iLength mapping as
    ' the collarless branch of GetNecklineDrawing; the name is written into sClosure before it is
    ' placed.
    Select Case udtStyle.UClosure
    Case 12
        Select Case giGarmentType
        Case 3, 5
            Select Case udtStyle.ULength
            Case 0
                sClosure = "DiagonalJumpsuit"
            Case 1
                sClosure = "DiagonalWaist"
            Case 2, 3
                sClosure = "DiagonalEmpire"
            Case 4
                sClosure = "DiagonalShort"
            End Select
        Case Else
            Select Case iLength
            Case 1
                Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped", "Box"
                    sClosure = "DiagonalWaist"
                Case Else
                    sClosure = "DiagonalShort"
                End Select
            Case 2
                sClosure = "DiagonalKnee"
            Case 3
                sClosure = "DiagonalLong"
            End Select
        End Select
        SymbolName = sClosure
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    End Select

End Sub
'=========================================================================================================
' Back Empire Extension

    Friend Sub GetEmpireExtensionDrawing()

    ' Places the back empire extension, built as closure prefix plus Empire, from fragments
    ' freshly fetched by GetNeckClosure.
    Call GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

    ' Garment types 13 and 14 with closure 4 or 6 drop the Back prefix, giving plain Empire. The
    ' blank stays in the shared sClosure after return, so GetNecklineExtensionDrawing then builds
    ' names such as Short or Jumpsuit with no prefix for these closures.
    Select Case giGarmentType
    Case 13, 14
        Select Case udtStyle.UClosure
        Case 4, 6
            sClosure = String.Empty
        End Select
    End Select

    ' FDarts 4 places the empire extension for any closure; for example closure 3 gives ZipEmpire.
    ' The later branches run only without FDarts 4.
    If udtStyle.FDarts = 4 Then
        SymbolName = sClosure & "Empire"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    ElseIf giGarmentType = 5 And udtStyleText.UStyle <> "Jumpsuit" Then
        Select Case udtStyle.FNeckline
        Case 13, 14
        Case Else
            Select Case udtStyleText.UStyle
            Case "Leotard", "Skirted Leotard"
                If udtStyle.UClosure = 3 Or udtStyle.LeotardLegStyle = 5 Then
                    SymbolName = sClosure & "Empire"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case Else
                SymbolName = sClosure & "Empire"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    Else
        ' Everything else goes by closure. Closure 14 is named HidEmpire explicitly because
        ' GetNeckClosure gives it an empty prefix. Closure 13 places SurpliceEmpire only at
        ' ULength 2 or 3. Closures 0 and 5 place BackEmpire only with FNeckline 9, 10, 15 or 18.
        ' Closures 11 and 12 place nothing here.
        Select Case udtStyle.UClosure
        Case 1, 2, 3, 4, 6, 7, 8, 17
            SymbolName = sClosure & "Empire"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case 14
            SymbolName = "HidEmpire"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case 13
            Select Case udtStyle.ULength
            Case 2, 3
                SymbolName = sClosure & "Empire"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Case 0, 5
            Select Case udtStyle.FNeckline
            Case 9, 10, 15, 18
                SymbolName = sClosure & "Empire"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    End If

    End Sub
'=========================================================================================================
' Back Neckline Extension

    Friend Sub GetNecklineExtensionDrawing()

    ' Refreshes iLength so this method can also run on its own; GetNeckClosure then rebuilds the
    ' fragments.
    Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

    Call GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

    ' The empire extension is always placed first. GetEmpireExtensionDrawing reruns GetNeckClosure
    ' and may blank sClosure for types 13 and 14, so the prefix used below is whatever it leaves,
    ' changed only by the overrides that follow.
    Call GetEmpireExtensionDrawing()

    ' Replaces the prefix for closures whose back length pieces use other names: 14 becomes Hid
    ' instead of empty, 17 Open instead of Back, and 1 and 3 get Toddler or Jacket variants by
    ' garment type. Other closures keep their GetNeckClosure prefix, such as Dbl or Back.
    Select Case udtStyle.UClosure
    Case 14
        sClosure = "Hid"
    Case 17
        sClosure = "Open"
    Case 1
        Select Case giGarmentType
        Case 14
            sClosure = "ToddlerSng"
        Case Else
            sClosure = "Sng"
        End Select
    Case 3
        Select Case giGarmentType
        Case 14
            sClosure = "ToddlerZip"
        Case 4
            sClosure = "JacketZip"
        Case Else
            sClosure = "Zip"
        End Select
    End Select

    ' Length piece: iLength 3 gives Long and 2 gives Knee. Peplums map every other value to Short
    ' and skip petal, split and handkerchief peplums entirely. Other styles use iLength 1 for a
    ' Short or Jumpsuit piece and place nothing for any other value.
    Select Case udtStyleText.UStyle
    Case "Peplum"
        Select Case udtStyleText.PeplumStyle
        Case "Petal", "Split", "Handkerchief"
        Case Else
            Select Case iLength
            Case 3
                SymbolName = sClosure & "Long"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
                SymbolName = sClosure & "Knee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = sClosure & "Short"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    Case Else
        Select Case iLength
        Case 3
            SymbolName = sClosure & "Long"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case 2
            SymbolName = sClosure & "Knee"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case 1
            ' At iLength 1, type 5 uses the Jumpsuit piece except on leotards, which place only
            ' ZipShort with closure 3. Types 13 and 14 use Jumpsuit for jumpsuit, sleeper and
            ' playsuit styles and Short otherwise. Example: closure 1, type 14, style Sleeper
            ' gives ToddlerSngJumpsuit.
            Select Case giGarmentType
            Case 5
                Select Case udtStyleText.UStyle
                Case "Leotard", "Skirted Leotard"
                    Select Case udtStyle.UClosure
                    Case 3
                        SymbolName = "ZipShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Else
                    SymbolName = sClosure & "Jumpsuit"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 13, 14
                Select Case udtStyleText.UStyle
                Case "Jumpsuit", "Sleeper", "Playsuit"
                    SymbolName = sClosure & "Jumpsuit"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Leotard"
                    SymbolName = sClosure & "Short"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = sClosure & "Short"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                SymbolName = sClosure & "Short"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    End Select

    ' Necklines 9, 10, 15 and 18 with closure 0 or 5 add an Open length piece on top of the
    ' closure piece above, and every iLength other than 3 and 2 takes OpenShort.
    Select Case udtStyle.FNeckline
    Case 9, 10, 15, 18
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            Select Case iLength
            Case 3
                SymbolName = "OpenLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 2
                SymbolName = "OpenKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = "OpenShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Select

    End Sub

'======================================================================================
' Extract Closure for Diagonal and Criss Cross Necklines

    Friend Sub GetNeckClosure(ByRef sClosure As String, ByRef sNeck As String, ByRef sCollar As String, ByRef sOpenExt As String)

    ' Fills the four fragments through ByRef parameters, which callers pass as the module fields
    ' of the same names. bBandSame holds True, so the Select on CollarBand further down reduces to
    ' a True or False test.
    Dim bBandSame As New Boolean
    bBandSame = True

    ' Clearing all four first discards the previous call's values and edits, so a case that
    ' matches nothing leaves its fragment empty. The passes then run in order: closure, neck,
    ' collar, neckline opening, collar opening, special necklines, yoke. A later pass overwrites
    ' an earlier one.
    sClosure = String.Empty
    sNeck = String.Empty
    sCollar = String.Empty
    sOpenExt = String.Empty

    ' Closure prefix: closures 0, 4, 5, 6 and 17 all use Back, while 11, 14 and any unlisted code
    ' leave it empty.
    Select Case udtStyle.UClosure
    Case 1
        sClosure = "Sng"
    Case 2
        sClosure = "Dbl"
    Case 3
        sClosure = "Zip"
    Case 17
        sClosure = "Back"
    Case 8
        sClosure = "Bp"
    Case 7
        sClosure = "Hid"
    Case 0, 5
        sClosure = "Back"
    Case 12
        sClosure = "Dia"
    Case 13
        sClosure = "Surplice"
    Case 14
        sClosure = String.Empty
    Case 11
        sClosure = String.Empty
    Case 4, 6
        sClosure = "Back"
    End Select

    ' Neck fragment: listed codes get fixed names, 11 and 12 stay empty, and any other code uses
    ' the neckline text from udtStyleText unchanged. FNeckline 13 splits on ULength the same way
    ' the surplice symbols do in GetNecklineDrawing.
    Select Case udtStyle.FNeckline
    Case 13
        Select Case udtStyle.ULength
        Case 2, 3
            sNeck = "EmpireSurpliceNeck"
        Case Else
            sNeck = "SurpliceNeck"
        End Select
    Case 28
        sNeck = "JeweledVee"
    Case 21
        sNeck = "Crew"
    Case 3
        sNeck = "VNeck"
    Case 16
        sNeck = "CurvedVee"
    Case 17
        sNeck = "VeeBoat"
    Case 15
        sNeck = "BuiltUp"
    Case 29
        sNeck = "VeeFront"
    Case 24, 25
        sNeck = "Jewel"
    Case 11, 12
        sNeck = String.Empty
    Case Else
        sNeck = udtStyleText.FNeckline
    End Select

    ' Collar fragment; unlisted collars use the collar text. Collars 11, 33 and 40 also clear
    ' sClosure. Collar 32 with a box pleat and collar 33 clear sOpenExt, but the opening passes
    ' further down run later and can set it again.
    Select Case udtStyle.CollarStyle
    Case 0, 38
        sCollar = String.Empty
    Case 1
        Select Case udtStyle.CollarStyleLine
        Case 1
            If udtStyle.CollarBand Then
                sCollar = "DressShirt"
            Else
                sCollar = "Convertible"
            End If
        Case 2
            If udtStyle.CollarBand Then
                sCollar = "DressShirt"
            Else
                sCollar = "WingTip"
            End If
        Case 3
            If udtStyle.CollarBand Then
                sCollar = "ScallopedBand"
            Else
                sCollar = "Scalloped"
            End If
        End Select
    Case 63
        sCollar = "BackTie"
    Case 50
        sCollar = "CowlCollar"
    Case 42
        sCollar = "DressShirt"
    Case 7
        sCollar = "WingTip"
    Case 36
        sCollar = "StandFall"
    Case 8
        sCollar = "KnitBand"
    Case 41
        sCollar = "MockTurtleneck"
    Case 10
        sCollar = "BowTie"
    Case 11
        sCollar = "TabCollar"
        sClosure = String.Empty
    Case 32
        If udtStyle.CFBoxPleat Then
            sCollar = "WrappedTieBoxPleat"
            sOpenExt = String.Empty
        Else
            sCollar = "WrappedTie"
        End If
    Case 48
        sCollar = "CutOnBand"
    Case 44
        sCollar = "VeeNotch"
    Case 45
        sCollar = "VeeStar"
    Case 46
        sCollar = "VeeWing"
    Case 47
        sCollar = "VeeClover"
    Case 14
        sCollar = "PeterPan"
    Case 15
        sCollar = "SquareCollar"
    Case 16
        sCollar = "FittedHood"
    Case 17
        sCollar = "LooseHood"
    Case 39
        sCollar = "SportHood"
    Case 24
        sCollar = "ScoopNeck"
    Case 25
        sCollar = "SquareNeck"
    Case 34
        sCollar = "BoatNeck"
    Case 18
        sCollar = "VeeNeck"
    Case 20
        sCollar = "InsetSailor"
    Case 31
        sCollar = "InsetCowl"
    Case 23
        sCollar = "VeeRibbing"
    Case 33
        sCollar = "TriangleDrape"
        sClosure = String.Empty
        sOpenExt = String.Empty
    Case 40
        ' The Henley collar name follows the neckline; necklines other than 1, 21, 2, 3 and 16
        ' leave sCollar empty while still clearing the closure prefix.
        Select Case udtStyle.FNeckline
        Case 1, 21
            sCollar = "HenleyJewel"
        Case 2
            sCollar = "HenleyScoop"
        Case 3
            sCollar = "HenleyVNeck"
        Case 16
            sCollar = "HenleyCurvedVee"
        End Select
        sClosure = String.Empty
    Case 29
        Select Case udtStyle.FNeckline
        Case 2
            sCollar = "RibbingScoop"
        Case Else
            sCollar = "Ribbing"
        End Select
    Case 19
        sCollar = "Sailor"
    Case 27
        ' Shawl collar by ShawlType, with type 3 split further by NotchShape; unmatched values
        ' leave sCollar empty.
        Select Case udtStyle.ShawlType
        Case 1
            sCollar = "Shawl"
        Case 2
            sCollar = "WingShawl"
        Case 3
            Select Case udtStyle.NotchShape
            Case 1
                sCollar = "VNotchShawl"
            Case 2
                sCollar = "SquareNotchShawl"
            Case 3
                sCollar = "RoundNotchShawl"
            End Select
        Case 4
            sCollar = "ScallopedShawl"
        End Select
    Case 26
        ' Lapel collar: LapelStyle 2 gives peaked names, 3 gives squared names, and anything else
        ' gives plain lapel names, each varied by LapelShape 2 and NotchShape 2. For example
        ' LapelStyle 1, LapelShape 2 and NotchShape 1 give LapelCloverStraight.
        Select Case udtStyle.LapelStyle
        Case 2
            Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.NotchShape
                Case 2
                    sCollar = "PeakedCloverClover"
                Case Else
                    sCollar = "PeakedCloverStraight"
                End Select
            Case Else
                Select Case udtStyle.NotchShape
                Case 2
                    sCollar = "PeakedStraightClover"
                Case Else
                    sCollar = "LapelPeaked"
                End Select
            End Select
        Case 3
            Select Case udtStyle.LapelShape
            Case 2
                sCollar = "LapelCloverSquared"
            Case Else
                sCollar = "LapelStraightSquared"
            End Select
        Case Else
            Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.NotchShape
                Case 2
                    sCollar = "LapelClover"
                Case Else
                    sCollar = "LapelCloverStraight"
                End Select
            Case Else
                Select Case udtStyle.NotchShape
                Case 2
                    sCollar = "LapelStraightClover"
                Case Else
                    sCollar = "Lapel"
                End Select
            End Select
        End Select
    Case 28
        Select Case udtStyle.LapelStyle
        Case 2
            Select Case udtStyle.LapelShape
            Case 2
                sCollar = "ReverePeakedClover"
            Case Else
                sCollar = "ReverePeaked"
            End Select
        Case Else
            Select Case udtStyle.LapelShape
            Case 2
                sCollar = "RevereClover"
            Case Else
                sCollar = "Revere"
            End Select
        End Select
    Case Else
        sCollar = udtStyleText.CollarStyle
    End Select

    ' Opening extension from the neckline alone. Collar 32 does not get the jewel opening, and
    ' FNeckline 11 gets one only for collars 26 and 28.
    Select Case udtStyle.FNeckline
    Case 1, 21, 24, 25
        If udtStyle.CollarStyle <> 32 Then
            sOpenExt = "FOpenJewel"
        End If
    Case 28
        sOpenExt = "FOpenJeweledVee"
    Case 2
        sOpenExt = "FOpenScoop"
    Case 3
        sOpenExt = "FOpenVNeck"
    Case 16
        sOpenExt = "FOpenCurvedVee"
    Case 4
        sOpenExt = "FOpenBoat"
    Case 17
        sOpenExt = "FOpenVeeBoat"
    Case 5, 27
        sOpenExt = "FOpenSweetheart"
    Case 6
        sOpenExt = "FOpenSquare"
    Case 26
        sOpenExt = "FOpenStepped"
    Case 7
        sOpenExt = "FOpenFunnel"
    Case 15
        sOpenExt = "FOpenBuiltUp"
    Case 22
        sOpenExt = "FOpenStraight"
    Case 23
        sOpenExt = "FOpenSabrina"
    Case 19
        sOpenExt = "FOpenHorseshoe"
    Case 34
        sOpenExt = "FOpenShelley"
    Case 35
        sOpenExt = "FOpenSally"
    Case 11
        Select Case udtStyle.CollarStyle
        Case 26
            sOpenExt = "FOpenLapel"
        Case 28
            sOpenExt = "FOpenRevere"
        End Select
    Case 12
        sOpenExt = "FOpenShawl"
    End Select

    ' A listed collar overrides the neckline's opening; collars not listed keep the neckline
    ' choice. Collars 1, 2 and 36 take FOpenDressShirt when CollarBand is True and otherwise a
    ' convertible or jeweled-vee opening. For example collar 1 without a band on FNeckline 3 gives
    ' FOpenConvertibleVNeck.
    Select Case udtStyle.CollarStyle
    Case 1, 2, 36
        Select Case udtStyle.CollarBand
        Case bBandSame
            sOpenExt = "FOpenDressShirt"
        Case Else
            Select Case udtStyle.FNeckline
            Case 28
                sOpenExt = "FOpenJeweledVee"
            Case 3, 16
                sOpenExt = "FOpenConvertibleVNeck"
            Case Else
                sOpenExt = "FOpenConvertible"
            End Select
        End Select
    Case 42
        sOpenExt = "FOpenDressShirt"
    Case 4, 5, 6, 37, 41
        Select Case udtStyle.FNeckline
        Case 28
            sOpenExt = "FOpenJeweledVee"
        Case 3, 16
            sOpenExt = "FOpenMandarinVNeck"
        Case Else
            sOpenExt = "FOpenBand"
        End Select
    Case 10
        sOpenExt = "FOpenBowTie"
    Case 32
        If udtStyle.CFBoxPleat = False Then
            sOpenExt = "FOpenWrappedTie"
        End If
    Case 7, 8, 30, 35, 43
        Select Case udtStyle.FNeckline
        Case 28
            sOpenExt = "FOpenJeweledVee"
        Case Else
            sOpenExt = "FOpenDarted"
        End Select
    Case 12
        Select Case udtStyle.FNeckline
        Case 28
            sOpenExt = "FOpenJeweledVee"
        Case 2
            sOpenExt = "FOpenRuffleScoop"
        Case Else
            sOpenExt = "FOpenRuffle"
        End Select
    Case 22
        Select Case udtStyle.FNeckline
        Case 28
            sOpenExt = "FOpenJeweledVee"
        Case 3, 16
            sOpenExt = "FOpenFlounceVNeck"
        Case 2
            sOpenExt = "FOpenRuffleScoop"
        Case Else
            sOpenExt = "FOpenRuffle"
        End Select
    Case 13
        sOpenExt = "FOpenFlat"
    Case 14
        sOpenExt = "FOpenPeterPan"
    Case 15
        sOpenExt = "FOpenSquareCollar"
    Case 16, 39
        sOpenExt = "FOpenFittedHood"
    Case 17
        sOpenExt = "FOpenLooseHood"
    Case 29
        Select Case udtStyle.FNeckline
        Case 3, 16
            sOpenExt = "FOpenRibbingVNeck"
        Case 2
            sOpenExt = "FOpenRibbingScoop"
        Case Else
            sOpenExt = "FOpenRibbing"
        End Select
    Case 18
        sOpenExt = "FOpenVNeck"
    Case 33
        sOpenExt = String.Empty
    Case 19
        sOpenExt = "FOpenSailor"
    Case 20
        sOpenExt = "FOpenSailorInset"
    Case 21
        sOpenExt = "FOpenItalian"
    Case 24
        sOpenExt = "FOpenScoop"
    Case 25
        sOpenExt = "FOpenSquareNeck"
    Case 34
        sOpenExt = "FOpenBoatNeck"
    End Select

    ' For necklines 9, 10 and 18, sNeck becomes the neckline text and the closure and opening are
    ' rebuilt over the collar pass. Closures 0 and 5 become Back with FOpen plus that text. 17
    ' keeps its current prefix but gets the same opening. 1 and 3 get Sng and Zip back even after
    ' a collar cleared them.
    Select Case udtStyle.FNeckline
    Case 9, 10, 18
        sNeck = udtStyleText.FNeckline
        Select Case udtStyle.UClosure
        Case 0, 5
            sClosure = "Back"
            sOpenExt = "FOpen" & sNeck
        Case 1
            sClosure = "Sng"
        Case 3
            sClosure = "Zip"
        Case 17
            sOpenExt = "FOpen" & sNeck
        Case 2
        Case 4
        End Select
    ' FNeckline 28 appends JeweledVee to the collar fragment except for collars 32 and 10, the
    ' same two collars GetCollarDrawing places joined to the closure prefix.
    Case 28
        If udtStyle.CollarStyle <> 32 And udtStyle.CollarStyle <> 10 Then
            sCollar = sCollar & "JeweledVee"
        End If
    ' Necklines 3 and 16 append VNeck for collars 1, 2, 4, 6, 7, 22, 29 and 36, so collar 7 gives
    ' WingTipVNeck. A listed collar whose fragment is empty gets plain VNeck.
    Case 3, 16
        Select Case udtStyle.CollarStyle
        Case 1, 2, 4, 6, 7, 22, 29, 36
            sCollar = sCollar & "VNeck"
        End Select
    End Select

    ' A front yoke clears the opening extension last, after every other pass.
    If udtStyle.FYoke Then
        sOpenExt = String.Empty
    End If

    End Sub

'==========================================================================================

    Friend Sub GetRaglanDrawing()

    ' Places one raglan neck symbol, chosen from the neckline when there is no collar (0 or 38)
    ' and from the collar otherwise. It reads udtStyle directly and does not use the
    ' GetNeckClosure fragments. Without a collar only FNeckline 3 and 16 have Sng and Dbl
    ' variants, for closures 1 and 2, and unlisted necklines use RaglanJewelNeck.
    If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then
        Select Case udtStyle.FNeckline
        Case 29
            SymbolName = "RaglanVeeFrontNeck"
        Case 3
            Select Case udtStyle.UClosure
            Case 1
                SymbolName = "SngRaglanVNeck"
            Case 2
                SymbolName = "DblRaglanVNeck"
            Case Else
                SymbolName = "RaglanVNeck"
            End Select
        Case 2
            SymbolName = "RaglanScoopNeck"
        Case 16
            Select Case udtStyle.UClosure
            Case 1
                SymbolName = "SngRaglanCurvedVeeNeck"
            Case 2
                SymbolName = "DblRaglanCurvedVeeNeck"
            Case Else
                SymbolName = "RaglanCurvedVeeNeck"
            End Select
        Case 5
            SymbolName = "RaglanSweetheartNeck"
        Case 6
            SymbolName = "RaglanSquareNeck"
        Case 11
            SymbolName = "RaglanLapelNeck"
        Case 21
            SymbolName = "RaglanCrewNeck"
        Case Else
            SymbolName = "RaglanJewelNeck"
        End Select
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    Else
        ' Collared raglans: several collar groups vary by FNeckline 3 or 16 for V-neck names and
        ' 28 for jeweled-vee names, and collars not listed use RaglanJewelNeck.
        Select Case udtStyle.CollarStyle
        Case 4, 5, 37, 41
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanMandarinVNeck"
            Case 28
                SymbolName = "RaglanMandarinJeweledVee"
            Case Else
                SymbolName = "RaglanMandarin"
            End Select
        Case 6
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanNehruVNeck"
            Case 28
                SymbolName = "RaglanMandarinJeweledVee"
            Case Else
                SymbolName = "RaglanMandarin"
            End Select
        Case 1, 8, 30, 35, 43, 48
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanConvertibleVNeck"
            Case Else
                Select Case udtStyle.CollarStyleLine
                Case 3
                    SymbolName = "RaglanScallopedCollar"
                Case Else
                    SymbolName = "RaglanConvertible"
                End Select
            End Select
        Case 2
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanConvertibleVNeck"
            Case Else
                SymbolName = "RaglanShirt"
            End Select
        Case 44
            SymbolName = "RaglanVeeNotched"
        Case 45
            SymbolName = "RaglanVeeStar"
        Case 47
            SymbolName = "RaglanVeeClover"
        Case 46
            SymbolName = "RaglanVeeWing"
        Case 50
            SymbolName = "RaglanCowlCollar"
        Case 3
            SymbolName = "RaglanCrossover"
        Case 31, 33
            SymbolName = "RaglanVNeck"
        Case 42
            SymbolName = "RaglanDressShirt"
        Case 13, 14
            SymbolName = "RaglanFlat"
        Case 40
            Select Case udtStyle.FNeckline
            Case 1, 21
                SymbolName = "RaglanHenleyJewel"
            Case 2
                SymbolName = "RaglanHenleyScoop"
            Case 3, 16
                SymbolName = "RaglanHenleyVNeck"
            End Select
        Case 21
            SymbolName = "RaglanItalianCollar"
        Case 29
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanVNeckCollar"
            Case 2
                SymbolName = "RaglanRibbing"
            Case Else
                SymbolName = "RaglanCrewNeck"
            End Select
        Case 24
            SymbolName = "RaglanRibbing"
        Case 12
            Select Case udtStyle.FNeckline
            Case 28
                SymbolName = "RaglanMandarinJeweledVee"
            Case 1
                SymbolName = "RaglanJewelFlounce"
            Case Else
                SymbolName = "RaglanRuffleCollar"
            End Select
        Case 22
            Select Case udtStyle.FNeckline
            Case 28
                SymbolName = "RaglanShirtJeweledVee"
            Case 1
                SymbolName = "RaglanJewelFlounce"
            Case Else
                SymbolName = "RaglanFlounce"
            End Select
        Case 19, 20
            SymbolName = "RaglanSailor"
        Case 15
            Select Case udtStyle.FNeckline
            Case 28
                SymbolName = "RaglanSquareJeweledVee"
            Case Else
                SymbolName = "RaglanSquareCollar"
            End Select
        Case 25
            SymbolName = "RaglanSquareNeckCollar"
        Case 36
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanStandFallVNeck"
            Case 28
                SymbolName = "RaglanShirtJeweledVee"
            Case Else
                SymbolName = "RaglanStandFall"
            End Select
        Case 11
            SymbolName = "RaglanTabCollar"
        Case 18
            SymbolName = "RaglanVNeckCollar"
        Case 7
            Select Case udtStyle.FNeckline
            Case 3, 16
                SymbolName = "RaglanWingTipVNeck"
            Case 28
                SymbolName = "RaglanJeweledVee"
            Case Else
                SymbolName = "RaglanWingTip"
            End Select
        Case 32
            SymbolName = "RaglanWrappedTieCollar"
        Case 26
            ' Lapel collar 26: LapelStyle 1 varies by NotchShape, 2 by LapelShape, and 3 has a
            ' single name.
            Select Case udtStyle.LapelStyle
            Case 1
                Select Case udtStyle.NotchShape
                Case 2
                    SymbolName = "RaglanNotchClover"
                Case Else
                    SymbolName = "RaglanLapelNeck"
                End Select
            Case 2
                Select Case udtStyle.LapelShape
                Case 2
                    SymbolName = "RaglanLapelPeakedClover"
                Case Else
                    SymbolName = "RaglanLapelPeaked"
                End Select
            Case 3
                SymbolName = "RaglanLapelSquared"
            End Select
        Case Else
            SymbolName = "RaglanJewelNeck"
        End Select
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    End If

    End Sub

'============================================================================================
' Flat Pattern Criss Cross Straps

    Friend Sub GetCrissCrossDrawing()
    ' Places criss-cross strap symbols. Ruffle and flounce collars place a right collar piece plus
    ' a ruffle or flounce piece, each in an unfitted or fitted version. Every other collar places
    ' only CrissCrossArmR.
    Select Case udtStyle.CollarStyle
    'collar type
    Case 12 'Ruffle
        'Fitted or Unfitted counts only

        Select Case udtStyle.WaistFit
        ' WaistFit 3 forces the unfitted pair even when darts are present; otherwise FDarts 0
        ' chooses unfitted and any other value fitted.
        Case 3
            SymbolName = "CrissCrossCollarUnfittedR"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "CrissCrossRuffleUnfitted"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case Else
            Select Case udtStyle.FDarts
            Case 0 'Unfitted
                SymbolName = "CrissCrossCollarUnfittedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CrissCrossRuffleUnfitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = "CrissCrossCollarFittedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CrissCrossRuffleFitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    Case 22 'Flounce
        'Fitted or Unfitted counts only
        Select Case udtStyle.WaistFit
        ' Same WaistFit and FDarts rule as the ruffle case, with flounce pieces in place of ruffle
        ' pieces.
        Case 3
            SymbolName = "CrissCrossCollarUnfittedR"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "CrissCrossFlounceUnfitted"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case Else
            Select Case udtStyle.FDarts
            Case 0 'Unfitted
                SymbolName = "CrissCrossCollarUnfittedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CrissCrossFlounceUnfitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = "CrissCrossCollarFittedR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "CrissCrossFlounceFitted"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End Select
    Case Else
        SymbolName = "CrissCrossArmR"
        PlaceDrawingSymbolBP(SymbolName, dpP0)
    End Select

    End Sub
'==============================================================================================================
' added "Hip Hugger" to the skirt wrap shape drawings

    Friend Sub GetSkirtWrapShapeDrawing()
    ' Refreshes iLength, which picks the Long piece at 3 and, for most shapes below, the Knee
    ' piece at any other value.
    Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

    ' Garment type 8 also places a wrap button waistband for LWaist 1, 4, 6 or 8, in its hip
    ' version for the Jeans and Hip Hugger lower styles; LWaist 5 and 7 place none.
    If giGarmentType = 8 Then
        Select Case udtStyleText.LStyle
        Case "Jeans", "Hip Hugger"
            Select Case udtStyle.LWaist
            Case 1, 4, 6, 8
                SymbolName = "HipWrapButtonWaistband"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 5
            Case 7
            End Select
        Case Else
            Select Case udtStyle.LWaist
            Case 1, 4, 6, 8
                SymbolName = "WrapButtonWaistband"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 5
            Case 7
            End Select
        End Select
    End If

    ' Wrap shape pieces. Shapes 2, 4 and 5 pick a Drop, Hip or plain family, then Long for iLength
    ' 3 or Knee otherwise. Shapes 1 and 3 place a short extension, then a Long or Knee piece only
    ' for iLength 3 or 2. Shape 6 places petal pieces, and unlisted shapes add nothing beyond the
    ' waistband.
    Select Case udtStyle.SkirtWrapShape
    Case 1
        ' Jeans and Hip Hugger place the hip extension only when the wrap shape text is Straight
        ' or Rounded; other lower styles place WrapExtShort unless ULength is 4. A non-jeans
        ' knee-length wrap (iLength 2) thus places WrapExtShort and then WrapExtKnee.
        If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
            If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Rounded" Then
                SymbolName = "HipWrapExtension"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        Else
            If udtStyle.ULength <> 4 Then
                SymbolName = "WrapExtShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If
        Select Case iLength
        Case 3
            SymbolName = "WrapExtLong"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case 2
            SymbolName = "WrapExtKnee"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select
    Case 2
        ' ULength 4 uses the drop family whatever the lower style, so a Jeans skirt with ULength 4
        ' gets DiagonalDropLong or DiagonalDropKnee rather than a hip piece.
        Select Case udtStyle.ULength
        Case 4
            Select Case iLength
            Case 3
                SymbolName = "DiagonalDropLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = "DiagonalDropKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Case Else
            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                Select Case iLength
                Case 3
                    SymbolName = "DiagonalHipLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "DiagonalHipKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else
                Select Case iLength
                Case 3
                    SymbolName = "DiagonalWrapLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "DiagonalWrapKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        End Select
    Case 3
        ' Same extension rule as shape 1, followed by the rounded Long or Knee piece, again only
        ' for iLength 3 or 2.
        If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
            If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Rounded" Then
                SymbolName = "HipWrapExtension"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        Else
            If udtStyle.ULength <> 4 Then
                SymbolName = "WrapExtShort"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        Select Case iLength
        Case 3
            SymbolName = "RoundedLong"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Case 2
            SymbolName = "RoundedKnee"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select
    Case 4
        ' Curved shape follows the same Drop, Hip and plain choice as the diagonal shape 2.
        Select Case udtStyle.ULength
        Case 4
            Select Case iLength
            Case 3
                SymbolName = "CurvedDropLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = "CurvedDropKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Case Else

            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                Select Case iLength
                Case 3
                    SymbolName = "CurvedHipLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "CurvedHipKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else
                Select Case iLength
                Case 3
                    SymbolName = "CurvedLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "CurvedKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        End Select
    Case 6
        ' Shape 6 switches to the yoke petal family when the numeric udtStyle.LStyle is 6 or
        ' ULength is 4, while the hip tests elsewhere use the text udtStyleText.LStyle. In both
        ' families HemlineSweep 1, 2 and 3 pick straight, flared and tapered pieces, and any other
        ' sweep places nothing.
        If udtStyle.LStyle = 6 Or udtStyle.ULength = 4 Then
            Select Case udtStyle.HemlineSweep
            Case 1
                Select Case iLength
                Case 3
                    SymbolName = "StraightYokePetalLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "StraightYokePetalKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2
                Select Case iLength
                Case 3
                    SymbolName = "FlaredYokePetalLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "FlaredYokePetalKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 3
                Select Case iLength
                Case 3
                    SymbolName = "TaperedYokePetalLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "TaperedYokePetalKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End Select
        Else
            Select Case udtStyle.HemlineSweep
            Case 1
                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    Select Case iLength
                    Case 3
                        SymbolName = "StraightPetalHipLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightPetalHipKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    Select Case iLength
                    Case 3
                        SymbolName = "StraightPetalLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightPetalKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            Case 2
                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    Select Case iLength
                    Case 3
                        SymbolName = "FlaredPetalHipLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FlaredPetalHipKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    Select Case iLength
                    Case 3
                        SymbolName = "FlaredPetalLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FlaredPetalKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            Case 3
                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    Select Case iLength
                    Case 3
                        SymbolName = "TaperedPetalHipLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "TaperedPetalHipKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    Select Case iLength
                    Case 3
                        SymbolName = "TaperedPetalLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "TaperedPetalKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            End Select
        End If
    Case 5
        ' Scalloped shape follows the same Drop, Hip and plain choice as shapes 2 and 4.
        Select Case udtStyle.ULength
        Case 4
            Select Case iLength
            Case 3
                SymbolName = "ScallopedDropLong"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = "ScallopedDropKnee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Case Else
            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                Select Case iLength
                Case 3
                    SymbolName = "ScallopedHipLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "ScallopedHipKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else
                Select Case iLength
                Case 3
                    SymbolName = "ScallopedLong"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "ScallopedKnee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        End Select
    End Select
    End Sub
End Module
