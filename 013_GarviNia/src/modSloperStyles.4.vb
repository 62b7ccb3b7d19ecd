''' <summary>
''' Draws the waist line of pant and skirt slopers with one to three darts into the active CAD
''' drawing. Each routine first gets base points and dart sizes. Pant routines use
''' GetPantSloperDimensions; skirt routines use a skirt or dress-skirt dimension routine chosen by
''' giGarmentType. Each routine then places dart legs and apexes from those points, the udtShell
''' dart settings and a one-third spacing along the waist. It emits the waist as a chain of
''' AddLineBP segments from the centre point to the side waist. All points and lengths are
''' module-level fields that every routine recomputes from its own dimension call. The wild-cut back
''' variants build the normal dart geometry first, then swing every waist point about BSideHip
''' before drawing.
''' </summary>
Module modSloperStyles

    ''' <summary>
    ''' Result of gActiveCAD.Last; the extended-data tag on the first front segment is written only
    ''' when this is True.
    ''' </summary>
    Private bReturnVal As Boolean

    'Pant darts
    Private FSideHip As Point2d
    ''' <summary>
    ''' Hip, waist and crotch points handed to the dimension routine at the top of each draw routine
    ''' and read afterwards; the wild-cut routines overwrite CbWaistPt and BSideWaist in place with
    ''' their swung positions.
    ''' </summary>
    Private BSideHip As Point2d
    Private CfWaistPt As Point2d
    Private BSideWaist As Point2d
    Private BCrotchPt As Point2d
    Private CbDartPt As Point2d
    Private MidDart2 As Point2d
    Private MidDart3 As Point2d
    Private CenterWaist As Point2d
    ''' <summary>
    ''' Starts as a leg length of the second back dart, then becomes the difference between the two
    ''' legs that is used to shift RDart2.
    ''' </summary>
    Private RDartLen As Double
    Private LDartLen As Double
    Private FCrotchPt As Point2d
    ''' <summary>
    ''' Reused for two things: one third of the centre-to-side waist distance when spacing darts,
    ''' and in wild-cut routines each point's own distance from BSideHip.
    ''' </summary>
    Private LegLength As Double
    Private BWaist As Double
    Private FSideWaist As Point2d
    ''' <summary>
    ''' Wild-cut swing angle in radians, converted from gdWildCutAngle by DEG2RAD.
    ''' </summary>
    Private dAngle As Double
    Private dpP1 As Point2d
    Private FWaist As Double
    ''' <summary>
    ''' Value written as extended data on the first front waist segment.
    ''' </summary>
    Private NtData As Integer
    ''' <summary>
    ''' Entity handle returned by gActiveCAD.Last, used as the target of SetXData.
    ''' </summary>
    Private LastEntity As Long
    Private CbWaistPt As Point2d

    Private SDart As Double
    ''' <summary>
    ''' FCwd gives the skirt routines the offset from X = 0 to the right leg of the first front
    ''' dart; the pant routines use udtShell.FDartPosition instead.
    ''' </summary>
    Private FCwd As Double
    Private BCwd As Double
    Private FGrain As Double
    Private BGrain As Double
    Private FHem As Double
    Private BHem As Double
    Private FCrotchExt As Double
    Private BCrotchExt As Double

    'Dart Points
    Private RDart1 As Point2d
    ''' <summary>
    ''' Dart n has legs RDart n and LDart n on the waist and apex DartPt n; dart 1 is nearest the
    ''' centre, dart 3 nearest the side.
    ''' </summary>
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart2 As Point2d
    Private LDart2 As Point2d
    Private DartPt2 As Point2d
    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private DartPt3 As Point2d


    ''' <summary>
    ''' Distance between the two legs of each front or back dart, as the leg placements below use
    ''' them.
    ''' </summary>
    Private FDart As Double
    Private BDart As Double

    ''' <summary>
    ''' Front pant waist with two darts: dart 1 sits udtShell.FDartPosition from CfWaistPt, and dart
    ''' 2 is centred one third of the way from CenterWaist toward FSideWaist.
    ''' </summary>
    Friend Sub DrawSloperTwoFrontPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' X is measured from zero, not from CfWaistPt.X, and equals the first dart's far leg
        ' offset.
        CenterWaist.X = (-(udtShell.FDartPosition + FDart))
        CenterWaist.Y = (CfWaistPt.Y)
        ' Example: if CenterWaist is 6 from FSideWaist, LegLength is 2 and MidDart2 is located 2
        ' from CenterWaist toward FSideWaist.
        LegLength = (LINELENGTH(CenterWaist, FSideWaist) / 3)
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)

        ' The legs use the same half-width with opposite signs, so the dart straddles MidDart2
        ' along the waist direction.
        Locate(MidDart2, CenterWaist, (FDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, ((FDart / 2) * -1), LDart2)
        ' The apex is found in two steps: Locate gives a provisional DartPt2 along the waist, then
        ' LinePt from MidDart2 through it with -gdRAngle overwrites it. The order matters because
        ' LinePt reads the provisional value.
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)

        'Draw right center front waist dart
        RDart1.X = (CfWaistPt.X - udtShell.FDartPosition)
        ' Example: CfWaistPt (0, 10), FDartPosition 1, FDart 2, LFDartLength 4 give RDart1 (-1,
        ' 10), DartPt1 (-2, 6), LDart1 (-3, 10).
        RDart1.Y = (CfWaistPt.Y)
        DartPt1.X = (CfWaistPt.X - (udtShell.FDartPosition + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtShell.LFDartLength)
        LDart1.X = (CfWaistPt.X - (udtShell.FDartPosition + FDart))
        LDart1.Y = (CfWaistPt.Y)

        ' Last is read straight after the first segment, so the tag lands on the centre-front
        ' piece before any other line is added.
        AddLineBP(CfWaistPt, RDart1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, 5, NtData) 'Change layer
        ' Segments run leg, apex, leg for each dart, joining the waist pieces into one chain from
        ' CfWaistPt to FSideWaist.
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        dpP1.X = (FSideWaist.X + 0.25)
        dpP1.Y = (FSideWaist.Y - 0.05)
        AddLineBP(LDart2, FSideWaist)

    End Sub


    ''' <summary>
    ''' Same as the two-dart front, plus a third dart centred one third of the way from FSideWaist
    ''' back toward CenterWaist. Darts 2 and 3 therefore split the centre-to-side section into
    ''' thirds.
    ''' </summary>
    Friend Sub DrawSloperThreeFrontPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (-(udtShell.FDartPosition + FDart))
        CenterWaist.Y = (CfWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, FSideWaist) / 3)
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, (FDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, ((FDart / 2) * -1), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)

        ' Example: a 6-unit section puts MidDart2 at 2 and MidDart3 at 4 from CenterWaist; both
        ' are built with CenterWaist as the direction point and the same leg and apex steps.
        Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(MidDart3, CenterWaist, (FDart / 2), RDart3)
        Locate(MidDart3, CenterWaist, ((FDart / 2) * -1), LDart3)
        Locate(MidDart3, CenterWaist, udtShell.LFDartLength, DartPt3)
        LinePt(MidDart3, DartPt3, udtShell.LFDartLength, -gdRAngle, DartPt3)

        'Draw right center front waist front
        RDart1.X = (CfWaistPt.X - udtShell.FDartPosition)
        RDart1.Y = (CfWaistPt.Y)
        DartPt1.X = (CfWaistPt.X - (udtShell.FDartPosition + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtShell.LFDartLength)
        LDart1.X = (CfWaistPt.X - (udtShell.FDartPosition + FDart))
        LDart1.Y = (CfWaistPt.Y)

        ' The chain now runs through three darts; the piece between darts 2 and 3 goes from LDart2
        ' to RDart3.
        AddLineBP(CfWaistPt, RDart1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, 5, NtData) 'Change layer
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)

    End Sub


    ''' <summary>
    ''' Back pant waist with a single dart placed udtShell.BDartPosition from CbWaistPt, growing in
    ''' +X from the centre back.
    ''' </summary>
    Friend Sub DrawSloperOneBackPantDart()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        CenterWaist.Y = (CbWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        ' Example: CbWaistPt (20, 10), BDartPosition 2, BDart 1, LBDartLength 5 give LDart1 (22,
        ' 10), DartPt1 (22.5, 5), RDart1 (23, 10).
        LDart1.X = (CbWaistPt.X + udtShell.BDartPosition)
        LDart1.Y = (CbWaistPt.Y)
        DartPt1.X = (CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)))
        DartPt1.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        RDart1.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        RDart1.Y = (CbWaistPt.Y)

        ' dpP1 lands on LDart1, so the first segment ends at the dart's left leg.
        dpP1.X = (CbWaistPt.X + udtShell.BDartPosition)
        dpP1.Y = (CbWaistPt.Y)

        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)

    End Sub


    ''' <summary>
    ''' One back dart as in DrawSloperOneBackPantDart, with every waist point swung about BSideHip
    ''' by gdWildCutAngle before drawing.
    ''' </summary>
    Friend Sub DrawSloperWildCutOneBackPantDart()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        CenterWaist.Y = (CbWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        LDart1.X = (CbWaistPt.X + udtShell.BDartPosition)
        LDart1.Y = (CbWaistPt.Y)
        DartPt1.X = (CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)))
        DartPt1.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        RDart1.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        RDart1.Y = (CbWaistPt.Y)

        dAngle = DEG2RAD(gdWildCutAngle)
        dpP1.X = (CbWaistPt.X + udtShell.BDartPosition)
        dpP1.Y = (CbWaistPt.Y)

        ' For each point, LegLength is set to its distance from BSideHip, and LinePt is called
        ' with BSideHip, that point, that length and -dAngle. The result is written back into the
        ' same point; dpP1 is the exception, with its result stored in CbDartPt.
        LegLength = LINELENGTH(BSideHip, dpP1)
        LinePt(BSideHip, dpP1, LegLength, -dAngle, CbDartPt)
        ' CbWaistPt and BSideWaist are overwritten here, so any later read of them in this call
        ' sees the swung positions.
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        ' Drawing waits until every point has been swung, so all four segments use the new
        ' positions; BSideHip itself stays fixed.
        AddLineBP(CbWaistPt, CbDartPt)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)

    End Sub


    ''' <summary>
    ''' Back pant waist with two darts: dart 1 at BDartPosition from CbWaistPt, and dart 2 centred
    ''' one third of the way from CenterWaist toward BSideWaist.
    ''' </summary>
    Friend Sub DrawSloperTwoBackPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        CenterWaist.Y = (CbWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        ' The sign assignment is the reverse of the front routines: the negative half-width gives
        ' RDart2 and the positive one gives LDart2.
        Locate(MidDart2, CenterWaist, ((BDart / 2) * -1), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)

        ' The apex copies MidDart2's X and shares DartPt1's Y, LBDartLength below the back waist,
        ' instead of being built with LinePt.
        DartPt2.X = (MidDart2.X)
        DartPt2.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        LDart1.X = (CbWaistPt.X + udtShell.BDartPosition)
        LDart1.Y = (CbWaistPt.Y)
        DartPt1.X = (CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)))
        DartPt1.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        RDart1.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        RDart1.Y = (CbWaistPt.Y)

        ' The legs are compared, and RDart2 is recomputed by Locate toward DartPt2 with the
        ' negated difference. Example: LDartLen 5 and RDartLen 4.8 give 0.2, passed as -0.2.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = (LDartLen - RDartLen)
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' The chain goes CbWaistPt, dart 1, the piece RDart1 to LDart2, dart 2, then RDart2 to
        ' BSideWaist.
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)

    End Sub



    ''' <summary>
    ''' Two back darts as in DrawSloperTwoBackPantDarts, then every waist point is swung about
    ''' BSideHip before drawing.
    ''' </summary>
    Friend Sub DrawSloperWildCutTwoBackPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        CenterWaist.Y = (CbWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, ((BDart / 2) * -1), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)

        DartPt2.X = (MidDart2.X)
        DartPt2.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        LDart1.X = (CbWaistPt.X + udtShell.BDartPosition)
        LDart1.Y = (CbWaistPt.Y)
        DartPt1.X = (CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)))
        DartPt1.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        RDart1.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        RDart1.Y = (CbWaistPt.Y)

        ' The leg adjustment runs before the swing, so the swung RDart2 already carries it.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = (LDartLen - RDartLen)
        Locate(RDart2, DartPt2, -RDartLen, RDart2)


        ' Each point is replaced by LinePt from BSideHip, using its own current distance and
        ' -dAngle; LegLength is recomputed before every call.
        dAngle = DEG2RAD(gdWildCutAngle)
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        ' The segment order matches the unswung two-dart routine, only with the moved points.
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)

    End Sub


    ''' <summary>
    ''' Back pant waist with three darts: dart 1 at BDartPosition, dart 2 one third from CenterWaist
    ''' and dart 3 one third from BSideWaist.
    ''' </summary>
    Friend Sub DrawSloperThreeBackPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        CenterWaist.Y = (CbWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        ' MidDart3 is located from BSideWaist toward CenterWaist, and MidDart2 from CenterWaist
        ' toward BSideWaist, both by LegLength. Example: a 9-unit section puts them 6 and 3 from
        ' CenterWaist.
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)

        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, ((BDart / 2) * -1), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        ' Dart 3 legs use BSideWaist as the direction point with swapped signs, so LDart3 and
        ' RDart3 still straddle MidDart3 on the waist.
        Locate(MidDart3, BSideWaist, ((BDart / 2) * -1), LDart3)
        Locate(MidDart3, BSideWaist, (BDart / 2), RDart3)

        LDart1.X = (CbWaistPt.X + udtShell.BDartPosition)
        LDart1.Y = (CbWaistPt.Y)
        DartPt1.X = (CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)))
        DartPt1.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        RDart1.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        RDart1.Y = (CbWaistPt.Y)

        ' Apexes 2 and 3 take their mid-points' X and share DartPt1's Y.
        DartPt2.X = (MidDart2.X)
        DartPt2.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        DartPt3.X = (MidDart3.X)
        DartPt3.Y = (CbWaistPt.Y - udtShell.LBDartLength)

        ' Same leg-difference shift of RDart2 as in the two-dart back routine.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = (LDartLen - RDartLen)
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)

        ' The piece between darts 2 and 3 runs from RDart2 to LDart3, and the chain closes at
        ' BSideWaist.
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)

    End Sub


    ''' <summary>
    ''' Three back darts as in DrawSloperThreeBackPantDarts, with every waist point swung about
    ''' BSideHip before drawing.
    ''' </summary>
    Friend Sub DrawSloperWildCutThreeBackPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        CenterWaist.Y = (CbWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)

        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, ((BDart / 2) * -1), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        Locate(MidDart3, BSideWaist, ((BDart / 2) * -1), LDart3)
        Locate(MidDart3, BSideWaist, (BDart / 2), RDart3)

        LDart1.X = (CbWaistPt.X + udtShell.BDartPosition)
        LDart1.Y = (CbWaistPt.Y)
        DartPt1.X = (CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)))
        DartPt1.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        RDart1.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart))
        RDart1.Y = (CbWaistPt.Y)

        DartPt2.X = (MidDart2.X)
        DartPt2.Y = (CbWaistPt.Y - udtShell.LBDartLength)
        DartPt3.X = (MidDart3.X)
        DartPt3.Y = (CbWaistPt.Y - udtShell.LBDartLength)

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = (LDartLen - RDartLen)
        Locate(RDart2, DartPt2, -RDartLen, RDart2)


        ' All eleven dart and waist points are swung one by one with LegLength refreshed each
        ' time; BSideHip is the fixed centre.
        dAngle = DEG2RAD(gdWildCutAngle)
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        LegLength = LINELENGTH(BSideHip, LDart3)
        LinePt(BSideHip, LDart3, LegLength, -dAngle, LDart3)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)
        LegLength = LINELENGTH(BSideHip, RDart3)
        LinePt(BSideHip, RDart3, LegLength, -dAngle, RDart3)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        LegLength = LINELENGTH(BSideHip, DartPt3)
        LinePt(BSideHip, DartPt3, LegLength, -dAngle, DartPt3)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        ' Drawing uses only swung points, in the same order as the unswung three-dart routine.
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)

        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)

        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)

    End Sub


    ''' <summary>
    ''' Front skirt waist with one dart, positioned by FCwd from the chosen skirt dimension routine.
    ''' </summary>
    Friend Sub DrawSloperOneFrontSkirtDarts()

        ' SKIRT and DARTEDSKIRT use GetSkirtSloperDimensions; every other garment type falls to
        ' GetDressSkirtSloperDimensions.
        Select Case giGarmentType
            Case GarmentType.SKIRT, GarmentType.DARTEDSKIRT
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select
        CenterWaist.X = (-(FCwd + FDart))
        CenterWaist.Y = (CfWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, BSideWaist) / 3)

        'Draw right center front waist dart
        RDart1.X = (-FCwd)
        ' Example: FCwd 3, FDart 1, CfWaistPt.Y 0, LFDartLength 4 give RDart1 (-3, 0), DartPt1
        ' (-3.5, -4), LDart1 (-4, 0).
        RDart1.Y = (CfWaistPt.Y)
        DartPt1.X = (-(FCwd + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtShell.LFDartLength)
        LDart1.X = (-(FCwd + FDart))
        LDart1.Y = (CfWaistPt.Y)

        ' The first segment is tagged through Last and SetXData in the same way as the pant front.
        AddLineBP(CfWaistPt, RDart1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, 5, NtData) 'Change layer

        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        ' With one dart, the waist runs straight from LDart1 to FSideWaist.
        AddLineBP(LDart1, FSideWaist)

    End Sub
    ''' <summary>
    ''' Front skirt waist with two darts: skirt dimensions and FCwd place dart 1, and dart 2 uses
    ''' the same third-of-section construction as the pant front.
    ''' </summary>
    Friend Sub DrawSloperTwoFrontSkirtDarts()

        Select Case giGarmentType
            Case GarmentType.SKIRT, GarmentType.DARTEDSKIRT
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select
        ' CenterWaist sits at the far leg of dart 1, so MidDart2 is one third of the way from
        ' there to FSideWaist.
        CenterWaist.X = (-(FCwd + FDart))
        CenterWaist.Y = (CfWaistPt.Y)
        LegLength = (LINELENGTH(CenterWaist, FSideWaist) / 3)
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, (FDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, ((FDart / 2) * -1), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        ' LinePt reads the provisional apex from the Locate call just before and replaces it with
        ' the point at -gdRAngle.
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)

        ' Dart 1 is placed from FCwd alone, with X measured from zero, so CfWaistPt.X does not
        ' shift it.
        DartPt1.X = (-(FCwd + (FDart / 2)))
        DartPt1.Y = (CfWaistPt.Y - udtShell.LFDartLength)
        RDart1.X = (-FCwd)
        RDart1.Y = (CfWaistPt.Y)
        LDart1.X = (-(FCwd + FDart))
        LDart1.Y = (CfWaistPt.Y)

        AddLineBP(CfWaistPt, RDart1)
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal Then gActiveCAD.SetXData(LastEntity, 5, NtData) 'Change layer

        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)

        ' The chain continues from dart 1's far leg to dart 2 and ends at FSideWaist.
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        dpP1.X = (FSideWaist.X + 0.25)
        dpP1.Y = (FSideWaist.Y - 0.05)
        AddLineBP(LDart2, FSideWaist)

    End Sub


End Module
