' modDraw routines of modDraw.vb that 004 and 007 also compile (linked).
Imports CADEngine.NET

Partial Module modDraw

    ' ********************************************************************************************
    '     ROUTINE: GetTummyAdjustment
    '
    '     Description:	Calculates tummy adjustment.  This is the differnece between the waist
    '               and hip measurements divided by 2.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 08-15-02
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Sub GetTummyAdjustment()
        ' This compares waist with chest. Waist 40 and chest 36 give 2. A waist equal to or below
        ' the chest gives 0.
        If udtMeas.WaistCir > udtMeas.ChestCir Then
            udtDefault.TummyAdj = (udtMeas.WaistCir - udtMeas.ChestCir) / 2
            ' The default and the current setting are both overwritten, so any tummy adjustment
            ' the user entered is replaced.
            udtSetting.TummyAdj = udtDefault.TummyAdj
        Else
            udtDefault.TummyAdj = 0
            udtSetting.TummyAdj = udtDefault.TummyAdj
        End If
    End Sub

    ' ********************************************************************************************
    '     ROUTINE: SetInitialMeasurements
    '
    '     Description:	Resets initial garment measurements to default settings defined by the
    '           measurement chart (fitting forms), block sizes and garment types.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 3-5-02
    '
    '     Modification History:
    '    08-06-02   Add logic that adjusts waist circumference down 0.75" for
    '               vest forms so that armhole drops do not occur when waist adjustment
    '               is 3/4".
    '    09-27-02   Removed separate vest waist adjustment since no change 
    '               required.
    '    09-23-03   Added SetInitialMeasurements so that this sub can be called
    '               from DrawWomenKnits without defaults being set.
    '    04-30-06   Added GetMeasures if calling from Measurement form.
    ' ********************************************************************************************
    Friend Sub SetInitialMeasurements()
        Dim dShoulder As Double

        'update measurement variables if calling from measurement form
        If gsFormFlag = "frmMeasure" Then GetMeasures()

        'reset settings to default sizes
        udtMeas.Cf = udtMeas.Cb - 1.5
        udtMeas.FSlope = udtMeas.Cf + 3
        udtMeas.FWidth = udtMeas.BWidth - 0.5
        If udtMeas.WaistCir > udtMeas.HipCir Then udtMeas.HipCir = udtMeas.WaistCir 'waist can not be higher than hip
        ' Side seam is height less centre back less 8. Height 64 and Cb 16 give 40.
        gdSideseam = udtMeas.Height - udtMeas.Cb - 8
        ' Crotch depth is the crotch length less 1/8 of the hip, divided by 1.95. For example,
        ' crotch 26 and hip 40 give (26 - 5) / 1.95 = 10.77. HipCir has already been raised to
        ' WaistCir above, so the value used here is the adjusted hip.
        gdCrotchDepth = (udtMeas.CrotchLength - (udtMeas.HipCir * 0.125)) / 1.95
        ' CInt rounds to the nearest whole number, with halves going to the even number. A side
        ' seam of 40 and a crotch depth of 10.77 give 29.23, so the inseam is 29.
        giInseam = CInt(gdSideseam - gdCrotchDepth)

        ' BSlope is held between Cb + 1/2 and Cb + 2, with values outside moved to the nearer
        ' bound. For Cb 16 that range is 16.5 to 18.
        If udtMeas.BSlope < (udtMeas.Cb + 0.5) Then udtMeas.BSlope = udtMeas.Cb + 0.5
        If udtMeas.BSlope > (udtMeas.Cb + 2) Then udtMeas.BSlope = udtMeas.Cb + 2

        udtSetting.DartPtHorz = udtMeas.BustPoint / 2
        udtSetting.DartPtVert = udtMeas.BustDepth

        ' Underbust has to be set before BustRadius, which is based on it.
        udtMeas.UnderBust = GetUnderbustMeasurement()
        ' Bust radius is 3.5 plus 1/8 of the chest-to-underbust difference. Chest 36 and underbust
        ' 31 give 3.5 + 0.625 = 4.125.
        udtMeas.BustRadius = 3.5 + ((udtMeas.ChestCir - udtMeas.UnderBust) / 8)

        ' Neck circumference divided by pi gives the neck width across. Neck 14 gives 4.456.
        dShoulder = (udtMeas.NeckCir / 3.14159265358979)
        ' This depends on FWidth already being set above. With FWidth 14 and neck 14 it gives (14
        ' - 4.456) / 2 - 0.625 = 4.147.
        udtMeas.ShLth = ((udtMeas.FWidth - dShoulder) / 2) - 0.625
        ' Thigh is 60% of hip and shoulder-to-wrist is 35% of height. Hip 40 gives 24, and height
        ' 64 gives 22.4. Wrist and crotch values are fixed and do not depend on the measurements.
        gdThighCir = udtMeas.HipCir * 0.6
        gdShWrist = udtMeas.Height * 0.35
        gdWristCir = 7
        gdFCrotch = 0.25
        gdBCrotch = 0.5
        ' Both working slopes include the ShoulderHeight setting, so changing that setting moves
        ' the front and back together.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
        ' Half of chest plus ease. Chest 36 with ease 4 gives 20.
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2 'body width at side = half width plus chest ease
        gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

        ' This runs last because it reads HipCir, which may have been raised to WaistCir above.
        GetWildCut()

    End Sub

End Module
