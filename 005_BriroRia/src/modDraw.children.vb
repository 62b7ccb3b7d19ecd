' SetInitialMeasurements of modDraw.vb, the children's measurements, that only 005 compiles (007 links
' modDraw.vb and takes the women's measurements of 013's SetInitialMeasurements): moved here as it stands.

Partial Module modDraw

    'this procedure calculates the initial measurements that were not set on
    'the form Measure. It updates the form Measure with the new values.
    Friend Sub SetInitialMeasurements()
        ' Values are read back from the Measure form first, so the derivations below use what the
        ' user just entered.
        If gsFormFlag = "frmMeasure" Then
            GetMeasures()
        End If

        If gbInfantChart Then
            ' For example, Height 64 and Cb 16 on the adult chart give a side seam of 64 - 16 - 8
            ' = 40.
            gdSideseam = udtMeas.Height - udtMeas.Cb - 4
            gdWristCir = 3
            udtMeas.BustRadius = 1
        ElseIf gbToddlerChart Then
            gdSideseam = udtMeas.Height - udtMeas.Cb - 6
            gdWristCir = 4
            udtMeas.BustRadius = 2
        Else
            gdSideseam = udtMeas.Height - udtMeas.Cb - 8
            gdWristCir = 6
            udtMeas.BustRadius = 3
        End If

        'This measurement depends on sideseam and it should be calculated after
        gdCrotchDepth = Math.Round((udtMeas.CrotchLength - (udtMeas.HipCir * 0.25)) / 1.95, 1)
        ' Inseam is side seam minus crotch depth, so it must come after both. For example,
        ' CrotchLength 28 and HipCir 40 give (28 - 10) / 1.95 = 9.23, rounded to 9.2. With side
        ' seam 40 that is CInt(30.8) = 31.
        giInseam = CInt(gdSideseam - gdCrotchDepth)
        ' Cf must be set before BustDepth, FWidth before ShLth, and BSlope before FSlope, because
        ' each later line reads the earlier value.
        udtMeas.Cf = udtMeas.Cb - 1.5
        udtMeas.FWidth = udtMeas.BWidth - 0.5
        ' For example, FWidth 14 and NeckCir 14 give (14 - 4.456) / 2 - 0.5 = 4.272 before
        ' RoundQtr.
        udtMeas.ShLth = ((udtMeas.FWidth - (udtMeas.NeckCir / Math.PI)) / 2) - 0.5
        udtMeas.ShLth = RoundQtr(udtMeas.ShLth)
        udtMeas.Bicep = udtMeas.ChestCir / 3
        udtMeas.UnderBust = udtMeas.ChestCir - 5
        udtMeas.BustDepth = udtMeas.Cf / 3
        ' CInt rounds halves to even, so ChestCir 36 gives 36 / 8 = 4.5, which becomes 4.
        udtMeas.BustPoint = CInt(udtMeas.ChestCir / 8)
        udtMeas.BSlope = udtMeas.Cb + 0.5
        udtMeas.FSlope = udtMeas.BSlope - 0.25

        'initial settings
        gdThighCir = udtMeas.HipCir * 0.6
        gdShWrist = udtMeas.Height * 0.35
        gdFCrotch = 0.25
        gdBCrotch = 0.5
        ' These must follow the FSlope and BSlope lines above, because they add shoulder height to
        ' those derived slopes.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
        gdBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)
        gdSloperBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)

        ' Runs last and reads only HipCir.
        GetWildCut()
    End Sub

End Module
