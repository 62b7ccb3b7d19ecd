' modNecklineCalculations routines of modNecklineCalculations.vb that 004, 013 also compile each (linked).

Partial Module modNecklineCalculations

    ''' <summary>
    ''' Builds front and back shoulder lines from module values and places gdpFNeckPt and gdpBNeckPt
    ''' on them by front neckline. The back neckline can then override both. It then sets gdpFShldPt
    ''' and gdpBShldPt and levels heights for some styles.
    ''' </summary>
    Friend Sub CalcNeckShoulderPoints()
        Dim dpLinePt As modStructures.Point2d
        Dim dpMid As modStructures.Point2d
        Dim dpFShldEndPt As modStructures.Point2d, dpBShldEndPt As modStructures.Point2d
        Dim dpFShldPoint As modStructures.Point2d, dpBShldPoint As modStructures.Point2d 'front shoulder point

        Dim radAngle As Double
        Dim dShLen As Double
        Dim dNeckWidth As Double
        Dim dNeckDepth As Double

        'Front armscye points
        dpMid.X = -udtMeas.BustPoint
        dpMid.Y = Ff - udtMeas.BustDepth

        dpFShldPoint.X = -FShRise
        dpFShldPoint.Y = Ff  'Front Shoulder slope points
        dpFShldEndPt.X = -FSw
        dpFShldEndPt.Y = FShHt

        ' Neck and Bsw are scaled in place, so each call multiplies again. Two calls with 0.9
        ' leave 0.81 of the first value.
        Neck = Neck * udtSetting.StretchReduction
        Bsw = Bsw * udtSetting.StretchReduction

        ' Back X values are negated offsets from gdBodyWidth. For example, gdBodyWidth 9 and Neck
        ' 3 give X -6.
        dpBShldPoint.X = -(gdBodyWidth - Neck)
        dpBShldPoint.Y = Fb
        'back shoulder point
        dpBShldEndPt.X = -(gdBodyWidth - Bsw)
        dpBShldEndPt.Y = BShHt

        Select Case udtStyle.FNeckline
            Case 1, 2, 3, 5, 6, 9, 10, 13, 16, 18, 22, 24, 26, 27, 28, 32, 33 'square,v-neck,bateu,set-in,rev-bate
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, gdpBNeckPt)
                dNeckWidth = gdpFNeckPt.X
                dNeckDepth = gdpFNeckPt.Y
            Case 21    'shawl
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.CollarWidth + udtSetting.NeckWidth, gdpBNeckPt)
            Case 8   'deep v
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                ' Deep v sets the back neck point half a unit further along than the front.
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth + 1 / 2, gdpBNeckPt)
            Case 7, 15  'square & scallop
                ' Necklines 7 and 15 move the shoulder points themselves. They also overwrite
                ' udtMeas.ShLth, which BNeckline 8 and 9 and later routines then read.
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, dpFShldPoint)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, dpBShldPoint)

                udtMeas.ShLth = LINELENGTH(dpFShldEndPt, dpFShldPoint)
                radAngle = INCHtoRAD(dpMid, dpFShldPoint, 1 / 2)
                dShLen = LINELENGTH(dpMid, dpFShldPoint)
                LinePt(dpMid, dpFShldPoint, dShLen, radAngle, dpLinePt)
                Locate(dpFShldEndPt, dpLinePt, udtMeas.ShLth / 2, gdpFNeckPt)

                dShLen = LINELENGTH(dpBShldEndPt, dpBShldPoint)
                ' The back line is turned by the negated front angle.
                LinePt(dpBShldEndPt, dpBShldPoint, dShLen, -radAngle, dpLinePt)
                Locate(dpBShldEndPt, dpLinePt, udtMeas.ShLth / 2, gdpBNeckPt)
            Case 20 'boat
                Locate(dpFShldEndPt, dpFShldPoint, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, udtMeas.ShLth / 2, gdpBNeckPt)
            Case 4, 17, 19  'halter, turtle, cowl
                Locate(dpFShldEndPt, dpFShldPoint, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, udtMeas.ShLth / 2 + 1 / 4, gdpBNeckPt)
            Case 11, 12, 14, 34, 35
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, gdpBNeckPt)
            Case Else 'square,slight-v,straight,wedge,rev-straight,enter-v,defen,ellip,ellip*
                Locate(dpFShldPoint, dpFShldEndPt, udtSetting.NeckWidth, gdpFNeckPt)
                Locate(dpBShldPoint, dpBShldEndPt, udtSetting.NeckWidth, gdpBNeckPt)
        End Select
        ' BNeckline 4, 8 and 9 replace whatever the front neckline case chose, measuring from the
        ' shoulder end points.
        Select Case udtStyle.BNeckline
            Case 4
                Locate(dpFShldEndPt, dpFShldPoint, 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, 2, gdpBNeckPt)
            Case 8, 9
                Locate(dpFShldEndPt, dpFShldPoint, udtMeas.ShLth / 2, gdpFNeckPt)
                Locate(dpBShldEndPt, dpBShldPoint, udtMeas.ShLth / 2, gdpBNeckPt)
        End Select

        gdpFNeckPt.Y = gdpFNeckPt.Y

        ' FSw is rewritten here after being read above, so later callers see the width plus design
        ' ease.
        FSw = udtMeas.FWidth / 2 + gdDesignEase
        gdpFShldPt.X = -FSw
        gdpFShldPt.Y = dpFShldEndPt.Y

        'Back Shoulder neckline end points
        gdpBShldPt.X = dpBShldEndPt.X + gdDesignEase
        gdpBShldPt.Y = dpBShldEndPt.Y + ((gdDesignEase) / 2)

        ' Only the front points' X values are scaled by StretchReduction here.
        gdpFNeckPt.X = gdpFNeckPt.X * udtSetting.StretchReduction
        gdpFShldPt.X = gdpFShldPt.X * udtSetting.StretchReduction

        Select Case udtStyleText.UStyle
            Case "Casual Shirt", "Caftan"
                gdpBNeckPt.Y = gdpFNeckPt.Y
            ' Coveralls sets gdpFShldPt.Y first, so gdpBShldPt.Y then takes the front neck height
            ' too.
            Case "Coveralls"
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
            Case "Kimono", "Peasant"
                Select Case giGarmentType
                    Case 13, 14 'sleeper, swing, and raglan
                        gdpFShldPt.Y = gdpFNeckPt.Y
                        gdpBNeckPt.Y = gdpFNeckPt.Y
                        gdpBShldPt.Y = gdpFShldPt.Y
                    Case Else  'for t-shirts only
                        gdpBNeckPt.Y = gdpFNeckPt.Y
                        gdpBShldPt.Y = gdpFShldPt.Y

                End Select
            Case "Dolman" 'or t-shirts
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
        End Select
    End Sub

End Module
