' modEmpireWaistlines routines of modEmpireWaistlines.vb that 004, 013 also compile each (linked).
Imports CADENGINENETLib
Imports BriroRia.modStructures
Imports BriroRia.modCalculations
Imports BriroRia.modDartCalculations
Imports BriroRia.modGlobalConstants
Imports BriroRia.modLIBGlobals
Imports BriroRia.modMarkings
Imports BriroRia.modFunctionCalls
Imports BriroRia.modSheathWaistDarts
Imports BriroRia.modLayerConstants
Imports BriroRia.modNotchConstants

Partial Module modEmpireWaistlines

    Friend Sub EmpirePrincessFrontWaistline()
        Dim RightDart As Point2d, LeftDart As Point2d
        ' FrontFinLength is later used as the center-front waist Y and FUDartPoint as the shared
        ' end of both dart legs, so these two calls must run before any drafting below.
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Side 1 mirrors the side waist and both dart points across the center-front line by
        ' negating X. Both sides lower Y by udtSetting.Blousing. For example, a side waist at (12,
        ' 30) with Blousing 2 becomes (12, 28) on side 0 and (-12, 28) on side 1.
        Select Case giFBodySide
            Case 0
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing
                RightDart.X = gdpEmpireFRDart.X
                RightDart.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                LeftDart.X = gdpEmpireFLDart.X
                LeftDart.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
            Case 1
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing
                RightDart.X = -gdpEmpireFRDart.X
                RightDart.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                LeftDart.X = -gdpEmpireFLDart.X
                LeftDart.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
        End Select

        Select Case udtStyle.FWaistStyle
            Case 1
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                ' Center front to right dart and the right dart leg go on layer 100 with
                ' colUFront. The left leg and the segment to the side go on layer 102 with
                ' colUSFront. The layer is then switched back to 100.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(CfWaistPt, RightDart)
                AddLineBP(FUDartPoint, RightDart)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(FUDartPoint, LeftDart)
                AddLineBP(LeftDart, FMidSideWaist)
                ' Only the two waist segments are added, center front to right dart and left dart
                ' to side. The span between the dart legs therefore does not count toward the
                ' waist length.
                gdFWaistLength = LINELENGTH(LeftDart, FMidSideWaist) + LINELENGTH(CfWaistPt, RightDart)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                Exit Select
            Case 2, 3
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                Locate(FUDartPoint, RightDart, 10, RightDart) 'can use up dart
                FindInt(FUDartPoint, RightDart, FMidSideWaist, CfWaistPt, RightDart)
                ' The leg length is measured after the right leg end has been recomputed. It is
                ' then used to place the left leg end along the line from the upper point toward
                ' the left dart, so both legs are drawn equal in length.
                LegLength = LINELENGTH(FUDartPoint, RightDart)
                Locate(FUDartPoint, LeftDart, LegLength, LeftDart)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(FMidSideWaist, LeftDart)
                AddLineBP(FUDartPoint, LeftDart)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(FUDartPoint, RightDart)
                AddLineBP(RightDart, CfWaistPt)
                gdFWaistLength = LINELENGTH(FMidSideWaist, LeftDart) + LINELENGTH(RightDart, CfWaistPt)
        End Select
        ' The same measured length is copied into both the empire and the straight front waist
        ' globals.
        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        'sheath front waist darts
        If udtStyle.NumFTorsoDarts > 1 Then
            ' This runs before the dart points are written back below, so it still sees the global
            ' dart values that were read at the top.
            SheathFrontWaistDarts()
        End If
        'set front right and left waist dart points here
        gdpEmpireFRDart.X = RightDart.X : gdpEmpireFRDart.Y = RightDart.Y
        ' The globals now hold the blousing-lowered points that were read from them. Each call
        ' therefore subtracts Blousing from their Y again.
        gdpEmpireFLDart.X = LeftDart.X : gdpEmpireFLDart.Y = LeftDart.Y
    End Sub

End Module
