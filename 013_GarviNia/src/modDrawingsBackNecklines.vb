''' <summary>
''' Chooses and places the named symbols that make up the back view of a garment drawing, using the
''' coded choices in udtStyle, the text choices in udtStyleText, giGarmentType and udtSetting. Each
''' symbol name is built by joining string fragments for closure, neck, collar, open extension and
''' length, and every name goes to PlaceBackDrawingSymbolBP at the same point, dpP0.
''' GetDrawingLength, GetBackNeckAndClosure and GetBackCollarAndExtension write those fragments into
''' module-level fields. GetNecklineBackDrawing is the main path: it fills the fragments, may add
''' raglan or collar layers, and ends with either the empire extension or the neckline extension.
''' The halter, bandeau and sundress routines are separate entry points that draw their own base
''' shape. Because the fragments are shared fields, what each routine builds depends on which
''' routine last wrote them.
''' </summary>
Module modDrawingsBackNecklines
    ''' <summary>
    ''' Shared name fragments. The Get helpers write them, and so do the style prefixes in
    ''' GetNecklineBackDrawing; every routine here reads them. A routine therefore sees whatever
    ''' value the last writer left behind.
    ''' </summary>
    Dim SymbolName, sClosure, sBClosure, sNeck, sCollar As String
    ''' <summary>
    ''' Length code filled in by GetDrawingLength. GetCollarBackDrawing reads it to pick the box
    ''' pleat length, so it has to be set before that routine runs.
    ''' </summary>
    Dim iLength As Integer
    ''' <summary>
    ''' sOpenExt holds the open-extension symbol name chosen by GetBackCollarAndExtension and can be
    ''' empty. sLength is appended to "Open", to a closure prefix or to "Chevron" to form
    ''' length-specific names.
    ''' </summary>
    Dim sOpenExt, sLength, sPantLeg As String
    ''' <summary>
    ''' The single placement point passed to every PlaceBackDrawingSymbolBP call. Nothing in this
    ''' module reassigns it, so every symbol is placed at the same point.
    ''' </summary>
    Dim dpP0 As Point2d = New Point2d

    ''' <summary>
    ''' Builds the whole back view in a fixed order: name fragments, style prefixes, raglan layer,
    ''' neckline and collar, open extension, shoulder placket, and finally the empire or neckline
    ''' extension. Later steps read the fragments as the earlier steps left them, so the order of
    ''' these blocks matters.
    ''' </summary>
    Friend Sub GetNecklineBackDrawing()

        ' These calls fill the shared fragments that every later name is built from.
        ' GetBackCollarAndExtension runs last, so when it clears sBClosure (it does so for collar
        ' styles 42 and 9) the style prefixes below start from an empty closure part.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        GetBackNeckAndClosure(sBClosure, sNeck)
        GetBackCollarAndExtension(sCollar, sOpenExt)

        ' Puts a style word in front of the closure fragment. For a Tie Top, the name placed later
        ' becomes "TieTop", then the closure text, then "Scoop", because sNeck is forced here as
        ' well. Styles not listed keep the fragment unchanged.
        Select Case udtStyleText.UStyle
            Case "Off Shoulder",
                 "Sari Blouse Off Shoulder"
                sBClosure = "OffShoulder" & sBClosure
            Case "Sundress", "Sari Blouse Sundress"
                sNeck = "Straight"
                sBClosure = "Sundress" & sBClosure
            Case "Strapped"
                sBClosure = "Strapped" & sBClosure
            Case "Bib Top"
                sBClosure = "BibTop" & sBClosure
                sNeck = "Straight"
            Case "Tie Top"
                sBClosure = "TieTop" & sBClosure
                sNeck = "Scoop"
        End Select

        ' The raglan layer is placed before the neckline symbols, so the symbols chosen below are
        ' added on top of it rather than replacing it.
        If udtStyle.SleeveStyle = 21 Then
            GetRaglanBackDrawing()
        End If

        ' In the listed back necklines, collar styles 0 and 38 are drawn here from the fragments
        ' and all other collars go to GetCollarBackDrawing. In the Case Else group only collar
        ' style 0 is drawn directly, so collar 38 reaches GetCollarBackDrawing there.
        Select Case udtStyle.BNeckline
            Case 1, 7, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36,
                 40, 44, 45, 46
                Select Case udtStyle.CollarStyle
                    Case 0, 38  'Collar
                        ' With BClosure 0 the name is the closure part followed by the neck part,
                        ' for example "TieTop" plus closure text plus "Scoop". A stand-collar seam
                        ' is added when the front neckline is 12, 14, 34 or 57.
                        If udtStyle.BClosure = 0 Then
                            If udtStyle.CollarStyle = 0 Or
                               udtStyle.CollarStyle = 38 Then
                                SymbolName = sBClosure & sNeck
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.FNeckline
                                    Case 12, 14, 34, 57
                                        SymbolName = "StandCollarSeam"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Else
                                SymbolName = sBClosure & sCollar
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        ElseIf udtStyle.BClosure = 4 Then
                            If udtStyle.CollarStyle = 0 Or
                               udtStyle.CollarStyle = 38 Then
                                ' With BClosure 4, the closure and the neck are placed as two
                                ' separate symbols instead of one joined name.
                                SymbolName = sBClosure
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = sNeck
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "BOverlapCollar"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End If
                        Else
                            ' Any other closure code places the joined closure-and-neck name with
                            ' no extra seam.
                            SymbolName = sBClosure & sNeck
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Box pleat extras. "Yoked" places nothing. The cropped and box styles get
                        ' the waist-length pleat. Every other style gets a pleat only when the
                        ' front neckline is 28.
                        If udtStyle.CbBoxPleat Then
                            Select Case udtStyleText.UStyle
                                Case "Yoked"
                                    SymbolName = ""
                                Case "Crop Top", "Cropped", "Box"
                                    SymbolName = "JewelBoxPleatWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case udtStyle.FNeckline
                                        Case 28
                                            SymbolName = "CfPleatForJeweled"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                    Case Else
                        GetCollarBackDrawing()
                End Select
            ' Back necklines outside the listed group use the same pattern, but they have no
            ' BClosure 4 split and no stand-collar seam.
            Case Else
                Select Case udtStyle.CollarStyle
                    Case 0  'Collar
                        If udtStyle.BClosure = 0 Then
                            If udtStyle.CollarStyle = 0 Then
                                SymbolName = sBClosure & sNeck
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = sBClosure & sCollar
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Else
                            SymbolName = sBClosure & sNeck
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        ' Same box pleat rules as in the listed-neckline branch above.
                        If udtStyle.CbBoxPleat Then
                            Select Case udtStyleText.UStyle
                                Case "Yoked"
                                    SymbolName = ""
                                Case "Crop Top", "Cropped", "Box"
                                    SymbolName = "JewelBoxPleatWaist"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case udtStyle.FNeckline
                                        Case 28
                                            SymbolName = "CfPleatForJeweled"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                    Case Else
                        GetCollarBackDrawing()
                End Select
        End Select

        ' Adds the open extension chosen by GetBackCollarAndExtension. For garment type 5 this
        ' depends only on the closure (0 or 2). For other types it depends on the back neckline,
        ' then on the closure. sOpenExt may already be empty for necklines that
        ' GetBackCollarAndExtension clears.
        If giGarmentType = 5 Then
            Select Case udtStyle.BClosure
                Case 0, 2
                    SymbolName = sOpenExt
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else
            Select Case udtStyle.BNeckline
                ' These necklines get the extension only with closure 20. Necklines 7, 14 and 40
                ' also get it with closure 0.
                Case 31, 39, 43
                    Select Case udtStyle.BClosure
                        Case 20
                            SymbolName = sOpenExt
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 7, 14, 40
                    Select Case udtStyle.BClosure
                        Case 0, 20
                            SymbolName = sOpenExt
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' No open extension is placed for this neckline group. The only addition is the
                ' sari back button, and it appears only for garment type 20, one of the listed
                ' sari, katori or Anarkali styles, and closure 3.
                Case 25, 26, 27, 28, 29, 30, 32, 35, 36, 37, 38, 44, 45, 46
                    Select Case giGarmentType
                        Case 20
                            Select Case udtStyleText.UStyle
                                Case "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Classic", "Anarkali",
                                     "Sari Blouse Halter", "Sari Blouse Off Shoulder", "Sari Blouse One Shoulder",
                                     "Sari Blouse Overlapped", "Sari Blouse Pinafore", "Sari Blouse Strapless", "Sari Blouse Sundress"
                                    If udtStyle.BClosure = 3 Then
                                        SymbolName = "SariBButton"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                    End Select
                Case Else
                    ' The remaining necklines get the open extension when any listed back feature
                    ' is present or the closure is 2 or 20. Otherwise they get it only for train
                    ' style 1 with closure 0.
                    If udtStyle.CbBackStyle = 2 Or udtStyle.BKickPleat _
                               Or udtStyle.BDarts = 4 Or udtStyle.CbBoxPleat _
                               Or udtStyle.BClosure = 2 Or udtStyle.BClosure = 20 Then
                        SymbolName = sOpenExt
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ElseIf udtStyle.TrainStyle = 1 And udtStyle.BClosure = 0 Then
                        SymbolName = sOpenExt
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select
        End If

        ' A shoulder placket always places exactly two symbols: one chosen by armhole type and one
        ' chosen by back neckline. Both Select blocks end in Case Else, so neither can be skipped.
        If udtStyle.ShoulderPlacket Then
            Select Case udtStyle.ArmholeType
                Case 4
                    SymbolName = "SpSleeveless"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2, 3, 5
                    SymbolName = "SpCasual"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "SpClassic"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            Select Case udtStyle.BNeckline
                Case 2, 3, 5
                    SymbolName = "SpVNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 6
                    SymbolName = "SpSquare"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "SpJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Finishes with one extension. For garment types 2, 4 and 7, the listed short styles use
        ' the empire extension. A Peplum uses it only with a "Waistband" peplum; any other peplum
        ' text uses the neckline extension. Garment types not listed in either case get no
        ' extension from this routine.
        Select Case giGarmentType
            Case 2, 4, 7
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Box", "Jeans", "Tie Front",
                     "Classic Vest", "Pinafore Vest", "Crop Top", "Capelet"
                        GetEmpireExtensionBackDrawing()
                    Case "Peplum"
                        If udtStyleText.PeplumStyle = "Waistband" Then
                            GetEmpireExtensionBackDrawing()
                        Else
                            GetNecklineExtensionBackDrawing()
                        End If
                    Case Else
                        GetNecklineExtensionBackDrawing()
                End Select
            Case 3, 5, 16, 19, 20
                GetNecklineExtensionBackDrawing()
        End Select

    End Sub

    ''' <summary>
    ''' Draws the collar case of the back neckline; it is reached only from GetNecklineBackDrawing
    ''' when a collar is chosen. It calls the fragment helpers again before building names, so the
    ''' names here use whatever those two calls leave in the shared fields. iLength is not
    ''' refreshed, so its value comes from the caller's GetDrawingLength call.
    ''' </summary>
    Private Sub GetCollarBackDrawing()

        GetBackNeckAndClosure(sBClosure, sNeck)
        GetBackCollarAndExtension(sCollar, sOpenExt)

        ' This neckline group places the closure-and-neck name and ignores the collar fragment.
        ' The "Strapped" style also gets a neck finish: BackTie for collar style 63,
        ' ClosedNeckCollar for any other collar.
        Select Case udtStyle.BNeckline
            Case 2, 3, 5, 6, 18, 28, 31, 33, 34, 37,
                               38, 39, 41, 42, 43
                SymbolName = sBClosure & sNeck
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyleText.UStyle
                    Case "Strapped"
                        Select Case udtStyle.CollarStyle
                            Case 63
                                SymbolName = "BackTie"
                            Case Else
                                SymbolName = "ClosedNeckCollar"
                        End Select
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The open-neck group places closure plus neck, then one collar symbol built from the
            ' collar style. Collar styles 16, 17, 41 and 8, 22, 29, 30, 35, 39 take the collar
            ' text with its spaces removed, so a text "Two Words" gives "OpenNeckTwoWords". The
            ' other listed collars take fixed names.
            Case 7, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36,
                 40, 45, 46
                SymbolName = sBClosure & sNeck
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.CollarStyle
                    Case 16, 17, 41
                        SymbolName = "BackB" & Replace(udtStyleText.CollarStyle, " ", "")
                    Case 1, 2, 3, 13, 14, 15
                        SymbolName = "OpenNeckFlat"
                    Case 8, 22, 29, 30, 35, 39
                        SymbolName = "OpenNeck" & Replace(udtStyleText.CollarStyle, " ", "")
                    Case Else
                        SymbolName = "OpenNeckCollar"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Every other neckline uses the collar fragment instead of the neck fragment. It adds
            ' a stand-collar seam for the listed front necklines, and a second seam for closure 2.
            ' Both seams can be placed together.
            Case Else
                SymbolName = sBClosure & sCollar
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.FNeckline
                    Case 12, 14, 34, 57
                        SymbolName = "StandCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' With closure 2, the seam type follows the collar. The listed collar styles get
                ' StandCollarSeam and all others get FlatCollarSeam.
                If udtStyle.BClosure = 2 Then
                    Select Case udtStyle.CollarStyle
                        Case 4, 5, 6, 8, 9, 29, 37, 43, 50    'Rolled, sta
                            SymbolName = "StandCollarSeam"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FlatCollarSeam"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select

        ' Hood collars get BJewel on top of whatever the neckline group placed, whichever group
        ' ran.
        Select Case udtStyle.CollarStyle
            Case 16, 17, 41 'Hoods
                SymbolName = "BJewel"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' The box pleat length follows iLength. Values 1, 2 and 3 pick the short, knee and long
        ' pleats; any other value places no pleat. A front-opening symbol is still added:
        ' CfPleatForJeweled for front neckline 28, otherwise "FOpen" plus the front neckline text
        ' with its spaces removed.
        If udtStyle.CbBoxPleat Then
            Select Case iLength
                Case 3
                    SymbolName = "JewelBoxPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "JewelBoxPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "JewelBoxPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            Select Case udtStyle.FNeckline
                Case 28
                    SymbolName = "CfPleatForJeweled"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "FOpen" & Replace(udtStyleText.FNeckline, " ", "")
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Places the empire-line back extension. GetNecklineBackDrawing calls it for short styles, and
    ''' GetNecklineExtensionBackDrawing calls it as the first step of every neckline extension.
    ''' </summary>
    Friend Sub GetEmpireExtensionBackDrawing()

        ' Back neckline 18 gets no empire extension at lengths 0, 1 and 4. The routine exits
        ' before the fragments are touched.
        If udtStyle.BNeckline = 18 Then
            If udtStyle.ULength = 0 Or udtStyle.ULength = 1 Or udtStyle.ULength = 4 Then
                Exit Sub
            End If
        End If

        ' Fetches the closure and neck fragments again, so names here use what this call leaves in
        ' sBClosure.
        GetBackNeckAndClosure(sBClosure, sNeck)

        ' Garment type 5 places the closure empire name only with closure 0. It adds the pant
        ' crotch with closure 0 or 2.
        If giGarmentType = 5 Then
            If udtStyle.BClosure = 0 Then
                SymbolName = sBClosure & "Empire"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
            If udtStyle.BClosure = 0 Or udtStyle.BClosure = 2 Then
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        Else
            ' Other garment types place the empire name only when one of these back features is
            ' present.
            If udtStyle.CbBackStyle = 2 Or udtStyle.BKickPleat _
               Or udtStyle.BDarts = 4 Then
                SymbolName = sBClosure & "Empire"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        ' For closures 1, 2, 3, 4 and 20 the empire name is placed at every length except one
        ' case: length 3 with train style 2. For example, ULength 3 with TrainStyle 1 places it,
        ' while ULength 3 with TrainStyle 2 does not.
        Select Case udtStyle.BClosure
            Case 1, 2, 3, 4, 20
                Select Case udtStyle.ULength
                    Case 1, 2, 4
                        SymbolName = sBClosure & "Empire"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        If udtStyle.TrainStyle <> 2 Then
                            SymbolName = sBClosure & "Empire"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case Else
                        SymbolName = sBClosure & "Empire"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The listed open back necklines also place the empire name at lengths 0, 1 and 4, but
        ' only when the closure is 0.
        Select Case udtStyle.BNeckline
            Case 7, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36,
                 40, 44, 45, 46
                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        If udtStyle.BClosure = 0 Then
                            SymbolName = sBClosure & "Empire"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Places the back extension below the neckline: the empire part, the length or jumpsuit
    ''' opening, the gusset, the train seam and the open-back length symbols. The halter, sundress
    ''' and bandeau routines call it after drawing their base, and so does GetNecklineBackDrawing.
    ''' </summary>
    Friend Sub GetNecklineExtensionBackDrawing()

        ' The sari, katori and asymmetrical kaftan styles, and split peplums, get no extension at
        ' all. The routine returns before any fragment is refreshed.
        Select Case udtStyleText.UStyle
            Case "Sari Blouse Classic",
                 "Sari Blouse Halter",
                 "Sari Blouse Off Shoulder",
                 "Sari Blouse One Shoulder",
                 "Sari Blouse Overlapped",
                 "Sari Blouse Pinafore",
                 "Sari Blouse Sundress",
                 "Sari Blouse Strapless",
                 "Sari Blouse Asymmetrica",
                 "Katori Blouse Single",
                 "Katori Blouse Double",
                 "Katori Blouse Center",
                 "Kaftan Asymmetrical"
                Exit Sub
        End Select
        Select Case udtStyleText.PeplumStyle
            Case "Split"
                Exit Sub
        End Select

        ' Refreshes the length and closure fragments before the empire step and the names below,
        ' which read sLength and sBClosure.
        GetDrawingLength(iLength, sLength, sPantLeg, sBClosure, sBClosure)
        GetBackNeckAndClosure(sBClosure, sNeck)
        'Changes to Neck Drawing
        GetEmpireExtensionBackDrawing()

        ' Train style 2 places only OpenShort, and only at length 4. Every other train style
        ' places a garment-specific length or jumpsuit opening built from the closure fragment.
        Select Case udtStyle.TrainStyle
            Case 2
                If udtStyle.ULength = 4 Then
                    SymbolName = "OpenShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case Else
                Select Case giGarmentType
                    Case 5
                        Select Case udtStyle.BClosure
                            Case 1, 3
                                SymbolName = sBClosure & "Jumpsuit"
                                ' The jumpsuit opening is placed only for closures 1 and 3, and
                                ' only when the closure fragment is neither "Back" nor empty.
                                If sBClosure <> "Back" And sBClosure <> "" Then PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        ' Hip-yoke lower styles use the hip-depth name, and Chevron gets its own
                        ' prefix. All other lower styles use closure plus length, under the same
                        ' "Back"-or-empty guard as the jumpsuit case.
                        Select Case udtStyleText.LStyle
                            Case "Flared Hip Yoke", "Zig Zag Yoke"
                                SymbolName = sBClosure & "HipDepth"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case "Chevron"
                                SymbolName = "Chevron" & sBClosure & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = sBClosure & sLength
                                If sBClosure <> "Back" And sBClosure <> "" Then PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

        ' The back gusset for closure 2 is chosen in this order. Collar 29 or back neckline 17
        ' comes first: for example, neckline 17 with collar 0 gives CrewBackGusset, and collar 29
        ' gives StandCollarGusset whatever the neckline. Necklines 10 and 11 come next. After
        ' that, any other collar uses the stand or flat list, and collar 0 gives BackGusset.
        Select Case udtStyle.BClosure
            Case 2

                If udtStyle.BNeckline = 17 Or udtStyle.CollarStyle = 29 Then
                    Select Case udtStyle.CollarStyle
                        Case 29
                            SymbolName = "StandCollarGusset"
                        Case Else
                            SymbolName = "CrewBackGusset"
                    End Select
                ElseIf udtStyle.BNeckline = 10 Then
                    SymbolName = "FunnelBackGusset"
                ElseIf udtStyle.BNeckline = 11 Then
                    SymbolName = "BuiltUpBackGusset"
                Else
                    If udtStyle.CollarStyle > 0 Then
                        Select Case udtStyle.CollarStyle
                            Case 4, 5, 6, 8, 9, 29, 37, 43, 50  'Rolled, sta
                                SymbolName = "StandCollarGusset"
                            Case Else
                                SymbolName = "FlatCollarGusset"
                        End Select
                    Else
                        SymbolName = "BackGusset"
                    End If
                End If
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Train style 1 adds the empire name and the open-knee symbol unless the closure is 1. It
        ' then adds a centre-back train seam.
        Select Case udtStyle.TrainStyle
            Case 1
                If udtStyle.BClosure <> 1 Then
                    SymbolName = sBClosure & "Empire"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "OpenKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' The seam shape follows the train hemline (1, 2 or 3). Length 4 swaps in the
                ' "Drop" variant. Any other hemline value places no seam.
                Select Case udtStyle.TrainHemline
                    Case 1
                        Select Case udtStyle.ULength
                            Case 4
                                SymbolName = "CbSeamDropStraightTrain"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CbSeamStraightTrain"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case udtStyle.ULength
                            Case 4
                                SymbolName = "CbSeamDropOvalTrain"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CbSeamOvalTrain"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case udtStyle.ULength
                            Case 4
                                SymbolName = "CbSeamDropPointedTrain"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CbSeamPointedTrain"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

        ' Open back necklines get "Open" plus the length fragment, except with closures 1 and 3.
        Select Case udtStyle.BNeckline
            Case 7, 14, 18, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36,
                 40, 44, 45, 46
                If udtStyle.BClosure <> 1 And udtStyle.BClosure <> 3 Then
                    SymbolName = "Open" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
        End Select
        ' Kick pleats, centre-back style 2, closure 2 and back dart code 4 also need the
        ' open-length symbol. Under train style 2 this becomes OpenShort, and only at length 4.
        If udtStyle.BKickPleat Or udtStyle.CbBackStyle = 2 Or
               udtStyle.BClosure = 2 Or udtStyle.BDarts = 4 Then
            Select Case udtStyle.TrainStyle
                Case 2
                    If udtStyle.ULength = 4 Then
                        SymbolName = "OpenShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case Else
                    SymbolName = "Open" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Places the raglan neck symbol. For collar styles 0 and 38 it chooses by back neckline, and
    ''' any unlisted neckline gets RaglanBJewelNeck. Every other collar style chooses by collar.
    ''' Each branch places exactly one symbol.
    ''' </summary>
    Friend Sub GetRaglanBackDrawing()

        If udtStyle.CollarStyle = 0 Or
           udtStyle.CollarStyle = 38 Then   'collar
            Select Case udtStyle.BNeckline
                Case 17
                    SymbolName = "RaglanCrewNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    ' Closure 3 switches to the "Sng" V-neck variant; every other closure uses the
                    ' plain raglan V-neck.
                    Select Case udtStyle.BClosure
                        Case 3
                            SymbolName = "SngRaglanVNeck"
                        Case Else
                            SymbolName = "RaglanVNeck"
                    End Select
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "RaglanScoopNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 6
                    SymbolName = "RaglanSquareNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 41
                    SymbolName = "RaglanBellNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 43
                    SymbolName = "RaglanDoublePointedNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 44
                    SymbolName = "RaglanBKnottedNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 28
                    SymbolName = "RaglanBLacedNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 39
                    SymbolName = "RaglanPetalNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 18
                    SymbolName = "RaglanPlungeNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 31
                    SymbolName = "RaglanPointedNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 33
                    SymbolName = "RaglanScallopedNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 42
                    SymbolName = "RaglanStarNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 34
                    SymbolName = "RaglanSweetheartNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 47
                    SymbolName = "RaglanBTunicNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 37
                    SymbolName = "RaglanBWideDiamondNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 38
                    SymbolName = "RaglanBWideVeeNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanBJewelNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        Else    'flat collars
            Select Case udtStyle.CollarStyle
                Case 42 'henley
                    SymbolName = "RaglanHenleyBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 12 'ruffle
                    ' A ruffle collar with front neckline 1 uses RaglanBRuffle, the same symbol
                    ' the flounce collar uses. Any other front neckline uses RaglanRuffleCollar.
                    Select Case udtStyle.FNeckline
                        Case 1
                            SymbolName = "RaglanBRuffle"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanRuffleCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 29 'sweater collar
                    ' The sweater collar reuses the crew-neck raglan symbol, the same one back
                    ' neckline 17 uses.
                    SymbolName = "RaglanCrewNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 24, 40 'jewel or scoop neck
                    SymbolName = "RaglanJewelNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 22 'flounce
                    SymbolName = "RaglanBRuffle"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 4, 5, 6, 8, 10, 16, 17, 23, 31, 33, 37, 41, 43
                    SymbolName = "RaglanBackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    ' Collar style 1 uses the scalloped raglan symbol when the collar line is 3,
                    ' and the flat one otherwise.
                    Select Case udtStyle.CollarStyleLine
                        Case 3
                            SymbolName = "RaglanBScalloped"
                        Case Else
                            SymbolName = "RaglanBFlatCollar"
                    End Select
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 19, 20
                    SymbolName = "RaglanBSailor"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanBFlatCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Draws a halter back. The closure picks the "Sng", "Zip" or "Back" family. The front neckline
    ''' picks the collar or plain variant, and a collar seam is added where it applies. The routine
    ''' always ends with the neckline extension.
    ''' </summary>
    Friend Sub GetHalterNecklineBackDrawing()

        Select Case udtStyle.BClosure
            Case 3
                Select Case udtStyle.FNeckline
                    Case 11, 12, 34, 35
                        SymbolName = "SngHalterCollar"
                    Case Else
                        SymbolName = "SngHalterBack"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Front neckline 11 gets the collar variant but no collar seam; 12, 34 and 35 get
                ' both. The same rule repeats in each closure branch.
                Select Case udtStyle.FNeckline
                    Case 12, 34, 35
                        SymbolName = "HalterCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 1
                Select Case udtStyle.FNeckline
                    Case 11, 12, 34, 35
                        SymbolName = "ZipHalterCollar"
                    Case Else
                        SymbolName = "ZipHalterBack"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.FNeckline
                    Case 12, 34, 35
                        SymbolName = "HalterCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyle.FNeckline
                    Case 11, 12, 34, 35
                        SymbolName = "BackHalterCollar"
                    Case Else
                        SymbolName = "BackHalter"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.FNeckline
                    Case 12, 34, 35
                        SymbolName = "HalterCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select
        ' Garment type 5 also places the halter front-opening back symbol.
        If giGarmentType = 5 Then
            SymbolName = "HalterFOpenBack"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If
        GetNecklineExtensionBackDrawing()

    End Sub

    ''' <summary>
    ''' Draws the back of the bandeau-family styles, chosen by the upper style text. Only "Bandeau"
    ''' goes on to the neckline extension. Upper styles not listed here place nothing.
    ''' </summary>
    Friend Sub GetBandeauBackDrawing()

        Select Case udtStyleText.UStyle
            Case "Bandeau"
                ' Only closures 3 and 1 place a bandeau base shape. Any other closure goes
                ' straight to the ruffle or flounce trim.
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "SngBandeau"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "ZipBandeau"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.CollarStyle
                    Case 12
                        SymbolName = "BandeauRuffle"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        SymbolName = "BandeauFlounce"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Garment type 5 adds the bandeau front-opening symbol before the extension.
                If giGarmentType = 5 Then
                    SymbolName = "FOpenBandeau"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                GetNecklineExtensionBackDrawing()
            ' Ballerina with a ruffle or flounce places a criss-cross collar and a matching back
            ' piece. WaistFit 2 always uses the unfitted pair. Otherwise FDarts decides: for
            ' example, WaistFit 1 with FDarts 2 and collar 12 gives CrissCrossCollarFittedL and
            ' CrissCrossRuffleBackFitted. Any other collar places only CrissCrossArmL.
            Case "Ballerina"
                Select Case udtStyle.CollarStyle
                    Case 12
                        Select Case udtStyle.WaistFit
                            Case 2
                                SymbolName = "CrissCrossCollarUnfittedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossRuffleBackUnfitted"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 0
                                        SymbolName = "CrissCrossCollarUnfittedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossRuffleBackUnfitted"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "CrissCrossCollarFittedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossRuffleBackFitted"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case 22
                        Select Case udtStyle.WaistFit
                            Case 2
                                SymbolName = "CrissCrossCollarUnfittedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CrissCrossFlounceBackUnfitted"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 0
                                        SymbolName = "CrissCrossCollarUnfittedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossFlounceBackUnfitted"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "CrissCrossCollarFittedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "CrissCrossFlounceBackFitted"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    Case Else
                        SymbolName = "CrissCrossArmL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' One Shoulder always uses the fitted back pieces. Sleeve styles 27 and 49 suppress
            ' the left collar or arm symbol, but the ruffle or flounce back is still placed.
            Case "One Shoulder"
                Select Case udtStyle.CollarStyle
                    Case 12
                        If udtStyle.SleeveStyle <> 27 And
                           udtStyle.SleeveStyle <> 49 Then
                            SymbolName = "CrissCrossCollarFittedL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        SymbolName = "CrissCrossRuffleBackFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        If udtStyle.SleeveStyle <> 27 And
                           udtStyle.SleeveStyle <> 49 Then
                            SymbolName = "CrissCrossCollarFittedL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        SymbolName = "CrissCrossFlounceBackFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        If udtStyle.SleeveStyle <> 27 And
                           udtStyle.SleeveStyle <> 49 Then
                            SymbolName = "CrissCrossArmL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            ' Shoulder Drape places a back symbol only for ruffle (12) or flounce (22) collars.
            Case "Shoulder Drape"
                Select Case udtStyle.CollarStyle
                    Case 12
                        SymbolName = "ShoulderDrapeBackRuffle"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        SymbolName = "ShoulderDrapeBackFlounce"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Draws a sundress back. The closure picks the "Sng", "Zip" or "Back" family. A front yoke
    ''' picks straight, curved or V-neck shapes, and gathers are added when the setting asks for
    ''' them. The routine always ends with the neckline extension.
    ''' </summary>
    Friend Sub GetSundressBackDrawing()

        Select Case udtStyle.BClosure
            Case 3
                If udtStyle.FYoke Then
                    ' Only yoke styles 1, 2 and 3 are drawn. Any other yoke style with FYoke set
                    ' places no base shape.
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "SundressSngStraightYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Gathers are added only when YokeGathers is positive. Zero or a
                            ' negative value leaves the yoke plain.
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressStraightGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2
                            SymbolName = "SundressSngCurvedYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressCurvedGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 3
                            SymbolName = "SundressSngVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ChestYokeVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Else
                    SymbolName = "SundressSngStraight"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 1
                If udtStyle.FYoke Then
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "SundressZipStraightYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressStraightGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2
                            SymbolName = "SundressZipCurvedYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressCurvedGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 3
                            SymbolName = "SundressZipVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ChestYokeVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Else
                    SymbolName = "SundressZipStraight"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case Else
                If udtStyle.FYoke Then
                    Select Case udtStyle.YokeStyle
                        Case 1
                            SymbolName = "SundressBackStraightYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressStraightGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 2
                            SymbolName = "SundressBackCurvedYoke"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "SundressCurvedGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case 3
                            SymbolName = "SundressBackVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ChestYokeVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Else
                    ' Without a yoke, garment type 5 also gets the straight front-opening symbol
                    ' next to the straight back.
                    Select Case giGarmentType
                        Case 5
                            SymbolName = "SundressBackStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SundressFOpenStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "SundressBackStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select

        GetNecklineExtensionBackDrawing()

    End Sub

    ''' <summary>
    ''' Computes the collar fragment and the open-extension name through its ByRef parameters. These
    ''' parameters shadow the module fields of the same names, but callers pass those fields, so the
    ''' fields are what change. The routine also writes the module field sBClosure directly for some
    ''' collars. Each later block can overwrite an earlier one, so the last matching block wins.
    ''' </summary>
    Friend Sub GetBackCollarAndExtension(ByRef sCollar As String,
                                         ByRef sOpenExt As String)

        ' Starts from empty so that no value from an earlier call carries over when no block below
        ' matches.
        sCollar = ""
        sOpenExt = ""

        ' Closures 2 and 20 get a default collar fragment. The next block overwrites sCollar for
        ' most collar styles, so these values survive only where that block leaves sCollar
        ' untouched.
        If udtStyle.BClosure = 2 Or udtStyle.BClosure = 20 Then
            Select Case udtStyle.CollarStyle
                Case 29
                    sCollar = "BackRibbing"
                Case 0, 38
                    sCollar = ""
                Case Else
                    sCollar = "BShelleyNeck"
            End Select
        End If

        ' Maps each collar style other than 0 and 38 to a collar fragment and, for most styles, a
        ' matching front-opening name. Styles 40 and 52 to 54 and 56 to 61 set no opening name, so
        ' sOpenExt stays at whatever it held.
        If udtStyle.CollarStyle <> 0 And
           udtStyle.CollarStyle <> 38 Then
            Select Case udtStyle.CollarStyle
                Case 1, 55
                    Select Case udtStyle.CollarStyleLine 'flat, scalloped
                        Case 1, 2
                            sCollar = "BFlat"
                            sOpenExt = "FOpenBFlat"
                        Case 3
                            sCollar = "BScalloped"
                            sOpenExt = "FOpenBScalloped"
                    End Select
                Case 2, 3, 7, 13, 14, 15, 18, 21, 25,
                     26, 27, 32, 36, 44, 45, 46, 47, 48  'Flat, One Shoulder, Romper, Rickrack, Shawl, Shoulder frill, Shoulder Drape, Shrug, classic, off shoulder
                    sCollar = "BFlat"
                    sOpenExt = "FOpenBFlat"

                Case 4, 5, 6, 10, 23, 37, 43  'Rolled, standing, v-neck collar
                    sCollar = "BStand"
                    sOpenExt = "FOpenBStand"
                Case 42 'Henley
                    Select Case udtStyle.FNeckline
                        Case 3
                            sCollar = "BackHenleyVee"
                        Case 2
                            sCollar = "BackHenleyScoop"
                        Case Else
                            sCollar = "BackHenleyJewel"
                    End Select
                    ' The Henley clears the shared closure fragment. Names built later as closure
                    ' plus collar then contain only the Henley part.
                    sBClosure = ""
                    sOpenExt = ""

                Case 8, 11, 29, 50 'rib, zipper, ribbing, turtle
                    sCollar = "BRibbing"
                    sOpenExt = "FOpenBRibbing"
                Case 9  'Turtleneck
                    sCollar = "BTurtleNeck"
                    ' The turtleneck also clears the closure fragment but leaves the opening name
                    ' empty.
                    sBClosure = ""
                Case 16  'fitted hood
                    sCollar = "BFittedHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 41  'sport hood
                    sCollar = "BSportHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 17  'loose hood
                    sCollar = "BLooseHood"
                    sOpenExt = "FOpenBLooseHood"
                Case 19, 20 'sailor, sailor square
                    sCollar = "BSailor"
                    sOpenExt = "FOpenBSailor"

                Case 40
                    sCollar = "BScoop"

                Case 12 'ruffle
                    Select Case udtStyleText.UStyle
                        Case "Criss Cross"
                            sCollar = "BJewel"
                            sOpenExt = "FOpenBJewel"
                        Case Else
                            sCollar = "BRuffle"
                            sOpenExt = "FOpenBRuffle"
                    End Select
                Case 22 'flounce
                    Select Case udtStyleText.UStyle
                        Case "Criss Cross"
                            sCollar = "BJewel"
                            sOpenExt = "FOpenBJewel"
                        Case Else
                            sCollar = "BFlounce"
                            sOpenExt = "FOpenBFlounce"
                    End Select
                Case 24 'open neck jewel
                    sCollar = "BScoop"
                    sOpenExt = "FOpenBScoop"
                Case 30 'open neck darted
                    sCollar = "BDarted"
                    sOpenExt = "FOpenBDarted"
                Case 39 'open neck pleated
                    sCollar = "BPleated"
                    sOpenExt = "FOpenBPleated"
                Case 35 'open neck gathered
                    sCollar = "BGathered"
                    sOpenExt = "FOpenBGathered"
                Case 34 'boat
                    sCollar = "Boat"
                    sOpenExt = "FOpenBoat"
                Case 52 'capelet
                    sCollar = "BCapelet"
                Case 53 'bertha collar
                    sCollar = "BBertha"
                Case 56, 57, 58, 59, 60, 61
                    sCollar = "BFlat"
                Case 54
                    sCollar = "SideDrape"
                Case Else
                    sCollar = "BJewel"
                    sOpenExt = "FOpenBJewel"
            End Select
        End If

        ' With no collar, or with closures 20 or 5 whatever the collar, the back neckline decides
        ' the opening name. This can replace a name set by the collar block. Necklines not listed
        ' leave the earlier value.
        If udtStyle.CollarStyle = 0 Or
            udtStyle.CollarStyle = 38 Or
            udtStyle.BClosure = 20 Or udtStyle.BClosure = 5 Then
            Select Case udtStyle.BNeckline
                Case 3
                    sOpenExt = "FOpenVNeck"
                Case 17
                    sOpenExt = "FOpenCrew"
                Case 33
                    sOpenExt = "FOpenScallopedNeck"
                Case 2, 5, 6, 16, 31, 34, 39, 41, 42, 43
                    ' The neckline text loses its spaces before it is appended, so a text "Two
                    ' Words" gives "FOpenTwoWords".
                    sOpenExt = "FOpen" & Replace(udtStyleText.BNeckline, " ", "")
                Case 1, 7, 14, 28, 36, 37, 38, 40, 47
                    sOpenExt = "FOpenB" & Replace(udtStyleText.BNeckline, " ", "")
                Case 22, 23, 24
                    Select Case udtStyle.BClosure
                        Case 1
                            sOpenExt = "ZipShort"
                        Case Else
                            sOpenExt = "OpenShort"
                    End Select
            End Select
        End If

        ' These necklines never get an open extension, whatever was chosen above.
        Select Case udtStyle.BNeckline
            Case 18, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35,
                 44, 45, 46
                sOpenExt = ""
        End Select

        ' Style prefixes run after the neckline rules. For example, a Sundress with collar 4 and
        ' front neckline 1 ends as "SundressFOpenBStand". When the opening name is empty the
        ' prefix alone remains, as in "Sundress".
        Select Case udtStyleText.UStyle
            Case "Sundress", "Sari Blouse Sundress"
                sOpenExt = "Sundress" & sOpenExt
            Case "Camisole"
                Select Case udtStyle.BNeckline
                    Case 2
                        sOpenExt = "Sundress" & sOpenExt
                End Select
            ' Off-shoulder styles match here on purpose so that they keep the current opening name
            ' unchanged.
            Case "Off Shoulder", "Sari Blouse Off Shoulder"
            Case "Bib Top"
                sOpenExt = "BibTopFOpenStraight"
            Case "Tie Top"
                sOpenExt = "TieTopFOpenScoop"
        End Select

        ' Runs last, so these front necklines force the stand collar and its opening even after a
        ' style prefix. A Sundress with front neckline 12 ends as "FOpenBStand".
        Select Case udtStyle.FNeckline
            Case 12, 14, 34, 35, 57
                sCollar = "BStand"
                sOpenExt = "FOpenBStand"
        End Select

    End Sub

End Module
