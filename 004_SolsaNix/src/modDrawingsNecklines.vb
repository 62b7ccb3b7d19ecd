' Turns the garment's numeric style codes and style text in udtStyle and udtStyleText into symbol
' names, and places those symbols for necklines, collars, closures, raglan sleeves, empire lines,
' front openings, criss-cross details, wrapped skirts and swimwear backs. GetNeckClosure converts
' the codes into name fragments held in module fields. The drawing methods join those fragments
' into names for PlaceDrawingSymbolBP, always at dpP0. GetNecklineDrawing is the main path: it
' loads the length and neck/closure fragments, draws the raglan neck if needed, then the plain
' neckline or GetCollarDrawing, then the front opening and GetNecklineExtensionDrawing. Several of
' these methods call GetNeckClosure again, so a change one step makes to a fragment field can be
' replaced by the next step.
Imports DevExpress.Skins.Info
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraRichEdit.Keyboard
Imports DevExpress.XtraRichEdit.Ranges
Imports DevExpress.Office.Utils
Imports System.Data.SqlServerCe
Imports CADEngine
Imports System.Reflection
Imports System.Windows
Imports System.Math
Imports DevExpress.Utils.Menu.Win32

''' <summary>
''' Every method here reads and writes the same module fields, so calls are not independent: each
''' call can rewrite the fragments and SymbolName that the next call sees.
''' </summary>
Module modDrawingsNecklines
    ''' <summary>
    ''' Holds the name of the symbol about to be placed; each drawing step assigns it just before
    ''' calling PlaceDrawingSymbolBP, so between calls it holds whatever was placed last.
    ''' </summary>
    Dim SymbolName As String
    ''' <summary>
    ''' Name fragments shared by the drawing methods. sClosure, sNeck, sCollar and sOpenExt are
    ''' written by GetNeckClosure, and sLength, sPantLeg and sBClosure are handed to
    ''' GetDrawingLength. Callers here run GetDrawingLength before GetNeckClosure, so the closure
    ''' name the drawing code uses is the one GetNeckClosure set.
    ''' </summary>
    Dim sClosure As String
    Dim sBClosure As String
    Dim sNeck As String
    Dim sCollar As String
    Dim sOpenExt As String
    Dim sLength As String
    Dim sPantLeg As String
    ''' <summary>
    ''' Length code handed to GetDrawingLength; the box-pleat and wrap-skirt code picks its Long,
    ''' Knee and Short symbols for values 3, 2 and 1.
    ''' </summary>
    Dim iLength As Integer = 0
    ''' <summary>
    ''' The placement point passed to every PlaceDrawingSymbolBP call in this module; nothing here
    ''' assigns it, so it keeps its initial Nothing value.
    ''' </summary>
    Private dpP0 As modStructures.Point2d = Nothing

    ''' <summary>
    ''' Fills the four ByRef fragments in passes over closure, neck, collar and front opening, then
    ''' applies suffix rules for jeweled vee and V necklines and the Bandeau override. The
    ''' parameters share names with the module fields, and callers here pass those fields, so the
    ''' fields are what get written. A later pass can undo an earlier one; for example, collar codes
    ''' 11, 33 and 40 blank the closure that the first pass chose.
    ''' </summary>
    Friend Sub GetNeckClosure(ByRef sClosure As String, ByRef sNeck As String, ByRef sCollar As String,
                              ByRef sOpenExt As String)

        'Get the Neckline and closures used for most garments under 
        '"Tops"
        Dim Yes As Boolean = True
        ' All four outputs start empty, so a code that no Case assigns, such as closure codes 3 to
        ' 10, yields an empty fragment rather than one left over from the previous call.
        sClosure = String.Empty
        sNeck = String.Empty
        sCollar = String.Empty
        sOpenExt = String.Empty


        ' Maps the closure code to the prefix that begins most symbol names: 1 gives "Sng", 20
        ' gives "Dbl", and both 0 and 7 give "Back". Any unlisted code keeps the empty start
        ' value.
        Select Case udtStyle.UClosure

            Case Is = 1
                sClosure = "Sng"
            Case Is = 20
                sClosure = "Dbl"
            Case Is = 2
                sClosure = "Zip"
            Case Is = 7
                sClosure = "Back"
            Case Is = 21
                sClosure = "Bp"
            Case Is = 22
                sClosure = "Hid"
            Case Is = 0
                sClosure = "Back"
            Case Is = 12
                sClosure = "Dia"
            Case Is = 13
                sClosure = "Surplice"
            Case Is = 14
                sClosure = String.Empty
            Case Is = 11
                '1889 - Need to blank out closure for Sports Top
                'when style is Tie Front
                'Changed to allow for tie front selected in Ext/Overlays
                'rather than Closure
                sClosure = String.Empty
            Case Is = 3
            Case Is = 4
            Case Is = 5
            Case Is = 6
            Case Is = 8
            Case Is = 9
            Case Is = 10

        End Select
        ' Neck name. Code 19 depends on length, a few codes have fixed names, 100 gives no name,
        ' and every other code uses the neckline's style text after RemoveSpaces.
        Select Case udtStyle.FNeckline
            Case Is = 19
                Select Case udtStyle.ULength
                    ' ULength 2 and 4 choose the empire form here; the same pair selects empire
                    ' symbols in the bodysuit and empire-extension code.
                    Case Is = 2, 4
                        sNeck = "EmpireSurpliceNeck"
                    Case Else
                        sNeck = "SurpliceNeck"
                End Select
            Case Is = 43
                sNeck = "ScallopedNeck"
            Case Is = 4
                sNeck = "VNeck"
            ' Codes 25 and 26 share the "Jewel" name, and the open-extension pass below also
            ' treats them as one case.
            Case Is = 25, 26
                sNeck = "Jewel"
            ' With no neck name, a symbol built as closure plus neck is just the closure name, for
            ' example "Sng".
            Case Is = 100
                sNeck = String.Empty
            Case Else
                sNeck = RemoveSpaces(udtStyleText.FNeckline)
        End Select

        Select Case udtStyle.CollarStyle
            Case Is = 0, 38
                'No Collar required
                sCollar = String.Empty
            Case Is = 1
                Select Case udtStyle.CollarStyleLine
                    Case Is = 1    '(Rolled)
                        If udtStyle.CollarBand Then
                            'Dress Shirt Collar Edge
                            sCollar = "DressShirt"
                        Else
                            'Convertible Collar Edge
                            sCollar = "Convertible"
                        End If
                    Case Is = 2    '(ShirpEdge)
                        If udtStyle.CollarBand Then
                            'Dress Shirt Collar Edge
                            sCollar = "DressShirt"
                        Else
                            'WingTip Collar Edge
                            sCollar = "WingTip"
                        End If
                    Case Is = 3    '(Scalloped)
                        If udtStyle.CollarBand Then
                            'Scalloped Band
                            sCollar = "ScallopedBand"
                        Else
                            'Scalloped Collar
                            sCollar = "Scalloped"
                        End If
                End Select

            Case Is = 50
                'Cowl Collar
                sCollar = "CowlCollar"
            Case Is = 42
                'Dress Shirt Collar
                sCollar = "DressShirt"
            Case Is = 7
                sCollar = "WingTip"
            Case Is = 36
                sCollar = "StandFall"
            Case Is = 8
                sCollar = "KnitBand"
            Case Is = 41
                sCollar = "MockTurtleneck"
            Case Is = 10
                sCollar = "BowTie"
            Case Is = 11
                sCollar = "TabCollar"
                ' Tab collars draw without a closure prefix, so the closure name chosen in the
                ' first pass is cleared here.
                sClosure = String.Empty
            Case Is = 32
                'Wrapped Tie Extension
                If udtStyle.CFBoxPleat Then
                    sCollar = "WrappedTieBoxPleat"
                    sOpenExt = String.Empty
                Else
                    sCollar = "WrappedTie"
                End If

            Case Is = 48
                'Three Button Link
                sCollar = "CutOnBand"
            Case Is = 44
                'Vee Collar with Notch
                sCollar = "VeeNotch"
            Case Is = 45
                'Vee Collar with Star
                sCollar = "VeeStar"
            Case Is = 46
                'Vee Collar with Wing
                sCollar = "VeeWing"
            Case Is = 47
                'Vee Collar with Clover
                sCollar = "VeeClover"
            Case Is = 14
                'Peter Pan
                sCollar = "PeterPan"
            Case Is = 49
                sCollar = "SquareCollar"
                'Fitted Hood Collar
            Case Is = 16
                sCollar = "FittedHood"
                'Loose Hood Collar
            Case Is = 17
                sCollar = "LooseHood"
            Case Is = 39
                'Sport Hood Collar
                sCollar = "SportHood"
            Case Is = 24
                'Scoop Neck Collar
                sCollar = "ScoopNeck"
            Case Is = 25
                'Square Neck Collar
                sCollar = "SquareNeck"
            Case Is = 34
                'Boat Neck Collar
                sCollar = "BoatNeck"
            Case Is = 18
                'V Neck Collar
                sCollar = "VeeNeck"
            Case Is = 20
                'Inset Sailor
                sCollar = "InsetSailor"
            Case Is = 31
                'Inset Cowl
                sCollar = "InsetCowl"
            Case Is = 23
                'Veed Ribbed Neckline
                sCollar = "VeeRibbing"
            Case Is = 33
                'Triangle Drape Neckline
                sCollar = "TriangleDrape"
                ' Triangle drape clears both the closure and the open extension. The neckline pass
                ' below assigns sOpenExt again, and the collar pass then clears it once more for
                ' code 33.
                sClosure = String.Empty
                sOpenExt = String.Empty
            Case Is = 40
                'Henley
                Select Case udtStyle.FNeckline
                    Case Is = 15   '(Crew)
                        sCollar = "HenleyJewel"
                    Case Is = 1   '(Jewel)
                        sCollar = "HenleyJewel"
                    Case Is = 3  '(Scoop)
                        sCollar = "HenleyScoop"
                    Case Is = 4 '(VNeck)
                        sCollar = "HenleyVNeck"
                    Case Is = 5  '(CurvedVee)
                        sCollar = "HenleyCurvedVee"
                    Case Is = 2 '(Jeweled Vee)


                End Select
                ' Henley collar symbols are drawn without a closure prefix.
                sClosure = String.Empty
            Case Is = 29
                Select Case udtStyle.FNeckline
                    Case Is = 3 '(Scoop or HighScoop)
                        sCollar = "RibbingScoop"
                    Case Else
                        sCollar = "Ribbing"
                End Select
            Case Is = 19
                'Sailor Collar
                sCollar = "Sailor"
            Case Is = 27
                ' The shawl name comes from ShawlType, and type 3 is split again by NotchShape. A
                ' value that no Case matches leaves sCollar empty.
                Select Case udtStyle.ShawlType
                    Case 1
                        sCollar = "Shawl"
                    Case 2
                        sCollar = "WingShawl"

                    Case 3
                        'Could be square, v, or round notched
                        Select Case udtStyle.NotchShape
                            Case 1
                                'V
                                sCollar = "VNotchShawl"
                            Case 2
                                'Square
                                sCollar = "SquareNotchShawl"
                            Case 3
                                'Round
                                sCollar = "RoundNotchShawl"
                        End Select

                    Case 4
                        'Scallop
                        sCollar = "ScallopedShawl"

                End Select

            Case Else
                ' Any other collar code uses the collar's style text as it stands; unlike the
                ' default neck name, RemoveSpaces is not applied.
                sCollar = udtStyleText.CollarStyle
        End Select
        'Determine the Open Extension Symbol name if it is needed in the drawing
        Select Case udtStyle.FNeckline
            ' Jewel necklines 25 and 26 normally use "FOpenJewel"; with the wrapped tie collar
            ' (32), sOpenExt keeps whatever the collar pass left in it.
            Case Is = 25, 26
                If udtStyle.CollarStyle = 32 Then
                Else
                    sOpenExt = "FOpenJewel"
                End If
            Case Is = 43
                sOpenExt = "FOpenScallopedNeck"
            Case Is = 4
                sOpenExt = "FOpenVNeck"
            Case Is = 8, 28
                sOpenExt = "FOpenSweetheart"
            Case Else
                ' The default open extension is "FOpen" plus the neckline text after RemoveSpaces,
                ' built the same way as the default neck name.
                sOpenExt = "FOpen" & RemoveSpaces(udtStyleText.FNeckline)
        End Select
        ' Second open-extension pass, in which the collar type replaces the neckline-based name.
        ' Many collar families check the neckline again: 2 selects the jeweled vee opening, and 4
        ' or 5 select a veed form. Collar codes that are not listed keep the value from the
        ' neckline pass.
        Select Case udtStyle.CollarStyle
            Case Is = 1, 2, 36
                Select Case udtStyle.CollarBand
                    ' Yes is the local True, so a banded collar of these codes gets the
                    ' dress-shirt opening whatever the neckline; only the Bandeau rule at the end
                    ' can replace it.
                    Case Is = Yes

                        sOpenExt = "FOpenDressShirt"

                    Case Else
                        Select Case udtStyle.FNeckline
                            Case Is = 2
                                sOpenExt = "FOpenJeweledVee"
                            Case Is = 4, 5
                                'Veed Band
                                sOpenExt = "FOpenConvertibleVNeck"
                            Case Else
                                sOpenExt = "FOpenConvertible"
                        End Select
                End Select

            Case Is = 42
                'Dress Shirt Collar
                sOpenExt = "FOpenDressShirt"
            Case Is = 4, 5, 6, 37, 41
                Select Case udtStyle.FNeckline
                    Case Is = 2
                        sOpenExt = "FOpenJeweledVee"
                    Case Is = 4, 5
                        'Veed band
                        sOpenExt = "FOpenMandarinVNeck"
                    Case Else
                        sOpenExt = "FOpenBand"
                End Select
            Case Is = 10
                sOpenExt = "FOpenBowTie"
            Case Is = 32
                If udtStyle.CFBoxPleat Then
                Else
                    sOpenExt = "FOpenWrappedTie"
                End If

            Case Is = 7, 8, 30, 35, 43
                'These collars may or may not have a dart in them.  The
                'process to draw all of the darted necklines is the 
                'same.
                Select Case udtStyle.FNeckline
                    Case Is = 2
                        sOpenExt = "FOpenJeweledVee"
                    Case Else
                        sOpenExt = "FOpenDarted"
                End Select
            Case Is = 12

                Select Case udtStyle.FNeckline
                    Case Is = 2
                        'Frill with Jeweled Vee Opening.
                        sOpenExt = "FOpenJeweledVee"
                    Case Is = 3
                        'Frill With Scoop Neck
                        sOpenExt = "FOpenRuffleScoop"
                    Case Else
                        'Frill with Jewel or V Neck.
                        sOpenExt = "FOpenRuffle"
                End Select

            Case Is = 22
                Select Case udtStyle.FNeckline
                    Case Is = 2
                        sOpenExt = "FOpenJeweledVee"
                    Case Is = 4, 5
                        sOpenExt = "FOpenFlounceVNeck"
                    Case Is = 3
                        sOpenExt = "FOpenRuffleScoop"
                    Case Else
                        sOpenExt = "FOpenRuffle"
                End Select

            Case Is = 13
                'Flat Extension
                sOpenExt = "FOpenFlat"
            Case Is = 14
                'Peter Pan Extension
                sOpenExt = "FOpenPeterPan"
            Case Is = 49
                'Square Extension
                sOpenExt = "FOpenSquareCollar"
            Case Is = 16,
                    39
                'Fitted Hood
                sOpenExt = "FOpenFittedHood"
            Case Is = 17
                'Loose Hood
                sOpenExt = "FOpenLooseHood"
            Case Is = 29
                'Veed Ribbed Neckline
                Select Case udtStyle.FNeckline
                    Case Is = 3
                        sOpenExt = "FOpenRibbingScoop"
                    Case Is = 4, 5
                        sOpenExt = "FOpenRibbingVNeck"
                    Case Else
                        sOpenExt = "FOpenRibbing"
                End Select
            Case Is = 18
                sOpenExt = "FOpenVNeck"
            Case Is = 33
                ' Triangle drape has no front opening symbol, matching the blanks set in the
                ' collar pass.
                sOpenExt = String.Empty
                'Sailor
            Case Is = 19
                'Sailor Collar
                sOpenExt = "FOpenSailor"
                'Sailor Inset
            Case Is = 20
                sOpenExt = "FOpenSailorInset"
            Case Is = 21
                sOpenExt = "FOpenItalian"
            Case Is = 24
                sOpenExt = "FOpenScoop"
            Case Is = 25
                sOpenExt = "FOpenSquareNeck"
            Case Is = 34
                sOpenExt = "FOpenBoatNeck"

        End Select

        Select Case udtStyle.FNeckline
            Case Is = 2
                If udtStyle.CollarStyle = 32 Xor udtStyle.CollarStyle = 10 Then
                Else
                    sCollar = sCollar & "JeweledVee"
                End If
            Case Is = 4, 5
                Select Case udtStyle.CollarStyle
                    Case Is = 1, 2, 4, 6, 7, 22, 29, 36
                        sCollar = sCollar & "VNeck"
                End Select
        End Select
        ' A Bandeau bodice replaces every open-extension choice made above.
        If udtStyleText.BodiceStyle = "Bandeau" Then
            sOpenExt = "FOpenBandeau"
        End If

    End Sub


    ''' <summary>
    ''' Main neckline entry. It loads the length and name fragments, then draws in a fixed order:
    ''' the raglan neck for raglan sleeves, the plain neckline or the collar, the front opening, and
    ''' finally the body extension. Helpers called here without their own handler raise exceptions
    ''' into this method's Catch, which stops the remaining steps.
    ''' </summary>
    Friend Sub GetNecklineDrawing()

        'Purpose is to control the level to delegate on for drawing
        'the proper neckline

        Try
            ' The length comes first because the box-pleat choices below read iLength.
            ' GetNeckClosure then supplies the closure, neck, collar and opening names that this
            ' method joins into symbols.
            GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
            GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

            ' A raglan sleeve (32) first gets its own neck symbol; the regular neckline or collar
            ' drawing below still runs afterwards.
            If udtStyle.SleeveStyle = 32 Then
                'Begin with raglan neckline drawing
                GetRaglanDrawing()
            End If
            ' Collar codes 0 and 38 mean no collar, so the neckline is built here from the closure
            ' and neck names; every other collar goes to GetCollarDrawing.
            Select Case udtStyle.CollarStyle
                Case Is = 0,
                                38
                    Select Case udtStyleText.UStyle
                        Case Is = "Sundress", "Off Shoulder"
                            ' A Sundress neckline other than 4 or 18 is forced to 4 in the shared
                            ' style record. Every later reader of FNeckline in this run, including
                            ' the GetNeckClosure calls inside the extension drawing, sees 4; sNeck
                            ' for the symbol placed just below was chosen before the change.
                            If udtStyleText.UStyle = "Sundress" And
                                udtStyle.FNeckline <> 4 And udtStyle.FNeckline <> 18 Then
                                udtStyle.FNeckline = 4
                            End If
                            If udtStyleText.UStyle = "Sundress" Then
                                ' The style prefix goes in front of the closure; for example,
                                ' closure "Sng" with neck "VNeck" gives "SundressSngVNeck".
                                sClosure = "Sundress" & sClosure
                            End If
                            If udtStyleText.UStyle = "Off Shoulder" Then
                                sClosure = "OffShoulder" & sClosure
                            End If

                            SymbolName = sClosure & sNeck
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case Else


                            'Spaghetti Strap
                            Select Case udtStyleText.BodiceStyle
                                ' A spaghetti strap bodice prefixes the closure; for example,
                                ' "Back" with "Jewel" gives "SpaghettiBackJewel". Exit Select
                                ' leaves the bodice choice, so the jewel reliefs and box-pleat
                                ' symbols below are skipped.
                                Case Is = "Spaghetti Strap"
                                    'voiding the decisions here for Spaghetti Strap
                                    'The Symbol is being built from base symbol. Success.
                                    sClosure = "Spaghetti" & sClosure
                                    SymbolName = sClosure & sNeck
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Exit Select
                                Case Is = "Bandeau"
                                    'This section of code covers the decisions
                                    'to draw the open and closed bandeau tops.
                                    Select Case udtStyle.UClosure
                                        Case Is = 1
                                            SymbolName = "SngBandeau"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Is = 2
                                            SymbolName = "ZipBandeau"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Is = 7
                                            SymbolName = "BackBandeau"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "FOpenBandeau"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "BackBandeau"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case Else
                                    ' Plain neckline symbol built from closure plus neck; for
                                    ' example, UClosure 1 with FNeckline 4 gives "SngVNeck".
                                    SymbolName = sClosure & sNeck
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    ' Relief symbols that fit a jewel back into the front
                                    ' neckline. The first group draws "JewelForJewel" only for the
                                    ' listed back necklines. The second group always draws
                                    ' "JewelForVNeck". The third draws "JewelFor" plus the neck
                                    ' name only when BNeckline is 1; for example, neckline 4 gives
                                    ' "JewelForVNeck".
                                    Select Case udtStyle.FNeckline
                                        Case Is = 1, 2, 10,
                                                        11, 12, 25, 26,
                                                        27, 28, 36, 37,
                                                        38, 39, 42, 45,
                                                        46, 48, 49, 50
                                            Select Case udtStyle.BNeckline
                                                Case Is = 1, 8,
                                                                14, 15,
                                                                42
                                                    SymbolName = "JewelForJewel"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Case Is = 33, 34, 35, 41, 43, 44, 47
                                            'Jewel Neckline for an oddball neckline
                                            SymbolName = "JewelForVNeck"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Is = 3, 4, 5, 8, 9, 13, 40
                                            If udtStyle.BNeckline = 1 Then
                                                SymbolName = "JewelFor" & sNeck
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End If
                                    End Select
                                    ' Box-pleat detail depends on the style text. Yoked styles
                                    ' place nothing, and cropped and box styles place the waist
                                    ' pleat. All other styles choose by iLength 3, 2 or 1; any
                                    ' other iLength places no pleat length, although a jeweled vee
                                    ' neckline still adds its pleat relief.
                                    If udtStyle.CFBoxPleat Then
                                        'Add the CF Pleat detail to the changes
                                        'depending upon the garment length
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
                                                    Case Is = 2
                                                        SymbolName = "CfPleatForJeweled"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                        End Select
                                    End If
                            End Select

                    End Select
                Case Else

                    ' GetCollarDrawing runs GetNeckClosure again, so it rebuilds the closure and
                    ' collar names from the style instead of using the fields as they stand here.
                    GetCollarDrawing()
            End Select

            'For Bodysuits, call the line for the opening
            If udtStyleText.UStyle = "Bodysuit" Then
                ' For bodysuits, only closure code 0 places the opening symbol from sOpenExt.
                Select Case udtStyle.UClosure
                    Case Is = 0
                        SymbolName = sOpenExt
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else
                ' For other garments, the listed necklines place the opening only for closure 0 or
                ' 7. All other necklines place it when the closure is 7, FDarts is 12 or there is
                ' a box pleat.
                Select Case udtStyle.FNeckline
                    Case Is = 10, 11, 12, 21, 33, 36, 37, 38, 39, 42, 45
                        '11071 08/29/07 Changed Case line below for
                        'inclusion of Neck Yoke and Pleated Banded Scoop
                        Select Case udtStyle.UClosure
                            Case Is = 0, 7
                                SymbolName = sOpenExt
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        'Tie Front for Jewel 
                        If udtStyle.UClosure = 7 Or
                                        udtStyle.FDarts = 12 Or
                                        udtStyle.CFBoxPleat Then
                            If udtStyleText.BodiceStyle = "Spaghetti Strap" Then
                                ' A spaghetti strap bodice uses the spaghetti form of the opening;
                                ' for example, "FOpenVNeck" becomes "SpaghettiFOpenVNeck".
                                SymbolName = "Spaghetti" & sOpenExt
                            Else
                                SymbolName = sOpenExt
                            End If
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            End If

            ' Final extension step, chosen by style text. Bodysuits add crotch and empire lines
            ' before the extension, Sports Top draws no extension, and other styles skip it for
            ' closure codes 11 and 12.
            Select Case udtStyleText.UStyle

                Case Is = "Bodysuit"
                    Select Case udtStyle.UClosure
                        Case Is = 0, 14
                            SymbolName = "PantCrotch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                    ' For neckline 30, ULength 1 adds the crotch line, and ULength 2 or 4 add the
                    ' back empire line followed by the crotch line.
                    If udtStyle.FNeckline = 30 Then
                        Select Case udtStyle.ULength
                            Case Is = 1

                                SymbolName = "PantCrotch"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2, 4

                                SymbolName = "BackEmpire"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = "PantCrotch"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    End If

                    ' Every bodysuit gets the extension after its crotch and empire lines.
                    GetNecklineExtensionDrawing()

                Case Is = "Sports Top"

                Case Else
                    Select Case udtStyle.UClosure
                        '11964 10/16/07
                        Case Is = 11, 12

                        Case Else
                            GetNecklineExtensionDrawing()
                    End Select

            End Select

        Catch ex As Exception
            ' GeneralError receives the failing method's name; no symbols after the point of
            ' failure are placed.
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try


    End Sub


    ''' <summary>
    ''' Draws necklines that have a collar: the collar symbol, closure reliefs for jeweled vee,
    ''' triangle extensions for necklines 10 to 12, the Grecian relief for collar 33, and box-pleat
    ''' details. It calls GetNeckClosure on entry, so prefixes that GetNecklineDrawing added to
    ''' sClosure are not carried over.
    ''' </summary>
    Friend Sub GetCollarDrawing()

        'Purpose is to draw the neckline, closure, and collar style
        'based upon the styles.
        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

        Try
            ' On a jeweled vee neckline (2), the wrapped tie and bow tie collars take the closure
            ' prefix directly. Any other collar is placed alone, and the closure is placed as a
            ' separate symbol; for example, "Sng" becomes "SngForJeweled", and that suffixed value
            ' stays in sClosure until GetNeckClosure next runs.
            Select Case udtStyle.FNeckline
                Case Is = 2
                    'If the neckline is jeweled, start adding the collar
                    'appropriately for the closure and garment type.

                    Select Case udtStyle.CollarStyle
                        Case Is = 10,
                                            32
                            SymbolName = sClosure & sCollar
                            PlaceDrawingSymbolBP(SymbolName, dpP0)


                        Case Else
                            'Core symbol the Closure and Collar Style

                            SymbolName = sCollar
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            sClosure = sClosure & "ForJeweled"
                            SymbolName = sClosure
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                ' Necklines 10 to 12 always use the back form of the collar, such as
                ' "BackDressShirt", whatever the closure.
                Case Is = 10, 11, 12
                    SymbolName = "Back" & sCollar
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = sClosure & sCollar
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
            'Adds the relief for Jeweled Vee
            'Covers 2 different styles.
            Select Case udtStyle.FNeckline
                ' For necklines 10 to 12, the closure-for-neck relief is placed first, then a
                ' triangle extension chosen by collar family. Closed fronts (closure 1 or 2) get
                ' the plain form and open fronts (0 or 7) the "FOpen" form. Collar codes in the
                ' empty Cases, and any other closures, add no triangle.
                Case Is = 10, 11, 12
                    SymbolName = sClosure & "For" & sNeck
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.CollarStyle
                        Case Is = 4, 5, 6, 37, 41
                            Select Case udtStyle.UClosure
                                Case Is = 1, 2
                                    SymbolName = "TriangleExtForBand"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 0, 7
                                    SymbolName = "FOpenTriangleExtForBand"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Is = 16, 17, 39
                            Select Case udtStyle.UClosure
                                Case Is = 1, 2
                                    SymbolName = "TriangleExtForHood"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 0, 7
                                    SymbolName = "FOpenTriangleExtForHood"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Is = 1, 2, 42
                            Select Case udtStyle.UClosure
                                Case Is = 1, 2
                                    SymbolName = "TriangleExtForShirt"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 0, 7
                                    SymbolName = "FOpenTriangleExtForShirt"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Is = 7, 8, 30, 35, 36, 43
                            Select Case udtStyle.UClosure
                                Case Is = 1, 2
                                    SymbolName = "TriangleExtForDarted"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 0, 7
                                    SymbolName = "FOpenTriangleExtForDarted"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Is = 3
                        Case Is = 9
                        Case Is = 10
                        Case Is = 11
                        Case Is = 12
                        Case Is = 13
                        Case Is = 14
                        Case Is = 15
                        Case Is = 31
                        Case Is = 32
                        Case Is = 33
                        Case Is = 34
                        Case Is = 38
                        Case Is = 40
                    End Select
            End Select
            'Adds the relieve for any oddball neckline to follow the collar exactly

            If udtStyle.CollarStyle = 33 Then
                'For Grecian Neckline
                SymbolName = "JewelForJewel"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            End If

            ' With a box pleat, a jeweled vee neckline adds its pleat relief. Other necklines
            ' place the text-based open front unless the collar is the wrapped tie (32).
            If udtStyle.CFBoxPleat Then
                Select Case udtStyle.FNeckline

                    Case Is = 2
                        SymbolName = "CfPleatForJeweled"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        'Box Pleat Than OPen
                        If udtStyle.CollarStyle <> 32 Then
                            SymbolName = "FOpen" & RemoveSpaces(udtStyleText.FNeckline)
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select
            End If
        Catch ex As Exception
            ' Exceptions from the placements above stop this method and are reported under its own
            ' name; the caller continues with its next step.
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Places the closure-prefixed "Empire" symbol, such as "SngEmpire", using the first rule whose
    ''' test holds: FDarts 12, then leotard leg style 5, then bodysuits, then the closure codes.
    ''' Once an earlier test holds, the later rules are not consulted even if that branch places
    ''' nothing. This method calls GetNeckClosure again, so closure 7 gives "BackEmpire" even though
    ''' its caller renames that closure "Open" right afterwards.
    ''' </summary>
    Friend Sub GetEmpireExtensionDrawing()
        'This process adds the Empire Extension to the 
        'Drawing if needed
        'covers 2 different styles.
        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

        If udtStyle.FDarts = 12 Then
            'Supports Cancun
            SymbolName = sClosure & "Empire"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        ElseIf udtStyle.LeotardLegStyle = 5 Then

            ' With leotard leg style 5, only ULength 0 or 2 draw the empire line; other lengths
            ' place nothing and skip the remaining rules.
            Select Case udtStyle.ULength
                Case Is = 0, 2
                    SymbolName = sClosure & "Empire"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        ElseIf udtStyleText.UStyle = "Bodysuit" Then
            'Supports Bodysuit
            If udtStyle.FNeckline <> 20 And udtStyle.FNeckline <> 19 Then
                SymbolName = sClosure & "Empire"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        Else
            ' Closure rules. The listed closures draw the line except on neckline 33, surplice
            ' (13) draws it only for ULength 2 or 4, and no closure (0) draws it only for the
            ' listed necklines. Closure 0 normally gives "BackEmpire"; collar codes 11, 33 and 40
            ' clear the prefix, which leaves plain "Empire".
            Select Case udtStyle.UClosure
                Case Is = 1, 2, 7, 20, 21, 22
                    Select Case udtStyle.FNeckline
                        Case Is = 33
                        Case Else
                            SymbolName = sClosure & "Empire"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Is = 13
                    Select Case udtStyle.ULength
                        Case Is = 2, 4
                            SymbolName = sClosure & "Empire"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Is = 0
                    Select Case udtStyle.FNeckline
                        Case Is = 10, 11, 12, 21,
                                        36, 37, 38, 39,
                                        42, 45
                            SymbolName = sClosure & "Empire"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Draws the body below the neckline. It refreshes the length and name fragments, adds the
    ''' empire line, places closure plus length (or closure plus "Jumpsuit" for garment type 5), and
    ''' adds an extra open symbol for open-neck styles. It has no handler of its own, so errors rise
    ''' to the caller.
    ''' </summary>
    Friend Sub GetNecklineExtensionDrawing()

        'Pupose is to start the drawing process for the necklines
        'as an extension to the front bodice drawing.
        'covers 2 different styles.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)
        GetEmpireExtensionDrawing()
        ' Closure 7 is renamed "Open" only after the empire line has been drawn with "Back"; the
        ' body symbol then becomes "Open" plus the length name from GetDrawingLength.
        If udtStyle.UClosure = 7 Then
            sClosure = "Open"
        End If

        Select Case giGarmentType

            Case Is = 5
                SymbolName = sClosure & "Jumpsuit"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                SymbolName = sClosure & sLength
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        Select Case udtStyle.FNeckline
            ' For the listed necklines, closures 0, 4 and 7 add "Open" plus the length name.
            Case Is = 10, 11, 12, 21, 33, 36, 37, 38, 39, 42, 45
                If udtStyle.UClosure = 0 Or
                                udtStyle.UClosure = 7 Or
                                udtStyle.UClosure = 4 Then
                    SymbolName = "Open" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

        End Select



    End Sub

    ''' <summary>
    ''' Chooses one raglan neck symbol and places it once. With no collar (0 or 38), the neckline
    ''' code decides; the two tests cannot both hold, so the Xor behaves as an Or. With a collar,
    ''' the collar code decides, often refined by the neckline. Every Case assigns SymbolName, and
    ''' codes that no Case matches fall back to "RaglanJewelNeck".
    ''' </summary>
    Friend Sub GetRaglanDrawing()

        If udtStyle.CollarStyle = 0 Xor udtStyle.CollarStyle = 38 Then
            ' For example, neckline 8 without a collar gives "RaglanSweetheartNeck", and neckline
            ' 100 gives "RaglanLapelNeck".
            Select Case udtStyle.FNeckline
                Case Is = 29
                    SymbolName = "RaglanVeeFrontNeck"
                Case Is = 4
                    ' V necklines are also split by single (1) or double (20) closure; for
                    ' example, UClosure 20 gives "DblRaglanVNeck".
                    Select Case udtStyle.UClosure
                        Case Is = 1
                            SymbolName = "SngRaglanVNeck"
                        Case Is = 20
                            SymbolName = "DblRaglanVNeck"
                        Case Else
                            SymbolName = "RaglanVNeck"
                    End Select
                Case Is = 3
                    SymbolName = "RaglanScoopNeck"
                Case Is = 5
                    Select Case udtStyle.UClosure
                        Case Is = 1
                            SymbolName = "SngRaglanCurvedVeeNeck"
                        Case Is = 20
                            SymbolName = "DblRaglanCurvedVeeNeck"
                        Case Else
                            SymbolName = "RaglanCurvedVeeNeck"
                    End Select
                Case Is = 8
                    SymbolName = "RaglanSweetheartNeck"
                Case Is = 9
                    SymbolName = "RaglanSquareNeck"
                Case Is = 100 'Lapel Neck
                    SymbolName = "RaglanLapelNeck"
                Case Is = 15 'Crew Neck
                    SymbolName = "RaglanCrewNeck"
                Case Else
                    'Default to the Jewel Neck
                    SymbolName = "RaglanJewelNeck"
            End Select
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        Else
            Select Case udtStyle.CollarStyle
                Case Is = 4, 5,
                        37, 41
                    ' For collars 4, 5, 37 and 41, a jeweled vee neckline gives the jeweled vee
                    ' mandarin form and necklines 4 or 5 the V-neck mandarin form; all other
                    ' necklines give plain "RaglanMandarin".
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanMandarinJeweledVee"
                        Case Is = 4, 5
                            SymbolName = "RaglanMandarinVNeck"
                        Case Else
                            SymbolName = "RaglanMandarin"
                    End Select

                Case Is = 6
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanMandarinJeweledVee"
                        Case Is = 4, 5
                            SymbolName = "RaglanNehruVNeck"
                        Case Else
                            SymbolName = "RaglanMandarin"
                    End Select

                ' Convertible-family collars use the V-neck form on necklines 4 or 5. Otherwise a
                ' CollarStyleLine of 3 gives the scalloped collar, and any other line value gives
                ' "RaglanConvertible".
                Case Is = 1, 8, 30, 35, 43, 48
                    Select Case udtStyle.FNeckline
                        Case Is = 4,
                                                5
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
                        Case Is = 4,
                                            5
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
                Case Is = 50
                    SymbolName = "RaglanCowlCollar"

                Case Is = 3
                    SymbolName = "RaglanCrossover"
                Case Is = 31, 33
                    SymbolName = "RaglanVNeck"
                Case Is = 42
                    SymbolName = "RaglanDressShirt"
                Case Is = 13, 14
                    SymbolName = "RaglanFlat"
                Case Is = 40
                    ' For Henley collars, necklines 1 and 15 share the jewel form, and unlisted
                    ' necklines fall back to the plain jewel neck.
                    Select Case udtStyle.FNeckline
                        Case Is = 1, 15
                            SymbolName = "RaglanHenleyJewel"
                        Case Is = 3
                            SymbolName = "RaglanHenleyScoop"
                        Case Is = 4, 5
                            SymbolName = "RaglanHenleyVNeck"
                        Case Else
                            'Default to the Jewel Neck
                            SymbolName = "RaglanJewelNeck"
                    End Select
                Case Is = 21
                    SymbolName = "RaglanItalianCollar"
                Case Is = 29
                    Select Case udtStyle.FNeckline
                        Case Is = 3
                            SymbolName = "RaglanRibbing"
                        Case Is = 4, 5
                            SymbolName = "RaglanVNeckCollar"
                        Case Else
                            SymbolName = "RaglanCrewNeck"
                    End Select
                Case Is = 24
                    SymbolName = "RaglanRibbing"
                Case Is = 12
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanMandarinJeweledVee"
                        Case Is = 1
                            SymbolName = "RaglanJewelFlounce"
                        Case Else
                            SymbolName = "RaglanRuffleCollar"
                    End Select
                Case Is = 22
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanShirtJeweledVee"
                        Case Is = 1
                            SymbolName = "RaglanJewelFlounce"
                        Case Else
                            SymbolName = "RaglanFlounce"
                    End Select
                Case Is = 19,
                        20
                    SymbolName = "RaglanSailor"
                Case Is = 49
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanSquareJeweledVee"
                        Case Else
                            SymbolName = "RaglanSquareCollar"

                    End Select
                Case Is = 25
                    SymbolName = "RaglanSquareNeckCollar"
                Case Is = 36
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanShirtJeweledVee"
                        Case Is = 4, 5
                            SymbolName = "RaglanStandFallVNeck"
                        Case Else
                            SymbolName = "RaglanStandFall"
                    End Select
                Case Is = 11
                    SymbolName = "RaglanTabCollar"
                Case Is = 18
                    SymbolName = "RaglanVNeckCollar"
                Case Is = 7
                    Select Case udtStyle.FNeckline
                        Case Is = 2
                            SymbolName = "RaglanJeweledVee"
                        Case Is = 4, 5
                            SymbolName = "RaglanWingTipVNeck"
                        Case Else
                            SymbolName = "RaglanWingTip"
                    End Select
                Case Is = 32
                    SymbolName = "RaglanWrappedTieCollar"

                Case Else
                    'Default to the Jewel Neck
                    SymbolName = "RaglanJewelNeck"
            End Select
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If


    End Sub


    ''' <summary>
    ''' Places two criss-cross symbols for ruffle (12) or flounce (22) collars. The unfitted pair is
    ''' used when WaistFit is 3 or FDarts is 0, and the fitted pair otherwise; every other collar
    ''' gets the single arm symbol. It reads only udtStyle and never touches the name fragments.
    ''' </summary>
    Friend Sub GetCrissCrossDrawing()
        'Covers 2 different drawings

        Select Case udtStyle.CollarStyle
            Case 12
                Select Case udtStyle.WaistFit
                    Case Is = 3
                        SymbolName = "CrissCrossCollarUnfittedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CrissCrossRuffleUnfitted"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' When WaistFit is not 3, front darts decide: FDarts 0 gives the unfitted
                        ' collar and ruffle, and any other value the fitted pair.
                        If udtStyle.FDarts = 0 Then
                            SymbolName = "CrissCrossCollarUnfittedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "CrissCrossRuffleUnfitted"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "CrissCrossCollarFittedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "CrissCrossRuffleFitted"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            Case 22
                Select Case udtStyle.WaistFit
                    Case Is = 3
                        SymbolName = "CrissCrossCollarUnfittedR"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CrissCrossFlounceUnfitted"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        If udtStyle.FDarts = 0 Then
                            SymbolName = "CrissCrossCollarUnfittedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "CrissCrossFlounceUnfitted"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "CrissCrossCollarFittedR"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "CrissCrossFlounceFitted"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

            Case Else
                SymbolName = "CrissCrossArmR"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select


    End Sub

    ''' <summary>
    ''' Draws the waistband and wrap-shape details for wrapped skirts. The length is fetched first
    ''' because iLength 3 and 2 pick the Long and Knee symbols. Jeans and hip-hugger styles use the
    ''' "Hip" variants, and ULength 3 (skort) uses the drop variants for the diagonal, curved and
    ''' scalloped wraps.
    ''' </summary>
    Friend Sub GetSkirtWrapShapeDrawing()

        'Covers the addition of the 
        'different wrapped skirts.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' For garment type 8, an elastic waist (LWaist 2) adds a button waistband, in the hip form
        ' for jeans and hip huggers; other waists add nothing here.
        If giGarmentType = 8 Then

            '2051 1/20/04 Waist Detail Not showing correct for Jeans
            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                Select Case udtStyle.LWaist
                    Case Is = 2 'Elastic
                        SymbolName = "HipWrapButtonWaistband"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Else

                Select Case udtStyle.LWaist
                    Case Is = 2 'Elastic
                        SymbolName = "WrapButtonWaistband"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            End If
        End If

        Select Case udtStyle.SkirtWrapShape
            '2059 1/20/04 Add Button for CF for Jeans
            Case Is = 1
                ' For wrap shape 1, jeans and hip huggers get the hip extension only when the wrap
                ' shape text is "Straight" or "Rounded". Other styles get the short extension
                ' unless ULength is 3.
                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Rounded" Then

                        SymbolName = "HipWrapExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Else

                    'Wrap Button Extension
                    If udtStyle.ULength <> 3 Then
                        SymbolName = "WrapExtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

                ' iLength 3 or 2 adds the long or knee wrap extension; any other length adds none.
                Select Case iLength
                    Case Is = 3
                        SymbolName = "WrapExtLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "WrapExtKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' For the diagonal wrap, any iLength other than 3 falls to the knee symbol, so exactly
            ' one diagonal symbol is placed; for example, ULength 3 with iLength 1 gives
            ' "DiagonalDropKnee".
            Case Is = 2
                'Diagonal Drop Wrap
                If udtStyle.ULength = 3 Then
                    'Skort
                    Select Case iLength
                        Case 3
                            SymbolName = "DiagonalDropLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "DiagonalDropKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    'Skirt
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
                End If
            ' The rounded wrap follows the same extension rules as wrap shape 1, then adds the
            ' long or knee rounded edge only for iLength 3 or 2.
            Case Is = 3
                If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                    If udtStyleText.SkirtWrapShape = "Straight" Or udtStyleText.SkirtWrapShape = "Rounded" Then

                        SymbolName = "HipWrapExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Else
                    If udtStyle.ULength <> 3 Then
                        SymbolName = "WrapExtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If
                End If

                'Rounded Wrap
                Select Case iLength
                    Case Is = 3
                        SymbolName = "RoundedLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Is = 2
                        SymbolName = "RoundedKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' The curved drop wrap chooses drop, hip or plain forms as the diagonal wrap does,
            ' with the knee symbol for every iLength other than 3.
            Case Is = 4
                'Curved Drop Wrap
                If udtStyle.ULength = 3 Then
                    Select Case iLength
                        Case 3
                            SymbolName = "CurvedDropLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "CurvedDropKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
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
                End If
            ' The petal wrap is split first by ULength 3, then by HemlineSweep 1 or 2, which
            ' select the Straight or Flared symbols. Any other sweep value places nothing.
            Case Is = 6
                If udtStyle.ULength = 3 Then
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
                    End Select

                Else
                    Select Case udtStyle.HemlineSweep
                        Case Is = 1
                            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                                'Straight Petal Hip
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
                        Case Is = 2
                            If udtStyleText.LStyle = "Jeans" Or udtStyleText.LStyle = "Hip Hugger" Then
                                'Flared Petal Hip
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
                    End Select

                End If
            ' The scalloped wrap uses drop, hip or plain forms, with the knee symbol for every
            ' iLength other than 3.
            Case Is = 5
                If udtStyle.ULength = 3 Then
                    Select Case iLength
                        Case 3
                            SymbolName = "ScallopedDropLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "ScallopedDropKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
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
                End If
        End Select
    End Sub


    ''' <summary>
    ''' The back neckline symbol is placed for each listed neckline. Leotard leg style 5 adds the front
    ''' opening and the back empire line for ULength 0, and only the back empire line for ULength 2.
    ''' </summary>
    Friend Sub GetSwimwearNecklineDrawing()

        'This was from Version 4.0.  

        Try

            ' Back neckline chosen by the front neckline code. Unlisted codes set an empty name,
            ' so the guard below skips placement instead of placing the previous SymbolName again.
            Select Case udtStyle.FNeckline
                Case Is = 1
                    SymbolName = "BackJewel"

                Case Is = 2
                    SymbolName = "BackJeweledVee"

                Case Is = 3
                    SymbolName = "BackScoop"

                Case Is = 4
                    SymbolName = "BackVNeck"

                Case Is = 5
                    SymbolName = "BackCurvedVee"

                Case Is = 6
                    SymbolName = "BackBoat"

                Case Is = 7
                    SymbolName = "BackVeeBoat"

                Case Is = 8
                    SymbolName = "BackSweetheart"

                Case Is = 9
                    SymbolName = "BackSquare"

                Case Is = 18
                    SymbolName = "BackStraight"

                Case Else
                    SymbolName = String.Empty

            End Select
            If SymbolName <> String.Empty Then PlaceDrawingSymbolBP(SymbolName, dpP0)

            If udtStyle.LeotardLegStyle = 5 Then

                Select Case udtStyle.ULength

                    Case Is = 0
                        Select Case udtStyle.FNeckline

                            Case Is = 1
                                SymbolName = "FOpenJewel"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 2
                                SymbolName = "FOpenJeweledVee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 3
                                SymbolName = "FOpenScoop"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 4
                                SymbolName = "FOpenVNeck"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 5
                                SymbolName = "FOpenCurvedVee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 6
                                SymbolName = "FOpenBoat"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 7
                                SymbolName = "FOpenVeeBoat"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' Neckline 28 shares the sweetheart opening but is not in the back
                            ' neckline list above, so it gets an opening without a back neckline
                            ' symbol.
                            Case Is = 8, 28
                                SymbolName = "FOpenSweetheart"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Is = 9
                                SymbolName = "FOpenSquare"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)


                        End Select
                        ' For ULength 0, the back empire line is placed for every neckline,
                        ' including those with no matching opening.
                        SymbolName = "BackEmpire"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Is = 2
                        SymbolName = "BackEmpire"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                End Select
            End If
        Catch ex As Exception
            ' GeneralError reports this method's name; placements after the failing call are
            ' skipped.
            GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try


    End Sub

End Module
