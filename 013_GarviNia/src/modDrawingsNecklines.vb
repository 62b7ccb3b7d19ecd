''' <summary>
''' Chooses and places named drawing symbols for a garment's neckline, collar, closure extensions,
''' raglan neck, strapless top, criss-cross straps and wrapped skirt, based on the shared udtStyle
''' and udtStyleText selections. GetNeckClosure turns numeric style codes into four name fragments
''' (closure prefix, neck, collar, front-opening extension) and stores them in module fields. Each
''' drawing routine runs it again before it builds symbol names by concatenation. GetNecklineDrawing
''' is the main entry and hands off to the raglan, collar and extension routines, which overwrite
''' those fragments. Every symbol is placed through PlaceDrawingSymbolBP at dpP0, so call order
''' decides what is drawn.
''' </summary>
Module modDrawingsNecklines
    ''' <summary>
    ''' Holds the symbol name about to be placed; every routine writes it just before calling
    ''' PlaceDrawingSymbolBP. A branch that assigns nothing leaves the previous placement's name
    ''' here, so a placement without a fresh assignment reuses the old name.
    ''' </summary>
    Dim SymbolName As String

    ''' <summary>
    ''' The insertion point passed to every PlaceDrawingSymbolBP call in this module. No routine
    ''' here reassigns it after construction, so all symbols share one reference point.
    ''' </summary>
    Dim dpP0 As New Point2d

    ''' <summary>
    ''' Length class filled by GetDrawingLength. Branches test 1, 2 and 3 to choose Short or Waist,
    ''' Knee and Long suffixes. Other values fall through those Select blocks and nothing is placed
    ''' for them.
    ''' </summary>
    Dim iLength As Integer
    ''' <summary>
    ''' Name fragments shared by every routine. GetDrawingLength fills sLength, sPantLeg and
    ''' sBClosure. GetNeckClosure rewrites sClosure, sNeck, sCollar and sOpenExt through its ByRef
    ''' parameters, which are these same fields when callers pass them. Each recomputation therefore
    ''' discards any prefix or suffix a caller added before it.
    ''' </summary>
    Dim sClosure, sNeck, sCollar, sOpenExt, sLength, sPantLeg, sBClosure As String
    ''' <summary>
    ''' Maps numeric closure, neckline and collar codes to name fragments in a fixed order, and
    ''' later steps overwrite earlier ones. The order is: closure prefix, Strapless neckline
    ''' coercion, neck name, collar name, extension by neckline, extension by collar, X Yoke
    ''' clearing, back-neck adjustments and front yoke clearing. Worked case: FNeckline 3,
    ''' CollarStyle 1, CollarStyleLine 1, no band and UClosure 1 give Sng, VNeck, ConvertibleVNeck
    ''' and FOpenConvertibleVNeck.
    ''' </summary>
    Friend Sub GetNeckClosure(ByRef sClosure As String, ByRef sNeck As String, ByRef sCollar As String, ByRef sOpenExt As String)

        ' Compared with CollarBand in the collar-based extension step. It holds True, so that test
        ' matches a collar with a band.
        Dim bi As Boolean = True

        ' sNeck is not cleared because the neckline Select below assigns it in every case,
        ' including Case Else. The other three fragments start empty, so codes without a matching
        ' case yield an empty fragment.
        sClosure = String.Empty
        sCollar = String.Empty
        sOpenExt = String.Empty

        ' Closure codes 0, 5 and 15 all give the Back prefix. Codes 11 and 14, and any unlisted
        ' code such as 4 or 6, leave sClosure empty, so names built later start directly with the
        ' next fragment.
        Select Case udtStyle.UClosure
            Case 1
                sClosure = "Sng"
            Case 2
                sClosure = "Dbl"
            Case 3
                sClosure = "Zip"
            Case 15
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
        End Select

        ' For the Strapless style, any neckline other than 3, 5, 22 or 60 becomes 22 with the text
        ' Straight. The write goes to the shared udtStyle and udtStyleText, so later callers see
        ' it too. It runs before sNeck is derived, so the coerced case reaches Case Else below and
        ' sNeck becomes Straight.
        Select Case udtStyleText.UStyle
            Case Is = "Strapless"
                Select Case udtStyle.FNeckline
                    Case Is = 3, 5, 22, 60
                    Case Else
                        udtStyle.FNeckline = 22
                        udtStyleText.FNeckline = "Straight"
                End Select
        End Select

        ' Unlisted necklines take their name from the display text with spaces removed. Codes 24
        ' and 25 share the Jewel name. Codes 11 and 12 give an empty neck, so later names built
        ' from prefix plus neck consist of the closure prefix alone.
        Select Case udtStyle.FNeckline
            Case Is = 13 'Surplice
                ' ULength 2 or 3 selects the Empire variant. The same 2-or-3 test recurs across
                ' this module wherever Empire symbols are chosen.
                Select Case udtStyle.ULength
                    Case Is = 2, 3
                        sNeck = "EmpireSurpliceNeck"
                    Case Else
                        sNeck = "SurpliceNeck"
                End Select
            Case Is = 24, 25 'Scooped
                sNeck = "Jewel"
            Case Is = 3 'V
                sNeck = "VNeck"
            Case Is = 53 'Scalloped
                sNeck = "ScallopedNeck"
            Case Is = 11, 12 'Tab Collar
                sNeck = String.Empty
            Case Else
                sNeck = Replace(udtStyleText.FNeckline, " ", String.Empty)
        End Select

        ' Collar codes map to fixed names. Unlisted codes fall back to the collar display text as
        ' it stands, spaces included. A few cases also clear sClosure or sOpenExt, but the
        ' extension steps further down can set sOpenExt again.
        Select Case udtStyle.CollarStyle

            Case Is = 0, 38
                sCollar = String.Empty

            Case Is = 1 'Shirt Collar
                ' The shirt collar name depends on CollarStyleLine and on whether a band is set. A
                ' CollarStyleLine outside 1 to 3 leaves sCollar empty.
                Select Case udtStyle.CollarStyleLine
                    Case Is = 1 'Straight 
                        If udtStyle.CollarBand = True Then
                            sCollar = "DressShirt" 'With Band
                        Else
                            sCollar = "Convertible" 'Without Band
                        End If
                    Case Is = 2 'Point
                        If udtStyle.CollarBand = True Then
                            sCollar = "DressShirt" 'With Band
                        Else
                            sCollar = "WingTip" 'Without Band
                        End If
                    Case Is = 3 ' Scalloped
                        If udtStyle.CollarBand = True Then
                            sCollar = "ScallopedBand" 'With Band
                        Else
                            sCollar = "Scalloped" 'Without Band
                        End If
                End Select

            Case Is = 63 ' Back Tie
                sCollar = "BackTie"

            Case Is = 40 'Cowl Collar
                sCollar = "CowlCollar"

            Case Is = 3 ' Dress Shirt
                sCollar = "DressShirt"

            Case Is = 7 ' Wing Tip
                sCollar = "WingTip"

            Case Is = 36 'Stand Fall
                sCollar = "StandFall"

            Case Is = 8 ' Knit Band
                sCollar = "KnitBand"

            Case Is = 43 'Mock Turtleneck
                sCollar = "MockTurtleneck"

            Case Is = 10 ' Bow Tie
                sCollar = "BowTie"

            ' The tab collar drops the closure prefix, so names built from prefix plus collar
            ' reduce to the collar name alone.
            Case Is = 11 ' Tab Collar
                sCollar = "TabCollar"
                sClosure = String.Empty

            ' With a centre-front box pleat a separate pleated name is used. The collar-based
            ' extension step below also leaves sOpenExt untouched when the pleat is set, so its
            ' value comes only from the neckline step. For necklines 1, 24, 25 and 33 that value
            ' is empty.
            Case Is = 32 'Wrapped Tie
                If udtStyle.CFBoxPleat = True Then
                    sCollar = "WrappedTieBoxPleat"
                    sOpenExt = String.Empty
                Else
                    sCollar = "WrappedTie"
                End If

            Case Is = 48 ' Cut On Band
                sCollar = "CutOnBand"

            Case Is = 44 ' Vee Notch
                sCollar = "VeeNotch"

            Case Is = 45 ' Vee Star
                sCollar = "VeeStar"

            Case Is = 46 ' Vee Wing
                sCollar = "VeeWing"

            Case Is = 47 ' Vee Clover
                sCollar = "VeeClover"

            Case Is = 14 ' Peter Pan
                sCollar = "PeterPan"

            Case Is = 15 ' Square
                sCollar = "SquareCollar"

            Case Is = 16 ' Hood
                sCollar = "FittedHood"

            Case Is = 17 ' Loose Hood
                sCollar = "LooseHood"

            Case Is = 41 ' Sport Hood
                sCollar = "SportHood"

            Case Is = 24 ' Scoop Neck
                sCollar = "ScoopNeck"

            Case Is = 25 ' Square Neck
                sCollar = "SquareNeck"

            Case Is = 34 ' Boat Neck
                sCollar = "BoatNeck"

            Case Is = 18 ' V Neck
                sCollar = "VeeNeck"

            Case Is = 20 ' Insert Sailor
                sCollar = "InsetSailor"

            Case Is = 31 'Insert Cowl
                sCollar = "InsetCowl"

            Case Is = 50 'Vee Ribbing
                sCollar = "VeeRibbing"

            ' Triangle drape clears both closure and extension. The collar-based step clears
            ' sOpenExt again, because the neckline step between the two may have set it.
            Case Is = 33 'Triangle Drape
                sCollar = "TriangleDrape"
                sClosure = String.Empty
                sOpenExt = String.Empty

            ' The Henley name follows the neckline. Necklines other than 1, 33, 2, 3 or 16 leave
            ' sCollar empty. The closure prefix is cleared for every Henley.
            Case Is = 42 ' Henley
                Select Case udtStyle.FNeckline
                    Case Is = 1, 33
                        sCollar = "HenleyJewel"
                    Case Is = 2
                        sCollar = "HenleyScoop"
                    Case Is = 3
                        sCollar = "HenleyVNeck"
                    Case Is = 16
                        sCollar = "HenleyCurvedVee"
                End Select

                sClosure = String.Empty

            ' Only neckline 2 gets a separate ribbing name; every other neckline shares the plain
            ' one.
            Case Is = 29 ' Ribbing
                Select Case udtStyle.FNeckline
                    Case Is = 2
                        sCollar = "RibbingScoop"
                    Case Else
                        sCollar = "Ribbing"
                End Select

            Case Is = 19 ' Sailor
                sCollar = "Sailor"

            ' Shawl names come from ShawlType, and for type 3 also from NotchShape. Any unlisted
            ' combination leaves sCollar empty.
            Case Is = 27 'Shawl
                Select Case udtStyle.ShawlType
                    Case Is = 1
                        sCollar = "Shawl"
                    Case Is = 2
                        sCollar = "WingShawl"
                    Case Is = 3
                        Select Case udtStyle.NotchShape
                            Case Is = 1
                                sCollar = "VNotchShawl"
                            Case Is = 2
                                sCollar = "SquareNotchShawl"
                            Case Is = 3
                                sCollar = "RoundNotchShawl"
                        End Select
                    Case Is = 4
                        sCollar = "ScallopedShawl"
                End Select

            ' Code 26 builds lapel names from three codes. LapelStyle picks the peaked (2),
            ' squared (3) or plain family. LapelShape 2 versus any other value picks clover or
            ' straight, and NotchShape 2 adds a clover notch. Example: LapelStyle 1, LapelShape 1
            ' and NotchShape 2 fall to the plain family and give LapelStraightClover.
            Case Is = 26
                Select Case udtStyle.LapelStyle

                    Case Is = 2 'Peaked
                        Select Case udtStyle.LapelShape
                            Case Is = 2
                                Select Case udtStyle.NotchShape
                                    Case Is = 2
                                        sCollar = "PeakedCloverClover"
                                    Case Else
                                        sCollar = "PeakedCloverStraight"
                                End Select
                            Case Else
                                Select Case udtStyle.NotchShape
                                    Case Is = 2
                                        sCollar = "PeakedStraightClover"
                                    Case Else
                                        sCollar = "LapelPeaked"
                                End Select
                        End Select

                    Case Is = 3 'Square
                        Select Case udtStyle.LapelShape
                            Case Is = 2
                                sCollar = "LapelCloverSquared"
                            Case Else
                                sCollar = "LapelStraightSquared"
                        End Select

                    Case Else
                        Select Case udtStyle.LapelShape
                            Case Is = 2
                                Select Case udtStyle.NotchShape
                                    Case Is = 2
                                        sCollar = "LapelClover"
                                    Case Else
                                        sCollar = "LapelCloverStraight"
                                End Select
                            Case Else
                                Select Case udtStyle.NotchShape
                                    Case Is = 2
                                        sCollar = "LapelStraightClover"
                                    Case Else
                                        sCollar = "Lapel"
                                End Select
                        End Select
                End Select

            ' Revere names depend only on LapelStyle 2 and LapelShape 2; NotchShape is not read
            ' here.
            Case Is = 28 'Revere
                Select Case udtStyle.LapelStyle
                    Case Is = 2
                        Select Case udtStyle.LapelShape
                            Case Is = 2
                                sCollar = "ReverePeakedClover"
                            Case Else
                                sCollar = "ReverePeaked"
                        End Select

                    Case Else
                        Select Case udtStyle.LapelShape
                            Case Is = 2
                                sCollar = "RevereClover"
                            Case Else
                                sCollar = "Revere"
                        End Select
                End Select

            Case Is = 61 'Flat Ties
                sCollar = "FlatTies"

            Case Is = 58 'Flat Jabot
                sCollar = "FlatJabot"

            Case Is = 60 'Vee Ties
                sCollar = "VeeTies"

            Case Is = 59 'Vee Jabot
                sCollar = "VeeJabot"

            Case Is = 62 'Shoulder Tie
                sCollar = "ShoulderTies"

            Case Is = 54 'Side Drape
                sCollar = "SideDrape"

            Case Is = 55 'Wrapped Convertible
                sCollar = "WrappedConvertible"

            Case Is = 56 'Wrapped Vee
                sCollar = "WrappedVee"

            Case Is = 57 'Wrapped Flat
                sCollar = "WrappedFlat"

            Case Else
                sCollar = udtStyleText.CollarStyle

        End Select

        ' Picks the front-opening extension from the neckline. Off-shoulder styles use their own
        ' scoop and V variants. Codes with empty cases, and unlisted codes, keep sOpenExt empty,
        ' because the collar step above only ever clears it.
        Select Case udtStyle.FNeckline

            ' For these four necklines the wrapped tie collar 32 leaves sOpenExt unset.
            Case Is = 1, 24, 25, 33
                If udtStyle.CollarStyle = 32 Then
                Else
                    sOpenExt = "FOpenJewel" 'Jewel, Square or Scooped
                End If

            Case 28
                sOpenExt = "FOpenJeweledVee"

            Case 2 ' Scoop 
                Select Case udtStyleText.UStyle
                    Case Is = "Off Shoulder", "Sari Blouse Off Shoulder"
                        sOpenExt = "OffShoulderFOpenScoop"
                    Case Else
                        sOpenExt = "FOpenScoop"
                End Select

            Case 3 ' V Neck
                Select Case udtStyleText.UStyle
                    Case Is = "Off Shoulder", "Sari Blouse Off Shoulder"
                        sOpenExt = "OffShoulderFOpenVNeck"
                    Case Else
                        sOpenExt = "FOpenVNeck"
                End Select

            Case Is = 16 ' Curved Vee
                sOpenExt = "FOpenCurvedVee"

            Case Is = 4 'boat
                sOpenExt = "FOpenBoat"

            Case Is = 17 'Vee Boat
                sOpenExt = "FOpenVeeBoat"

            Case Is = 5, 27 'sweetheart
                sOpenExt = "FOpenSweetheart"

            Case Is = 6 'square
                sOpenExt = "FOpenSquare"

            Case Is = 26 'stepped
                sOpenExt = "FOpenStepped"

            Case Is = 7 'funnel
                sOpenExt = "FOpenFunnel"

            Case Is = 15 'builtup
                sOpenExt = "FOpenBuiltUp"

            Case Is = 22 ' Straight
                sOpenExt = "FOpenStraight"

            Case Is = 23 'sabrina
                sOpenExt = "FOpenSabrina"

            Case Is = 19 'horseshoe
                sOpenExt = "FOpenHorseshoe"

            Case Is = 34 'shelley
                sOpenExt = "FOpenShelley"

            Case Is = 35 'sally
                sOpenExt = "FOpenSally"

            Case Is = 57 'curvedshelley
                sOpenExt = "FOpenCurvedShelley"

            Case Is = 58 'notchedscoop
                sOpenExt = "FOpenNotchedScoop"

            ' Neckline 11 gets an extension only with lapel (26) or revere (28) collars; with any
            ' other collar it stays empty.
            Case Is = 11 'Tab or Lapel
                Select Case udtStyle.CollarStyle
                    Case Is = 26
                        sOpenExt = "FOpenLapel"

                    Case Is = 28
                        sOpenExt = "FOpenRevere"
                End Select

            Case Is = 12 'Shawl Collar
                sOpenExt = "FOpenShawl"

            Case Is = 38 'Plunge
                sOpenExt = "FOpenPlunge"

            Case 8 'shaped back

            Case 9 ' round back

            Case 10 'sqr back

            Case 13 'normal

            Case 14 ' flat

            Case 18

            Case 20 ' sailor inset

            Case 21

            Case 29 'ribbing

            Case 30 'y back

            Case 31 'cowl back

            Case 32 'wrapped

            Case 36 ' funnel

            Case 37 ' safary back

        End Select

        ' Collar overrides run after the neckline step, so any collar listed here replaces the
        ' neckline's extension; unlisted collars keep it. Worked case: collar 4 with neckline 16
        ' gives FOpenMandarinVNeck, and with neckline 28 gives FOpenJeweledVee.
        Select Case udtStyle.CollarStyle

            Case Is = 1, 2, 36 'Convertible Shirt, Open Ends, Stand Fall
                ' With a band set, the dress-shirt extension wins whatever the neckline. Without a
                ' band, jeweled vee 28 and the V necklines 3 and 16 get their own extensions.
                If udtStyle.CollarBand = bi Then
                    sOpenExt = "FOpenDressShirt"
                Else
                    Select Case udtStyle.FNeckline
                        Case 28
                            sOpenExt = "FOpenJeweledVee"
                        Case 3, 16

                            sOpenExt = "FOpenConvertibleVNeck"
                        Case Else
                            sOpenExt = "FOpenConvertible"
                    End Select
                End If

            Case Is = 3 'dress shirt 
                sOpenExt = "FOpenDressShirt"

            Case 48 'cut on band
                sOpenExt = "OpenCutOnBand"

            Case Is = 4, 5, 6, 37, 43 'mandarin band, nehru band, ribbing band, safari 
                Select Case udtStyle.FNeckline
                    Case 28
                        sOpenExt = "FOpenJeweledVee"
                    Case 3, 16
                        sOpenExt = "FOpenMandarinVNeck"
                    Case Else
                        sOpenExt = "FOpenBand"
                End Select

            Case Is = 10
                sOpenExt = "FOpenBowTie"

            ' The wrapped tie sets FOpenWrappedTie only when there is no box pleat. With a pleat,
            ' the neckline step's value stands.
            Case Is = 32 'wrapped
                If udtStyle.CFBoxPleat = True Then
                Else
                    sOpenExt = "FOpenWrappedTie"
                End If

            Case Is = 7, 8, 30, 35, 39 'wing, shaped, classic, full, bp
                Select Case udtStyle.FNeckline
                    Case 28
                        sOpenExt = "FOpenJeweledVee"
                    Case Else
                        sOpenExt = "FOpenDarted"
                End Select

            Case 12 ' ruffle straight
                Select Case udtStyle.FNeckline
                    Case Is = 28
                        sOpenExt = "FOpenJeweledVee"
                    Case Is = 2
                        sOpenExt = "FOpenRuffleScoop"
                    Case Else
                        sOpenExt = "FOpenRuffle"
                End Select

            Case Is = 22 'flounce straight
                Select Case udtStyle.FNeckline
                    Case Is = 28
                        sOpenExt = "FOpenJeweledVee"
                    Case 3, 16
                        sOpenExt = "FOpenFlounceVNeck"
                    Case Is = 2
                        sOpenExt = "FOpenRuffleScoop"
                    Case Else
                        sOpenExt = "FOpenRuffle"
                End Select

            Case Is = 13 'flat
                sOpenExt = "FOpenFlat"

            Case Is = 14 'peter pan
                sOpenExt = "FOpenPeterPan"

            Case Is = 15 'square
                sOpenExt = "FOpenSquareCollar"

            Case Is = 16, 41 'fitted hood, Sport Hood
                sOpenExt = "FOpenFittedHood"

            Case Is = 17 'loose hood
                sOpenExt = "FOpenLooseHood"

            Case Is = 29 'ribbing
                Select Case udtStyle.FNeckline
                    Case 3, 16
                        sOpenExt = "FOpenRibbingVNeck"
                    Case 2
                        sOpenExt = "FOpenRibbingScoop"
                    Case Else
                        sOpenExt = "FOpenRibbing"
                End Select

            Case Is = 18
                sOpenExt = "FOpenVNeck"

            ' Collar 33 clears the extension whatever the neckline, repeating the clearing done in
            ' the first collar step.
            Case 33
                sOpenExt = String.Empty

            Case Is = 19
                sOpenExt = "FOpenSailor" 'sailor

            Case Is = 20
                sOpenExt = "FOpenSailorInset" 'sailor inset

            Case Is = 21
                sOpenExt = "FOpenItalian" 'italian

            Case Is = 24 'scoop
                sOpenExt = "FOpenScoop"
            Case Is = 25 'square neck
                sOpenExt = "FOpenSquareNeck"
            Case Is = 34 'Boat Neck
                sOpenExt = "FOpenBoatNeck"

        End Select

        ' X Yoke clears the extension after both selection steps. The back-neck adjustments below
        ' can still set it again for some necklines and closures.
        Select Case udtStyleText.UStyle
            Case Is = "X Yoke"
                sOpenExt = String.Empty
        End Select

        ' Back-neck neckline adjustments. For these codes the extension is built as FOpen followed
        ' by sNeck, so it depends on the neck name derived above.
        Select Case udtStyle.FNeckline
            Case Is = 40, 41, 44, 45, 48, 49, 50, 51, 53, 54 'bell neck
                Select Case udtStyle.UClosure
                    Case Is = 15
                        sOpenExt = "FOpen" & sNeck
                End Select

            ' The plunge neck renames sNeck after its extension was already chosen, so the
            ' extension is unchanged. Only the neck name switches to PlungeEmpire for ULength 2 or
            ' 3.
            Case Is = 38 ' plunge neck
                Select Case udtStyle.ULength
                    Case Is = 2, 3
                        sNeck = "PlungeEmpire"
                    Case Else
                        sNeck = "Plunge"
                End Select

            ' The mock turtleneck neckline forces the Back prefix and an FOpen extension, whatever
            ' closure code was chosen at the top.
            Case Is = 43 'mock turtleneck
                sClosure = "Back"
                sOpenExt = "FOpen" & sNeck

            ' For these back-neck codes the closure is mapped again. Codes 0, 5 and 15 give Back
            ' with an FOpen extension. Codes 1 and 3 restore Sng and Zip, undoing any clearing by
            ' the collar step. Code 2, code 4 and unlisted codes leave sClosure as it stands.
            Case Is = 9, 10, 18, 42, 46, 47, 52, 55
                Select Case udtStyle.UClosure
                    Case Is = 0, 5, 15
                        sClosure = "Back"
                        sOpenExt = "FOpen" & sNeck
                    Case Is = 1
                        sClosure = "Sng"
                    Case Is = 3
                        sClosure = "Zip"
                    Case Is = 2
                    Case Is = 4

                End Select

            ' Jeweled vee appends JeweledVee to the collar name, except for wrapped tie and bow
            ' tie collars. With no collar (code 0) sCollar is empty, so the result is JeweledVee
            ' alone.
            Case Is = 28 'Jeweled Vee
                If udtStyle.CollarStyle = 32 Or udtStyle.CollarStyle = 10 Then
                Else
                    sCollar = sCollar & "JeweledVee"
                End If

            ' The V necklines add the VNeck suffix only for the listed collar codes, so
            ' Convertible becomes ConvertibleVNeck; other collars keep their plain name.
            Case Is = 3, 16 'VNeck 
                Select Case udtStyle.CollarStyle
                    Case Is = 1, 2, 4, 6, 7, 22, 29, 36
                        sCollar = sCollar & "VNeck"
                End Select

        End Select

        ' This is the last step, so a front yoke clears the extension whatever the earlier steps
        ' chose.
        If udtStyle.FYoke = True Then
            sOpenExt = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Main entry for placing the neckline. It fills the length fields, computes fragments and
    ''' applies style-specific prefixes. It adds a raglan neck for SleeveStyle 21, then places the
    ''' no-collar neck symbols or delegates to GetCollarDrawing. The front-opening extension and the
    ''' garment-type extension lines follow. Delegated routines run GetNeckClosure again, so
    ''' prefixes added here do not carry into them.
    ''' </summary>
    Friend Sub GetNecklineDrawing()

        ' GetDrawingLength runs first to set iLength and sLength. GetNeckClosure then rebuilds
        ' sClosure from empty, so the closure fragment used below is the one GetNeckClosure
        ' derives.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

        ' Style prefixes are prepended to sClosure. For example, closure 1 on a Strapped style
        ' gives StrappedSng, and the neck symbol becomes StrappedSng followed by sNeck.
        Select Case udtStyleText.UStyle

            ' Sundress forces neckline 3 unless it is already 3 or 22. This runs after
            ' GetNeckClosure, so sNeck still reflects the old code. The new value affects the
            ' neckline tests further down and any later GetNeckClosure call.
            Case Is = "Sundress", "Sari Blouse Sundress"
                If udtStyle.FNeckline = 3 Or udtStyle.FNeckline = 22 Then
                Else
                    udtStyle.FNeckline = 3
                End If
                sClosure = "Sundress" & sClosure

            Case Is = "Off Shoulder", "Sari Blouse Off Shoulder"
                sClosure = "OffShoulder" & sClosure

            Case Is = "Strapped"
                sClosure = "Strapped" & sClosure


            ' Bib and tie tops also fix the neck name, replacing the one GetNeckClosure derived.
            Case Is = "Bib Top"
                sClosure = "BibTop" & sClosure
                sNeck = "Straight"

            Case Is = "Tie Top"
                sClosure = "TieTop" & sClosure
                sNeck = "Scoop"

            ' These two styles force the Back prefix and set the extension to Back instead of an
            ' FOpen name. For X Yoke, GetNeckClosure had already cleared the extension.
            Case Is = "Diamond Chemise"
                sClosure = "Back"
                sOpenExt = "Back"

            Case Is = "Wrap Dress"
                sClosure = "Wrap"

            ' Setting closure 15 changes later branches here, such as extension placement for
            ' necklines that are not back-neck codes. It also makes every later GetNeckClosure
            ' call map the closure to Back.
            Case Is = "Pie Wedge Top"
                udtStyle.UClosure = 15

            Case Is = "X Yoke"
                sClosure = "Back"
                sOpenExt = "Back"

        End Select

        ' Raglan sleeves add a raglan neck symbol on top of the neck or collar symbols placed
        ' below.
        If udtStyle.SleeveStyle = 21 Then
            GetRaglanDrawing()
        End If

        ' Collar codes 0 and 38 place neck symbols directly; any other collar is drawn by
        ' GetCollarDrawing.
        Select Case udtStyle.CollarStyle
            Case Is = 0, 38
                'no collar i.e. no collar style

                Select Case udtStyle.UClosure

                    ' Closure 12 places keyhole and jewel symbols, then a symbol named sNeck plus
                    ' a length suffix. Garment types 3 and 5 take the suffix from ULength: 0
                    ' Jumpsuit, 1 Waist, 2 or 3 Empire, 4 Short. Other garment types use iLength
                    ' instead.
                    Case Is = 12
                        'diamond keyhole and jewel will void line work
                        Select Case udtStyle.FNeckline
                            Case Is = 59 'Diagonal keyhole on the side
                                SymbolName = "DiagonalKeyhole"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "JewelForDiagonalKeyhole"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "BackJewel"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "JewelForJewel"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "DiagonalJewel"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        Select Case giGarmentType

                            Case Is = 3, 5
                                Select Case udtStyle.ULength

                                    Case Is = 0
                                        SymbolName = sNeck & "Jumpsuit"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Is = 1
                                        SymbolName = sNeck & "Waist"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Is = 2, 3
                                        SymbolName = sNeck & "Empire"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Is = 4
                                        SymbolName = sNeck & "Short"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                End Select

                            ' Other garment types: Peplum always uses Waist. Otherwise iLength 1
                            ' gives Short, or Waist for cropped and box styles, and 2 and 3 give
                            ' Knee and Long. Any other iLength places nothing.
                            Case Else
                                'locate center back neck to the front neck offset point
                                'using the left or right base point
                                Select Case udtStyleText.UStyle
                                    Case Is = "Peplum"
                                        SymbolName = sNeck & "Waist"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Else
                                        Select Case iLength
                                            Case Is = 1
                                                Select Case udtStyleText.UStyle
                                                    Case Is = "Crop Top", "Cropped", "Box"
                                                        SymbolName = sNeck & "Waist"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                    Case Else
                                                        SymbolName = sNeck & "Short"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select

                                            Case Is = 2
                                                SymbolName = sNeck & "Knee"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                            Case Is = 3
                                                SymbolName = sNeck & "Long"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        End Select
                                End Select
                        End Select

                    ' Closure 11 places one VeeFront symbol chosen by similar length rules, with
                    ' fixed variants for cropped, peplum, box and jeans styles. No symbol is built
                    ' from sNeck on this path.
                    Case Is = 11

                        'Add Veefront
                        Select Case giGarmentType

                            Case Is = 3, 5
                                Select Case udtStyle.ULength

                                    Case Is = 1
                                        SymbolName = "VeeFrontWaist"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Is = 2, 3
                                        SymbolName = "VeeFrontEmpire"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Is = 4
                                        SymbolName = "VeeFrontDrop"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case Is = 0
                                        SymbolName = "VeeFrontJumpsuit"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                End Select

                            Case Else
                                Select Case udtStyleText.UStyle
                                    Case Is = "Cropped", "Crop Top", "Peplum"
                                        SymbolName = "VeeFrontWaist"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = "Box", "Jeans"
                                        SymbolName = "VeeFrontBox"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        Select Case iLength
                                            Case Is = 1
                                                SymbolName = "VeeFrontShort"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Is = 2
                                                SymbolName = "VeeFrontKnee"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Is = 3
                                                SymbolName = "VeeFrontLong"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select

                    ' Closure 13 places one surplice symbol, with a jumpsuit variant for garment
                    ' type 5 and Empire variants for ULength 2 or 3. Every branch assigns
                    ' SymbolName before the single placement.
                    Case Is = 13 'Surplice
                        Select Case giGarmentType
                            Case Is = 5
                                Select Case udtStyle.ULength
                                    Case Is = 2, 3
                                        SymbolName = "EmpireSurpliceJumpsuit"
                                    Case Else
                                        SymbolName = "SurpliceJumpsuit"
                                End Select
                            Case Else
                                Select Case udtStyle.ULength
                                    Case Is = 2, 3
                                        SymbolName = "EmpireSurpliceNeck"
                                    Case Else
                                        SymbolName = "SurpliceNeck"
                                End Select
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Closure 14 places a band neck, with its own variant for garment type 5.
                    Case Is = 14
                        Select Case giGarmentType
                            Case Is = 5
                                SymbolName = "BandNeckForJumpsuit"
                            Case Else
                                SymbolName = "BandNeck"
                        End Select
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Default: the neck symbol is the closure prefix plus the neck name, so Sng
                    ' and VNeck give SngVNeck, or StrappedSngVNeck after a style prefix. With an
                    ' empty prefix the name is the neck name alone.
                    Case Else
                        'No collar For Lapel Tab Collar

                        SymbolName = sClosure & sNeck
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' Strap-based styles skip the back jewel overlays. Other styles get an
                        ' overlay chosen by neckline group and BNeckline. The JewelFor-plus-sNeck
                        ' form, such as JewelForVNeck for neckline 3, applies only when BNeckline
                        ' is 1.
                        Select Case udtStyleText.UStyle
                            Case Is = "Sundress", "Sari Blouse Sundress", "Off Shoulder", "Sari Blouse Off Shoulder", "Strapped", "Tie Top", "Bib Top"

                            Case Else

                                Select Case udtStyle.FNeckline
                                    Case Is = 1, 9, 10, 18, 24, 25, 26, 27, 28, 42, 43, 44, 46, 47, 50, 51, 52, 55, 56
                                        Select Case udtStyle.BNeckline
                                            Case Is = 1, 7, 14, 17, 47
                                                SymbolName = "JewelForJewel"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case Is = 38, 40, 41, 45, 49, 53, 54
                                        SymbolName = "JewelForVNeck"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 2, 3, 5, 6, 16, 19, 48
                                        If udtStyle.BNeckline = 1 Then
                                            SymbolName = "JewelFor" & sNeck
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End If
                                    Case Is = 58
                                        If udtStyle.BNeckline = 1 Then
                                            SymbolName = "JewelForJewel"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End If
                                End Select

                        End Select

                        ' A centre-front box pleat adds a pleat symbol chosen by style or iLength;
                        ' Yoked only clears SymbolName and places nothing. The jeweled-vee pleat
                        ' overlay is added only on the Case Else path, after the length symbol.
                        If udtStyle.CFBoxPleat = True Then
                            Select Case udtStyleText.UStyle
                                Case Is = "Yoked"
                                    SymbolName = String.Empty
                                Case Is = "Crop Top", "Cropped", "Box"
                                    SymbolName = "JewelBoxPleatWaist"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case iLength
                                        Case Is = 3
                                            SymbolName = "JewelBoxPleatLong"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Is = 2
                                            SymbolName = "JewelBoxPleatKnee"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Is = 1
                                            SymbolName = "JewelBoxPleatShort"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                                    Select Case udtStyle.FNeckline
                                        Case Is = 28
                                            SymbolName = "CfPleatForJeweled"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select

                            End Select
                        End If

                End Select

            ' Any other collar is drawn by GetCollarDrawing. It recomputes the fragments, so the
            ' style prefix added above does not reach the collar names.
            Case Else

                GetCollarDrawing()

        End Select

        ' Places the front-opening extension. Jumpsuits place sOpenExt only for the back closures
        ' 0 and 5.
        If giGarmentType = 5 Then

            ' MAKE SURE EXT is matched with closure

            Select Case udtStyle.UClosure

                Case Is = 0, 5 'back
                    SymbolName = sOpenExt
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

            End Select

        Else

            ' Other garments: back-neck necklines place sOpenExt for closures 0 and 5, or for
            ' garment type 20 whenever a style name is set. Other necklines place it only for
            ' closure 15, FDarts 7 or a centre-front box pleat.
            Select Case udtStyle.FNeckline

                Case Is = 9, 10, 15, 18, 38, 42, 43, 46, 47, 52, 55
                    Select Case giGarmentType

                        Case Is = 20
                            Select Case udtStyleText.UStyle
                                Case Is = String.Empty
                                Case Else
                                    SymbolName = sOpenExt
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case Else
                            Select Case udtStyle.UClosure
                                Case Is = 0, 5 'back
                                    SymbolName = sOpenExt
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select

                Case Else

                    ' Closure 15 may have been set above for Pie Wedge Top, which sends that style
                    ' into this placement.
                    If udtStyle.UClosure = 15 Or udtStyle.FDarts = 7 Or udtStyle.CFBoxPleat Then 'pie wedge
                        SymbolName = sOpenExt
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

            End Select

        End If

        ' Places the garment-type extension lines. Jumpsuits add PantCrotch for closures 0, 5 and
        ' 14. Neckline 30 adds PantCrotch for ULength 1 to 3, preceded by BackEmpire for ULength 2
        ' or 3.
        Select Case giGarmentType

            Case Is = 5 'jumpsuit
                Select Case udtStyle.UClosure
                    Case Is = 0, 5, 14
                        SymbolName = "PantCrotch"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                If udtStyle.FNeckline = 30 Then
                    Select Case udtStyle.ULength
                        Case Is = 1
                            SymbolName = "PantCrotch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Is = 2, 3
                            SymbolName = "BackEmpire"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PantCrotch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                ' Not binds tighter than And, so this reads as collar not 33 and hem shape not 6.
                If Not udtStyle.CollarStyle = 33 And udtStyle.HemShape <> 6 Then
                    GetNecklineExtensionDrawing()
                End If

            ' Garment types 2, 4 and 7: waist-length and vest-type styles take the empire
            ' extension, and Peplum depends on its peplum style. Other styles skip closures 11 and
            ' 12, then choose the empire or neckline extension by hem shape and collar.
            Case Is = 2, 4, 7 'Blouse,  Halter
                Select Case udtStyleText.UStyle

                    Case "Tie Front", "Classic Vest", "Crop Top", "Pinafore Vest", "Box", "Cropped", "Jeans", "Capelet"
                        GetEmpireExtensionDrawing()
                    Case "Peplum"
                        Select Case udtStyleText.PeplumStyle

                            Case Is = "Waistband"
                                GetEmpireExtensionDrawing()
                            Case Else
                                GetNecklineExtensionDrawing()

                        End Select

                    Case Else
                        Select Case udtStyle.UClosure
                            Case Is = 11, 12
                            Case Else
                                If udtStyle.HemShape = 6 Then
                                    GetEmpireExtensionDrawing()
                                Else
                                    If Not udtStyle.CollarStyle = 33 Then
                                        GetNecklineExtensionDrawing()
                                    End If
                                End If
                        End Select

                End Select

            ' Garment type 6 places no extension lines.
            Case Is = 6

            ' Tunic length (ULength 4) with a princess inset panel places one extension named by
            ' the closure. sCollar is reused as the symbol name and holds it until GetNeckClosure
            ' runs again. Closures other than 1, 2, 3 and 7 place nothing.
            Case Is = 3, 16, 19, 20
                Select Case udtStyle.ULength
                    Case Is = 4 'Tunic
                        Select Case udtStyleText.LStyle
                            Case Is = "Princess with Inset Panel"
                                Select Case udtStyle.UClosure
                                    Case Is = 1 'Single Breast
                                        sCollar = "Extension"
                                        PlaceDrawingSymbolBP(sCollar, dpP0)
                                    Case Is = 2 'Double Breast
                                        sCollar = "DblExtension"
                                        PlaceDrawingSymbolBP(sCollar, dpP0)
                                    Case Is = 3 'Zipper
                                        sCollar = "ZipperExtension"
                                        PlaceDrawingSymbolBP(sCollar, dpP0)
                                    Case Is = 7 'Hidden
                                        sCollar = "HidExtension"
                                        PlaceDrawingSymbolBP(sCollar, dpP0)
                                    Case Else
                                End Select
                            Case Else
                                If udtStyle.UClosure = 12 Or udtStyle.UClosure = 11 Then
                                    'Do Nothing
                                Else
                                    GetNecklineExtensionDrawing()
                                End If
                        End Select
                    ' Other lengths: Diamond Chemise and X Yoke place nothing. Sari classic and
                    ' halter place only a diagonal keyhole empire line, and only for neckline 59.
                    ' Other styles add the neckline extension unless the closure is 11 or 12.
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case Is = "Diamond Chemise", "X Yoke"
                                'do nothing
                            Case Is = "Sari Blouse Classic", "Sari Blouse Halter"
                                'side tie remove neck ext but retain extension
                                If udtStyle.FNeckline = 59 Then
                                    SymbolName = "DiagonalKeyholeEmpire"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                If udtStyle.UClosure = 12 Or udtStyle.UClosure = 11 Then
                                    'DO NOTHING
                                Else
                                    GetNecklineExtensionDrawing()
                                End If
                        End Select

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Places the collar symbols. It recomputes fragments, places the collar with a closure prefix,
    ''' adds back-neck and triangle extensions, then pleat and keyhole symbols. sClosure is changed
    ''' in place along the way, and later names in this method see those changes.
    ''' </summary>
    Friend Sub GetCollarDrawing()

        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

        ' Collars 59 and 60 force the Back prefix for every name built below.
        Select Case udtStyle.CollarStyle
            Case Is = 59, 60
                sClosure = "Back"
        End Select

        ' Jeweled vee (28): the tie collars use prefix plus collar. Other collars place the collar
        ' alone, then a closure overlay with ForJeweled appended, so Sng becomes SngForJeweled.
        ' The appended value stays in sClosure for the rest of the method.
        Select Case udtStyle.FNeckline
            Case Is = 28
                Select Case udtStyle.CollarStyle
                    Case Is = 10, 32 'bowtie, wrapped tie
                        SymbolName = sClosure & sCollar
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = sCollar
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        sClosure = sClosure & "ForJeweled"
                        SymbolName = sClosure
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Back-neck necklines prefix the collar with Back whatever the closure, giving for
            ' example BackDressShirt. Other necklines use sClosure, giving for example
            ' SngDressShirt.
            Case Is = 9, 10, 18, 42, 43, 46, 47, 52, 55
                SymbolName = "Back" & sCollar
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case Else
                SymbolName = sClosure & sCollar
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        ' Back-neck necklines also place an overlay named sClosure, For and sNeck, then a triangle
        ' extension chosen by collar family. Closures 1 and 3 use the plain form, 0, 5 and 15 the
        ' FOpen form, and 2 or 4 place nothing.
        Select Case udtStyle.FNeckline
            Case Is = 9, 10, 18, 42, 43, 46, 47, 52, 55

                SymbolName = sClosure & "For" & sNeck
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.CollarStyle

                    Case Is = 4, 5, 6, 37, 43, 48 'bands
                        Select Case udtStyle.UClosure
                            Case Is = 1, 3
                                SymbolName = "TriangleExtForBand"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 0, 5, 15
                                SymbolName = "FOpenTriangleExtForBand"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                            Case Is = 4
                        End Select

                    Case Is = 16, 17, 41 'fitted hood and loose hood
                        Select Case udtStyle.UClosure
                            Case Is = 1, 3
                                SymbolName = "TriangleExtForHood"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 0, 5, 15
                                SymbolName = "FOpenTriangleExtForHood"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                            Case Is = 4
                        End Select

                    Case Is = 1, 2, 3
                        Select Case udtStyle.UClosure
                            Case Is = 1, 3
                                SymbolName = "TriangleExtForShirt"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 0, 5, 15
                                SymbolName = "FOpenTriangleExtForShirt"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                            Case Is = 4
                        End Select

                    Case Is = 7, 8, 30, 35, 36, 39 'tuxedo and ties and bow ties
                        Select Case udtStyle.UClosure
                            Case Is = 1, 3
                                SymbolName = "TriangleExtForDarted"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 0, 5, 15
                                SymbolName = "FOpenTriangleExtForDarted"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2
                            Case Is = 4
                        End Select

                End Select

        End Select

        ' Collar 33 always adds the jewel overlay.
        If udtStyle.CollarStyle = 33 Then

            SymbolName = "JewelForJewel"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If

        ' Box pleat: neckline 28 gets the jeweled pleat overlay. Other necklines place FOpen plus
        ' the neckline text without spaces, except with wrapped tie collar 32.
        If udtStyle.CFBoxPleat Then
            Select Case udtStyle.FNeckline
                'draw box pleat extension
                Case Is = 28
                    SymbolName = "CfPleatForJeweled"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    If udtStyle.CollarStyle = 32 Then
                        'Do nothing
                    Else
                        SymbolName = "FOpen" & Replace(udtStyleText.FNeckline, " ", String.Empty)
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

        End If

        ' Closure 12 rebuilds sClosure as sNeck plus a length suffix, using the same ULength and
        ' iLength rules as the no-collar path. If no suffix case matches, sClosure keeps its
        ' earlier value and that is placed. That value is for example Dia, or DiaForJeweled on
        ' neckline 28 with a non-tie collar.
        Select Case udtStyle.UClosure
            Case Is = 12
                Select Case giGarmentType
                    Case Is = 3, 5
                        Select Case udtStyle.ULength
                            Case Is = 0
                                sClosure = sNeck & "Jumpsuit"
                            Case Is = 1
                                sClosure = sNeck & "Waist"
                            Case Is = 2, 3
                                sClosure = sNeck & "Empire"
                            Case Is = 4
                                sClosure = sNeck & "Short"
                        End Select

                    Case Else

                        Select Case iLength
                            Case Is = 1
                                Select Case udtStyleText.UStyle
                                    Case Is = "Crop Top", "Cropped", "Box"
                                        sClosure = sNeck & "Waist"
                                    Case Else
                                        sClosure = sNeck & "Short"
                                End Select

                            Case Is = 2
                                sClosure = sNeck & "Knee"

                            Case Is = 3
                                sClosure = sNeck & "Long"
                        End Select
                End Select

                SymbolName = sClosure
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

    End Sub
    ''' <summary>
    ''' Places the empire-line extension. A plunge neckline with ULength 0, 1 or 4 returns before
    ''' anything else, including GetNeckClosure. FDarts 7 always places the prefix plus Empire.
    ''' Otherwise jumpsuits place it except on necklines 13 and 14, and other garments decide by
    ''' closure.
    ''' </summary>
    Friend Sub GetEmpireExtensionDrawing()

        Select Case udtStyle.FNeckline
            Case Is = 38 'plunge
                Select Case udtStyle.ULength
                    Case Is = 0, 1, 4 'jumpsuit, waist, short
                        Exit Sub
                End Select
        End Select

        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)
        Select Case udtStyle.FDarts
            Case Is = 7
                SymbolName = sClosure & "Empire"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else

                Select Case giGarmentType
                    Case Is = 5
                        Select Case udtStyle.FNeckline
                            Case Is = 14, 13 'surplice
                            Case Else
                                SymbolName = sClosure & "Empire"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        Select Case udtStyle.UClosure
                            ' These closures normally carry a non-empty prefix, so 8 gives
                            ' BpEmpire and 15 gives BackEmpire. If a collar step cleared the
                            ' prefix, the name is Empire alone.
                            Case Is = 1, 2, 3, 7, 8, 15 'Single and Double Breast
                                SymbolName = sClosure & "Empire"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Closure 14 maps to an empty prefix, so the hidden variant's name is
                            ' written out in full.
                            Case Is = 14 'Hidden
                                SymbolName = "HidEmpire"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Closure 13 maps to Surplice, giving SurpliceEmpire, and only for
                            ' ULength 2 or 3.
                            Case Is = 13
                                Select Case udtStyle.ULength
                                    Case Is = 2, 3

                                        SymbolName = sClosure & "Empire"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Back closures add the prefixed empire line, normally BackEmpire,
                            ' only on the back-neck necklines; other necklines get no empire line
                            ' here.
                            Case Is = 0, 5 'I added this because when we have back closure we are also adding an empire line
                                Select Case udtStyle.FNeckline
                                    Case Is = 9, 10, 15, 18, 38, 42, 43, 46, 47, 52, 55 'Back Tied Neck, Back middle jewel, Pie Wedge, Deep V-Neck backtie, plunge neck add empire in back
                                        SymbolName = sClosure & "Empire"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Places the front closure line for the garment length. Sari and Katori blouse styles return
    ''' at once. Otherwise it refreshes length and fragments, places the empire extension, remaps
    ''' some closure prefixes and places the length-based line. It also adds open lines for FDarts 7
    ''' and for back closures on back-neck necklines.
    ''' </summary>
    Friend Sub GetNecklineExtensionDrawing()

        Select Case udtStyleText.UStyle

            Case "Sari Blouse Classic", "Sari Blouse Pinafore", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse Off Shoulder",
                 "Sari Blouse One Shoulder", "Sari Blouse Asymmetrica", "Sari Blouse Overlapped", "Sari Blouse Strapless", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"
                Exit Sub
        End Select

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)
        ' GetEmpireExtensionDrawing runs before the remapping below and calls GetNeckClosure
        ' itself, so it sees the unmapped prefixes.
        GetEmpireExtensionDrawing()

        ' The remap affects only names built in this method. Closure 14 becomes Hid, 15 becomes
        ' Open instead of Back, and a zip on garment type 4 becomes JacketZip.
        Select Case udtStyle.UClosure
            Case Is = 14
                sClosure = "Hid"
            Case Is = 15
                sClosure = "Open"
            Case Is = 3
                Select Case giGarmentType
                    Case Is = 4
                        sClosure = "JacketZip"
                    Case Else
                        sClosure = "Zip"
                End Select
        End Select

        ' Strapless with neckline 60 uses the Open line. Otherwise only a Back prefix is skipped,
        ' so an empty prefix places sLength alone.
        Select Case udtStyleText.UStyle
            Case Is = "Strapless"
                If udtStyle.FNeckline = 60 Then
                    SymbolName = "Open" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = sClosure & sLength
                    If Not sClosure = "Back" Then
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

            ' Petal, Split and Handkerchief peplums place nothing here. Other peplums place prefix
            ' plus sLength unless the prefix is Back or empty.
            Case Is = "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case Is = "Petal", "Split", "Handkerchief"

                    Case Else
                        SymbolName = sClosure & sLength
                        If Not sClosure = "Back" And Not sClosure = String.Empty Then
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

            Case Else
                'ADD Front and Back Lines if required
                Select Case udtStyleText.LStyle
                    ' Wrap Around always uses the Short line, skipped only for a Back prefix.
                    Case Is = "Wrap Around"
                        'Add the Back Line
                        If Not sClosure = "Back" Then
                            SymbolName = sClosure & "Short"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case Else
                        Select Case giGarmentType
                            ' Jumpsuits use prefix plus Jumpsuit, such as ZipJumpsuit, skipped for
                            ' a Back or empty prefix.
                            Case Is = 5 'Jumpsuit
                                SymbolName = sClosure & "Jumpsuit"
                                If Not sClosure = "Back" And Not sClosure = String.Empty Then
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                'Use front and back points to place empire line
                            Case Else

                                ' Inset panel and hip yoke styles use fixed suffixes, and Chevron
                                ' adds a Chevron prefix. The general case places prefix plus
                                ' sLength, so closure 15 gives Open followed by sLength, and skips
                                ' Back or empty prefixes.
                                Select Case udtStyleText.LStyle
                                    Case Is = "Front Inset Panel"
                                        SymbolName = sClosure & "Short"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = "Flared Hip Yoke", "Zig Zag Yoke"
                                        SymbolName = sClosure & "HipDepth"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = "Chevron"
                                        SymbolName = "Chevron" & sClosure & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = sClosure & sLength
                                        'Add label to back
                                        If Not sClosure = "Back" And Not sClosure = String.Empty Then
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End If

                                End Select
                        End Select
                End Select

        End Select

        ' FDarts 7 adds the Open line whatever the closure.
        If udtStyle.FDarts = 7 Then
            SymbolName = "Open" & sLength
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If

        'add open back vertical line to extension on back neck line variations
        Select Case udtStyle.FNeckline

            ' Back-neck necklines with closures 0 or 5 also get the Open line. Their prefix is
            ' normally Back, so the length line above was skipped and this line takes its place.
            Case Is = 9, 10, 15, 18, 38, 42, 43, 46, 47, 52, 55 'Back Tied Neck, Back middle jewel, Pie Wedge, Deep V-Neck backtie, plunge neck add empire in back
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then 'back
                    SymbolName = "Open" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Places one raglan neck symbol. Without a collar (0 or 38) the name follows the neckline, and
    ''' unlisted codes use RaglanJewelNeck. With a collar the name follows the collar family,
    ''' refined by neckline for bands, shirts, Henley, ribbing, ruffle, flounce, square, stand-fall
    ''' and wing-tip collars.
    ''' </summary>
    Friend Sub GetRaglanDrawing()

        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then

            Select Case udtStyle.FNeckline
                Case Is = 29
                    SymbolName = "RaglanVeeFrontNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 3
                    ' Closure 1 gives SngRaglanVNeck and 2 gives DblRaglanVNeck; all other
                    ' closures share RaglanVNeck. Neckline 16 follows the same pattern below.
                    Select Case udtStyle.UClosure
                        Case Is = 1
                            SymbolName = "SngRaglanVNeck"
                        Case Is = 2
                            SymbolName = "DblRaglanVNeck"
                        Case Else
                            SymbolName = "RaglanVNeck"
                    End Select

                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 2
                    SymbolName = "RaglanScoopNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 40
                    SymbolName = "RaglanBellNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 41
                    SymbolName = "RaglanDoublePointedNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 44
                    SymbolName = "RaglanNotchedSquareNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 45
                    SymbolName = "RaglanNotchedVeeNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 48
                    SymbolName = "RaglanPetalNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 38
                    SymbolName = "RaglanPlungeNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 49
                    SymbolName = "RaglanPointedNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 51
                    SymbolName = "RaglanPointedUpVeeNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 50
                    SymbolName = "RaglanPointedSweetheartNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 53
                    SymbolName = "RaglanScallopedNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 54
                    SymbolName = "RaglanStarNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 56
                    SymbolName = "RaglanTunicNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 16
                    Select Case udtStyle.UClosure
                        Case Is = 1
                            SymbolName = "SngRaglanCurvedVeeNeck"
                        Case Is = 2
                            SymbolName = "DblRaglanCurvedVeeNeck"
                        Case Else
                            SymbolName = "RaglanCurvedVeeNeck"
                    End Select
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 5
                    SymbolName = "RaglanSweetheartNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 6
                    SymbolName = "RaglanSquareNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 11
                    SymbolName = "RaglanLapelNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Is = 33
                    SymbolName = "RaglanCrewNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "RaglanJewelNeck"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select

        Else

            ' Each branch only assigns SymbolName, and one placement follows. Henley (42) with a
            ' neckline outside 1, 2, 3, 16 and 33, and lapel (26) with LapelStyle outside 1 to 3,
            ' assign nothing. In those cases the name left by the previous placement is placed.
            Select Case udtStyle.CollarStyle
                Case Is = 4, 5, 37, 43 ' bands
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanMandarinVNeck"
                        Case Is = 28
                            SymbolName = "RaglanMandarinJeweledVee"
                        Case Else
                            SymbolName = "RaglanMandarin"
                    End Select
                Case Is = 6 'bands
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanNehruVNeck"
                        Case Is = 28
                            SymbolName = "RaglanMandarinJeweledVee"
                        Case Else
                            SymbolName = "RaglanMandarin"
                    End Select

                Case Is = 1, 8, 30, 35, 39, 48
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanConvertibleVNeck"
                        Case Else
                            Select Case udtStyle.CollarStyleLine
                                Case Is = 3
                                    SymbolName = "RaglanScallopedCollar"
                                Case Else
                                    SymbolName = "RaglanConvertible"
                            End Select
                    End Select

                Case Is = 2
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanConvertibleVNeck"
                        Case Else
                            SymbolName = "RaglanShirt"
                    End Select

                Case Is = 44
                    SymbolName = "RaglanVeeNotched"

                Case Is = 45
                    SymbolName = "RaglanVeeStar"

                Case Is = 47
                    SymbolName = "RaglanVeeClover"

                Case Is = 46
                    SymbolName = "RaglanVeeWing"

                Case Is = 40
                    SymbolName = "RaglanCowlCollar"

                Case Is = 23
                    SymbolName = "RaglanCrossover"

                Case Is = 31, 33
                    SymbolName = "RaglanVNeck"

                Case Is = 3
                    SymbolName = "RaglanDressShirt"

                Case Is = 13, 14
                    SymbolName = "RaglanFlat"

                Case Is = 42
                    Select Case udtStyle.FNeckline
                        Case Is = 1, 33
                            SymbolName = "RaglanHenleyJewel"
                        Case Is = 2
                            SymbolName = "RaglanHenleyScoop"
                        Case Is = 3, 16
                            SymbolName = "RaglanHenleyVNeck"
                    End Select

                Case Is = 21
                    SymbolName = "RaglanItalianCollar"

                Case Is = 29
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanVNeckCollar"

                        Case Is = 2
                            SymbolName = "RaglanRibbing" 'Ribbing Scoop

                        Case Else
                            SymbolName = "RaglanCrewNeck"

                    End Select

                Case Is = 24
                    SymbolName = "RaglanRibbing"

                Case Is = 12
                    Select Case udtStyle.FNeckline
                        Case Is = 28
                            SymbolName = "RaglanMandarinJeweledVee"
                        Case Is = 1
                            SymbolName = "RaglanJewelFlounce"
                        Case Else
                            SymbolName = "RaglanRuffleCollar"
                    End Select

                Case Is = 22
                    Select Case udtStyle.FNeckline
                        Case Is = 28
                            SymbolName = "RaglanShirtJeweledVee"
                        Case Is = 1
                            SymbolName = "RaglanJewelFlounce"
                        Case Else
                            SymbolName = "RaglanFlounce"
                    End Select

                Case Is = 19, 20
                    SymbolName = "RaglanSailor"

                Case Is = 15
                    Select Case udtStyle.FNeckline
                        Case Is = 28
                            SymbolName = "RaglanSquareJeweledVee"
                        Case Else
                            SymbolName = "RaglanSquareCollar"
                    End Select

                Case Is = 25
                    SymbolName = "RaglanSquareNeckCollar"

                Case Is = 36 ' stand fall
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanStandFallVNeck"
                        Case Is = 28
                            SymbolName = "RaglanShirtJeweledVee"
                        Case Else
                            SymbolName = "RaglanStandFall"
                    End Select

                Case Is = 11
                    SymbolName = "RaglanTabCollar"

                Case Is = 18
                    SymbolName = "RaglanVNeckCollar"

                Case Is = 7 'wing tip
                    Select Case udtStyle.FNeckline
                        Case Is = 3, 16
                            SymbolName = "RaglanWingTipVNeck"
                        Case Is = 28
                            SymbolName = "RaglanJeweledVee"
                        Case Else
                            SymbolName = "RaglanWingTip"
                    End Select

                Case Is = 32 'wrapped
                    SymbolName = "RaglanWrappedTieCollar"

                ' Lapel: style 1 reads NotchShape for a clover, style 2 reads LapelShape, and
                ' style 3 has one squared form.
                Case 26 'lapel
                    Select Case udtStyle.LapelStyle
                        Case Is = 1
                            Select Case udtStyle.NotchShape
                                Case Is = 2
                                    SymbolName = "RaglanNotchClover"
                                Case Else
                                    SymbolName = "RaglanLapelNeck"
                            End Select
                        Case Is = 2
                            Select Case udtStyle.LapelShape
                                Case Is = 2
                                    SymbolName = "RaglanLapelPeakedClover"
                                Case Else
                                    SymbolName = "RaglanLapelPeaked"
                            End Select
                        Case Is = 3
                            SymbolName = "RaglanLapelSquared"
                    End Select

                Case Else
                    SymbolName = "RaglanJewelNeck"

            End Select

            PlaceDrawingSymbolBP(SymbolName, dpP0)

        End If

    End Sub
    ''' <summary>
    ''' Places strapless neck symbols. It recomputes fragments, which coerces the Strapless style's
    ''' neckline to 3, 5, 22 or 60. It then places the neck pair or a collar form for collars 12 and
    ''' 22, adds jumpsuit closure symbols and runs the neckline extension.
    ''' </summary>
    Friend Sub GetStraplessNecklineDrawing()

        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

        ' Sari Blouse Strapless places the bare neck, the closure-prefixed neck and, for closure
        ' 15, the strapless FOpen extension. It then returns before the jumpsuit and extension
        ' steps. GetNeckClosure tests only the exact Strapless text, so this style's neckline is
        ' not coerced.
        Select Case udtStyleText.UStyle
            Case Is = "Sari Blouse Strapless"
                SymbolName = "Strapless" & sNeck
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Strapless" & sClosure & sNeck
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                If udtStyle.UClosure = 15 Then
                    SymbolName = "Strapless" & sOpenExt
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                Exit Sub
        End Select

        Select Case udtStyle.CollarStyle
            Case Is = 12, 22
                ' Collars 12 and 22 place a single name of prefix, Strapless and collar, such as
                ' BackStrapless followed by sCollar for closure 0.
                SymbolName = sClosure & "Strapless" & sCollar
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case Else

                ' Neckline 60 uses fixed bra-top and empire symbols. Others place Strapless plus
                ' sNeck and Strapless plus prefix plus sNeck: a coerced neckline with closure 0
                ' gives StraplessStraight and StraplessBackStraight.
                Select Case udtStyle.FNeckline
                    Case Is = 60
                        SymbolName = "StraplessBraTop"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraplessEmpire"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else

                        SymbolName = "Strapless" & sNeck
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "Strapless" & sClosure & sNeck
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        ' Jumpsuits with back closures place the strapless open extension and the crotch line.
        ' Closures 1 to 3 place the closure's jumpsuit line, such as SngJumpsuit.
        If giGarmentType = 5 Then 'JumpSuit
            'remove any neckext for single, back or hidden
            Select Case udtStyle.UClosure
                Case Is = 0, 5 'back
                    SymbolName = "StraplessFOpen" & sNeck
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PantCrotch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case Is = 1, 2, 3
                    SymbolName = sClosure & "Jumpsuit"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        ' GetNecklineExtensionDrawing calls GetDrawingLength and GetNeckClosure itself, so it
        ' works from freshly computed fragments.
        GetNecklineExtensionDrawing()
    End Sub
    ''' <summary>
    ''' Places criss-cross strap symbols. Collars 12 and 22 place a right collar piece and a ruffle
    ''' or flounce piece, then the left arm. The pieces are unfitted when WaistFit is 2 or FDarts is
    ''' 0, and fitted otherwise. Other collars place both arms unless SleeveStyle is 27, in which
    ''' case nothing is placed.
    ''' </summary>
    Friend Sub GetCrissCrossDrawing()

        Select Case udtStyle.CollarStyle
            Case Is = 12
                Select Case udtStyle.WaistFit
                    Case Is = 2
                        SymbolName = "CrissCrossCollarUnfittedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CrissCrossRuffleUnfitted"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        Select Case udtStyle.FDarts
                            Case Is = 0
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

                SymbolName = "CrissCrossArmL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case Is = 22
                Select Case udtStyle.WaistFit
                    Case Is = 2
                        SymbolName = "CrissCrossCollarUnfittedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CrissCrossFlounceUnfitted"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        Select Case udtStyle.FDarts
                            Case Is = 0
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

                SymbolName = "CrissCrossArmL"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case Else
                If udtStyle.SleeveStyle <> 27 Then
                    SymbolName = "CrissCrossArmR"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "CrissCrossArmL"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Places wrapped-skirt extension symbols. It refreshes iLength through GetDrawingLength and
    ''' adds a wrap waistband for hip-band garments (type 8). Shape symbols are then chosen by
    ''' SkirtWrapShape: Jeans and Hip Hugger styles take Hip variants, and ULength 4 takes Drop
    ''' variants where a shape has them.
    ''' </summary>
    Friend Sub GetSkirtWrapShapeDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Only LWaist 1, 4, 6 and 8 place a waistband button symbol; 5, 7 and other values place
        ' none.
        If giGarmentType = 8 Then 'hipband
            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                Select Case udtStyle.LWaist
                    Case Is = 1, 4, 6, 8 'fitted, contoured, elastic, straight
                        SymbolName = "HipWrapButtonWaistband"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 5 'hip band
                    Case Is = 7 'tab and belt
                End Select
            Else
                Select Case udtStyle.LWaist
                    Case Is = 1, 4, 6, 8 'fitted, contoured, elastic, straight
                        SymbolName = "WrapButtonWaistband"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 5 'hip band
                    Case Is = 7 'tab and belt
                End Select
            End If
        End If

        Select Case udtStyle.SkirtWrapShape

            ' Straight shape: the hip extension test reads the shape's display text, not its code,
            ' so it appears only when that text is Straight or Rounded. Other styles skip the
            ' short extension when ULength is 4. Length lines follow only for iLength 3 and 2.
            Case Is = 1 'straight
                'add jeans yoke
                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Rounded" Then
                        SymbolName = "HipWrapExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Else

                    If Not (udtStyle.ULength = 4) Then
                        SymbolName = "WrapExtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

                Select Case iLength
                    Case Is = 3


                        SymbolName = "WrapExtLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Is = 2

                        SymbolName = "WrapExtKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select


            ' Diagonal shape: Long for iLength 3 and Knee for every other value, including 1,
            ' unlike the straight and rounded shapes, which place nothing for 1.
            Case Is = 2 'deginal

                If udtStyle.ULength = 4 Then
                    Select Case iLength
                        Case Is = 3
                            SymbolName = "DiagonalDropLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "DiagonalDropKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else

                    If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "DiagonalHipLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DiagonalHipKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Else
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "DiagonalWrapLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DiagonalWrapKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

            ' Rounded repeats the straight case's extension logic and places the Rounded length
            ' symbols.
            Case Is = 3 'rounded


                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Rounded" Then
                        SymbolName = "HipWrapExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Else
                    If Not (udtStyle.ULength = 4) Then
                        SymbolName = "WrapExtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

                Select Case iLength
                    Case Is = 3

                        SymbolName = "RoundedLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Is = 2

                        SymbolName = "RoundedKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Curved follows the diagonal pattern: Drop for ULength 4, Hip for Jeans and Hip
            ' Hugger, plain otherwise, and Knee for any iLength except 3.
            Case Is = 4 'curved

                If udtStyle.ULength = 4 Then
                    Select Case iLength

                        Case Is = 3
                            SymbolName = "CurvedDropLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case Else
                            SymbolName = "CurvedDropKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                Else

                    If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                        Select Case iLength

                            Case Is = 3
                                SymbolName = "CurvedHipLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "CurvedHipKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Else
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "CurvedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else

                                SymbolName = "CurvedKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

            ' Petals: LStyle code 6 or ULength 4 takes the Yoke petal set; otherwise the Hip or
            ' plain petal set. HemlineSweep 1, 2 and 3 choose Straight, Flared and Tapered, and
            ' other sweeps place nothing. Example: HemlineSweep 2, Jeans and iLength 1 give
            ' FlaredPetalHipKnee.
            Case Is = 6 'petals


                If udtStyle.LStyle = 6 Or udtStyle.ULength = 4 Then
                    Select Case udtStyle.HemlineSweep
                        Case Is = 1
                            Select Case iLength
                                Case Is = 3
                                    SymbolName = "StraightYokePetalLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else
                                    SymbolName = "StraightYokePetalKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case Is = 2
                            Select Case iLength
                                Case Is = 3
                                    SymbolName = "FlaredYokePetalLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else
                                    SymbolName = "FlaredYokePetalKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case Is = 3
                            Select Case iLength
                                Case Is = 3
                                    SymbolName = "TaperedYokePetalLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case Else
                                    SymbolName = "TaperedYokePetalKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                Else
                    Select Case udtStyle.HemlineSweep
                        Case Is = 1
                            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                                Select Case iLength
                                    Case Is = 3
                                        SymbolName = "StraightPetalHipLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "StraightPetalHipKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Else
                                Select Case iLength
                                    Case Is = 3
                                        SymbolName = "StraightPetalLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "StraightPetalKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If

                        Case Is = 2
                            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                                Select Case iLength
                                    Case Is = 3
                                        SymbolName = "FlaredPetalHipLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "FlaredPetalHipKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Else
                                Select Case iLength
                                    Case Is = 3
                                        SymbolName = "FlaredPetalLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "FlaredPetalKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If

                        Case Is = 3
                            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                                Select Case iLength
                                    Case Is = 3
                                        SymbolName = "TaperedPetalHipLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "TaperedPetalHipKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Else
                                Select Case iLength
                                    Case Is = 3
                                        SymbolName = "TaperedPetalLong"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "TaperedPetalKnee"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                    End Select

                End If

            ' Scalloped follows the same pattern: Drop for ULength 4, Hip for Jeans and Hip
            ' Hugger, plain otherwise, and Long only for iLength 3.
            Case Is = 5 'scalloped
                If udtStyle.ULength = 4 Then
                    Select Case iLength
                        Case Is = 3
                            SymbolName = "ScallopedDropLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case Else
                            SymbolName = "ScallopedDropKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                Else
                    If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "ScallopedHipLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ScallopedHipKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Else
                        Select Case iLength
                            Case Is = 3

                                SymbolName = "ScallopedLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "ScallopedKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

        End Select

    End Sub
End Module
