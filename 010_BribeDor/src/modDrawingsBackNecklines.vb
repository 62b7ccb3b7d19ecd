''' <summary>
''' Chooses and places the named drawing symbols that make up the back view of a garment's neckline,
''' collar, closure and related openings, based on the numeric style codes in udtStyle and the text
''' values in udtStyleText. GetNecklineBackDrawing is the entry point. It reads the drawing length,
''' builds name fragments through GetBackNeckClosure, and then branches to the raglan, collar and
''' extension routines. The module-level strings and iLength are shared by these routines and are
''' rebuilt on each call, so the order of calls matters. Each symbol name is made by joining
''' fragments and is passed to PlaceBackDrawingSymbolBP.
''' </summary>
Module modDrawingsBackNecklines
    ''' <summary>
    ''' Holds the name of the symbol about to be placed; it is overwritten before each placement
    ''' call.
    ''' </summary>
    Private SymbolName As String
    Private dpP0 As Point2d
    Private sClosure As String
    Private sNeck As String
    Private sCollar As String
    Private sLength As String
    Private sPantLeg As String
    Private sOpenExt As String
    ''' <summary>
    ''' Drawing length code, passed to GetDrawingLength before it is read. The length switches here
    ''' treat 1 as short, 2 as knee and 3 as long; GetCollarBackDrawing reads it without refreshing
    ''' it.
    ''' </summary>
    Private iLength As Integer = 0

    Friend Sub GetNecklineBackDrawing()
        ' Length and closure fragments are refreshed first, because every branch below builds its
        ' symbol names from them.
        Call GetDrawingLength(iLength, sLength, sPantLeg)
        Call GetBackNeckClosure(sClosure, sNeck, sCollar, sOpenExt)
        ' The BibTop prefix is added only here. GetCollarBackDrawing and
        ' GetNecklineExtensionBackDrawing rebuild sClosure without it.
        If udtStyleText.UStyle = "Bib Top" Then
            sClosure = "BibTop" & sClosure
        End If
        ' Special condition, reverse shoulder seam drawing
        If udtStyle.SleeveStyle = 12 Then Call GetRaglanBackDrawing()
        ' Collar styles 0 and 23 are handled as plain necklines and draw closure and neck symbols.
        ' Every other collar style goes to GetCollarBackDrawing.
        Select Case udtStyle.CollarStyle
            Case Is = 0, 23
                Select Case udtStyle.BClosure
                    Case 0
                        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 23 Then
                            ' Closure and neck fragments are joined. For example, BClosure 0 with
                            ' BNeckline 3 gives "Back" & "VNeck" = "BackVNeck", while BNeckline 1
                            ' gives "" & "BJewel" = "BJewel".
                            SymbolName = sClosure & sNeck
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = sClosure & sCollar
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 4
                        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 23 Then
                            ' For closure 4, the overlap closure and the neckline are drawn as two
                            ' separate symbols rather than one joined name.
                            SymbolName = sClosure
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = sNeck
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "BOverlapCollar"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case Else
                        ' BClosure 1 with BNeckline 4 gives "ZipCurvedVee".
                        SymbolName = sClosure & sNeck
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' The box pleat symbol depends on the style text. Yoked places nothing, the
                ' cropped and box styles place a waist pleat, and other styles add a pleat only
                ' when FNeckline is 2.
                If udtStyle.CbBoxPleat = True Then
                    Select Case udtStyleText.UStyle
                        Case "Yoked"
                            SymbolName = String.Empty
                        Case "Crop Top", "Cropped", "Box"
                            SymbolName = "JewelBoxPleatWaist"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            Select Case udtStyle.FNeckline
                                Case 2
                                    SymbolName = "CfPleatForJeweled"
                                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If
            Case Else
                Call GetCollarBackDrawing()
        End Select
        ' Opened Section
        If giGarmentType = 5 Then
            Select Case udtStyle.BClosure
                Case 0, 2
                    SymbolName = sOpenExt
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            If udtStyle.CbBackStyle = 2 Or udtStyle.BKickPleat Or udtStyle.BDarts = 4 Or udtStyle.CbBoxPleat Or udtStyle.BClosure = 2 Then
                SymbolName = sOpenExt
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        ' The shoulder placket needs two symbols: one chosen by armhole type and one chosen by
        ' back neckline shape.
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
                Case 2, 3, 4
                    SymbolName = "SpVNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    SymbolName = "SpSquare"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "SpJewel"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        ' Garment types 2, 4 and 5 get neckline extension symbols. Other types get none.
        Select Case giGarmentType
            Case 2, 4
                Call GetNecklineExtensionBackDrawing()
            Case 5
                Call GetNecklineExtensionBackDrawing()
        End Select
    End Sub

    ''' <summary>
    ''' Draws the collar symbol, an added jewel neck for collar styles 12 and 27, and the centre
    ''' back box pleat symbols.
    ''' </summary>
    Private Sub GetCollarBackDrawing()
        ' The fragments are rebuilt here, so any prefix the caller added to sClosure is replaced.
        Call GetBackNeckClosure(sClosure, sNeck, sCollar, sOpenExt)
        ' Collars
        SymbolName = sClosure & sCollar
        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        Select Case udtStyle.CollarStyle
            Case 12, 27
                SymbolName = "BJewel"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
        'CB PLEATS
        If udtStyle.CbBoxPleat = True Then
            ' iLength comes from the caller's earlier GetDrawingLength call. A length outside 1 to
            ' 3 places no pleat length symbol.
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
            Select Case udtStyle.FNeckline
                Case 2
                    SymbolName = "CfPleatForJeweled"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    ' Spaces are removed from the front neckline text so that it forms a single
                    ' symbol name, for example "FOpen" plus the text with its spaces taken out.
                    SymbolName = "FOpen" & RemoveSpaces(udtStyleText.FNeckline)
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Resets all four fragments and then fills them from the closure, back neckline, front
    ''' neckline and collar codes. Later blocks can overwrite values set by earlier ones, so the
    ''' order of the blocks decides the final names.
    ''' </summary>
    Friend Sub GetBackNeckClosure(ByRef sClosure As String, ByRef sNeck As String, ByRef sCollar As String, ByRef sOpenExt As String)
        'OPEN EXTENSION
        'MATCH BACK CLOSURE
        'MATCH BACK NECK
        'IF BACK COLLAR
        sClosure = String.Empty
        sNeck = String.Empty
        sCollar = String.Empty
        sOpenExt = String.Empty

        ' FORCE BLOUSON NECKLINE IF DOLMAN SLEEVES
        If udtStyle.FNeckline = 7 Then udtStyle.BNeckline = 6

        ' Note that BNeckline may have just been forced to 6 when FNeckline is 7. That change
        ' stays in udtStyle after this call and affects every later check of BNeckline. Closures
        ' 1, 3 and 4 have fixed prefixes; otherwise only back necklines 2 to 6 get "Back".
        Select Case udtStyle.BClosure
            Case 3
                sClosure = "Sng"
            Case 1
                sClosure = "Zip"
            Case 4
                sClosure = "BOverlap"
            Case Else
                Select Case udtStyle.BNeckline
                    Case 2 To 6
                        sClosure = "Back"
                    Case Else
                        sClosure = String.Empty
                End Select
        End Select
        Select Case udtStyle.BNeckline
            Case 1, 100
                sNeck = "BJewel"
            Case 6
                sNeck = "Boat"
            Case 3
                sNeck = "VNeck"
            Case 4
                sNeck = "CurvedVee"
            Case Else
                ' Back neckline codes not listed here use the style text as it stands, including
                ' any spaces.
                sNeck = udtStyleText.BNeckline
        End Select
        ' Closure 2 with collar 11 sets "BackRibbing" here. The ribbing case below keeps it,
        ' because its condition is false for exactly that pair.
        If udtStyle.BClosure = 2 Then
            Select Case udtStyle.CollarStyle
                Case 11
                    sCollar = "BackRibbing"
                Case 0, 23
                    sCollar = String.Empty
            End Select
        End If
        ' This runs after the back neckline switch, so front neckline 13 overrides whatever sNeck
        ' was chosen above.
        Select Case udtStyle.FNeckline
            Case 13
                sNeck = "BShelleyNeck"
        End Select

        ' BACK COLLARS
        If udtStyle.CollarStyle <> 0 And udtStyle.CollarStyle <> 23 Then
            Select Case udtStyle.CollarStyle
                Case 20     'NO COLLAR, CLOSED NECK OPTION
                    sCollar = "BShelleyNeck"
                    sOpenExt = "FOpenBFlat"
                Case 1, 2, 7, 13, 16, 21, 26, 30, 31, 32, 33, 34, 35
                    'Edging With Neckline Extension
                    If udtStyle.BClosure = 2 Then
                        sCollar = "BackGussetCollar"
                    Else
                        sCollar = "BFlat"
                        sOpenExt = "FOpenBFlat"
                    End If
                Case 3, 4, 5, 6, 18, 25, 29
                    If udtStyle.BClosure = 2 Then
                        sCollar = "BackGussetCollar"
                    Else
                        sCollar = "BStand"
                        sOpenExt = "FOpenBStand"
                    End If
                Case 28
                    Select Case udtStyle.FNeckline
                        Case 5
                            sCollar = "BackHenleyVee"
                        Case 4
                            sCollar = "BackHenleyScoop"
                        Case Else
                            sCollar = "BackHenleyJewel"
                    End Select
                    ' The Henley collar clears the closure and open extension, so its collar
                    ' symbol name stands alone.
                    sClosure = String.Empty
                    sOpenExt = String.Empty
                Case 8, 10, 11, 24
                    ' Example: BClosure 2 with collar 11 keeps "BackRibbing", while collar 8
                    ' becomes "BRibbing". Both set "FOpenBRibbing", which the side extension block
                    ' below then replaces when BClosure is 2.
                    If udtStyle.BClosure <> 2 Or udtStyle.CollarStyle <> 11 Then sCollar = "BRibbing"
                    sOpenExt = "FOpenBRibbing"
                Case 17
                    sCollar = "BScoop"
                    sOpenExt = "OpenBScoopCollar"
                Case 9
                    sCollar = "BTurtleNeck"
                    sClosure = String.Empty
                Case 12
                    sCollar = "BFittedHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 27
                    sCollar = "BSportHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 14, 15
                    sCollar = "BSailor"
                    sOpenExt = "FOpenBSailor"
                Case 22
                    sCollar = "Boat"
                    sOpenExt = "FOpenBoat"
                Case Else
                    sCollar = "BJewel"
                    sOpenExt = "FOpenBJewel"
            End Select
        End If
        'Side Neckline Extensions
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 23 Or udtStyle.BClosure = 2 Then
            Select Case udtStyle.BNeckline
                Case 1
                    sOpenExt = "FOpenBJewel"
                Case 2
                    sOpenExt = "FOpenScoop"
                Case 3
                    sOpenExt = "FOpenVNeck"
                Case 4
                    sOpenExt = "FOpenCurvedVee"
                Case 6
                    sOpenExt = "FOpenBJewel"
                Case Else
                    sOpenExt = "FOpen" & udtStyleText.BNeckline
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Places the closure line matching the garment length, the closure gusset, and the opened back
    ''' line. The length and closure fragments are re-read first, so the result does not depend on
    ''' what earlier callers left in the fields.
    ''' </summary>
    Friend Sub GetNecklineExtensionBackDrawing()
        Call GetDrawingLength(iLength, sLength, sPantLeg)
        Call GetBackNeckClosure(sClosure, sNeck, sCollar, sOpenExt)
        Select Case iLength
            Case 3
                ' The closure fragment is joined with a length suffix, for example "Zip" & "Long"
                ' = "ZipLong". An empty closure fragment leaves only the suffix.
                SymbolName = sClosure & "Long"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 2
                SymbolName = sClosure & "Knee"
                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                ' For garment type 5 at other lengths, zip and single closures get a Jumpsuit
                ' line. The crotch symbol is placed for every closure.
                Select Case giGarmentType
                    Case 5
                        Select Case udtStyle.BClosure
                            Case 1, 3
                                SymbolName = sClosure & "Jumpsuit"
                                Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        SymbolName = "PantCrotch"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = sClosure & "Short"
                        Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
        'Bodice Closure Gusset for Closed Bodice Options
        Select Case udtStyle.BClosure
            ' The gusset is drawn only for closure 2, and only with collar 11 or collar 0 or 23.
            ' Any other collar with closure 2 places no gusset.
            Case 2
                If udtStyle.CollarStyle = 11 Then
                    SymbolName = "CrewBackGusset"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ElseIf udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 23 Then
                    SymbolName = "BackGusset"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
        End Select
        ' OPENED BACK POCKET LINE SYMBOLS
        If udtStyle.BKickPleat Or udtStyle.CbBackStyle = 2 Or udtStyle.BClosure = 2 Or udtStyle.BDarts = 4 Then
            ' SymbolName is set in every branch, so a single placement after the switch is enough.
            Select Case iLength
                Case 2  ' KNEE LENGTH
                    SymbolName = "OpenKnee"
                Case 3  ' MAXI LENGTH
                    SymbolName = "OpenLong"
                Case Else   ' SHORT, CAPRI, AND 3/4 LENGTH
                    SymbolName = "OpenShort"
            End Select
            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If
    End Sub

    ''' <summary>
    ''' Places one raglan neck symbol. The symbol is chosen by back neckline when collar style is 0
    ''' or 23, and by collar style otherwise.
    ''' </summary>
    Friend Sub GetRaglanBackDrawing()
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 23 Then
            Select Case udtStyle.BNeckline
                Case 3
                    ' Only the V-neck has a separate variant for closure 3.
                    Select Case udtStyle.BClosure
                        Case 3
                            SymbolName = "SngRaglanVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanVNeck"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 2
                    SymbolName = "RaglanScoopNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 5
                    SymbolName = "RaglanSquareNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanBJewelNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            ' Henley collars take their variant from the front neckline. Unlisted collar styles
            ' fall back to the flat collar symbol, the same as the listed flat collar codes.
            Select Case udtStyle.CollarStyle
                Case 28
                    Select Case udtStyle.FNeckline
                        Case 4
                            SymbolName = "RaglanBHenleyScoop"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5
                            SymbolName = "RaglanBHenleyVee"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanBHenleyJewel"
                            Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 17 ' BACK SCOOP COLLAR
                    SymbolName = "RaglanBScoopCollar"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 11
                    SymbolName = "RaglanCrewNeck"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3, 4, 5, 6, 8, 12, 25, 27, 29
                    SymbolName = "RaglanMandarin"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1, 2, 7, 26, 35
                    SymbolName = "RaglanBFlatCollar"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 14, 15
                    SymbolName = "RaglanBSailor"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanBFlatCollar"
                    Call PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
    End Sub

End Module
