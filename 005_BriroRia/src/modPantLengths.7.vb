' Both routines find where the hem ends on a bodysuit's front or back pant piece, returning the
' inseam hem point and the side seam hem point through the two ByRef arguments. Each first sets
' shared module values (hip quarter, crotch extension, grain line, crotch depth, half hem), every
' one scaled by StretchReduction. The hem is then placed straight below the knee when the finished
' length reaches past it, or otherwise by LocatePtArc along a curve from the crotch toward the
' knee.
Partial Module modPantLengths


    'Trace out front pant with only an inseam. 
    Friend Sub BodysuitFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' Example with HipCir 40 and StretchReduction 1: FHip is 10, FCrotchExt about 3.33 and
        ' FGrain about 6.67, so the grain line sits at x = -(FHip - FGrain), about -3.33.
        FHip = udtMeas.HipCir / 4 * udtSetting.StretchReduction
        FCrotchExt = FHip / 3 * udtSetting.StretchReduction
        FGrain = ((FHip + FCrotchExt) / 2) * udtSetting.StretchReduction
        Crotch = gdCrotchDepth * udtSetting.StretchReduction
        FHem = udtSetting.PantHemCir / 2 * udtSetting.StretchReduction
        Dim KneeMid As Point2d

        ' True when the finished length is longer than the drop from crotch to knee, so the hem
        ' falls below the knee.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            ' With FHem 8 and KneeCir 2, the knee points are at about -9.33 and 2.67, and their
            ' midpoint at -3.33 lies on the grain line.
            LocateMid(dpP0, dpP1, KneeMid)
            dpP0.X = KneeMid.X
            dpP0.Y = -35
            'Get inseam location
            Locate(KneeMid, dpP0, udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            ' On the front the inseam lies half a hem width to the +x side of the grain, and the
            ' side seam a full hem width to -x of it.
            Inseam.X = P0.X + FHem / 2
            Inseam.Y = P0.Y
            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y
            ' The side seam's knee point, the first dpP0 above, so the stored side seam length runs
            ' from the knee to the hem.
            dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            gdPantSsLength = LINELENGTH(dpP0, Ss)
        Else
            dpP0.X = FCrotchExt
            dpP0.Y = -Crotch
            dpP1.X = -(FHip - FGrain - FHem / 2)
            dpP1.Y = -udtSetting.KneeDepth + 0.25
            dpP2.X = -(FHip - FGrain - FHem / 2)
            dpP2.Y = -udtSetting.KneeDepth
            ' The hem ends above the knee, so the crotch point and two knee-level points 0.25
            ' apart are passed to LocatePtArc with the finished length.
            LocatePtArc(dpP0, dpP1, dpP2, udtSetting.PantsFinLength, Inseam)
            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y
        End If

    End Sub

    'Trace out back pant with only an inseam.
    Friend Sub BodysuitBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)

        BHip = udtMeas.HipCir / 4 * udtSetting.StretchReduction
        BCrotchExt = (BHip / 3 + 0.75) * udtSetting.StretchReduction
        ' This reduces to two thirds of BHip, times StretchReduction. For BHip 10 it is about
        ' 6.67.
        BGrain = ((gdBodyWidth + BHip / 3) - (gdBodyWidth - BHip)) / 2 * udtSetting.StretchReduction
        Crotch = gdCrotchDepth * udtSetting.StretchReduction
        BHem = udtSetting.PantHemCir / 2 * udtSetting.StretchReduction
        Dim KneeMid As Point2d

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            LocateMid(dpP0, dpP1, KneeMid)
            dpP0.X = KneeMid.X
            dpP0.Y = -35
            'Get inseam location
            Locate(KneeMid, dpP0, udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            ' Mirrored from the front: on the back the inseam goes to -x and the side seam a hem
            ' width to +x.
            Inseam.X = P0.X - BHem / 2
            Inseam.Y = P0.Y
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        Else
            ' The back crotch point sits BCrotchExt beyond -gdBodyWidth.
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - BHip + BGrain + BHem / 2)
            dpP1.Y = -udtSetting.KneeDepth + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2)
            dpP2.Y = -udtSetting.KneeDepth
            LocatePtArc(dpP0, dpP1, dpP2, udtSetting.PantsFinLength, Inseam)
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        End If

    End Sub


End Module
