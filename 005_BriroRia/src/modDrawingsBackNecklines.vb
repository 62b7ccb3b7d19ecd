''' <summary>
''' Chooses and places the back-view drawing symbols for a garment, using the style settings in
''' udtStyle, udtStyleText and udtSetting and the global garment type. GetNecklineBackDrawing is the
''' main path. It fills the shared name fragments and places the neckline, or hands off to
''' GetCollarBackDrawing or GetRaglanBackDrawing. It then adds the open extension and shoulder
''' placket symbols, and ends with GetEmpireExtensionBackDrawing or GetNecklineExtensionBackDrawing.
''' The halter, bandeau and sundress routines are separate entry points that place their own
''' necklines and then run the neckline extension step. All routines share the module fields that
''' hold name fragments, so the calls that fill them must come before names are built, and later
''' routines can overwrite what earlier ones set.
''' </summary>
Module modDrawingsBackNecklines
    ''' <summary>
    ''' Scratch holder for the name passed to each placement call. It is rebuilt before every call,
    ''' and the Yoked box pleat branches set it without placing anything.
    ''' </summary>
    Dim SymbolName As String
    ''' <summary>
    ''' The one insertion point handed to every placement call in this module; it is created once
    ''' with New and never reassigned here.
    ''' </summary>
    Dim dpP0 As New Point2d
    ''' <summary>
    ''' Filled only by the GetDrawingLength call at the start of GetNecklineBackDrawing; no symbol
    ''' name in this module reads it.
    ''' </summary>
    Dim sClosure As String
    ''' <summary>
    ''' Back closure prefix that starts most symbol names. Every routine shares it:
    ''' GetBackCollarAndExtension clears it for henley and turtleneck collars,
    ''' GetNecklineBackDrawing adds style prefixes to it, and GetNecklineExtensionBackDrawing can
    ''' replace it with a toddler value that stays after that routine returns.
    ''' </summary>
    Dim sBClosure As String
    ''' <summary>
    ''' Back neck fragment, joined after the closure as sBClosure &amp; sNeck; the style overrides
    ''' can force it to Straight or Scoop.
    ''' </summary>
    Dim sNeck As String
    ''' <summary>
    ''' Back collar fragment from GetBackCollarAndExtension, joined after sBClosure when a collared
    ''' neck is drawn without its own neck symbol.
    ''' </summary>
    Dim sCollar As String
    ''' <summary>
    ''' Length code from GetDrawingLength; GetCollarBackDrawing reads 1, 2 and 3 to pick the short,
    ''' knee or long box pleat, and any other value places no length pleat.
    ''' </summary>
    Dim iLength As Integer
    ''' <summary>
    ''' Name of the open extension symbol, built in GetBackCollarAndExtension and placed by
    ''' GetNecklineBackDrawing; it stays empty when no rule in the builder sets it.
    ''' </summary>
    Dim sOpenExt As String
    ''' <summary>
    ''' Length fragment from GetDrawingLength, appended to the closure, Chevron and Open names in
    ''' GetNecklineExtensionBackDrawing.
    ''' </summary>
    Dim sLength As String
    ''' <summary>
    ''' Filled by GetDrawingLength but not read anywhere else in this module.
    ''' </summary>
    Dim sPantLeg As String

    ''' <summary>
    ''' Main entry for the back drawing. The three fill calls must come first because every name
    ''' below is built from the fields they set. Placement then follows a fixed order: neckline or
    ''' collar, open extension, shoulder placket, and last the empire or neckline extension routine.
    ''' </summary>
    Friend Sub GetNecklineBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the appropriate back drawing.
        '********************************************************************************************

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)       'get front length
        ' GetBackCollarAndExtension, called next, writes sBClosure directly rather than through a
        ' parameter, and empties it for collar codes 9 and 40, so its value wins over anything set
        ' before it.
        GetBackNeckAndClosure(sBClosure, sNeck)         'get back neck and back closure
        ' The module fields sCollar and sOpenExt are passed ByRef. Both are reset to empty inside
        ' the routine before being rebuilt, so values from an earlier drawing never carry over.
        GetBackCollarAndExtension(sCollar, sOpenExt)    'get back collar and extension
        '**********************************************************************************************

        If udtStyle.SleeveStyle = 30 Then GetRaglanBackDrawing()
        ' These style overrides run after the fill calls and after the raglan symbols placed just
        ' above for SleeveStyle 30, which do not stop the neckline placement below. Example: if
        ' sBClosure holds Back, a Sundress changes it to SundressBack, and with sNeck forced to
        ' Straight the later name is SundressBackStraight.
        Select Case udtStyleText.UStyle
            Case "Sundress"
                sNeck = "Straight"
                sBClosure = "Sundress" & sBClosure

            Case "Bib Top"  'boxed top option requested
                sNeck = "Straight"

            ' For single and double breasted garments, UClosure codes 0, 1 and 3 decide the Tie
            ' Top closure; for other garments BClosure 0 decides it. In those cases sBClosure
            ' becomes Back, otherwise it keeps its value. The TieTop prefix is then added, so the
            ' usual result is TieTopBack with neck Scoop.
            Case "Tie Top"  'boxed top option requested
                Select Case giGarmentType
                    Case Garment.SingleBreasted, Garment.DoubleBreasted
                        Select Case udtStyle.UClosure
                            Case 0, 1, 3
                                sBClosure = "Back"
                        End Select
                    Case Else
                        If udtStyle.BClosure = 0 Then
                            sBClosure = "Back"
                        End If
                End Select
                sBClosure = "TieTop" & sBClosure    'set closure for empty renames
                sNeck = "Scoop"                     'set neck for empty renames
        End Select

        ' Back necklines 1, 7 and 14 treat collar codes 0 and 38 alike as no collar and place the
        ' neckline here; every other collar code goes to GetCollarBackDrawing. The other necklines
        ' further down treat only 0 as no collar, so code 38 there takes the collar path.
        Select Case udtStyle.BNeckline
            Case 1, 7, 14   'Scoop, V, Straight
                Select Case udtStyle.CollarStyle
                    Case 0, 38                 'No Collar, no tie, if neckline ends are tied
                        ' BClosure 0 places one combined name. BClosure 4 places the closure and
                        ' the neck as two separate symbols. All other closures place the combined
                        ' name, with a Bib Top prefix when needed.
                        If udtStyle.BClosure = 0 Then
                            If (udtStyle.CollarStyle = 0) Or (udtStyle.CollarStyle = 38) Then
                                Select Case udtStyleText.UStyle
                                    Case "Bib Top"  'boxed top requested
                                        ' With BClosure 0, Bib Top replaces the whole closure
                                        ' instead of prefixing it, giving
                                        ' SemiFittedBibTopBackStraight. It also resets sOpenExt
                                        ' for the open extension step further down.
                                        sBClosure = "SemiFittedBibTopBack"
                                        sNeck = "Straight"
                                        sOpenExt = "BibTopFOpenStraight"
                                End Select
                                SymbolName = sBClosure & sNeck
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.FNeckline
                                    ' Front necklines 12, 14, 34 and 100 add a stand collar seam
                                    ' over the neck just placed.
                                    Case 12, 14, 34, 100
                                        SymbolName = "StandCollarSeam"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Else
                                SymbolName = sBClosure & sCollar
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        ElseIf udtStyle.BClosure = 4 Then
                            If (udtStyle.CollarStyle = 0) Or (udtStyle.CollarStyle = 38) Then
                                SymbolName = sBClosure
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = sNeck
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "BOverlapCollar"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Else
                            Select Case udtStyleText.UStyle
                                Case "Bib Top"  'boxed top requested
                                    ' Here Bib Top keeps the existing closure and only prefixes
                                    ' it; for example, a closure of Zip would become
                                    ' SemiFittedBibTopZip and be joined with Straight.
                                    sBClosure = "SemiFittedBibTop" & sBClosure
                                    sNeck = "Straight"
                                    sOpenExt = "BibTopFOpenStraight"
                            End Select
                            SymbolName = sBClosure & sNeck
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Box pleat extras: Yoked styles place nothing, cropped and boxed styles
                        ' get the waist-length pleat, and other styles get the centre front pleat
                        ' only for front neckline 28.
                        If udtStyle.CbBoxPleat = True Then
                            Select Case udtStyleText.UStyle
                                Case "Yoked"
                                    SymbolName = ""
                                Case "Crop Top", "Cropped", "Box"
                                    SymbolName = "JewelBoxPleatWaist"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case udtStyle.FNeckline
                                        Case 28
                                            SymbolName = "CfPleatForJeweled"
                                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                    Case Else
                        GetCollarBackDrawing()
                End Select
            ' For all other back necklines, only collar code 0 counts as no collar. The
            ' closure-plus-neck name is placed for every closure, and the box pleat rules are the
            ' same as in the branch above.
            Case Else
                Select Case udtStyle.CollarStyle
                    Case 0  'no collar
                        If udtStyle.BClosure = 0 Then
                            If udtStyle.CollarStyle = 0 Then
                                SymbolName = sBClosure & sNeck
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = sBClosure & sCollar
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Else
                            SymbolName = sBClosure & sNeck
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        If udtStyle.CbBoxPleat = True Then
                            Select Case udtStyleText.UStyle
                                Case "Yoked"
                                    SymbolName = ""
                                Case "Crop Top", "Cropped", "Box"
                                    SymbolName = "JewelBoxPleatWaist"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case udtStyle.FNeckline
                                        Case 28
                                            SymbolName = "CfPleatForJeweled"
                                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                    Case Else
                        Call GetCollarBackDrawing()
                End Select
        End Select
        ' Outerwear places sOpenExt for back closures 0 and 2. The value used is whatever
        ' GetBackCollarAndExtension built last, which includes a rebuild inside
        ' GetCollarBackDrawing when that routine ran.
        If giGarmentType = Garment.Outerwear Then
            Select Case udtStyle.BClosure
                Case 0, 2
                    SymbolName = sOpenExt
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            ' For other garments, straight back necklines 7 and 14 need the extension only with
            ' BClosure 0. The rest need it when back style 2, a kick pleat, a box pleat or gapped
            ' closure 2 opens the back.
            Select Case udtStyle.BNeckline
                Case 7, 14
                    Select Case udtStyle.BClosure
                        Case 0
                            SymbolName = sOpenExt
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Else
                    If (udtStyle.CbBackStyle = 2) Or (udtStyle.BKickPleat) Or (udtStyle.CbBoxPleat) Or (udtStyle.BClosure = 2) Then
                        SymbolName = sOpenExt
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select
        End If
        ' A shoulder placket adds exactly two symbols, one picked by armhole type and one by back
        ' neckline. Each choice has a default, so neither symbol is ever skipped.
        If udtStyle.ShoulderPlacket Then
            Select Case udtStyle.ArmholeType
                Case 4
                    SymbolName = "SpSleeveless"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2, 3, 5
                    SymbolName = "SpCasual"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "SpClassic"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            Select Case udtStyle.BNeckline
                Case 2, 3, 5
                    SymbolName = "SpVNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 6
                    SymbolName = "SpSquare"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "SpJewel"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        ' Last step picks the extension routine. GetNecklineExtensionBackDrawing itself calls
        ' GetEmpireExtensionBackDrawing, so the empire symbols are placed on both paths. Garment
        ' types not listed here get no extension.
        Select Case giGarmentType
            Case Garment.Blouse, Garment.Vest, Garment.Pants, Garment.SingleBreasted, Garment.DoubleBreasted
                Select Case udtStyleText.UStyle
                    Case "Classic Vest", "Tie Front", "Crop Top", "Pinafore Vest", "Box", "Cropped", "Jeans", "Capelet"
                        Call GetEmpireExtensionBackDrawing()
                    ' Peplum uses the empire path only with a Waistband peplum. A Split peplum
                    ' reaches GetNecklineExtensionBackDrawing, which returns at once without
                    ' placing anything.
                    Case "Peplum"
                        If udtStyleText.PeplumStyle = "Waistband" Then
                            Call GetEmpireExtensionBackDrawing()
                        Else
                            Call GetNecklineExtensionBackDrawing()
                        End If
                    Case Else
                        Call GetNecklineExtensionBackDrawing()
                End Select
            Case Garment.Skirt, Garment.Outerwear
                Call GetNecklineExtensionBackDrawing()
        End Select
    End Sub
    ''' <summary>
    ''' Draws the back neck when a collar is present. It calls the fill routines again, so sCollar
    ''' and sOpenExt are rebuilt from scratch and replace the caller's style changes to them. The
    ''' rebuilt sOpenExt is the value the caller places afterwards.
    ''' </summary>
    Private Sub GetCollarBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the collar drawing
        '********************************************************************************************

        Call GetBackNeckAndClosure(sBClosure, sNeck)         'get back neck and back closure
        Call GetBackCollarAndExtension(sCollar, sOpenExt)     'get back collar and extension
        '**********************************************************************************************
        Select Case udtStyle.BNeckline
            ' Closed necklines place the neck first and then one collar symbol: BackTie for collar
            ' 63, ClosedNeckCollar for any other collar.
            Case 2, 3, 5, 6     'Scoop Tunic, V, Square
                SymbolName = sBClosure & sNeck
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.CollarStyle
                    Case 63
                        SymbolName = "BackTie"
                    Case Else
                        SymbolName = "ClosedNeckCollar"
                End Select
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' For these necklines the collar symbol depends on the collar group. Hood codes 16, 17
            ' and 39 and the listed open-neck collars build their names from the collar text
            ' through RemoveSpaces, so a new collar text needs a symbol with the matching name.
            Case 7, 14  'Straight, B-Straight, B-oval
                SymbolName = sBClosure & sNeck
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.CollarStyle
                    Case 16, 17, 39
                        SymbolName = "BackB" & RemoveSpaces(udtStyleText.CollarStyle)
                    Case 1, 2, 13, 14, 15, 42
                        SymbolName = "OpenNeckFlat"
                    Case 8, 22, 29, 30, 35, 43
                        SymbolName = "OpenNeck" & RemoveSpaces(udtStyleText.CollarStyle)
                    Case Else
                        SymbolName = "OpenNeckCollar"
                End Select

                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Other necklines draw closure plus collar. The standing collar codes in the BClosure
            ' 2 test are the same list GetNecklineExtensionBackDrawing uses to choose a stand
            ' gusset; keep the two lists matched so the seam and the gusset agree.
            Case Else
                SymbolName = sBClosure & sCollar
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.FNeckline
                    Case 12, 14, 34, 100
                        SymbolName = "StandCollarSeam"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                If udtStyle.BClosure = 2 Then
                    Select Case udtStyle.CollarStyle
                        Case 4, 5, 6, 8, 9, 23, 29, 37, 41
                            SymbolName = "StandCollarSeam"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FlatCollarSeam"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                End If
        End Select
        ' Hood collars 16, 17 and 39 also get the jewel neck base, whichever neckline branch ran
        ' above.
        Select Case udtStyle.CollarStyle
            Case 16, 17, 39
                SymbolName = "BJewel"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
        If udtStyle.CbBoxPleat Then
            ' Pleat length follows iLength: 3 gives long, 2 knee and 1 short. Other values place
            ' no length pleat, but the front neckline symbol below is still placed.
            Select Case iLength
                Case 3
                    SymbolName = "JewelBoxPleatLong"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "JewelBoxPleatKnee"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "JewelBoxPleatShort"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            ' Front neckline 28 takes the centre front pleat; every other value places an FOpen
            ' name built from the front neckline text.
            Select Case udtStyle.FNeckline
                Case 28
                    SymbolName = "CfPleatForJeweled"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    ' The front neckline text is used with spaces removed, like the RemoveSpaces
                    ' names elsewhere.
                    SymbolName = "FOpen" & RemoveSpaces(udtStyleText.FNeckline)
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Places the empire-level extension symbols. It refreshes only the neck and closure, not the
    ''' collar. The checks below are independent, so one style can meet several of them and place
    ''' the same sBClosure &amp; Empire name more than once.
    ''' </summary>
    Friend Sub GetEmpireExtensionBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the empire extension drawing
        '********************************************************************************************

        Call GetBackNeckAndClosure(sBClosure, sNeck)         'get back neck and back closure

        '*********************************************************************************************
        Select Case giGarmentType
            ' Only single or double breasted jumpsuits get a crotch part here. UClosure 6 and 4
            ' have their own extensions, and any other closure gets the plain pant crotch.
            Case Garment.SingleBreasted, Garment.DoubleBreasted
                If udtStyleText.UStyle = "Jumpsuit" Then
                    Select Case udtStyle.UClosure
                        Case 6  'sng bp jumpsuit extension
                            SymbolName = "SngJumpsuitExtension"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4  'zipper bp jumpsuit extension
                            SymbolName = "ZipperExtension"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            'Draw back crotch at side seam
                        Case Else
                            SymbolName = "PantCrotch"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select

        ' For outerwear, closure 0 adds the empire extension, and closures 0 and 2 add the crotch
        ' curve.
        If giGarmentType = Garment.Outerwear Then
            If udtStyle.BClosure = 0 Then
                SymbolName = sBClosure & "Empire"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
            If (udtStyle.BClosure = 0) Or (udtStyle.BClosure) = 2 Then     'place crotch curve transition
                SymbolName = "PantCrotch"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        Else
            ' For other garments the back style 2 test joins the dart and kick pleat tests;
            ' outerwear never reaches this check.
            If (udtStyle.CbBackStyle = 2) Or (udtStyle.BKickPleat) Or (udtStyle.BDarts = 100) Then 'switching darts or kick pleat
                SymbolName = sBClosure & "Empire"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If
        ' Any back closure from the list adds the extension at every length except ULength 3 with
        ' TrainStyle 100. For example, ULength 3 with TrainStyle 0 still places it, while
        ' TrainStyle 100 skips it.
        Select Case udtStyle.BClosure
            Case 1, 2, 3, 4, 100 'zipper, buttons, open
                Select Case udtStyle.ULength
                    Case 1, 2, 4    'short, knee or calf
                        SymbolName = sBClosure & "Empire"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3          '>calf for A-line, trumpet
                        If udtStyle.TrainStyle <> 100 Then   'not straight
                            SymbolName = sBClosure & "Empire"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case Else
                        SymbolName = sBClosure & "Empire"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select
        End Select
        ' Straight-type back necklines with an open back (BClosure 0) also add it for lengths 0, 1
        ' and 4.
        Select Case udtStyle.BNeckline
            Case 7, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 44, 45, 46    'Straight
                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        If udtStyle.BClosure = 0 Then
                            SymbolName = sBClosure & "Empire"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Places the length-based extension below the neckline; it is the last call of the halter,
    ''' bandeau, sundress and main routines. It refreshes length and closure, runs
    ''' GetEmpireExtensionBackDrawing, and then may replace sBClosure with a toddler value that
    ''' stays in the shared field.
    ''' </summary>
    Friend Sub GetNecklineExtensionBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the self necklines on drawings wit extension options.
        '********************************************************************************************
        Select Case udtStyleText.PeplumStyle
            ' A Split peplum places nothing here, and the empire step is skipped along with
            ' everything else.
            Case "Split" 'above waist
                Exit Sub 'done in Front drawing only
        End Select

        Call GetDrawingLength(iLength, sLength, sPantLeg, sBClosure, sBClosure)       'get  length
        'get back neck and back closure
        Call GetBackNeckAndClosure(sBClosure, sNeck)        'get back neck and back closure
        ' The empire step runs before the toddler override below, so its names still use the plain
        ' closure prefix.
        Call GetEmpireExtensionBackDrawing()

        '*********************************************************************************************
        Select Case giGarmentType
            ' Single and double breasted UClosure 6 and 4 swap the prefix. For example, a zipper
            ' jumpsuit on a non-outerwear garment builds ToddlerZipJumpsuit below.
            Case Garment.SingleBreasted, Garment.DoubleBreasted
                Select Case udtStyle.UClosure
                    Case 6  'sng bp jumpsuit extension
                        sBClosure = "ToddlerSng"
                    Case 4  'zipper bp jumpsuit extension
                        sBClosure = "ToddlerZip"
                End Select
        End Select

        If giGarmentType = Garment.Outerwear Then
            Select Case udtStyle.BClosure
                Case 1, 3 'zipper, open
                    SymbolName = sBClosure & "Jumpsuit"
                    ' Closure-based extensions are skipped when the prefix is Back or empty, so
                    ' open backs and collars that cleared sBClosure get none.
                    If (sBClosure <> "Back") And (sBClosure <> "") Then
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select
        Else
            ' The lower style picks the name: hip yokes use HipDepth, Chevron puts its word first
            ' and adds sLength, jumpsuits use Jumpsuit, and every other style uses the closure
            ' with sLength.
            Select Case udtStyleText.LStyle
                Case "Flared Hip Yoke", "Zig Zag Yoke"
                    SymbolName = sBClosure & "HipDepth"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "Chevron" & sBClosure & sLength
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Jumpsuit"
                            SymbolName = sBClosure & "Jumpsuit"
                            If (sBClosure <> "Back") And (sBClosure <> "") Then
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case Else
                            SymbolName = sBClosure & sLength
                            If (sBClosure <> "Back") And (sBClosure <> "") Then
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
            End Select
        End If
        ' Gapped closure 2 adds one gusset. The tests run in order: crew neck 17 or collar 29,
        ' then funnel 10, then built-up 11, then any collar code above 0, else the plain back
        ' gusset. Collar 29 takes the first branch on any neckline and gets the stand gusset.
        If udtStyle.BClosure = 2 Then     'length -- open extension
            If (udtStyle.BNeckline = 17) Or (udtStyle.CollarStyle = 29) Then
                Select Case udtStyle.CollarStyle
                    Case 29
                        SymbolName = "StandCollarGusset"
                    Case Else
                        SymbolName = "CrewBackGusset"
                End Select
            ElseIf udtStyle.BNeckline = 10 Then     'funnel neck
                SymbolName = "FunnelBackGusset"
            ElseIf udtStyle.BNeckline = 11 Then
                SymbolName = "BuiltUpBackGusset"
            ElseIf udtStyle.CollarStyle > 0 Then    'collar texts
                Select Case udtStyle.CollarStyle
                    Case 4, 5, 6, 8, 9, 23, 29, 37, 41
                        SymbolName = "StandCollarGusset"
                    Case Else
                        SymbolName = "FlatCollarGusset"
                End Select
            Else
                SymbolName = "BackGusset"
            End If
            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If
        ' Straight necklines 7 and 14 get the open length piece unless the closure is 1 or 3.
        Select Case udtStyle.BNeckline
            Case 7, 14
                If (udtStyle.BClosure <> 1) And (udtStyle.BClosure <> 3) Then
                    SymbolName = "Open" & sLength
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
        End Select
        ' This test is separate from the one above, so a straight neckline with a kick pleat, back
        ' style 2 or closure 2 also places the same Open name here.
        If (udtStyle.BKickPleat) Or (udtStyle.CbBackStyle = 2) Or (udtStyle.BClosure = 2) Then  'kick pleat left
            SymbolName = "Open" & sLength
            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If
    End Sub
    ''' <summary>
    ''' Places the raglan back neck. Codes 0 and 38 both mean no collar, and then the back neckline
    ''' decides; otherwise the collar code decides. Unlisted values fall back to the jewel neck or
    ''' the flat collar.
    ''' </summary>
    Friend Sub GetRaglanBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the raglan back drawing.
        '   The collar defaults go to classic if not crew, v or square
        '********************************************************************************************
        If (udtStyle.CollarStyle = 0) Or (udtStyle.CollarStyle = 38) Then   'no collar
            Select Case udtStyle.BNeckline
                Case 17
                    SymbolName = "RaglanCrewNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    ' V neck 3 uses the Sng name only for open closure 3; every other closure gets
                    ' the plain raglan V neck.
                    Select Case udtStyle.BClosure
                        Case 3  'open top
                            SymbolName = "SngRaglanVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    SymbolName = "RaglanScoopNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 6
                    SymbolName = "RaglanSquareNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 18
                    SymbolName = "RaglanBTunicNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanBJewelNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else                                                'collar
            Select Case udtStyle.CollarStyle
                Case 40 'henley
                    SymbolName = "RaglanHenleyBJewel"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 12
                    Select Case udtStyle.FNeckline
                        ' Ruffle collar 12 depends on the front neckline: front neckline 1 shares
                        ' the flounce ruffle name, and any other value gets the ruffle collar.
                        Case 1  'ruffle added to neckline shape
                            SymbolName = "RaglanBRuffle"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanRuffleCollar"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 29 'drawstring
                    SymbolName = "RaglanCrewNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 24, 50 'empire, turtleneck jewel
                    SymbolName = "RaglanJewelNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 22 'flounce raglan
                    SymbolName = "RaglanBRuffle"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3, 4, 5, 6, 8, 10, 16, 17, 31, 33, 37, 39, 41 'stand vee square tunic mandarin turtle built up descar boat high
                    SymbolName = "RaglanBackCollar"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1  'flat
                    Select Case udtStyle.CollarStyleLine
                        Case 3  'scallop
                            SymbolName = "RaglanBScalloped"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanBFlatCollar"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 19, 20 'sailor
                    SymbolName = "RaglanBSailor"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanBFlatCollar"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Places the halter back. Closure 3 picks the Sng names, closure 1 the Zip names, and all
    ''' others the Back names. Within each, front necklines 11, 12, 34 and 35 take the collar
    ''' variant, and 12, 34 and 35 also add the collar seam, so 11 gets the collar without a seam.
    ''' </summary>
    Friend Sub GetHalterNecklineBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the halter necklines.
        '********************************************************************************************
        Select Case udtStyle.BClosure
            Case 3  '0-Back, 1-Zipper, Buttons, 3-Open
                Select Case udtStyle.FNeckline
                    Case 11, 12, 34, 35
                        SymbolName = "SngHalterCollar"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SngHalterBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.FNeckline
                    Case 12, 34, 35
                        SymbolName = "HalterCollarSeam"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 1  '0-Back, 1-Zipper, Buttons, 3-Open
                Select Case udtStyle.FNeckline
                    Case 11, 12, 34, 35
                        SymbolName = "ZipHalterCollar"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ZipHalterBack"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.FNeckline
                    Case 12, 34, 35
                        SymbolName = "HalterCollarSeam"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyle.FNeckline
                    Case 11, 12, 34, 35 '11-Halter coll, 34-Bandeau
                        SymbolName = "BackHalterCollar"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BackHalter"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.FNeckline
                    Case 12, 34, 35 '12-ruffle, 34-flounce
                        SymbolName = "HalterCollarSeam"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' Outerwear adds the halter front opening. The length extension then runs for every
        ' halter.
        If giGarmentType = Garment.Outerwear Then
            SymbolName = "HalterFOpenBack"
            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If

        Call GetNecklineExtensionBackDrawing()

    End Sub
    ''' <summary>
    ''' Places back symbols for strapless and one-shoulder styles, chosen by the UStyle text;
    ''' unlisted styles place nothing. Only Bandeau goes on to the neckline extension.
    ''' </summary>
    Friend Sub GetBandeauBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the bandeau necklines.
        '********************************************************************************************

        Select Case udtStyleText.UStyle
            Case "Bandeau"  'boxed top option requested
                ' Bandeau closures other than 3 and 1 get no base symbol, only the trim, the
                ' outerwear opening and the extension.
                Select Case udtStyle.BClosure
                    Case 3  '0-Back, 1-Zipper, Buttons, 3-Open
                        SymbolName = "SngBandeau"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1  '0-Back, 1-Zipper, Buttons, 3-Open
                        SymbolName = "ZipBandeau"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.CollarStyle
                    Case 12
                        SymbolName = "BandeauRuffle"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        SymbolName = "BandeauFlounce"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Outerwear adds the bandeau front opening before the extension runs.
                If giGarmentType = Garment.Outerwear Then
                    SymbolName = "FOpenBandeau"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                Call GetNecklineExtensionBackDrawing()
            ' Ballerina repeats the logic of GetBallerinaBackDrawing, so a change to one should be
            ' made in the other. WaistFit 3 forces the unfitted pair whatever FDarts holds;
            ' otherwise FDarts 0 picks unfitted and any other value picks fitted.
            Case "Ballerina"  'boxed top option requested
                Select Case udtStyle.CollarStyle
                    Case 12 'ruffle:
                        Select Case udtStyle.WaistFit
                            Case 3 'eliminate back darts for unfitted
                                SymbolName = "CrissCrossCollarUnfittedL"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossRuffleBackUnfitted"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 0 'eliminate back darts
                                        SymbolName = "CrissCrossCollarUnfittedL"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossRuffleBackUnfitted"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "CrissCrossCollarFittedL"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossRuffleBackFitted"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 22 'flounce
                        Select Case udtStyle.WaistFit
                            Case 3 'eliminate back darts for unfitted
                                SymbolName = "CrissCrossCollarUnfittedL"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossFlounceBackUnfitted"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 0 'eliminate back darts
                                        SymbolName = "CrissCrossCollarUnfittedL"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossFlounceBackUnfitted"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "CrissCrossCollarFittedL"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossFlounceBackFitted"
                                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case Else
                        SymbolName = "CrissCrossArmL"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' One shoulder always uses the fitted pieces. SleeveStyle 16 or 20 drops the left
            ' collar or arm piece but keeps the ruffle or flounce back.
            Case "One Shoulder"
                Select Case udtStyle.CollarStyle
                    Case 12 'ruffle:
                        If (udtStyle.SleeveStyle <> 16) And (udtStyle.SleeveStyle <> 20) Then
                            SymbolName = "CrissCrossCollarFittedL"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        SymbolName = "CrissCrossRuffleBackFitted"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        If (udtStyle.SleeveStyle <> 16) And (udtStyle.SleeveStyle <> 20) Then
                            SymbolName = "CrissCrossCollarFittedL"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        SymbolName = "CrissCrossFlounceBackFitted"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        If (udtStyle.SleeveStyle <> 16) And (udtStyle.SleeveStyle <> 20) Then
                            SymbolName = "CrissCrossArmL"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            ' Shoulder Drape places trim only for ruffle 12 or flounce 22; other collars place
            ' nothing.
            Case "Shoulder Drape"
                Select Case udtStyle.CollarStyle
                    Case 12 'ruffle:
                        SymbolName = "ShoulderDrapeBackRuffle"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        SymbolName = "ShoulderDrapeBackFlounce"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Places the sundress back. The closure picks the Sng, Zip or Back family of names. With a
    ''' front yoke, YokeStyle 1, 2 or 3 picks the straight, curved or V shapes, and other yoke
    ''' styles place nothing. Gathers are added only when udtSetting.YokeGathers is above 0.
    ''' </summary>
    Friend Sub GetSundressBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the sundress and yokes, usually with gathers.
        '********************************************************************************************
        Select Case udtStyle.BClosure
            Case 3  '0-Back, 1-Zipper, Buttons, 3-Open
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "SundressSngStraightYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressStraightGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2
                            SymbolName = "SundressSngCurvedYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressCurvedGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        ' The V yoke places two symbols, the V neck and the chest yoke, before its
                        ' optional gathers.
                        Case 3
                            SymbolName = "SundressSngVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ChestYokeVee"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Else
                    SymbolName = "SundressSngStraight"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 1  '0-Back, 1-Zipper, Buttons, 3-Open
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "SundressZipStraightYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressStraightGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2
                            SymbolName = "SundressZipCurvedYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressCurvedGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 3
                            SymbolName = "SundressZipVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ChestYokeVee"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Else
                    SymbolName = "SundressZipStraight"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case Else 'open - no front placket or zipper
                If udtStyle.FYoke = True Then
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "SundressBackStraightYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressStraightGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2
                            SymbolName = "SundressBackCurvedYoke"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressCurvedGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 3
                            SymbolName = "SundressBackVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ChestYokeVee"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Else
                    ' Without a yoke, an open back on outerwear also gets the straight front
                    ' opening.
                    Select Case giGarmentType
                        Case Garment.Outerwear
                            SymbolName = "SundressBackStraight"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SundressFOpenStraight"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "SundressBackStraight"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select
        ' This runs for every closure and yoke case, so the length extension always follows the
        ' sundress symbols.
        Call GetNecklineExtensionBackDrawing()

    End Sub
    ''' <summary>
    ''' Builds sCollar and sOpenExt for the current style in passes, where each later pass can
    ''' overwrite an earlier one: gapped closure collar, collar code table, no-collar neckline
    ''' openings, style prefixes, and a front neckline override. It also writes the module field
    ''' sBClosure directly for henley and turtleneck collars.
    ''' </summary>
    Friend Sub GetBackCollarAndExtension(ByRef sCollar As String, ByRef sOpenExt As String)
        '**********************************************************************************************
        '   This routine builds the collar and extension from the collar and fullyset comboboxes.
        '**********************************************************************************************
        sCollar = ""
        ' Both outputs start empty, so a collar or neckline that no rule below matches leaves them
        ' empty.
        sOpenExt = ""

        ' These gapped closure values stand only when the collar table below does not reassign
        ' sCollar. That happens for flat collars 1 and 55 with a collar line other than 1 to 3;
        ' collar 29, for example, is overwritten to BRibbing.
        If udtStyle.BClosure = 2 Then   'gapped opening
            Select Case udtStyle.CollarStyle
                Case 29
                    sCollar = "BackRibbing"
                Case 0, 38
                    sCollar = ""
                Case Else
                    sCollar = "BShelleyNeck"
            End Select
        End If

        ' Collar codes 0 and 38 mean no collar and skip this table. Several entries set only
        ' sCollar, which leaves sOpenExt empty unless a later pass sets it.
        If udtStyle.CollarStyle <> 0 And udtStyle.CollarStyle <> 38 Then
            Select Case udtStyle.CollarStyle    'collar is flat or standing
                Case 1, 55 'flat
                    Select Case udtStyle.CollarStyleLine
                        Case 1, 2 'flat, thin, wide, ruffle, scoop, shawl, jewel
                            sCollar = "BFlat"
                            sOpenExt = "FOpenBFlat"
                        Case 3 'scallop, oval, duck, point, dog
                            sCollar = "BScalloped"
                            sOpenExt = "FOpenBScalloped"
                    End Select
                Case 2, 7, 13, 14, 15, 18, 21, 25, 26, 27, 32, 36, 42, 44, 45, 46, 47, 48 'flat, pointed,tailored,notch, peter pan, rounded,cuffed,turn up, flaps
                    sCollar = "BFlat"
                    sOpenExt = "FOpenBFlat"
                Case 3, 4, 5, 6, 10, 37, 41 'upright standing
                    sCollar = "BStand"
                    sOpenExt = "FOpenBStand"
                ' Henley picks its collar from the front neckline and clears both the back closure
                ' and the open extension.
                Case 40 'henley
                    Select Case udtStyle.FNeckline
                        Case 3 'v-neck
                            sCollar = "BackHenleyVee"
                        Case 2 'scoop
                            sCollar = "BackHenleyScoop"
                        Case Else
                            sCollar = "BackHenleyJewel"
                    End Select
                    sBClosure = ""
                    sOpenExt = ""
                Case 8, 11, 23, 29 'ribbing,knitted V,mock turtleneck, drawstring
                    sCollar = "BRibbing"
                    sOpenExt = "FOpenBRibbing"
                ' Turtleneck clears the back closure but leaves sOpenExt as it is, which is still
                ' empty at this point.
                Case 9  'turtleneck
                    sCollar = "BTurtleNeck"
                    sBClosure = ""
                Case 16 'fitted hood
                    sCollar = "BFittedHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 39 'fitted hood--sports
                    sCollar = "BSportHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 17 'Loose hood
                    sCollar = "BLooseHood"
                    sOpenExt = "FOpenBLooseHood"
                Case 19, 20 'sailor
                    sCollar = "BSailor"
                    sOpenExt = "FOpenBSailor"
                Case 50 'Turtleneck Jewel Collar
                    sCollar = "BScoop"
                Case 12 'ruffle:
                    Select Case udtStyleText.UStyle
                        Case "Criss Cross"
                            sCollar = "BJewel"
                            sOpenExt = "FOpenBJewel"
                        Case Else
                            sCollar = "BRuffle"
                            sOpenExt = "FOpenBRuffle"
                    End Select
                Case 22 'flounce:
                    Select Case udtStyleText.UStyle
                        Case "Criss Cross"
                            sCollar = "BJewel"
                            sOpenExt = "FOpenBJewel"
                        Case Else
                            sCollar = "BFlounce"
                            sOpenExt = "FOpenBFlounce"
                    End Select
                Case 24 'Scoop:
                    sCollar = "BScoop"
                    sOpenExt = "FOpenBScoop"
                Case 30  'Darted
                    sCollar = "BDarted"
                    sOpenExt = "FOpenBDarted"
                Case 43  'Pleated
                    sCollar = "BPleated"
                    sOpenExt = "FOpenBPleated"
                Case 35  'Gathered
                    sCollar = "BGathered"
                    sOpenExt = "FOpenBGathered"
                Case 34 'Boat
                    sCollar = "Boat"
                    sOpenExt = "FOpenBoat"
                Case 52 'Capelet
                    sCollar = "BCapelet"
                Case 53 'Bertha
                    sCollar = "BBertha"
                Case 56, 57, 58, 59, 60, 61 'Flap decorative collar (56,57,58,59) plus attached Dickie jacket (60,61)
                    sCollar = "BFlat"
                Case 54 'Side Drape
                    sCollar = "SideDrape"
                Case Else 'jewel and other not above
                    sCollar = "BJewel"
                    sOpenExt = "FOpenBJewel"
            End Select
        End If

        ' No-collar styles, and any style with BClosure 5 even when it has a collar, take the open
        ' extension from the back neckline; necklines 1, 7, 14 and 18 use the FOpenB form.
        ' Unlisted necklines keep the value from the collar table.
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Or udtStyle.BClosure = 5 Then   'no collar collar
            Select Case udtStyle.BNeckline
                Case 3
                    sOpenExt = "FOpenVNeck"
                Case 17
                    sOpenExt = "FOpenCrew"
                Case 2, 5, 6, 16
                    sOpenExt = "FOpen" & RemoveSpaces(udtStyleText.BNeckline)
                Case 1, 7, 14, 18
                    sOpenExt = "FOpenB" & RemoveSpaces(udtStyleText.BNeckline)
            End Select
        End If
        ' Style prefixes are added to the finished value; for example, a no-collar V neck 3 on a
        ' Sundress gives SundressFOpenVNeck. Camisole is prefixed only with back neckline 2, while
        ' Bib Top and Tie Top replace the value outright.
        Select Case udtStyleText.UStyle
            Case "Sundress", "Sari Blouse Sundress"
                sOpenExt = "Sundress" & sOpenExt
            Case "Camisole"
                Select Case udtStyle.BNeckline
                    Case 2
                        sOpenExt = "Sundress" & sOpenExt
                End Select
            Case "Off Shoulder", "Sari Blouse Off Shoulder"
                sOpenExt = "OffShoulder" & sOpenExt
            Case "Bib Top"  'boxed top option requested
                sOpenExt = "BibTopFOpenStraight"
            Case "Tie Top"  'boxed top option requested
                sOpenExt = "TieTopFOpenScoop"
        End Select
        ' Stand front necklines override everything set before, including style prefixes, with the
        ' stand collar and its opening. This list holds 35, which the stand seam checks in the
        ' drawing routines do not.
        Select Case udtStyle.FNeckline
            Case 12, 14, 34, 35, 100
                sCollar = "BStand"
                sOpenExt = "FOpenBStand"
        End Select
    End Sub
    ''' <summary>
    ''' Places the ballerina criss-cross back. Ruffle 12 and flounce 22 each place a left collar
    ''' piece plus a back trim piece, fitted or unfitted; any other collar places only the left arm
    ''' piece.
    ''' </summary>
    Friend Sub GetBallerinaBackDrawing()
        '********************************************************************************************
        '   This routine selects and places the ballerina back drawings.
        '********************************************************************************************
        Select Case udtStyle.CollarStyle
            Case 12 'ruffle:
                Select Case udtStyle.WaistFit
                    ' WaistFit 3 chooses unfitted before FDarts is checked; for other fits, FDarts
                    ' 0 also means unfitted.
                    Case 3 'eliminate back darts for unfitted
                        SymbolName = "CrissCrossCollarUnfittedL"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CrissCrossRuffleBackUnfitted"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 0 'eliminate back darts
                                SymbolName = "CrissCrossCollarUnfittedL"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossRuffleBackUnfitted"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CrissCrossCollarFittedL"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossRuffleBackFitted"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case 22 'flounce
                Select Case udtStyle.WaistFit
                    Case 3 'eliminate back darts for unfitted
                        SymbolName = "CrissCrossCollarUnfittedL"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CrissCrossFlounceBackUnfitted"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 0 'eliminate back darts
                                SymbolName = "CrissCrossCollarUnfittedL"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossFlounceBackUnfitted"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CrissCrossCollarFittedL"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossFlounceBackFitted"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case Else
                SymbolName = "CrissCrossArmL"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Sub
End Module
