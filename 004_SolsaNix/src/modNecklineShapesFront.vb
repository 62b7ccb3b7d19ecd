' Draws the front neckline of a bodice pattern into the active CAD drawing for the style in
' udtStyle.FNeckline, along with right-front, raglan, yoke, strapped, off-shoulder and corset
' variants. DrawFrontNeckline is the dispatcher: it reads the centre-front neck point and the dart
' points, selects the caller's layer and colour, then hands off to a per-shape routine or draws a
' few simple shapes inline. The routines share module-level scratch points and doubles, so values
' one routine leaves behind are overwritten by the next. Many routines also update shared globals
' such as gdpFNeckPt, gdFNeckLength and gdpCfPleatAtNeck, which later drafting steps read.
#Region " IMPORTS "

Option Strict Off

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic

Imports System
Imports System.Convert
Imports System.String
Imports System.Object
Imports System.Math
Imports System.Drawing.Color

Imports Microsoft.Win32
Imports System.Data.SqlServerCe

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.XtraRichEdit.API.Native
Imports VectorDraw
Imports VectorDraw.Geometry
Imports VectorDraw.Professional
Imports VectorDraw.Professional.vdObjects
Imports VectorDraw.Professional.vdPrimaries
Imports VectorDraw.Professional.vdCollections
Imports VectorDraw.Serialize
Imports VectorDraw.Professional.Constants
Imports VectorDraw.Professional.ActionUtilities
Imports VectorDraw.Render
Imports VectorDraw.Professional.Tools
Imports VectorDraw.Professional.dialogs
Imports VectorDraw.Professional.Interface

Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting


Imports System.Runtime
Imports System.Windows.Forms
Imports System.Drawing
Imports SolsaNix.modDeclarations
Imports SolsaNix.modFunctionCalls
Imports SolsaNix.modMeasurementConstants
Imports SolsaNix.modMeasureUnits
Imports SolsaNix.modLIBGlobals
Imports SolsaNix.modStructures

#End Region

Module modNecklineShapesFront

    ''' <summary>
    ''' The dp points are scratch coordinates shared by every routine in the module. Their values
    ''' survive between calls, so a routine must assign a point before reading it. A nested call
    ''' (for example DrawRaglanFrontNeckline calling DrawJewelNeckline) can leave new values behind
    ''' for its caller.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d	' 2-D working points
    ''' <summary>
    ''' P0–P3 and Int1 are shared construction points for seam offsets and intersections.
    ''' FUDartPoint and FLDartPoint are filled by GetFrontDartPoint. DrawSquareNeckline and
    ''' DrawBoatNeckline take FUDartPoint as a parameter, and DrawRightFrontNeckline and
    ''' DrawStrappedFrontNeckline declare a local one; each of these hides this field.
    ''' </summary>
    Private P0, P1, P2, P3, Int1, FUDartPoint, FLDartPoint As Point2d
    ''' <summary>
    ''' In every use here, LegLength holds the distance measured just before a LinePt call, so the
    ''' swung point keeps its distance from the pivot. HemAllowance is set by
    ''' OffShoulderFrontNeckline and read later by both corset routines. FExtension and BExtension
    ''' come from GetExtensions.
    ''' </summary>
    Private HemAllowance, FExtension, BExtension, LegLength, dAngle As Double
    ''' <summary>
    ''' CfNeckPt is the centre-front neck point for routines that call GetCfNeckPoint without a
    ''' local copy. DrawFrontNeckline, DrawSweetHeartNeckline, DrawTajNeckline,
    ''' DrawRaglanFrontNeckline, DrawYokeFrontNeckline, DrawRightFrontNeckline and
    ''' CorsetOffShoulderBackNeckline declare locals of the same name. DrawBoatNeckline and
    ''' DrawStrappedFrontNeckline take a parameter of that name. In all of these the name refers to
    ''' their own point, not this field. NeckTop and NeckBottom mark the two sides of the neck dart
    ''' opening.
    ''' </summary>
    Private CfNeckPt, NeckTop, NeckBottom As Point2d
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last in DrawDrapedNeckline; the mirror-line data is attached
    ''' only when it is True.
    ''' </summary>
    Private bReturnVal As Boolean 

    ''' <summary>
    ''' Entry point for the left front neckline. It reads the shared neck, shoulder and dart points,
    ''' selects the caller's layer and colour, then branches on udtStyle.FNeckline. Most styles hand
    ''' off to a Draw routine. Corset, box pleat, draped (22, 23), other shoulder, other front and
    ''' off-shoulder are drawn inline here. A style number with no Case draws nothing after the
    ''' layer is set.
    ''' </summary>
    Friend Sub DrawFrontNeckline(ByVal BustAdj As Double, _
                                ByVal SideDartAngle As Double, _
                                ByVal FrontFinLength As Double, _
                                ByVal iLayerNum As Integer, _
                                ByVal LayerColor As System.Drawing.Color)
        ' This local CfNeckPt hides the module field. Only the inline cases and DrawBoatNeckline
        ' use this copy; the other called routines fetch their own point with GetCfNeckPoint.
        Dim CfNeckPt As New Point2d

        GetCfNeckPoint(CfNeckPt)
        ' Fills the module FUDartPoint, which the box-pleat case uses as its pivot and which is
        ' passed on to DrawSquareNeckline.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' FNeckPt and FShldPt are fresh points built from the globals' coordinates. Pivoting
        ' FNeckPt in the box-pleat case therefore does not move gdpFNeckPt until that case writes
        ' it back.
        Dim FNeckPt As New Point2d
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        Dim FShldPt As New Point2d
        FShldPt.X = gdpFShldPt.X
        FShldPt.Y = gdpFShldPt.Y

        ' The layer and colour apply to everything drawn inline below. DrawJewelNeckline with
        ' FDarts 3 and DrawVictorianNeckline switch layers themselves and end with layer 100
        ' selected.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.FNeckline

            Case 34     ' Bell
                Call DrawFrontBellNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 35     ' DoublePointed
                Call DrawFrontDoublePointedNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 37     ' Heart
                Call DrawFrontHeartNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 36     ' InvertedTriangle
                Call DrawFrontInvertedTriangleNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 47     ' NotchedVee
                Call DrawFrontNotchedVeeNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 38     ' Oval
                Call DrawFrontOvalNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 39     ' OpenSquare
                Call DrawFrontOpenSquareNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 40     ' Petal
                Call DrawFrontPetalNeckline(FNeckPt, FrontFinLength, iLayerNum, LayerColor)

            Case 41     ' Pointed
                Call DrawFrontPointedNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 48     ' PointedUp
                Call DrawFrontPointedUpNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 49     ' NotchedSquare
                Call DrawFrontNotchedSquareNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 50     ' PointedSweetheart
                Call DrawFrontPointedSweetheartNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 42     ' RoundedSquare
                Call DrawFrontRoundedSquareNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 43     ' Scalloped
                Call DrawFrontScallopedNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 44     ' Star
                Call DrawFrontStarNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 45     ' Teardrop
                Call DrawFrontTeardropNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 46     ' Tunic
                Call modNecklineFrontStyles.DrawFrontTunicNeckline(FNeckPt, iLayerNum, LayerColor)

            Case 16     ' Funnel Neck
                Call DrawFunnelNeck(BustAdj, FNeckPt)

            Case 21     ' BuiltUpNeck
                Call DrawBuiltUpNeck(BustAdj, FNeckPt)

            Case 31     ' Victorian
                Call DrawVictorianNeckline(FShldPt, BustAdj, FNeckPt, SideDartAngle)

            Case 25     ' Pleated
                Call DrawPleatedNeckline(BustAdj, FNeckPt)

            Case 27     ' Stepped
                Call DrawSteppedNeckline(BustAdj, FNeckPt, SideDartAngle)

            Case 10     ' TriangleNeckline
                Call DrawTriangleNeckline(FrontFinLength, BustAdj, FNeckPt)

            Case 11     ' KeyholeNeckline
                Call DrawKeyholeNeckline(FrontFinLength, BustAdj, FNeckPt)

            Case 12     ' Diamond
                Call DrawDiamondNeckline(FrontFinLength, BustAdj, FNeckPt)

            Case 3      ' Scoop Neckline
                Call DrawScoopNeckline(FNeckPt)

            Case 2      ' Jeweled Vee Neckline
                Call DrawJeweledVeeNeckline(FNeckPt)

            Case 7      ' Vee Boat Neckline
                ' Vee boat receives no neck point; it works directly on gdpFNeckPt, which it may
                ' pivot in place.
                Call DrawVeeBoatNeckline(BustAdj, SideDartAngle)

            Case 4      ' Vee Neckline
                Call DrawVeeNeckline(FNeckPt)

            Case 5      ' Curved Vee Neckline
                Call DrawCurvedVeeNeckline(FNeckPt)

            Case 28     ' Taj Neckline
                Call DrawTajNeckline(FNeckPt)

            Case 8      ' SweetHeartNeckline
                Call DrawSweetHeartNeckline(FNeckPt)

            Case 9      ' Square Neckline
                ' The square neckline is given the module FUDartPoint filled above as its pivot.
                Call DrawSquareNeckline(FUDartPoint, FNeckPt, SideDartAngle)

            ' Styles 1, 15 and 30 all draw the same jewel neckline.
            Case 1, 15, 30         ' Jewel Neckline
                Call DrawJewelNeckline(BustAdj, FNeckPt, SideDartAngle)

            Case 33                 ' Corset
                ' When giFBodySide is 1, the neck point is mirrored across the centre front by
                ' negating X, so the corset arc runs to the opposite side. The arc's second point
                ' sits on the centre front, 0.25 past CfNeckPt in Y.
                Select Case giFBodySide

                    Case 1
                        dpP0.X = -FNeckPt.X
                        dpP0.Y = FNeckPt.Y

                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y + 0.25
                        AddArcBP(CfNeckPt, dpP1, dpP0)
                    Case Else
                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y + 0.25
                        AddArcBP(CfNeckPt, dpP1, FNeckPt)
                End Select

            Case 26     ' Box Pleat
                ' Box pleat uses a fixed pivot angle of 0.2 in place of the caller's
                ' SideDartAngle; the parameter is ByVal, so the caller's value is unchanged. The
                ' neck point is swung about FUDartPoint at its own distance, which moves the
                ' shoulder end of the neckline.
                SideDartAngle = 0.2
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FNeckPt)
                ' The arc length is kept in gdFNeckLength. Half of it locates the arc's middle,
                ' where a circle marking is placed.
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                LocatePtArc(CfNeckPt, dpP1, FNeckPt, gdFNeckLength / 2, dpP0)
                CircleMarking(dpP0)

                ' With a centre-front box pleat, and giComponentFlag not 2, a short arc runs from
                ' the CF neck to gdpCfPleatAtNeck. That point is half the pleat width out in X and
                ' 0.125 past CfNeckPt in Y; for example, PleatWidth 2 gives X 1.
                ' DrawCenterFrontBoxPleat later runs the pleat edge from this point.
                If udtStyle.CFBoxPleat Then
                    If giComponentFlag <> 2 Then
                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                        gdpCfPleatAtNeck.Y = CfNeckPt.Y + 0.125
                        AddArcBP(CfNeckPt, dpP1, gdpCfPleatAtNeck)
                    End If
                End If

                ' The pivoted neck point is written back so later drafting sees the moved neck
                ' point.
                gdpFNeckPt.X = FNeckPt.X
                gdpFNeckPt.Y = FNeckPt.Y

            Case 22, 23
                ' Draped styles only pivot the neck point about the shoulder by four times
                ' SideDartAngle and store it in gdpDrapedFNeckPt; nothing is drawn in this case.
                LegLength = LINELENGTH(FShldPt, FNeckPt)
                LinePt(FShldPt, FNeckPt, LegLength, (SideDartAngle * 4), gdpDrapedFNeckPt)

            Case 14    ' OtherShoulder
                ' The arc's second point starts 0.25 off the centre front and is widened by
                ' FNeckWidth; side 1 replaces it with the mirrored value.
                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y

                Select Case giFBodySide
                    Case 1
                        dpP1.X = CfNeckPt.X + 0.25 - udtSetting.FNeckWidth
                        dpP1.Y = CfNeckPt.Y

                        ' On side 1 the shoulder point is mirrored. On both sides a 1-unit level
                        ' line is drawn from the shoulder point (in -X here, +X in the other
                        ' branch). The neckline arc then runs from CfNeckPt to the end of that
                        ' line rather than to the shoulder point itself.
                        FShldPt.X = -FShldPt.X

                        dpP0.X = FShldPt.X - 1
                        dpP0.Y = FShldPt.Y
                        AddLineBP(FShldPt, dpP0)
                        AddArcBP(CfNeckPt, dpP1, dpP0)
                    Case Else
                        dpP0.X = FShldPt.X + 1
                        dpP0.Y = FShldPt.Y
                        AddLineBP(FShldPt, dpP0)
                        AddArcBP(CfNeckPt, dpP1, dpP0)
                End Select

            Case 13     ' OtherFront
                ' The other-front shape is two arcs meeting at X -2 + FNeckWidth, Y Cf + 0.5 +
                ' 2·BustAdj + FNeckHeight. For example, Cf 14, BustAdj 0.25 and FNeckHeight 0 give
                ' Y 15.0. One arc runs to the neck point and the other back to CfNeckPt.
                dpP0.X = -2 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = -2.25 + udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, gdpFNeckPt)

                dpP0.X = -2 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(dpP0, dpP1, CfNeckPt)

            Case 18     ' OffShoulderNeck
                ' CalcFrontUpperArmscyeInt fills gdpFArmscyeInt for the CF neck height. Its Y is
                ' then forced to that height, so the off-shoulder edge is a level line from the
                ' centre front to the armhole.
                CalcFrontUpperArmscyeInt(CfNeckPt.Y)
                gdpFArmscyeInt.Y = CfNeckPt.Y
                AddLineBP(CfNeckPt, gdpFArmscyeInt)

            Case 6      ' Boat NeckLine
                ' Boat neck gets the local CfNeckPt and the module FUDartPoint; it reads
                ' gdpFNeckPt itself and may pivot it.
                Call DrawBoatNeckline(FUDartPoint, CfNeckPt, SideDartAngle)

            Case 17     ' Shelley
                Call ShelleyNeckline(BustAdj, iLayerNum, LayerColor)

            Case 24     ' Sally
                Call SallyNeckline(BustAdj, iLayerNum, LayerColor)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a jewel neckline between the neck point and the centre front. For FDarts 3 or 11 the
    ''' curve is split at a neck dart: NeckBottom is a fixed point near the neck, and NeckTop is
    ''' that point swung about FUDartPoint by SideDartAngle, so the gap between them is the dart
    ''' opening. The outer arc runs from NeckTop to the swung neck point and the inner arc from the
    ''' CF to the NeckBottom position. gdFNeckLength is the total of the drawn arcs, and gdpFNeckPt
    ''' receives the final neck point.
    ''' </summary>
    Friend Sub DrawJewelNeckline(ByVal BustAdj As Double, _
                                 ByVal FNeckPt As Point2d, _
                                 ByVal SideDartAngle As Double)
        Dim DartEnd As New Point2d

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Select Case udtStyle.FDarts

            Case 3, 11      ' CurvedInterDart, NoFrontDart

                ' Base of the dart opening: 0.6875 added to the neck point's X and 0.8125 past
                ' CfNeckPt in Y. For example, gdpFNeckPt.X -3 and CfNeckPt.Y 10 give (-2.3125,
                ' 10.8125). dpP1 is the outer arc's second point before pivoting.
                NeckTop.X = gdpFNeckPt.X + 0.6875
                NeckTop.Y = CfNeckPt.Y + 0.8125
                dpP1.X = gdpFNeckPt.X + 0.25
                dpP1.Y = CfNeckPt.Y + 1.75

                Select Case udtStyle.FDarts

                    Case 11
                        NeckBottom.X = gdpFNeckPt.X + 0.6875
                        NeckBottom.Y = CfNeckPt.Y + 0.8125
                        ' NeckTop, dpP1 and FNeckPt are each swung about FUDartPoint by
                        ' SideDartAngle at their own distance, so the whole outer section of the
                        ' neckline turns as one piece.
                        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        ' Dart legs are drawn only when giComponentFlag is 1. TrueDartEnd works
                        ' from both opening points, a centre-front point at the neck height and
                        ' the dart point, and each leg runs from one opening point to the end it
                        ' returns.
                        If giComponentFlag = 1 Then
                            If udtStyle.FDarts = 11 Then
                                dpP0.X = 0
                                dpP0.Y = CfNeckPt.Y
                                TrueDartEnd(NeckTop, NeckBottom, dpP0, FUDartPoint, DartEnd)
                                DrawDartLeg(NeckTop, DartEnd)
                                DrawDartLeg(NeckBottom, DartEnd)
                            End If
                        End If

                    ' Same pivot as case 11, but no dart legs are drawn.
                    Case 3         ' Curved Inter-Dart, Phantom Dart
                        NeckBottom.X = gdpFNeckPt.X + 0.6875
                        NeckBottom.Y = CfNeckPt.Y + 0.8125
                        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                End Select

                Select Case udtStyle.FDarts

                    Case 3
                        ' For case 3 the pivoted opening points are published in gdpNeckTop and
                        ' gdpNeckBottom. The outer arc is drawn on layer 102 unless
                        ' giComponentFlag is 2. Afterwards layer 100 with colUFront is selected,
                        ' whatever layer the caller had set.
                        gdpNeckTop.X = NeckTop.X
                        gdpNeckTop.Y = NeckTop.Y
                        gdpNeckBottom.X = NeckBottom.X
                        gdpNeckBottom.Y = NeckBottom.Y
                        If giComponentFlag <> 2 Then
                            gActiveCAD.SetLayer(-1, 102)
                            gActiveCAD.SetColor(-1, colUSFront)
                        End If
                        NeckTop.X = NeckTop.X
                        NeckTop.Y = NeckTop.Y
                        AddArcBP(NeckTop, dpP1, FNeckPt)
                        gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case Else
                        NeckTop.X = NeckTop.X
                        NeckTop.Y = NeckTop.Y
                        ' Garment type 1 draws the neckline as arc markings instead of a boundary
                        ' arc; the length is taken either way.
                        If giGarmentType = 1 Then
                            DrawArcMarkings(NeckTop, dpP1, FNeckPt)
                        Else
                            AddArcBP(NeckTop, dpP1, FNeckPt)
                        End If
                        gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                End Select

                ' The centre-front arc ends at the unpivoted opening position (the same formula as
                ' NeckBottom), so the two arcs meet the dart opening from either side. Its length
                ' is added to the outer arc's.
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                dpP2.X = gdpFNeckPt.X + 0.6875
                dpP2.Y = CfNeckPt.Y + 0.8125
                If giGarmentType = 1 Then
                    DrawArcMarkings(CfNeckPt, dpP1, dpP2)
                Else
                    AddArcBP(CfNeckPt, dpP1, dpP2)
                End If
                gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)

            ' Without a neck dart, a single arc runs from the neck point to the CF neck; its
            ' second point is 0.25 in -X on the CF neck line.
            Case Else
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                If giGarmentType = 1 Then
                    DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
                Else
                    AddArcBP(FNeckPt, dpP1, CfNeckPt)
                End If
                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
        End Select

        ' Publishes the neck point: pivoted in the dart branches, unchanged otherwise.
        ' DrawRaglanFrontNeckline relies on this copy.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    ''' <summary>
    ''' Draws a vee with a curved upper part: an arc from a corner point to the neck point, then a
    ''' straight leg from the corner to CfNeckPt. The corner is at X -1 + FNeckWidth, Y Cf - 0.5 +
    ''' FNeckHeight, and the arc's second point is 0.25 less in Y than the neck point. gdFNeckLength
    ''' holds only the arc length.
    ''' </summary>
    Friend Sub DrawJeweledVeeNeckline(ByVal FNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        dpP0.X = -1 + udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
        dpP1.X = FNeckPt.X
        dpP1.Y = FNeckPt.Y - 0.25
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        ' For closures 0 and 4 the straight leg is a plain boundary for a bodysuit, a flared CF or
        ' a CF box pleat. Otherwise it is drawn as the centre-front line and, when SeamAll is
        ' positive, the seam allowance beside it is constructed.
        Select Case udtStyle.UClosure

            Case 0, 4
                If udtStyleText.UStyle = "Bodysuit" Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                    AddLineBP(dpP0, CfNeckPt)
                Else
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                    If gbFlareCf Then
                        AddLineBP(dpP0, CfNeckPt)

                    Else
                        If udtStyle.CFBoxPleat Then
                            AddLineBP(dpP0, CfNeckPt)
                        Else
                            DrawCF(dpP0, CfNeckPt)
                            If udtSetting.SeamAll > 0 Then
                                ' P0 is placed SeamAll along the leg from the corner and turned by
                                ' gdRAngle about the corner. P1 is placed the same way from
                                ' CfNeckPt with the opposite turn. Both therefore sit SeamAll off
                                ' the leg, one at each end.
                                Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                                LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                                Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                                LinePt(CfNeckPt, P1, udtSetting.SeamAll, _
                                       -gdRAngle, P1)

                                ' The P0–P1 line is intersected with the line X = FExtension,
                                ' taken through the CF neck height and Y 0. The result, Int1, is
                                ' where the seam meets the extended front edge.
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = 0
                                FindInt(P0, P1, dpP0, dpP1, Int1)
                                DrawHemlineSeam(P0, Int1)

                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y
                                ' The extension edge from (FExtension, CF neck height) to Int1 is
                                ' drawn as centre-front line.
                                DrawCF(dpP0, Int1)

                                ' P1 is moved to SeamAll past P0, away from its old position. Two
                                ' SeamAll-long seam segments are then drawn from that moved P1:
                                ' one toward P0, and one turned by -gdRAngle from it.
                                Locate(P0, P1, -udtSetting.SeamAll, P1)
                                DrawHemlineSeam(P1, P0)

                                LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                                DrawHemlineSeam(P0, P1)
                            End If
                        End If
                    End If
                End If

            ' Other closures draw the straight leg as a plain boundary to CfNeckPt.
            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a scoop: a CF arc to a point P1, then a straight side from the neck point to P1. P1
    ''' has 0.6875 + FNeckWidth added to the neck X and lies 1.8125 + FNeckHeight past CfNeckPt in
    ''' Y. For example, neck X -3, CfNeckPt.Y 10 and zero settings give (-2.3125, 11.8125).
    ''' gdFNeckLength is the arc plus the straight side. The local P1 hides the module field.
    ''' </summary>
    Friend Sub DrawScoopNeckline(ByVal FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        Dim P1 As New Point2d
        P1.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        P1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
        AddArcBP(CfNeckPt, dpP1, P1)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, P1)
        AddLineBP(FNeckPt, P1)
        gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, P1)

    End Sub

    ''' <summary>
    ''' Draws a straight vee. With closures 0 and 4 it starts at (FExtension, CF neck height), the
    ''' extended front edge, rather than at CfNeckPt. It is drawn as a marking unless a CF box pleat
    ''' or a bodysuit makes it a boundary. Other closures draw a boundary from CfNeckPt. In both
    ''' cases gdFNeckLength is the leg length.
    ''' </summary>
    Friend Sub DrawVeeNeckline(ByVal FNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.UClosure

            Case 0, 4

                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y

                If (Not udtStyle.CFBoxPleat) And udtStyleText.UStyle <> "Bodysuit" Then
                    DrawMarkings(dpP0, FNeckPt)
                Else
                    AddLineBP(dpP0, FNeckPt)
                End If
                gdFNeckLength = LINELENGTH(dpP0, FNeckPt)

                ' P0 and P1 sit SeamAll off the leg at the CF end and the neck end. Their turns
                ' have the opposite signs to the jeweled vee because this leg runs the other way.
                ' Their line is intersected with X = FExtension to give Int1, the seam's meeting
                ' point with the extended edge.
                If udtSetting.SeamAll > 0 And udtStyleText.UStyle <> "Bodysuit" Then
                    Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                    LinePt(dpP0, P0, udtSetting.SeamAll, _
                           -gdRAngle, P0)
                    Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                    LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = 0
                    FindInt(P0, P1, dpP0, dpP1, Int1)
                    DrawHemlineSeam(P1, Int1)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y
                    DrawCF(dpP0, Int1)

                    ' P0 is moved SeamAll past P1, away from its old position. Two SeamAll-long
                    ' seam segments then meet at that moved P0.
                    Locate(P1, P0, -udtSetting.SeamAll, P0)
                    DrawHemlineSeam(P1, P0)

                    LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    DrawHemlineSeam(P0, P1)
                End If

            Case Else
                ' Other closures draw a boundary leg from CfNeckPt and measure it into
                ' gdFNeckLength.
                AddLineBP(CfNeckPt, FNeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a curved vee: an arc from the CF neck to the neck point. The arc's second point is
    ''' offset from the start by -0.25 + FNeckWidth in X and 0.25 + FNeckHeight in Y. Closures 0 and
    ''' 4 start at (FExtension, CF neck height). Other closures start at CfNeckPt; for closures 1
    ''' and 20 they also add a level line from CfNeckPt out to the extension edge.
    ''' </summary>
    Friend Sub DrawCurvedVeeNeckline(ByVal FNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.UClosure

            Case 0, 4

                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y

                ' For example, FExtension 1, CF neck Y 10 and zero settings give a start of (1,
                ' 10) and a second point of (0.75, 10.25).
                dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight

                ' Both the boundary branch and the markings branch set gdFNeckLength.
                If (udtStyle.CFBoxPleat Or (udtStyle.FDarts = 12)) Or _
                    udtStyleText.UStyle = "Bodysuit" Then
                    AddArcBP(dpP0, dpP1, FNeckPt)
                    gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
                Else
                    DrawArcMarkings(dpP0, dpP1, FNeckPt)
                    gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
                    If udtSetting.SeamAll > 0 And udtStyleText.UStyle <> "Bodysuit" Then
                        dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                        dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                        ' P2 is the arc point 3 units from the start, turned SeamAll off the curve
                        ' using the neighbouring point P3. P0 and P1 are offsets of the straight
                        ' chord, as in the vee. The seam curve runs from P1 through P2 to Int1,
                        ' which here is fixed SeamAll past the CF neck height on the extension
                        ' line rather than found by intersection.
                        LocatePtArc(dpP0, dpP1, FNeckPt, _
                                    3, P2)
                        LocatePtArc(dpP0, dpP1, FNeckPt, _
                                    3 - udtSetting.SeamAll, P3)
                        LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)
                        Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                        LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                        Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                        LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                        Int1.X = FExtension
                        Int1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawHemlineSeamCurve(P1, P2, Int1)

                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        DrawCF(dpP0, Int1)

                        ' Closing seam segments as in the vee, built from the chord offsets.
                        Locate(P1, P0, -udtSetting.SeamAll, P0)
                        DrawHemlineSeam(P1, P0)

                        LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        DrawHemlineSeam(P0, P1)
                    End If
                End If

            Case Else
                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, FNeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                Select Case udtStyle.UClosure

                    Case 1, 20

                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y
                        AddLineBP(CfNeckPt, dpP1)

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Draws a sweetheart: a straight side from the neck point to a corner FNeckPt0, then an arc
    ''' from the corner to the CF neck. BustAdj is fetched here with BustCupAdjustment. The local
    ''' CfNeckPt, P2, P7 and dpP1 hide the module fields, but P0, P1 and Int1 are the shared ones.
    ''' gdFNeckLength is not set here.
    ''' </summary>
    Friend Sub DrawSweetHeartNeckline(ByVal FNeckPt As Point2d)
        Dim CfNeckPt, P2, P7 As New Point2d
        Dim Increment As Long = -1
        Dim BustAdj As Double
        BustCupAdjustment(BustAdj)

        GetCfNeckPoint(CfNeckPt)
        Dim FNeckPt0 As New Point2d
        ' The corner has 0.5 + FNeckWidth added to gdpFNeckPt.X, with Y Cf - FNeckDepth + 1 +
        ' 2·BustAdj + FNeckHeight. For example, neck X -3, Cf 14, FNeckDepth 4, BustAdj 0.25 and
        ' zero settings give (-2.5, 11.5).
        FNeckPt0.X = gdpFNeckPt.X + 0.5
        FNeckPt0.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1

        FNeckPt0.X = FNeckPt0.X + udtSetting.FNeckWidth
        FNeckPt0.Y = FNeckPt0.Y + (BustAdj * 2) + udtSetting.FNeckHeight
        Dim dpP1 As New Point2d
        ' Only closure 0 on a non-bodysuit style draws the side as a marking; every other case
        ' makes it a boundary.
        Select Case udtStyle.UClosure
            Case 0
                If udtStyleText.UStyle = "Bodysuit" Then
                    AddLineBP(FNeckPt, FNeckPt0)
                Else
                    DrawMarkings(FNeckPt, FNeckPt0)
                End If
            Case Else
                AddLineBP(FNeckPt, FNeckPt0)
        End Select
        ' dpP1 at (0, 20) serves only as the reference point for FindArcInt below. P1, 0.25 in +X
        ' from the corner, is the arc's second point.
        dpP1.X = 0
        dpP1.Y = 20
        P1.X = FNeckPt0.X + 0.25
        P1.Y = FNeckPt0.Y
        ' The arc becomes a hemline curve when UClosure is 0 or 5 or BClosure is 1, unless a CF
        ' box pleat, FDarts 12 or a bodysuit makes it a boundary. Any other closure draws a
        ' boundary.
        If udtStyle.UClosure = 0 Or _
           udtStyle.BClosure = 1 Or _
           udtStyle.UClosure = 5 Then
            If (udtStyle.CFBoxPleat Or (udtStyle.FDarts = 12)) Or _
               udtStyleText.UStyle = "Bodysuit" Then
                AddArcBP(FNeckPt0, P1, CfNeckPt)
            Else
                DrawHemlineCurve(FNeckPt0, P1, CfNeckPt)
            End If
        Else
            AddArcBP(FNeckPt0, P1, CfNeckPt)
        End If

        If udtStyle.UClosure = 0 Or _
           udtStyle.BClosure = 1 Or _
           udtStyle.UClosure = 5 Then
            ' P2 sits SeamAll off the arc at the CF end. FNeckPt0 is moved to its SeamAll offset,
            ' so from here on it is no longer the drawn corner. P7 is the offset at the neck end,
            ' and P1 is rebuilt relative to the moved corner. FindArcInt, with reference dpP1 and
            ' Increment -1, returns in P2 the end of the seam curve. The seam runs P7 → FNeckPt0 →
            ' P2, and the centre front runs from CfNeckPt to P2.
            If udtSetting.SeamAll > 0 And udtStyleText.UStyle <> "Bodysuit" Then
                LocatePtArc(CfNeckPt, P1, FNeckPt0, udtSetting.SeamAll, P0)
                LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P2)
                Locate(FNeckPt0, FNeckPt, udtSetting.SeamAll, P0)
                LinePt(P0, FNeckPt0, udtSetting.SeamAll, gdRAngle, FNeckPt0)
                Locate(FNeckPt, FNeckPt0, udtSetting.SeamAll, P1)
                LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P7)
                P1.X = FNeckPt0.X + 0.25
                P1.Y = FNeckPt0.Y

                FindArcInt(dpP1, CfNeckPt, P2, P1, FNeckPt0, Int1, _
                           P2, Increment)
                DrawHemlineSeam(P7, FNeckPt0)
                DrawHemlineSeamCurve(FNeckPt0, P1, P2)
                DrawCF(CfNeckPt, P2)
                ' A final seam segment runs from P7 to a point SeamAll past the neck point, away
                ' from the corner.
                Locate(FNeckPt, FNeckPt0, -udtSetting.SeamAll, P0)
                DrawHemlineSeam(P7, P0)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the side leg from the neck point to a corner, then a level leg to CF. Both legs
    ''' count in gdFNeckLength, and gdpFNeckPt is not updated.
    ''' </summary>
    Friend Sub DrawSquareNeckline(ByVal FUDartPoint As Point2d, _
                                  ByVal FNeckPt As Point2d, _
                                  ByVal SideDartAngle As Double)

        GetCfNeckPoint(CfNeckPt)

        ' The square's corner has 1 + FNeckWidth added to gdpFNeckPt.X (the global, not the
        ' FNeckPt argument), with Y CfNeckPt.Y + FNeckHeight. For example, gdpFNeckPt.X -3, CF
        ' neck Y 10 and zero settings give (-2, 10). When called from DrawRaglanFrontNeckline, the
        ' side leg starts at the mid-neck point but the corner still comes from the full neck
        ' point.
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        ' With FDarts 12, both ends of the leg are swung about FUDartPoint by SideDartAngle, each
        ' at its own distance, before drawing.
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(FNeckPt, dpP1)
        gdFNeckLength = LINELENGTH(FNeckPt, dpP1)

        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y

        ' The corner is rebuilt from scratch because dpP1 was swung in place. Swinging this fresh
        ' copy once gives the same corner as before, so the two legs meet. The level leg starts at
        ' X 0 on the CF neck line.
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        gdFNeckLength = gdFNeckLength + LINELENGTH(dpP0, dpP1)

        ' Box pleat: a level line from CfNeckPt to half the pleat width in +X. gdpCfPleatAtNeck is
        ' left for DrawCenterFrontBoxPleat. This is skipped when giComponentFlag is 2.
        If udtStyle.CFBoxPleat Then
            If giComponentFlag <> 2 Then
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.Y
                AddLineBP(CfNeckPt, gdpCfPleatAtNeck)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a vee boat: an arc from a corner to gdpFNeckPt, then a straight leg from the corner to
    ''' CfNeckPt. The corner is at X -1 + FNeckWidth, Y Cf + 0.5 + 2·BustAdj + FNeckHeight, and the
    ''' arc's second point is 0.25 further in -X. For example, Cf 14, BustAdj 0.25 and zero settings
    ''' give a corner of (-1, 15.0) and a second point of (-1.25, 15.0). gdFNeckLength is set only
    ''' in the CF box-pleat branch.
    ''' </summary>
    Friend Sub DrawVeeBoatNeckline(ByVal BustAdj As Double, _
                                   ByVal SideDartAngle As Double)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        dpP0.X = -1 + udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
        dpP1.X = -1.25 + udtSetting.FNeckWidth
        dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts

            ' With FDarts 12 the corner, the arc's second point and gdpFNeckPt itself are swung
            ' about FUDartPoint, so the shared neck point changes for all later drafting.
            Case 12         ' No Dart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
        End Select
        AddArcBP(dpP0, dpP1, gdpFNeckPt)

        Select Case udtStyle.UClosure

            Case 0, 4

                ' Bodysuit and FDarts 12 fronts draw the leg as a plain boundary. In every branch
                ' the corner is rebuilt first, because dpP0 was swung. For FDarts 12 the corner
                ' and the module CfNeckPt are swung, and CfNeckPt stays swung after the call.
                If udtStyleText.UStyle = "Bodysuit" Or udtStyle.FDarts = 12 Then

                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                    Select Case udtStyle.FDarts

                        Case 12         ' No Dart
                            LegLength = LINELENGTH(FUDartPoint, dpP0)
                            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            LinePt(FUDartPoint, CfNeckPt, LegLength, _
                                   SideDartAngle, CfNeckPt)
                    End Select

                    AddLineBP(dpP0, CfNeckPt)

                Else

                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight

                    Select Case udtStyle.FDarts

                        Case 12         ' No Dart
                            LegLength = LINELENGTH(FUDartPoint, dpP0)
                            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, _
                                   CfNeckPt)
                    End Select

                    ' A flared CF or a CF box pleat gives a plain leg. Otherwise the leg is the
                    ' centre-front line, with the same seam-allowance construction as the jeweled
                    ' vee.
                    If gbFlareCf Then

                        AddLineBP(dpP0, CfNeckPt)

                    Else
                        If udtStyle.CFBoxPleat Then

                            AddLineBP(dpP0, CfNeckPt)
                            gdFNeckLength = LINELENGTH(dpP0, CfNeckPt)

                        Else    ' center seam yes
                            DrawCF(dpP0, CfNeckPt)
                            If udtSetting.SeamAll > 0 Then
                                Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                                LinePt(dpP0, P0, udtSetting.SeamAll, _
                                       gdRAngle, P0)
                                Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                                LinePt(CfNeckPt, P1, udtSetting.SeamAll, _
                                       -gdRAngle, P1)

                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = 0
                                FindInt(P0, P1, dpP0, dpP1, Int1)
                                DrawHemlineSeam(P0, Int1)

                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y
                                DrawCF(dpP0, Int1)

                                Locate(P0, P1, -udtSetting.SeamAll, P1)
                                DrawHemlineSeam(P1, P0)

                                LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                                DrawHemlineSeam(P0, P1)
                            End If
                        End If
                    End If
                End If

            ' Other closures draw a plain leg, after the same rebuild and optional swing.
            Case Else

                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                Select Case udtStyle.FDarts

                    Case 12         ' No Dart
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, _
                               CfNeckPt)
                End Select
                AddLineBP(dpP0, CfNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a Taj neckline: an arc from a midpoint FNeckPt0 to the neck point, then a CF arc from
    ''' CfNeckPt to FNeckPt0. FNeckPt0 sits halfway in Y between the neck point and the CF neck,
    ''' with 0.75 + FNeckWidth added to gdpFNeckPt.X. For example, neck (-3, 16), CF neck Y 10 and
    ''' zero settings give (-2.25, 13). gdFNeckLength is the sum of both arcs.
    ''' </summary>
    Friend Sub DrawTajNeckline(ByVal FNeckPt As Point2d)
        Dim iIncrement As Long
        Dim CfNeckPt, P2, FNeckPt0, FNeckPt1, ArcRefPt As New Point2d

        iIncrement = -1
        GetCfNeckPoint(CfNeckPt)

        ' ArcRefPt at (0, 20) serves only as the reference point passed to FindArcInt.
        ArcRefPt.X = 0
        ArcRefPt.Y = 20

        FNeckPt0.X = gdpFNeckPt.X + 0.75 + udtSetting.FNeckWidth
        FNeckPt0.Y = FNeckPt.Y - ((FNeckPt.Y - CfNeckPt.Y) / 2) + udtSetting.FNeckHeight
        ' The side arc's second point has 0.5 added to gdpFNeckPt.X and lies 0.25 past FNeckPt0 in
        ' Y.
        dpP1.X = gdpFNeckPt.X + 0.5
        dpP1.Y = FNeckPt0.Y + 0.25
        AddArcBP(FNeckPt0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(FNeckPt0, dpP1, FNeckPt)
        P1.X = 0
        P1.Y = CfNeckPt.Y + 0.25
        ' The CF arc is a hemline curve when UClosure is 0 or 5 or BClosure is 1, unless a CF box
        ' pleat makes it a boundary; other closures draw a boundary. Unlike the sweetheart, FDarts
        ' and bodysuit are not checked here.
        If udtStyle.UClosure = 0 Or _
           udtStyle.BClosure = 1 Or _
           udtStyle.UClosure = 5 Then
            If udtStyle.CFBoxPleat Then
                AddArcBP(CfNeckPt, P1, FNeckPt0)
            Else
                DrawHemlineCurve(CfNeckPt, P1, FNeckPt0)
            End If
        Else
            AddArcBP(CfNeckPt, P1, FNeckPt0)
        End If
        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, P1, FNeckPt0)

        If udtStyle.UClosure = 0 Or _
           udtStyle.BClosure = 1 Or _
           udtStyle.UClosure = 5 Then
            ' P2 sits SeamAll off the CF arc at the CF end, and FNeckPt1 sits SeamAll off it at
            ' the FNeckPt0 end. P1 becomes a third offset point, FindArcInt returns the seam's CF
            ' end in P2, and Int1 is taken SeamAll along the arc built from FNeckPt1, P2 and P1.
            ' The seam curve runs FNeckPt1 → Int1 → P2, and the CF line runs from CfNeckPt to P2.
            If udtSetting.SeamAll > 0 Then

                LocatePtArc(CfNeckPt, P1, FNeckPt0, udtSetting.SeamAll, P0)
                LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P2)

                LocatePtArc(FNeckPt0, P1, CfNeckPt, udtSetting.SeamAll, P0)
                LinePt(FNeckPt0, P0, udtSetting.SeamAll, gdRAngle, FNeckPt1)
                LocatePtArc(CfNeckPt, P1, FNeckPt0, udtSetting.SeamAll, P0)
                LinePt(P0, CfNeckPt, udtSetting.SeamAll, gdRAngle, P1)
                FindArcInt(ArcRefPt, CfNeckPt, P2, P1, FNeckPt0, Int1, _
                             P2, iIncrement)
                LocatePtArc(FNeckPt1, P2, P1, _
                            udtSetting.SeamAll, Int1)

                DrawHemlineSeamCurve(FNeckPt1, Int1, P2)
                DrawCF(CfNeckPt, P2)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a boat neck: one arc from CfNeckPt to gdpFNeckPt, with its second point at X -0.25 +
    ''' FNeckWidth, Y CfNeckPt.Y + FNeckHeight. With FDarts 12, CfNeckPt, the second point and the
    ''' global gdpFNeckPt are first swung about FUDartPoint. gdFNeckLength is not set here.
    ''' </summary>
    Friend Sub DrawBoatNeckline(ByVal FUDartPoint As Point2d, _
                                ByVal CfNeckPt As Point2d, _
                                ByVal SideDartAngle As Double)

        dpP1.X = -0.25 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts

            Case 12         ' No Dart
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, _
                       gdpFNeckPt)
                AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
            Case Else
                AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
        End Select
        ' CF box pleat: a short arc from CfNeckPt to gdpCfPleatAtNeck, at half the pleat width and
        ' 0.25 past the CF neck in Y (0.125 in the box-pleat style of DrawFrontNeckline). It is
        ' skipped when giComponentFlag is 2.
        If udtStyle.CFBoxPleat Then
            If giComponentFlag <> 2 Then
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.Y + 0.25
                AddArcBP(CfNeckPt, dpP1, gdpCfPleatAtNeck)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a triangle opening: a top arc from the CF to the neck point and a CF segment beneath
    ''' it. Two straight lines then meet 3 units in -X at the CF neck height, followed by the button
    ''' extension.
    ''' </summary>
    Friend Sub DrawTriangleNeckline(ByVal FrontFinLength As Double, _
                                    ByVal BustAdj As Double, _
                                    ByVal FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        ' Depth rule: if Cf - FNeckDepth is less than FrontFinLength, the CF neck moves to
        ' FrontFinLength + 1. Otherwise a depth under 3 becomes 3 (CF neck at Cf - 3). For
        ' example, Cf 14, FNeckDepth 2 and FrontFinLength 5: 12 is not below 5 and 2 < 3, so the
        ' CF neck Y is 11. A depth of 3 or more keeps the GetCfNeckPoint value.
        If udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength Then
            CfNeckPt.Y = FrontFinLength + 1
        ElseIf udtSetting.FNeckDepth < 3 Then
            CfNeckPt.Y = udtMeas.Cf - 3
        End If

        ' The top arc starts on the CF at Y Cf + 2·BustAdj - 0.5, with its second point 0.25 in
        ' -X; its length alone becomes gdFNeckLength.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        ' The CF segment runs from Cf + 2·BustAdj - 0.5 to Cf + 2·BustAdj - (ButtonWidth + 1), a
        ' span of ButtonWidth + 0.5; for example, ButtonWidth 0.75 gives 1.25. Closures 1 and 2
        ' draw it as centre-front line, others as a boundary.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        Select Case udtStyle.UClosure

            Case 1, 2
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        ' A slanted side runs from the bottom of the CF segment to (-3, CF neck Y), and a level
        ' line from CfNeckPt to the same point closes the triangle.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        dpP1.X = -3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)

        dpP1.X = -3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(CfNeckPt, dpP1)

        ' The button extension adds geometry only for closures 1 and 2.
        DrawTriangleNeckButtonExtension(BustAdj)

    End Sub

    ''' <summary>
    ''' Draws a keyhole with the same top arc, CF segment and depth rule as the triangle. The
    ''' opening is a single arc from the bottom of the CF segment round to CfNeckPt, with its second
    ''' point 0.25 in -X and 0.25 past the CF neck in Y.
    ''' </summary>
    Friend Sub DrawKeyholeNeckline(ByVal FrontFinLength As Double, _
                                   ByVal BustAdj As Double, _
                                   ByVal FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        If udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength Then
            CfNeckPt.Y = FrontFinLength + 1
        ElseIf udtSetting.FNeckDepth < 3 Then
            CfNeckPt.Y = udtMeas.Cf - 3
        End If

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        Select Case udtStyle.UClosure

            Case 1, 2
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y + 0.25
        AddArcBP(dpP0, dpP1, CfNeckPt)

        DrawTriangleNeckButtonExtension(BustAdj)

    End Sub

    ''' <summary>
    ''' Draws a diamond with the same top arc, CF segment and depth rule as the triangle. The
    ''' opening is two lines meeting at a side point halfway in Y between the bottom of the CF
    ''' segment and the CF neck.
    ''' </summary>
    Friend Sub DrawDiamondNeckline(ByVal FrontFinLength As Double, _
                                   ByVal BustAdj As Double, _
                                   ByVal FNeckPt As Point2d)
        Dim NeckLineAngle As Double

        GetCfNeckPoint(CfNeckPt)
        If udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength Then
            CfNeckPt.Y = FrontFinLength + 1
        ElseIf udtSetting.FNeckDepth < 3 Then
            CfNeckPt.Y = udtMeas.Cf - 3
        End If

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        Select Case udtStyle.UClosure

            Case 1, 2
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        ' NeckLineAngle is a Y distance, not an angle: half the gap between the bottom of the CF
        ' segment and CfNeckPt.Y. For example, Cf 14, BustAdj 0.25, ButtonWidth 0.75 and CF neck Y
        ' 11 give (12.75 - 11) / 2 = 0.875, so the side point is at X -3 + FNeckWidth, Y 11.875 +
        ' FNeckHeight.
        NeckLineAngle = ((udtMeas.Cf + (BustAdj * 2) - _
                          (udtSetting.ButtonWidth + 1)) - CfNeckPt.Y) / 2

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
        dpP1.X = -3 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + NeckLineAngle + udtSetting.FNeckHeight
        AddLineBP(dpP0, dpP1)

        dpP1.X = -3 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + NeckLineAngle + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, dpP1)

        DrawTriangleNeckButtonExtension(BustAdj)

    End Sub

    ''' <summary>
    ''' Draws the button extension beside the triangle-family openings for closures 1 and 2; other
    ''' closures draw nothing. BWExtension is half the button width plus ZExtension, which is 0.25
    ''' for ButtonWidth below 0.75 and 0.5 from 0.75 up. For example, ButtonWidth 1 gives 0.5 + 0.5
    ''' = 1.0.
    ''' </summary>
    Friend Sub DrawTriangleNeckButtonExtension(ByVal BustAdj As Double)

        Dim ZExtension As Double
        Dim BWExtension As Double
        If udtSetting.ButtonWidth < 0.75 Then ZExtension = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ZExtension = 0.5

        ' BWExtension is computed for closure 1 here and for closure 2 inside the Case, using the
        ' same formula. For other closures it stays 0 and is not read.
        If udtStyle.UClosure = 1 Then
            BWExtension = (udtSetting.ButtonWidth / 2) + ZExtension
        End If

        Select Case udtStyle.UClosure

            Case 1, 2
                If udtStyle.UClosure = 2 Then
                    BWExtension = (udtSetting.ButtonWidth / 2) + ZExtension
                End If
                ' The extension's outer edge at X = BWExtension spans the CF segment's Y range,
                ' and two level lines join it to the CF at the segment's ends, forming a
                ' rectangle.
                dpP0.X = BWExtension
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = BWExtension
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = BWExtension
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
                dpP1.X = BWExtension
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                ' A level marking of length ButtonWidth + 1/8 starts at X 1/8, at the midpoint of
                ' the CF segment: Y = Cf + 2·BustAdj - (ButtonWidth + 1.5)/2 lies halfway between
                ' the segment's ends. For example, ButtonWidth 1 puts it 1.25 below Cf + 2·BustAdj
                ' in Y, running from X 0.125 to -1.0. A vertical marking 0.25 long at X 1/8 is
                ' centred on it.
                dpP0.X = 1 / 8
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - ((udtSetting.ButtonWidth + 1.5) / 2)
                dpP1.X = dpP0.X - (udtSetting.ButtonWidth + (1 / 8))
                dpP1.Y = dpP0.Y
                DrawMarkings(dpP0, dpP1)
                dpP0.Y = dpP0.Y + (1 / 8)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - 0.25
                DrawMarkings(dpP0, dpP1)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a stepped neckline: a staircase of six straight lines from the neck point to the CF.
    ''' HypLength is the Y gap between gdpFNeckPt and the CF neck, SideLength is the neck's distance
    ''' from the CF in X, and the steps turn at 30% and 67% of each. For example, neck (-3, 16), CF
    ''' neck Y 10 and zero settings give (-3, 14.2), (-2.1, 14.2), (-2.1, 11.98), (-0.99, 11.98),
    ''' (-0.99, 10), then (0, 10). gdFNeckLength is not set.
    ''' </summary>
    Friend Sub DrawSteppedNeckline(ByVal BustAdj As Double, _
                                   ByVal FNeckPt As Point2d, _
                                   ByVal SideDartAngle As Double)

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim HypLength, SideLength As Double
        HypLength = gdpFNeckPt.Y - CfNeckPt.Y
        SideLength = Math.Abs(gdpFNeckPt.X)

        dpP1.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        dpP1.Y = gdpFNeckPt.Y - (HypLength * 0.3)

        ' With FDarts 12, each pair of points is swung about FUDartPoint by SideDartAngle just
        ' before drawing. Every pair is rebuilt from unswung coordinates because the previous
        ' swing overwrote dpP0 and dpP1, so shared corners land at the same swung position.
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(FNeckPt, dpP1)

        dpP0.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        dpP0.Y = gdpFNeckPt.Y - (HypLength * 0.3)

        dpP1.X = gdpFNeckPt.X + (SideLength * 0.3)
        dpP1.Y = gdpFNeckPt.Y - (HypLength * 0.3)
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdpFNeckPt.X + (SideLength * 0.3)
        dpP0.Y = gdpFNeckPt.Y - (HypLength * 0.3)

        dpP1.X = gdpFNeckPt.X + (SideLength * 0.3)
        dpP1.Y = gdpFNeckPt.Y - (HypLength * 0.67)
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdpFNeckPt.X + (SideLength * 0.3)
        dpP0.Y = gdpFNeckPt.Y - (HypLength * 0.67)
        dpP1.X = gdpFNeckPt.X + (SideLength * 0.67)
        dpP1.Y = gdpFNeckPt.Y - (HypLength * 0.67)
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdpFNeckPt.X + (SideLength * 0.67)
        dpP0.Y = gdpFNeckPt.Y - (HypLength * 0.67)
        dpP1.X = gdpFNeckPt.X + (SideLength * 0.67)
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = gdpFNeckPt.X + (SideLength * 0.67)
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts

            Case 12         ' NoDart
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Draws a neckline arc from the CF to the neck point with three pleats set into it at 10%, 30%
    ''' and 50% of its length. The pleat allowance comes from the gap opened by swinging a point
    ''' near the neck by the fixed angle 0.2 about FUDartPoint.
    ''' </summary>
    Friend Sub DrawPleatedNeckline(ByVal BustAdj As Double, _
                                   ByVal FNeckPt As Point2d)
        Dim NeckLineAngle As Double = 0.2
        Dim PleatLength As Double

        ' a line to detect the slope
        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        NeckBottom.X = gdpFNeckPt.X + 0.6875
        NeckBottom.Y = CfNeckPt.Y + 0.8125
        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
        ' NeckTop is NeckBottom swung by 0.2. Their chord, less 0.25, is PleatLength, which the
        ' three pleats share equally.
        LinePt(FUDartPoint, NeckBottom, LegLength, NeckLineAngle, NeckTop)

        ' the finished length is from the line to the side seam
        ' the straight line approximates the bias of the fabric
        PleatLength = LINELENGTH(NeckTop, NeckBottom) - 0.25

        ' The neck point is swung by the same 0.2, so the arc and gdFNeckLength are measured to
        ' the moved point, which is published in gdpFNeckPt at the end.
        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
        LinePt(FUDartPoint, FNeckPt, LegLength, NeckLineAngle, FNeckPt)

        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        ' gdFNeckLength is the arc length from the CF to the swung neck point, not the length of
        ' the chord outline drawn below.
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        ' For each pleat, P0 is its centre on the arc, and P1 and P2 lie PleatLength/6 to either
        ' side, making each pleat PleatLength/3 wide. For example, PleatLength 1.5 puts P1 and P2
        ' 0.25 either side of P0.
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.1, P0)

        LocatePtArc(dpP0, dpP1, FNeckPt, _
                    (gdFNeckLength * 0.1) - PleatLength / 3 / 2, _
                    P1)
        LocatePtArc(dpP0, dpP1, FNeckPt, _
                    (gdFNeckLength * 0.1) + PleatLength / 3 / 2, _
                    P2)

        ' From P1 and P2 a 2-unit marking leaves the arc, turned by gdRAngle and -gdRAngle from
        ' the direction to P0. The pleat-centre line from P0 is 2 long; P0 is then moved 0.125 the
        ' other way, so that line starts 0.125 past the arc.
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)
        DrawMarkings(P1, P3)
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)
        DrawMarkings(P2, P3)

        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)
        DrawPleatCenter(P0, P3)

        ' The edge is drawn as straight chords CF → P1 → P0 → P2. Because P0 was moved 0.125, the
        ' edge peaks slightly past the arc at each pleat centre.
        AddLineBP(dpP0, P1)
        AddLineBP(P1, P0)
        AddLineBP(P0, P2)

        ' Second pleat at 30%. The chord P2 → P1 joins it to the first pleat, and P2 is relocated
        ' only after that chord is drawn.
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.3, P0)
        LocatePtArc(dpP0, dpP1, FNeckPt, _
                    (gdFNeckLength * 0.3) - PleatLength / 3 / 2, P1)
        AddLineBP(P2, P1)
        LocatePtArc(dpP0, dpP1, FNeckPt, _
                    (gdFNeckLength * 0.3) + PleatLength / 3 / 2, P2)

        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)
        DrawMarkings(P1, P3)
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)
        DrawMarkings(P2, P3)

        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)
        DrawPleatCenter(P0, P3)

        AddLineBP(P1, P0)
        AddLineBP(P0, P2)

        ' Third pleat at 50%; after it, the final chord runs from its P2 straight to the neck
        ' point.
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.5, P0)
        LocatePtArc(dpP0, dpP1, FNeckPt, _
                    (gdFNeckLength * 0.5) - PleatLength / 3 / 2, P1)
        AddLineBP(P2, P1)
        LocatePtArc(dpP0, dpP1, FNeckPt, _
                    (gdFNeckLength * 0.5) + PleatLength / 3 / 2, P2)

        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)
        DrawMarkings(P1, P3)
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)
        DrawMarkings(P2, P3)

        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)
        DrawPleatCenter(P0, P3)

        AddLineBP(P1, P0)
        AddLineBP(P0, P2)
        AddLineBP(P2, FNeckPt)

        ' CF box pleat arc, the same as in the boat neckline.
        If udtStyle.CFBoxPleat Then
            If giComponentFlag <> 2 Then
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.Y + 0.25
                AddArcBP(CfNeckPt, dpP1, gdpCfPleatAtNeck)
            End If
        End If
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    ''' <summary>
    ''' Draws a draped neckline, pivoted about the shoulder and then about a point on the shoulder
    ''' line, mirrored on a bias fold, with a facing. Both pivots turn points by the angle CalcAngle
    ''' gives between a target and a level reference 1 unit in +X from the pivot. The final neck
    ''' point is published in gdpDrapedFNeckPt.
    ''' </summary>
    Friend Sub DrawDrapedNeckline(ByVal ShoulderPt As Point2d, _
                                  ByVal FrontFinLength As Double, _
                                  ByVal BustAdj As Double, _
                                  ByVal FNeckPt As Point2d)
        Dim P1, P2, P3, MirrorPt As New Point2d

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' The neck point is first moved 0.5 toward the shoulder. P1 is then 1.5 further along from
        ' that moved point, also toward the shoulder.
        Locate(FNeckPt, ShoulderPt, 1 / 2, FNeckPt)
        Locate(FNeckPt, ShoulderPt, 1 + (1 / 2), P1)

        ' P2 is the CF neck, and P3 is a point on the CF 1 less in Y.
        P2.X = 0
        P2.Y = CfNeckPt.Y
        P3.X = 0
        P3.Y = CfNeckPt.Y - 1

        ' First pivot: about ShoulderPt, by the angle CalcAngle gives for P3 against the level
        ' reference dpP2. P3, P2, P1 and the neck point all turn by it at their own distances.
        dpP2.X = ShoulderPt.X + 1
        dpP2.Y = ShoulderPt.Y
        dAngle = CalcAngle(ShoulderPt, P3, dpP2)
        LegLength = LINELENGTH(ShoulderPt, P3)
        LinePt(ShoulderPt, P3, LegLength, dAngle, P3)

        LegLength = LINELENGTH(ShoulderPt, P2)
        LinePt(ShoulderPt, P2, LegLength, dAngle, P2)

        LegLength = LINELENGTH(ShoulderPt, P1)
        LinePt(ShoulderPt, P1, LegLength, dAngle, P1)

        LegLength = LINELENGTH(ShoulderPt, FNeckPt)
        LinePt(ShoulderPt, FNeckPt, LegLength, dAngle, FNeckPt)

        ' Second pivot: about P1, by the angle CalcAngle gives for P2 against a level reference.
        ' P2 and the neck point turn, and the neck point's new position becomes gdpDrapedFNeckPt.
        dpP2.X = P1.X + 1
        dpP2.Y = P1.Y
        dAngle = CalcAngle(P1, P2, dpP2)
        LegLength = LINELENGTH(P1, P2)
        LinePt(P1, P2, LegLength, dAngle, P2)

        LegLength = LINELENGTH(P1, FNeckPt)
        LinePt(P1, FNeckPt, LegLength, dAngle, gdpDrapedFNeckPt)

        ' MirrorPt is where a level line through gdpDrapedFNeckPt meets the line from (0,
        ' FrontFinLength) to P2. The mirror line between them is drawn as centre front.
        dpP0.X = gdpDrapedFNeckPt.X + 10
        dpP0.Y = gdpDrapedFNeckPt.Y
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        FindInt(gdpDrapedFNeckPt, dpP0, dpP1, P2, MirrorPt)
        DrawCF(dpP1, MirrorPt)

        ' The last entity drawn, the mirror line, is fetched into glEHandle0, and
        ' SetMirrorLineXData tags it only when the fetch succeeds.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        DrawMarkings(gdpDrapedFNeckPt, MirrorPt)

        ' For the facing, P0 is first placed FacingWidth along the arc from the draped neck point
        ' through P1 toward the shoulder. It is then re-placed FacingWidth from the neck point at
        ' minus twice the angle it makes with a level line.
        LocatePtArc(gdpDrapedFNeckPt, P1, ShoulderPt, udtSetting.FacingWidth, P0)
        dpP0.X = gdpDrapedFNeckPt.X - 1
        dpP0.Y = gdpDrapedFNeckPt.Y
        dAngle = CalcAngle(gdpDrapedFNeckPt, dpP0, P0)
        LinePt(gdpDrapedFNeckPt, P0, udtSetting.FacingWidth, -(dAngle * 2), P0)

        AddLineBP(gdpDrapedFNeckPt, P0)
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        ' The facing's other end lies FacingWidth past MirrorPt, away from (0, FrontFinLength).
        ' When there is a seam allowance, a SeamAll-long marking rises from that end in +Y.
        Locate(MirrorPt, dpP1, -udtSetting.FacingWidth, P1)
        AddLineBP(P0, P1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P1.X
            dpP0.Y = P1.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, P1)
        End If
        DrawCF(MirrorPt, P1)

        ' gsPieceName supplies the label text, drawn at (0, 3) at angle gdRAngle. The text angle
        ' is then reset to 0 so later text is not rotated.
        dpP0.X = 0
        dpP0.Y = 3
        gsPieceName = "Place on Bias Foldline"
        gActiveCAD.SetTextAngle(-1, gdRAngle)
        DrawTextToAngle(dpP0, gdRAngle)
        gActiveCAD.SetTextAngle(-1, 0)

    End Sub

    ''' <summary>
    ''' Draws a Victorian neckline. As in the jewel dart path, a neck-dart opening is made by
    ''' swinging NeckBottom and the neck point about FUDartPoint. The shoulder is swung too, and
    ''' gdpFNeckPt is moved 2 units from it toward the neck point. Two arcs are drawn: one on layer
    ''' 101 from the moved neck point, and a CF arc from a point 3 less in Y than the dart opening.
    ''' </summary>
    Friend Sub DrawVictorianNeckline(ByVal ShoulderPt As Point2d, _
                                     ByVal BustAdj As Double, _
                                     ByVal FNeckPt As Point2d, _
                                     ByVal SideDartAngle As Double)

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'Get the points
        NeckBottom.X = gdpFNeckPt.X + 0.6875
        NeckBottom.Y = CfNeckPt.Y + 0.8125
        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
        LegLength = LINELENGTH(FUDartPoint, dpP1)
        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

        gdpNeckTop.X = NeckTop.X
        gdpNeckTop.Y = NeckTop.Y
        gdpNeckBottom.X = NeckBottom.X
        gdpNeckBottom.Y = NeckBottom.Y
        ' NeckTop is shifted by FNeckWidth and FNeckHeight after its unshifted value has been
        ' stored in gdpNeckTop.
        NeckTop.X = NeckTop.X + udtSetting.FNeckWidth
        NeckTop.Y = NeckTop.Y + udtSetting.FNeckHeight
        LegLength = LINELENGTH(FUDartPoint, gdpFShldPt)
        LinePt(FUDartPoint, gdpFShldPt, LegLength, SideDartAngle, ShoulderPt)
        ' gdpFNeckPt becomes the point 2 units from the swung shoulder toward the swung neck
        ' point, changing the shared neck point for later drafting.
        Locate(ShoulderPt, FNeckPt, _
                2, gdpFNeckPt)

        ' Both opening points are moved toward FUDartPoint by one third of the
        ' NeckTop-to-dart-point distance (the same distance for each) and stored in gdpNeckTop and
        ' gdpNeckBottom.
        LegLength = LINELENGTH(NeckTop, FUDartPoint)
        Locate(NeckTop, FUDartPoint, LegLength / 3, gdpNeckTop)
        Locate(NeckBottom, FUDartPoint, LegLength / 3, gdpNeckBottom)
        ' The first arc goes to layer 101 with colUCFront. Layer 100 with colUFront is then
        ' selected, regardless of the caller's layer.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP1.X = gdpNeckTop.X - (1 / 4)
        dpP1.Y = gdpNeckTop.Y
        AddArcBP(gdpFNeckPt, dpP1, gdpNeckTop)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The module CfNeckPt is set to 3 less in Y than gdpNeckBottom. The CF arc runs from it to
        ' gdpNeckBottom, with its second point offset from gdpNeckBottom by 1/4 in X and -0.15 in
        ' Y.
        CfNeckPt.Y = gdpNeckBottom.Y - 3
        dpP1.X = gdpNeckBottom.X + (1 / 4)
        dpP1.Y = gdpNeckBottom.Y - (0.15)
        AddArcBP(CfNeckPt, dpP1, gdpNeckBottom)

    End Sub
    ''' <summary>
    ''' Draws a funnel neck. The shoulder point is rebuilt from the front width and gdFSlope, and a
    ''' raised neck point P0 is placed along the shoulder line and swung. Two arcs follow: neck
    ''' point to P0, and P0 to the CF neck.
    ''' </summary>
    Friend Sub DrawFunnelNeck(ByVal BustAdj As Double, _
                               ByVal FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim XNeckAdjust, SlopeWidth, Y_Intercept As Double
        ' The shoulder point is at X -FWidth/2. Its Y is found by Pythagoras: the leg left when
        ' half the front width is taken from gdFSlope as hypotenuse, plus FShoulderPoint. For
        ' example, gdFSlope 17 and FWidth 16 give sqrt(289 - 64) = 15. If gdFSlope is shorter than
        ' FWidth/2, Math.Sqrt returns NaN and every point built from it is NaN.
        XNeckAdjust = udtMeas.FWidth / 2
        SlopeWidth = Math.Sqrt((gdFSlope ^ 2) - (XNeckAdjust ^ 2))
        Y_Intercept = SlopeWidth + udtSetting.FShoulderPoint

        Dim ShoulderPt As New Point2d
        ShoulderPt.X = -XNeckAdjust
        ShoulderPt.Y = Y_Intercept

        ' P0 is placed ShLth/2 + 1.5 from the shoulder toward the neck point. It is then swung
        ' about the shoulder by the angle INCHtoRAD returns for gdpBShldPt, P0 and 1.
        Locate(ShoulderPt, FNeckPt, (udtMeas.ShLth / 2) + 1.5, P0)
        dAngle = INCHtoRAD(gdpBShldPt, P0, 1)

        LegLength = LINELENGTH(ShoulderPt, P0)
        LinePt(ShoulderPt, P0, LegLength, dAngle, P0)

        ' The first arc's second point is 1/4 from the neck point toward P0, then 1/10 less in Y.
        Locate(FNeckPt, P0, 1 / 4, dpP1)
        dpP1.Y = dpP1.Y - 1 / 10

        AddArcBP(FNeckPt, dpP1, P0)
        ' The CF arc's second point lies on the CF neck line, 1/4 in -X.
        dpP1.X = -1 / 4
        dpP1.Y = CfNeckPt.Y
        AddArcBP(P0, dpP1, CfNeckPt)

    End Sub

    ''' <summary>
    ''' Draws a built-up neck using the same shoulder rebuild, P0 and first arc as DrawFunnelNeck.
    ''' Only the CF arc differs: its second point is on the CF, 1/4 past the neck in Y.
    ''' </summary>
    Friend Sub DrawBuiltUpNeck(ByVal BustAdj As Double, _
                               ByVal FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim XNeckAdjust, SlopeWidth, Y_Intercept As Double
        XNeckAdjust = udtMeas.FWidth / 2
        SlopeWidth = Math.Sqrt((gdFSlope ^ 2) - (XNeckAdjust ^ 2))
        Y_Intercept = SlopeWidth + udtSetting.FShoulderPoint

        Dim ShoulderPt As New Point2d
        ShoulderPt.X = -XNeckAdjust
        ShoulderPt.Y = Y_Intercept

        Locate(ShoulderPt, FNeckPt, (udtMeas.ShLth / 2) + 1.5, P0)
        dAngle = INCHtoRAD(gdpBShldPt, P0, 1)

        LegLength = LINELENGTH(ShoulderPt, P0)
        LinePt(ShoulderPt, P0, LegLength, dAngle, P0)

        Locate(FNeckPt, P0, 1 / 4, dpP1)
        dpP1.Y = dpP1.Y - 1 / 10

        AddArcBP(FNeckPt, dpP1, P0)

        dpP1.X = 0
        dpP1.Y = CfNeckPt.Y + 1 / 4
        AddArcBP(CfNeckPt, dpP1, P0)

    End Sub

    ''' <summary>
    ''' Draws the outer edge and hem of the CF box pleat. It runs from gdpCfPleatAtNeck, so one of
    ''' the box-pleat neckline branches must have set that point earlier in the same draft. Without
    ''' a CF box pleat nothing is drawn.
    ''' </summary>
    Friend Sub DrawCenterFrontBoxPleat(ByVal FrontFinLength As Double, _
                                       ByVal HemAllowance As Double)

        If udtStyle.CFBoxPleat Then
            dpP1.X = gdpCfPleatAtNeck.X
            dpP1.Y = FrontFinLength
            AddLineBP(gdpCfPleatAtNeck, dpP1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = gdpCfPleatAtNeck.X
            dpP1.Y = FrontFinLength
            ' The level hem across the pleat is drawn as a hemline when HemlineTreatment is
            ' "None", otherwise as a plain boundary.
            If udtStyleText.HemlineTreatment = "None" Then
                DrawHemline(dpP0, dpP1)
            Else
                AddLineBP(dpP0, dpP1)
            End If

            ' Draw Bottom Seamline for Pleat
            If udtSetting.SeamAll > 0 Then

                ' The seam outline is an L: a level line reaching SeamAll past the pleat edge, and
                ' a vertical back to FrontFinLength. HemShape 1 places the level line HemAllowance
                ' from FrontFinLength; other shapes use SeamAll. For example, PleatWidth 2,
                ' SeamAll 0.625, HemAllowance 1.5 and FrontFinLength 5 give a level line at Y 3.5
                ' from X 0 to 1.625.
                Select Case udtStyle.HemShape

                    Case 1
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = gdpCfPleatAtNeck.X + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = gdpCfPleatAtNeck.X + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = gdpCfPleatAtNeck.X + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.SeamAll
                        dpP1.X = gdpCfPleatAtNeck.X + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = gdpCfPleatAtNeck.X + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = gdpCfPleatAtNeck.X + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)

                End Select

            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws a raglan front neckline. It starts at gdpFMidNeck, 1.25 along the standard neck arc
    ''' from gdpFNeckPt toward the CF, and draws the chosen style from there. Styles 2, 6, 7, 13 and
    ''' 14, and any unlisted style, draw nothing.
    ''' </summary>
    Friend Sub DrawRaglanFrontNeckline(ByVal FrontFinLength As Double, _
                                       ByVal BustAdj As Double)
        Dim CfNeckPt As New Point2d
        Dim RaglanArcLength As Double

        GetCfNeckPoint(CfNeckPt)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim FNeckPt As New Point2d
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        ' Default mid-neck point for all styles; the triangle family replaces it below.
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, _
                     1.25, gdpFMidNeck)

        Select Case udtStyle.FNeckline

            Case 1, 15, 30
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, _
                             1.25, gdpFMidNeck)
                ' The jewel routine gets angle 0, so no dart pivot applies. It ends by copying its
                ' neck point into gdpFNeckPt, so gdpFNeckPt here already equals gdpFMidNeck. The
                ' length taken next therefore runs from the CF neck to the mid-neck point, with
                ' dpP1 at (-0.25, CF neck Y).
                DrawJewelNeckline(BustAdj, gdpFMidNeck, 0)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

            ' For the triangle family, the mid-neck point is taken 1.25 along the triangle's top
            ' arc instead. RaglanArcLength is measured from the CF top to the full neck point
            ' before drawing, because the routine sets gdFNeckLength from its own shortened arc;
            ' the full length is restored afterwards.
            Case 10         ' TriangleNeckline
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = -0.25
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                LocatePtArc(gdpFNeckPt, dpP1, dpP0, _
                             1.25, gdpFMidNeck)

                RaglanArcLength = LENGTHOFARC(dpP0, dpP1, gdpFNeckPt)
                DrawTriangleNeckline(FrontFinLength, BustAdj, gdpFMidNeck)
                gdFNeckLength = RaglanArcLength

            Case 11         ' KeyholeNeckline
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = -0.25
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                LocatePtArc(gdpFNeckPt, dpP1, dpP0, _
                             1.25, gdpFMidNeck)
                RaglanArcLength = LENGTHOFARC(dpP0, dpP1, gdpFNeckPt)
                DrawKeyholeNeckline(FrontFinLength, BustAdj, gdpFMidNeck)
                gdFNeckLength = RaglanArcLength

            Case 12         ' Diamond
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                dpP1.X = -0.25
                dpP1.Y = udtMeas.Cf + (BustAdj * 2) - 0.5
                LocatePtArc(gdpFNeckPt, dpP1, dpP0, _
                             1.25, gdpFMidNeck)
                RaglanArcLength = LENGTHOFARC(dpP0, dpP1, gdpFNeckPt)
                DrawDiamondNeckline(FrontFinLength, BustAdj, gdpFMidNeck)
                gdFNeckLength = RaglanArcLength

            Case 3          ' ScoopNeckline

                ' Scoop, sweetheart, square, curved vee and vee start from the mid-neck point.
                ' Sweetheart and square still place their corners from gdpFNeckPt.
                DrawScoopNeckline(gdpFMidNeck)

            Case 8          ' SweetHeartNeckline
                DrawSweetHeartNeckline(gdpFMidNeck)

            Case 9          ' SquareNeckline

                DrawSquareNeckline(FUDartPoint, gdpFMidNeck, 0)

            Case 5          ' CurvedVeeNeckline

                DrawCurvedVeeNeckline(gdpFMidNeck)

            Case 4          ' VeeNeckline

                DrawVeeNeckline(gdpFMidNeck)

            Case 2

            Case 6

            Case 7

            Case 13

            Case 14

        End Select

    End Sub

    ''' <summary>
    ''' Draws a yoke front: the selected neckline on the yoke layer (131), then the yoke's closure
    ''' edge from the CF neck to the yoke seam at YokeDepth. Unlisted necklines draw nothing, and
    ''' YokeSeam 4 skips the closure.
    ''' </summary>
    Friend Sub DrawYokeFrontNeckline(ByVal YokeDepth As Double, _
                                     ByVal BustAdj As Double)
        Dim FNeckPt, CfNeckPt, YokePt As New Point2d

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetCfNeckPoint(CfNeckPt)
        GetExtensions(FExtension, BExtension)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' A yoke deeper than the CF neck pushes the CF neck to YokeDepth + 0.5; for example, CF
        ' neck Y 10 and YokeDepth 11 give 11.5. This local CfNeckPt reaches only DrawBoatNeckline
        ' and the closure routines; the other neckline routines read their own CF point through
        ' GetCfNeckPoint.
        If YokeDepth > CfNeckPt.Y Then CfNeckPt.Y = YokeDepth + 0.5

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        YokePt.X = 0
        YokePt.Y = YokeDepth
        ' gdFinCFLength is the straight CF length between the neck and the yoke seam.
        gdFinCFLength = LINELENGTH(CfNeckPt, YokePt)

        Select Case udtStyle.FNeckline

            Case 1, 15      ' JewelNeckline
                ' Jewel, square, vee boat and boat are given angle 0, so no dart pivot applies on
                ' the yoke. The jewel case here covers styles 1 and 15 but not 30.
                DrawJewelNeckline(BustAdj, FNeckPt, 0)

            Case 2          ' JeweledVeeNeckline
                DrawJeweledVeeNeckline(FNeckPt)

            Case 5          ' CurvedVeeNeckline
                DrawCurvedVeeNeckline(FNeckPt)

            Case 4          ' VeeNeckline
                DrawVeeNeckline(FNeckPt)

            Case 7          ' VeeBoatNeckline

                DrawVeeBoatNeckline(BustAdj, 0)

            Case 8          ' SweetHeartNeckline
                DrawSweetHeartNeckline(FNeckPt)

            Case 3          ' ScoopNeckline
                DrawScoopNeckline(FNeckPt)

            Case 6          ' BoatNeckline

                DrawBoatNeckline(FUDartPoint, CfNeckPt, 0)

            Case 9          ' SquareNeckline
                DrawSquareNeckline(FUDartPoint, FNeckPt, 0)

        End Select

        ' DrawSingleBreastedClosure handles closures 1, 11, 12, 20 and 22, DrawFrontZipperClosure
        ' handles 2, 6 and 7, and DrawFrontNoClosure handles 0 and 4. Each works from FExtension
        ' between CfNeckPt and YokePt on layer 131. Closures 3, 5, 8, 9 and 10 draw nothing.
        If udtStyle.YokeSeam <> 4 Then

            Select Case udtStyle.UClosure

                Case 1, 11, 12, 20, 22
                    DrawSingleBreastedClosure(FExtension, CfNeckPt, _
                                              YokePt, udtSetting.SeamAll, 131, _
                                              colYFront)
                Case 2, 6, 7
                    DrawFrontZipperClosure(FExtension, CfNeckPt, YokePt, _
                                              udtSetting.SeamAll, 131, colYFront)
                Case 0, 4
                    DrawFrontNoClosure(FExtension, CfNeckPt, YokePt, 131, colYFront)
                Case 3

                Case 5

                Case 8

                Case 9

                Case 10

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Draws the right front by mirroring the left-front shapes: it negates X of the neck and
    ''' shoulder points and flips the sign of most X offsets. It uses its own FUDartPoint, draws on
    ''' layer 100 with colUFront whatever the caller chose, and has no seam-allowance or closure
    ''' handling. Styles with empty Cases, and any unlisted style, draw nothing.
    ''' </summary>
    Friend Sub DrawRightFrontNeckline(ByVal BustAdj As Double, _
                                      ByVal SideDartAngle As Double)
        Dim FNeckPt, FUDartPoint, NeckTop, NeckBottom, DartEnd, P1, FShldPt, CfNeckPt As New Point2d

        GetCfNeckPoint(CfNeckPt)

        ' Local dart point: X is BustPoint and Y is Cf + 2.75 + FNeckPoint - BustDepth + BustAdj.
        ' For example, Cf 14, FNeckPoint 0, BustDepth 9 and BustAdj 0.25 give Y 8.0.
        FUDartPoint.X = udtMeas.BustPoint
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - _
                        udtMeas.BustDepth + BustAdj

        FNeckPt.X = -gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        FShldPt.X = -gdpFShldPt.X
        FShldPt.Y = gdpFShldPt.Y
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.FNeckline

            Case 1, 15      ' Jewel Neckline
                Select Case udtStyle.FDarts


                    Case 3, 11      ' CurvedInterDart, NoFrontDart
                        ' Mirrored jewel dart path, with the opening base 0.6875 in -X from the
                        ' mirrored neck point. Here the dart legs are drawn for every FDarts 11
                        ' front whatever giComponentFlag, TrueDartEnd uses CfNeckPt itself, and
                        ' NeckTop is shifted by FNeckWidth and FNeckHeight before the outer arc.
                        NeckTop.X = FNeckPt.X - 0.6875
                        NeckTop.Y = CfNeckPt.Y + 0.8125
                        dpP1.X = FNeckPt.X - 0.25
                        dpP1.Y = CfNeckPt.Y + 1.75

                        Select Case udtStyle.FDarts

                            Case 11
                                NeckBottom.X = FNeckPt.X - 0.6875
                                NeckBottom.Y = CfNeckPt.Y + 0.8125
                                LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                                LinePt(FUDartPoint, NeckBottom, LegLength, _
                                       SideDartAngle, NeckTop)
                                LegLength = LINELENGTH(FUDartPoint, dpP1)
                                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, _
                                       dpP1)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, _
                                       SideDartAngle, FNeckPt)
                                TrueDartEnd(NeckTop, NeckBottom, CfNeckPt, FUDartPoint, DartEnd)
                                DrawDartLeg(NeckTop, DartEnd)
                                DrawDartLeg(NeckBottom, DartEnd)
                        End Select

                        NeckTop.X = NeckTop.X - udtSetting.FNeckWidth
                        NeckTop.Y = NeckTop.Y + udtSetting.FNeckHeight

                        AddArcBP(NeckTop, dpP1, FNeckPt)
                        gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)

                        ' The CF arc ends at the shifted opening position, with its second point
                        ' 0.25 in +X on the CF neck line; both arc lengths are summed into
                        ' gdFNeckLength.
                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        dpP2.X = FNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
                        AddArcBP(CfNeckPt, dpP1, dpP2)
                        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)

                    Case Else

                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        AddArcBP(FNeckPt, dpP1, CfNeckPt)
                        gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
                End Select

            ' Other shoulder: a single arc from the CF neck straight to the mirrored shoulder
            ' point.
            Case 14         ' OtherShoulder
                FShldPt.X = -gdpFShldPt.X
                FShldPt.Y = gdpFShldPt.Y

                dpP1.X = 0.25 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FShldPt)

            ' Mirrored vee boat: an arc from the corner (1 - FNeckWidth, Cf + 0.5 + 2·BustAdj +
            ' FNeckHeight) to the neck point, then a line to CfNeckPt, with no dart pivot.
            Case 7          ' VeeBoatNeckline
                dpP0.X = 1 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = 1.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, FNeckPt)

                dpP0.X = 1 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)

            Case 13         ' OtherFront
                dpP0.X = 2 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = 2.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, FNeckPt)

                dpP0.X = 2 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(dpP0, dpP1, CfNeckPt)

            ' Off shoulder: gdpFArmscyeInt is used as CalcFrontUpperArmscyeInt leaves it, without
            ' forcing its Y to the CF neck height as the left side does.
            Case 18         ' OffShoulderNeck
                CalcFrontUpperArmscyeInt(CfNeckPt.Y)
                AddLineBP(CfNeckPt, gdpFArmscyeInt)

            ' Built-up neck on the mirrored shoulder. The neck arc matches the left version, but
            ' the CF end is a short level line from (1/4, CF neck Y) to CfNeckPt, plus an arc from
            ' P1 to (1/4, CF neck Y) with its second point at (-1/2, CF neck Y + 1/20).
            Case 21         ' BuiltUpNeck
                Locate(FShldPt, FNeckPt, (udtMeas.ShLth / 2) + 1.5, P1)
                dAngle = INCHtoRAD(gdpBShldPt, P1, 1)

                LegLength = LINELENGTH(FShldPt, P1)
                LinePt(FShldPt, P1, LegLength, dAngle, P1)
                Locate(FNeckPt, P1, 1 / 4, dpP1)
                dpP1.Y = dpP1.Y - 1 / 10
                AddArcBP(FNeckPt, dpP1, P1)
                dpP1.X = 1 / 4
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP1, CfNeckPt)
                dpP1.X = -1 / 2
                dpP1.Y = CfNeckPt.Y + (1 / 20)
                dpP2.X = 1 / 4
                dpP2.Y = CfNeckPt.Y
                AddArcBP(P1, dpP1, dpP2)

            Case 4          ' VeeNeckline

                AddLineBP(CfNeckPt, FNeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)

            Case 3          ' ScoopNeckline

                ' Mirrored scoop: the corner is 0.6875 + FNeckWidth in -X from the neck point and
                ' 1.8125 + FNeckHeight past the CF neck in Y. gdFNeckLength sums the arc and the
                ' side.
                dpP1.X = 1 / 4
                dpP1.Y = CfNeckPt.Y
                dpP2.X = FNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, dpP2)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, dpP2)

                dpP1.X = FNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                AddLineBP(FNeckPt, dpP1)
                gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, dpP1)

            Case 6          ' BoatNeckline

                dpP1.X = 1 / 4
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FNeckPt)

            Case 8          ' SweetHeartNeckline

                ' Mirrored sweetheart, with corner Y Cf - FNeckDepth + 1 + 2·BustAdj +
                ' FNeckHeight. BustAdj here is the caller's argument, not a fresh
                ' BustCupAdjustment value.
                P1.X = FNeckPt.X - (1 / 2)
                P1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
                dpP1.X = P1.X - udtSetting.FNeckWidth
                dpP1.Y = P1.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                AddLineBP(FNeckPt, dpP1)

                dpP0.X = P1.X - udtSetting.FNeckWidth
                dpP0.Y = P1.Y + (BustAdj * 2) + udtSetting.FNeckHeight
                dpP1.X = P1.X - (1 / 4)
                dpP1.Y = P1.Y + (BustAdj * 2)
                AddArcBP(dpP0, dpP1, CfNeckPt)

            Case 9          ' SquareNeckline

                ' Mirrored square; gdFNeckLength covers only the side leg.
                dpP1.X = FNeckPt.X - 1 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(FNeckPt, dpP1)
                gdFNeckLength = LINELENGTH(FNeckPt, dpP1)
                dpP0.X = FNeckPt.X - 1 - udtSetting.FNeckWidth
                dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)

            ' Mirrored stepped neckline: steps turn at 30% and 67% of the same Y gap and neck X
            ' distance, subtracted in X from the mirrored neck point. For example, neck (3, 16)
            ' and CF neck Y 10 give (3, 14.2), (2.1, 14.2), (2.1, 11.98), (0.99, 11.98), (0.99,
            ' 10), then (0, 10).
            Case 27         ' SteppedNeckline
                Dim SideLength, HypLength As Double
                HypLength = gdpFNeckPt.Y - CfNeckPt.Y
                SideLength = Math.Abs(gdpFNeckPt.X)

                dpP1.X = FNeckPt.X - udtSetting.FNeckWidth
                dpP1.Y = gdpFNeckPt.Y - HypLength * 0.3
                AddLineBP(FNeckPt, dpP1)

                dpP0.X = FNeckPt.X - udtSetting.FNeckWidth
                dpP0.Y = gdpFNeckPt.Y - HypLength * 0.3
                dpP1.X = FNeckPt.X - SideLength * 0.3
                dpP1.Y = gdpFNeckPt.Y - HypLength * 0.3
                AddLineBP(dpP0, dpP1)
                dpP0.X = FNeckPt.X - SideLength * 0.3
                dpP0.Y = gdpFNeckPt.Y - HypLength * 0.3
                dpP1.X = FNeckPt.X - SideLength * 0.3
                dpP1.Y = gdpFNeckPt.Y - HypLength * 0.67
                AddLineBP(dpP0, dpP1)
                dpP0.X = FNeckPt.X - SideLength * 0.3
                dpP0.Y = gdpFNeckPt.Y - HypLength * 0.67
                dpP1.X = FNeckPt.X - SideLength * 0.67
                dpP1.Y = gdpFNeckPt.Y - HypLength * 0.67
                AddLineBP(dpP0, dpP1)
                dpP0.X = FNeckPt.X - SideLength * 0.67
                dpP0.Y = gdpFNeckPt.Y - HypLength * 0.67
                dpP1.X = FNeckPt.X - SideLength * 0.67
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FNeckPt.X - SideLength * 0.67
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, dpP1)

            Case 2          ' JeweledVeeNeckline

            Case 5          ' CurvedVeeNeckline

            Case 10         ' TriangleNeckline

            Case 11         ' KeyholeNeckline

            Case 12         ' Diamond

            Case 16         ' Funnel Neck

            Case 17         ' Shelley Neckline

            Case 19         ' Strapped

            Case 20         ' Revers
        End Select

    End Sub

    ''' <summary>
    ''' Draws a strapped front, with the neckline running from the CF to a point StrapWidth in +X
    ''' from the upper armhole intersection. CfNeckPt is ByRef, so the CF neck depth decided here is
    ''' returned to the caller.
    ''' </summary>
    Friend Sub DrawStrappedFrontNeckline(ByRef CfNeckPt As Point2d, _
                                         ByVal BustAdj As Double, _
                                         ByVal FrontFinLength As Double, _
                                         ByVal iLayerNum As Integer, _
                                         ByVal LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Styles 1, 2, 5, 14, 16, 19, 20, 21, 25, 26 and 100 are rewritten to scoop in udtStyle
        ' itself, so every later reader of udtStyle.FNeckline sees 3.
        Select Case udtStyle.FNeckline
            Case 1, 2, 5, 14, 16, 19, 20, 21, 25, 26, 100
                udtStyle.FNeckline = 3 ' ScoopNeckline
        End Select

        Dim FUDartPoint As New Point2d
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        'Compute point on Cf
        CfNeckPt.X = 0
        ' The armhole intersection is found at the trial CF height Cf - 1 + 2·BustAdj, before the
        ' neck depth is applied.
        CfNeckPt.Y = udtMeas.Cf - 1 + (BustAdj * 2)
        CalcFrontUpperArmscyeInt(CfNeckPt.Y)

        Dim ArmscyeInt As New Point2d
        ArmscyeInt.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
        ArmscyeInt.Y = gdpFArmscyeInt.Y

        'set neck depth
        If CfNeckPt.Y - udtSetting.FNeckDepth < FrontFinLength Then
            ' Depth rule: if the trial height minus FNeckDepth falls below FrontFinLength, the CF
            ' neck goes to FrontFinLength + 1; otherwise it goes to Cf - FNeckDepth + 2·BustAdj.
            ' For example, Cf 14, BustAdj 0.25, FNeckDepth 4 and FrontFinLength 5: 13.5 - 4 = 9.5,
            ' so the result is 10.5.
            CfNeckPt.Y = FrontFinLength + 1
        Else
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
        End If

        ' Compose neckline shapes
        Select Case udtStyle.FNeckline
            ' DrawVeeNeckline fetches its own CF point with GetCfNeckPoint, so the depth computed
            ' here does not shape the strapped vee.
            Case 4          ' VeeNeckline
                DrawVeeNeckline(ArmscyeInt)

            Case 3          ' ScoopNeckline
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, ArmscyeInt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, ArmscyeInt)

            ' Boat and vee boat do not follow the depth rule. Boat moves CfNeckPt, and so the
            ' caller's point, to 3/4 less in Y than the armhole intersection. Vee boat puts its
            ' corner there and joins it to the depth-rule CfNeckPt.
            Case 6          ' BoatNeckline
                CfNeckPt.Y = gdpFArmscyeInt.Y - (3 / 4)
                dpP1.X = CfNeckPt.X - 1
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, ArmscyeInt)

            Case 7          ' VeeBoatNeckline
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = gdpFArmscyeInt.Y - (3 / 4)
                dpP1.X = -1.25 + udtSetting.FNeckWidth
                dpP1.Y = gdpFArmscyeInt.Y - (3 / 4) + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, ArmscyeInt)

                AddLineBP(dpP0, CfNeckPt)

            Case 9          ' SquareNeckline
                dpP1.X = ArmscyeInt.X + 1 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(ArmscyeInt, dpP1)
                gdFNeckLength = LINELENGTH(ArmscyeInt, dpP1)
                dpP0.X = ArmscyeInt.X + 1 + udtSetting.FNeckWidth
                dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)

            Case 8          ' SweetHeartNeckline
                ' Sweetheart keeps the CF neck at least 1 past the dart point in Y. The corner
                ' base P0 is 1/2 in +X from the strap point, at CF neck Y + 1.
                If CfNeckPt.Y < FUDartPoint.Y + 1 Then
                    CfNeckPt.Y = FUDartPoint.Y + 1
                End If
                P0.X = ArmscyeInt.X + 1 / 2
                P0.Y = CfNeckPt.Y + 1
                dpP1.X = P0.X + udtSetting.FNeckWidth
                dpP1.Y = P0.Y + BustAdj * 2 + udtSetting.FNeckHeight
                AddLineBP(ArmscyeInt, dpP1)

                dpP0.X = P0.X + udtSetting.FNeckWidth
                dpP0.Y = P0.Y + BustAdj * 2 + udtSetting.FNeckHeight
                dpP1.X = P0.X + 1 / 4
                dpP1.Y = P0.Y + 1 / 10 + BustAdj * 2
                AddArcBP(dpP0, dpP1, CfNeckPt)

        End Select

    End Sub

    ''' <summary>
    ''' Draws an off-shoulder front. It fixes the CF neck at Cf - FNeckDepth in the module CfNeckPt,
    ''' works out HemAllowance, and draws the alternate centre front. It then draws a single line
    ''' (vee) or arc from the CF neck to NeckPt.
    ''' </summary>
    Friend Sub OffShoulderFrontNeckline(ByVal NeckPt As Point2d, _
                                        ByVal FrontFinLength As Double, _
                                        ByVal iLayerNum As Integer, _
                                        ByVal LayerColor As System.Drawing.Color)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' HemAllowance is SeamAll in every case but one: a HemShape 1 hem on a garment that is not
        ' a bodysuit or leotard, not type 12, not component 2 or 3, and whose ULength is neither 1
        ' nor 2 uses HemWidth. The value stays in the module field for the corset routines.
        If giComponentFlag = 2 Or _
           giComponentFlag = 3 Then
            HemAllowance = udtSetting.SeamAll
        Else
            Select Case udtStyleText.UStyle
                Case "Bodysuit", "Leotard"
                    HemAllowance = udtSetting.SeamAll
                Case Else
                    Select Case giGarmentType
                        Case 12
                            HemAllowance = udtSetting.SeamAll
                        Case Else
                            Select Case udtStyle.HemShape
                                Case 1
                                    If udtStyle.ULength = 1 Or _
                                       udtStyle.ULength = 2 Then
                                        HemAllowance = udtSetting.SeamAll
                                    Else
                                        HemAllowance = udtSetting.HemWidth
                                    End If
                                Case Else
                                    HemAllowance = udtSetting.SeamAll
                            End Select
                    End Select
            End Select
        End If

        GetExtensions(FExtension, BExtension)

        ' The centre front is drawn to FrontFinLength less CfExtension, using the FExtension just
        ' fetched.
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, _
                                 FExtension, HemAllowance, iLayerNum, LayerColor)

        Select Case udtStyle.FNeckline

            Case 4          ' VeeNeckline
                AddLineBP(CfNeckPt, NeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, NeckPt)

            ' Any style other than vee gets an arc with its second point at X -0.25 + FNeckWidth,
            ' Y CF neck + FNeckHeight.
            Case Else
                dpP0.X = CfNeckPt.X
                dpP0.Y = CfNeckPt.Y
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, NeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPt)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a corset off-shoulder front. It builds a new shoulder point and NeckPt, returned
    ''' through ByRef, draws the centre front, then a scoop arc or a vee line from the CF; other
    ''' styles draw only the centre front. FExtension and HemAllowance are the module values left by
    ''' earlier calls such as OffShoulderFrontNeckline, so they depend on which routine ran before.
    ''' </summary>
    Friend Sub CorsetOffShoulderFrontNeckline( _
                ByRef BustAdj As Double, _
                ByRef NeckPt As Point2d, _
                ByRef ShoulderPt As Point2d, _
                ByRef FrontFinLength As Double)

        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' ShoulderPt is moved 3 past gdpFShldPt, away from gdpFNeckPt. It is then replaced by the
        ' point 2 from it, turned by -gdRAngle from the direction back toward gdpFShldPt. NeckPt
        ' is 1/2 from gdpFShldPt toward this new point.
        Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpFShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)

        Locate(gdpFShldPt, ShoulderPt, 1 / 2, NeckPt)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        DrawCenterFront(FrontFinLength, FExtension, _
                              HemAllowance, 100, colUFront)

        Select Case udtStyle.FNeckline

            ' The CF end sits at CfNeckPt.Y + 2·BustAdj. The scoop arc's second point adds
            ' FNeckWidth to X -0.25 and FNeckHeight to the CF Y.
            Case 3      ' ScoopNeckline

                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y + (BustAdj * 2)
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + (BustAdj * 2) + udtSetting.FNeckHeight

                AddArcBP(dpP0, dpP1, NeckPt)
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

            Case 4      ' VeeNeckline

                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y + (BustAdj * 2)
                AddLineBP(dpP0, NeckPt)
                gdFNeckLength = LINELENGTH(dpP0, NeckPt)


        End Select

    End Sub

    ''' <summary>
    ''' Draws the corset off-shoulder back, the counterpart of the front. It uses Cb and BNeckDepth
    ''' for the centre-back point, turns by +gdRAngle instead of -gdRAngle, and starts the neckline
    ''' at X -gdBodyWidth; the length goes to gdBNeckLength. HemAllowance is the module value left
    ''' by an earlier call.
    ''' </summary>
    Friend Sub CorsetOffShoulderBackNeckline( _
                ByRef NeckPt As Point2d, _
                ByRef ShoulderPt As Point2d, _
                ByRef BackFinLength As Double)
        Dim CfNeckPt As New Point2d

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawCenterBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Layer 104 and colUBack are selected again after DrawCenterBack, so the shoulder and
        ' neckline entities go there whatever that call leaves selected.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpBShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)

        Locate(gdpBShldPt, ShoulderPt, 1 / 2, NeckPt)

        Select Case udtStyle.BNeckline
            Case 3      ' ScoopNeckline
                dpP0.X = -gdBodyWidth
                dpP0.Y = CfNeckPt.Y

                ' The scoop's second point is 0.25 in from -gdBodyWidth, plus BNeckWidth in X and
                ' BNeckHeight in Y.
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)

            Case 4      ' VeeNeckline
                dpP0.X = -gdBodyWidth
                dpP0.Y = CfNeckPt.Y
                AddLineBP(dpP0, NeckPt)

                gdBNeckLength = LINELENGTH(dpP0, NeckPt)
        End Select

    End Sub

End Module
