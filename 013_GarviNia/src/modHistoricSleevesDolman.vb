''' <summary>
''' Draws historic and dolman sleeve pattern pieces into the active CAD drawing, each routine
''' building one sleeve style from the measurements, settings and armhole lengths held in shared
''' globals such as udtMeas, udtSetting, udtStyle and gdFArmLength. The first group of routines
''' receives shoulder, wrist and arm-depth points from an already drafted bodice and extends the
''' sleeve from them on the layer passed in. Most of the others draft a free-standing sleeve in
''' their own frame, with the provisional wrist level at y = 0, the bicep line at y = SleeveLength
''' and the cap crown at (0, SlvLength). All routines share the module-level points and lengths
''' declared here, so a routine that reads a field it did not set picks up whatever an earlier call
''' left there. Many finish by publishing results such as gdFinWrist, gdBicepWidth,
''' gdSleeveSloperYOffset, gdSleeveOverarmLength and the cap-difference globals, then label the
''' piece and add seam allowance when SeamAll is positive.
''' </summary>
Module modHistoricSleevesDolman
    'updated 1/14/20
    Dim TopGrainPt As Point2d, BotGrainPt As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points reused throughout every routine for arc bulge points,
    ''' marking positions and label anchors; a value is only meaningful until the next assignment,
    ''' so reordering lines can silently change which point a later call receives. TopCap holds the
    ''' cap crown (0, SlvLength) in the routines that set it, and dpEasePt holds the last
    ''' ease-marking position.
    ''' </summary>
    Dim TopCap As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpEasePt As Point2d
    ''' <summary>
    ''' Underarm (bicep) and elbow points for the back (B) and front (F) halves; the drafting
    ''' routines place the back on negative x and the front on positive x, with the cap's vertical
    ''' centre line at x = 0.
    ''' </summary>
    Dim FUarmPt As Point2d, BUArmPt As Point2d, FElbowPt As Point2d, BElbowPt As Point2d
    Dim FWristPt As Point2d, BWristPt As Point2d
    ''' <summary>
    ''' Lengths of the cap segments on each side, for the three-part caps: the arc near the
    ''' underarm, the straight middle line and the arc at the crown. Their sums become gdBCapLength
    ''' and gdFCapLength, which are compared with the bodice armhole lengths to give the cap
    ''' mismatch.
    ''' </summary>
    Dim BCap1 As Double, BCap2 As Double, BCap3 As Double, FCap1 As Double, FCap2 As Double, FCap3 As Double
    ''' <summary>
    ''' CapDiff is half the gap between the front and back cap mismatches and places the shoulder
    ''' notch at x = -CapDiff; SlvLength is cap height plus sleeve length, which is the y of the cap
    ''' crown in the free-standing routines.
    ''' </summary>
    Dim UArmLength As Double, CapDiff As Double, dAngle As Double, SlvLength As Double
    ''' <summary>
    ''' Each bicep half is derived from its cap line by Pythagoras: with BCapline = 10 and Cap =
    ''' 3.35, BBicep = Sqrt(100 - 11.22) ≈ 9.42. Bicep is the full drafted width BBicep + FBicep.
    ''' </summary>
    Dim Distance As Double, BCapline As Double, FCapline As Double, FBicep As Double, BBicep As Double, Bicep As Double
    Dim Cap As Double, BElbow As Double, FElbow As Double, Elbow As Double, Wrist As Double
    ''' <summary>
    ''' ShldElbow is the y of the elbow line; CenterBicep is the x midpoint between BUArmPt.x =
    ''' -BBicep and FUarmPt.x = FBicep, because -(BBicep - Bicep / 2) equals (FBicep - BBicep) / 2.
    ''' With BBicep 9.42 and FBicep 8.35 it is about -0.54.
    ''' </summary>
    Dim ShldElbow As Double, CenterBicep As Double
    ''' <summary>
    ''' PtA-PtB and PtC-PtD are the two lines handed to FindInt when deriving Cap2 in the
    ''' cap-drafting routines.
    ''' </summary>
    Dim PtA As Point2d, PtB As Point2d, PtD As Point2d, PtC As Point2d
    ''' <summary>
    ''' Cap1 to Cap5 are construction points along the back (Cap1 to Cap3) and front (Cap4, Cap5)
    ''' cap; several routines reassign Cap1 or Cap2 to midpoints or to the crown instead, so their
    ''' meaning depends on the routine.
    ''' </summary>
    Dim Cap1 As Point2d, Cap2 As Point2d, Cap3 As Point2d, Cap4 As Point2d, Cap5 As Point2d
    Dim CapHeight As Double
    ''' <summary>
    ''' LegLength is a general scratch length (seam lengths, arc lengths, marking spans) that is
    ''' overwritten many times within a single routine.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' P0 to P6 are further scratch points; each routine gives them its own meaning and often
    ''' reassigns them partway through.
    ''' </summary>
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d, P6 As Point2d

#Region "Used in Cameo"
    ''' <summary>
    ''' Extends a straight-edged sleeve from bodice points: an overarm line from FShldArmPt to
    ''' TopWristPt, a vertical wrist edge of half SleeveHemCir, a horizontal underside running half
    ''' SleeveLength away from the wrist corner, and a closing line back to FArmDepth. Layer 104
    ''' sends the underside toward negative x and any other layer toward positive x, so the same
    ''' routine serves mirrored pieces.
    ''' </summary>
    Friend Sub ElevenGownSleeve1(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim A As Point2d

        ' Layer and colour are set first so that every line, marking and label below lands on the
        ' caller's layer; AddSeams and SeparatePieces later act on that same layer number.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' SleeveSeam picks how the shoulder-to-armpit edge is drawn: 8 draws the single seam line;
        ' 9 draws a strip one unit wide on the positive-x side of it, closes its ends and passes
        ' the original edge to DrawMarkings; any other value leaves that edge undrawn.
        Select Case udtStyle.SleeveSeam
            Case 8
                AddLineBP(FShldArmPt, FArmDepth)
            Case 9    'Casaque or Chemise
                dpP0.x = FShldArmPt.x + 1
                dpP0.y = FShldArmPt.y
                dpP1.x = FArmDepth.x + 1
                dpP1.y = FArmDepth.y
                AddLineBP(dpP0, dpP1)
                AddLineBP(FShldArmPt, dpP0)
                AddLineBP(FArmDepth, dpP1)
                DrawMarkings(FShldArmPt, FArmDepth)
        End Select
        A.x = TopWristPt.x
        ' A sits straight below TopWristPt by half the hem circumference, so the wrist edge is
        ' half the hem; with SleeveHemCir = 12, A lies 6 below TopWristPt.
        A.y = TopWristPt.y - udtSetting.SleeveHemCir / 2
        AddLineBP(FShldArmPt, TopWristPt)
        AddLineBP(TopWristPt, A)
        ' gdFinWrist doubles the half-hem edge back to a full wrist measure; here it equals
        ' SleeveHemCir, e.g. 6 × 2 = 12.
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        ' Layer 104 is drawn as the mirror piece, so its underside runs left; e.g. with A.x = 30
        ' and SleeveLength = 20, P0.x is 20 for layer 104 and 40 for any other layer.
        If iLayerNum = 104 Then
            P0.x = A.x - udtSetting.SleeveLength / 2
        Else
            P0.x = A.x + udtSetting.SleeveLength / 2
        End If
        P0.y = A.y
        AddLineBP(A, P0)
        AddLineBP(P0, FArmDepth)
        ' The rectangle marking is placed SeamAll along the underside from FArmDepth toward A,
        ' just inside the seam allowance at the armpit.
        Locate(FArmDepth, A, udtSetting.SeamAll, dpP0)
        RectangleMarking(dpP0)
        ' SleeveSeam 7 ends the routine with the outline only: no label, seam allowance or
        ' SeparatePieces call. Every other value labels the piece, adds seams when SeamAll is
        ' positive, and hands the layer to SeparatePieces with the offset (-5, 0).
        Select Case udtStyle.SleeveSeam
            Case 7
            Case Else
                dpP0.x = FArmDepth.x - 5
                dpP0.y = FArmDepth.y + 3
                gsPieceName = "Sleeve"
                ' DrawText takes no text argument here; gsPieceName is assigned on the line above
                ' each call, so that assignment has to stay in front of it.
                DrawText(dpP0, 119)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(iLayerNum, LayerColor, True)
                End If
                dpP0.x = -5
                dpP0.y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Bodice-attached sleeve in the same frame as ElevenGownSleeve1, but the underside is a
    ''' hanging curve: a point P0 seven units out and two below FArmDepth is joined to FArmDepth and
    ''' to the wrist corner A by two arcs. Here layer 104 places P0 at +7 and other layers at -7,
    ''' the opposite sign choice from ElevenGownSleeve1.
    ''' </summary>
    Friend Sub TwelveEarlyGownSleeve1(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim A As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Select Case udtStyle.SleeveSeam
            Case 8                                        'Seam or none
                AddLineBP(FShldArmPt, FArmDepth)
            Case 9
                dpP0.x = FShldArmPt.x + 1                               'Casaque
                dpP0.y = FShldArmPt.y
                dpP1.x = FArmDepth.x + 1
                dpP1.y = FArmDepth.y
                AddLineBP(dpP0, dpP1)
                AddLineBP(FShldArmPt, dpP0)
                AddLineBP(FArmDepth, dpP1)
                DrawMarkings(FShldArmPt, FArmDepth)
        End Select
        A.x = TopWristPt.x
        A.y = TopWristPt.y - udtSetting.SleeveHemCir / 2
        AddLineBP(FShldArmPt, TopWristPt)
        If iLayerNum = 104 Then
            ' The arc from P0 to FArmDepth bends through P2, a quarter unit from FArmDepth on the
            ' same side as P0 and a quarter above it, which keeps the curve close to the armpit at
            ' that end.
            P0.x = FArmDepth.x + 7  'Plus fold over
            P0.y = FArmDepth.y - 2
            P2.x = FArmDepth.x + 0.25
            P2.y = FArmDepth.y + 0.25
            AddArcBP(P0, P2, FArmDepth)
            ' The wrist-to-P0 arc bends through a point one unit off A in x and one unit above it,
            ' with the x sign again flipping with the layer.
            dpP0.x = A.x - 1
            dpP0.y = A.y + 1
            AddArcBP(A, dpP0, P0)
        Else
            P0.x = FArmDepth.x - 7  'Plus fold over
            P0.y = FArmDepth.y - 2
            P2.x = FArmDepth.x - 0.25
            P2.y = FArmDepth.y + 0.25
            AddArcBP(P0, P2, FArmDepth)
            dpP0.x = A.x + 1
            dpP0.y = A.y + 1
            AddArcBP(A, dpP0, P0)
        End If
        AddLineBP(TopWristPt, A)
        ' gdFinWrist is twice the straight wrist edge, which again equals SleeveHemCir because A
        ' lies directly below TopWristPt.
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        Select Case udtStyle.SleeveSeam
            Case 7
            Case Else
                dpP0.x = FArmDepth.x - 5
                dpP0.y = FArmDepth.y + 3
                gsPieceName = "Sleeve"
                DrawText(dpP0, 119)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(iLayerNum, LayerColor, True)
                End If
                dpP0.x = -5
                dpP0.y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Bodice-attached sleeve with a small lobe at the wrist: the wrist edge drops a full
    ''' SleeveHemCir, the underside is a straight line from FArmDepth to P0 five units out and five
    ''' down from TopWristPt, and two short arcs join the wrist corner A to P0 through P1, three out
    ''' and seven down. The x sign of both offsets flips with layer 104.
    ''' </summary>
    Friend Sub FourteenPellison1Sleeve1(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim A As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Select Case udtStyle.SleeveSeam
            Case 8                                        'Seam or none
                AddLineBP(FShldArmPt, FArmDepth)
            Case 9
                dpP0.x = FShldArmPt.x + 1                               'Casaque
                dpP0.y = FShldArmPt.y
                dpP1.x = FArmDepth.x + 1
                dpP1.y = FArmDepth.y
                AddLineBP(dpP0, dpP1)
                AddLineBP(FShldArmPt, dpP0)
                AddLineBP(FArmDepth, dpP1)
                DrawMarkings(FShldArmPt, FArmDepth)
        End Select
        A.x = TopWristPt.x
        ' Dividing by 1 keeps the full hem circumference, so gdFinWrist below comes out as twice
        ' SleeveHemCir; e.g. 10 gives 20.
        A.y = TopWristPt.y - udtSetting.SleeveHemCir / 1
        AddLineBP(FShldArmPt, TopWristPt)

        If iLayerNum = 104 Then
            P0.x = TopWristPt.x - 5  'Plus fold over
            P0.y = TopWristPt.y - 5
            AddLineBP(FArmDepth, P0)
            P1.x = TopWristPt.x - 3  'Plus fold over
            P1.y = TopWristPt.y - 7
            ' P2, a quarter unit below P1, is the bulge point for the A-to-P1 arc; after the If it
            ' is recomputed a quarter above P1, so the P1-to-P0 arc bends the other way and the
            ' edge turns in an S at P1.
            P2.x = P1.x
            P2.y = P1.y - 0.25
            AddArcBP(A, P2, P1)
        Else
            P0.x = TopWristPt.x + 5  'Plus fold over
            P0.y = TopWristPt.y - 5
            AddLineBP(FArmDepth, P0)
            P1.x = TopWristPt.x + 3  'Plus fold over
            P1.y = TopWristPt.y - 7
            P2.x = P1.x
            P2.y = P1.y - 0.25
            AddArcBP(A, P2, P1)
        End If
        ' Shared by both layer branches: P1 already holds the branch's position, so only the bulge
        ' point's y offset changes here.
        P2.x = P1.x
        P2.y = P1.y + 0.25
        AddArcBP(P1, P2, P0)
        AddLineBP(TopWristPt, A)
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        Select Case udtStyle.SleeveSeam
            Case 7
            Case Else
                dpP0.x = FArmDepth.x - 5
                dpP0.y = FArmDepth.y + 3
                gsPieceName = "Sleeve"
                DrawText(dpP0, 119)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(iLayerNum, LayerColor, True)
                End If
                dpP0.x = -5
                dpP0.y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Bodice-attached dolman sleeve whose lower edge is built around a construction corner P0,
    ''' half SleeveLength sideways from the wrist corner A. An arc runs from A to P2, a third of the
    ''' way from P0 to P1; P2 connects straight to a shortened P1, and a small arc rounds the corner
    ''' from P1 into the underarm line toward FArmDepth. Only SleeveSeam 8 and 9 receive the label,
    ''' seams and SeparatePieces call.
    ''' </summary>
    Friend Sub DolmanSleeve2(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim A As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Select Case udtStyle.SleeveSeam
            Case 8                                        'Seam or none
                AddLineBP(FShldArmPt, FArmDepth)
            Case 9
                dpP0.x = FShldArmPt.x + 1                               'Casaque
                dpP0.y = FShldArmPt.y
                dpP1.x = FArmDepth.x + 1
                dpP1.y = FArmDepth.y
                AddLineBP(dpP0, dpP1)
                AddLineBP(FShldArmPt, dpP0)
                AddLineBP(FArmDepth, dpP1)
                DrawMarkings(FShldArmPt, FArmDepth)
        End Select
        A.x = TopWristPt.x
        ' The style name chooses the wrist depth: "12th Early Gown" keeps half the hem
        ' circumference like the other gown sleeves, while every other style uses the full value,
        ' which doubles the resulting gdFinWrist.
        Select Case udtStyleText.UStyle
            Case "12th Early Gown"
                A.y = TopWristPt.y - udtSetting.SleeveHemCir / 2
            Case Else
                A.y = TopWristPt.y - udtSetting.SleeveHemCir
        End Select
        AddLineBP(FShldArmPt, TopWristPt)
        AddLineBP(TopWristPt, A)
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        If iLayerNum = 104 Then
            P0.x = A.x - udtSetting.SleeveLength / 2
        Else
            P0.x = A.x + udtSetting.SleeveLength / 2
        End If
        P0.y = A.y
        P1.x = P0.x
        ' P1 shares P0's x and sits at half the default wrist hem below TopWristPt; LegLength is
        ' the P0-P1 distance. e.g. TopWristPt.y = 50, SleeveHemCir = 20 and SleeveWristHem = 6
        ' give P0.y = 40 and P1.y = 47, so LegLength is 7 and P2 lands 7/3 ≈ 2.33 from P0.
        P1.y = TopWristPt.y - udtDefault.SleeveWristHem / 2
        LegLength = LINELENGTH(P0, P1)
        Locate(P0, P1, LegLength / 3, P2)
        dpP0.x = P2.x
        dpP0.y = P2.y - 0.25
        AddArcBP(A, dpP0, P2)
        ' The rectangle marking sits SeamAll from FArmDepth toward P1, using P1 before it is moved
        ' a few lines below.
        Locate(FArmDepth, P1, udtSetting.SeamAll, dpP0)
        RectangleMarking(dpP0)
        ' P3 is one unit in from P1 toward FArmDepth, and P1 itself is then moved one unit toward
        ' P2. The order matters: P3 must be measured from the original P1, and the arc from the
        ' moved P1 to P3 then rounds that corner.
        Locate(P1, FArmDepth, 1, P3)
        AddLineBP(FArmDepth, P3)
        Locate(P1, P2, 1, P1)
        dpP0.x = P1.x
        dpP0.y = P1.y + 0.25
        AddArcBP(P1, dpP0, P3)
        AddLineBP(P2, P1)
        ' The filled circle marks the point directly below or above the wrist corner at armpit
        ' height, (A.x, FArmDepth.y).
        dpP0.x = A.x
        dpP0.y = FArmDepth.y
        FilledCircleMarking(dpP0)
        ' Unlike the other bodice-attached sleeves, finishing runs only for SleeveSeam 8 or 9; any
        ' other value, 7 included, leaves the outline unlabelled and unseamed.
        Select Case udtStyle.SleeveSeam
            Case 8, 9
                dpP0.x = FArmDepth.x - 5
                dpP0.y = FArmDepth.y + 3
                gsPieceName = "Sleeve"
                DrawText(dpP0, 119)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(iLayerNum, LayerColor, True)
                End If
                dpP0.x = -5
                dpP0.y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Simplest bodice-attached dolman variant: the underside is a straight horizontal line from
    ''' FArmDepth running half SleeveLength sideways to P0 (positive x for layer 104, negative
    ''' otherwise), and the wrist corner A joins P0 by an arc bulging a quarter unit below P0.
    ''' </summary>
    Friend Sub DolmanSleeve3(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim A As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Select Case udtStyle.SleeveSeam
            Case 8                                        'Seam or none
                AddLineBP(FShldArmPt, FArmDepth)
            Case 9
                dpP0.x = FShldArmPt.x + 1                               'Casaque
                dpP0.y = FShldArmPt.y
                dpP1.x = FArmDepth.x + 1
                dpP1.y = FArmDepth.y
                AddLineBP(dpP0, dpP1)
                AddLineBP(FShldArmPt, dpP0)
                AddLineBP(FArmDepth, dpP1)
                DrawMarkings(FShldArmPt, FArmDepth)
        End Select
        A.x = TopWristPt.x
        Select Case udtStyleText.UStyle
            Case "12th Early Gown"
                A.y = TopWristPt.y - udtSetting.SleeveHemCir / 2
            Case Else
                A.y = TopWristPt.y - udtSetting.SleeveHemCir
        End Select
        AddLineBP(FShldArmPt, TopWristPt)
        AddLineBP(TopWristPt, A)
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        If iLayerNum = 104 Then
            P0.x = FArmDepth.x + udtSetting.SleeveLength / 2
        Else
            P0.x = FArmDepth.x - udtSetting.SleeveLength / 2
        End If
        P0.y = FArmDepth.y
        AddLineBP(FArmDepth, P0)
        dpP0.x = P0.x
        dpP0.y = P0.y - 0.25
        AddArcBP(A, dpP0, P0)
        ' The rectangle marking sits SeamAll along the underside from FArmDepth toward P0.
        Locate(FArmDepth, P0, udtSetting.SeamAll, dpP0)
        RectangleMarking(dpP0)
        Select Case udtStyle.SleeveSeam
            Case 7
            Case Else
                dpP0.x = FArmDepth.x - 5
                dpP0.y = FArmDepth.y + 3
                gsPieceName = "Sleeve"
                DrawText(dpP0, 119)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(iLayerNum, LayerColor, True)
                End If
                dpP0.x = -5
                dpP0.y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Bodice-attached dolman sleeve with a curved wrist edge and a marked box on the overarm line.
    ''' A is a full SleeveHemCir below TopWristPt and one unit to the side (negative x for layer
    ''' 104); the box is half a unit deep along the overarm. The underside is an arc from A to P0
    ''' and a straight line from P0 back to FArmDepth.
    ''' </summary>
    Friend Sub DolmanSleeve4(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim A As Point2d
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Select Case udtStyle.SleeveSeam
            Case 8                                        'Seam or none
                AddLineBP(FShldArmPt, FArmDepth)
            Case 9
                dpP0.x = FShldArmPt.x + 1                               'Casaque
                dpP0.y = FShldArmPt.y
                dpP1.x = FArmDepth.x + 1
                dpP1.y = FArmDepth.y
                AddLineBP(dpP0, dpP1)
                AddLineBP(FShldArmPt, dpP0)
                AddLineBP(FArmDepth, dpP1)
                DrawMarkings(FShldArmPt, FArmDepth)
        End Select
        If iLayerNum = 104 Then
            A.x = TopWristPt.x - 1
        Else
            A.x = TopWristPt.x + 1
        End If
        A.y = TopWristPt.y - udtSetting.SleeveHemCir
        AddLineBP(FShldArmPt, TopWristPt)
        ' LegLength sets where the overarm box starts along the line from FShldArmPt toward
        ' TopWristPt; e.g. SleeveWristLen = 8 puts P0 at 11 and P1 at 15, with copies of both
        ' dropped half a unit for the box's lower edge.
        LegLength = udtDefault.SleeveWristLen + 3
        Locate(FShldArmPt, TopWristPt, LegLength, P0)
        Locate(FShldArmPt, TopWristPt, LegLength + 4, P1)
        dpP0.x = P0.x
        dpP0.y = P0.y - 0.5
        dpP1.x = P1.x
        dpP1.y = P1.y - 0.5
        ' The three DrawMarkings calls draw the box's two short ends and its lower side; its upper
        ' side lies on the overarm line drawn just above.
        DrawMarkings(P0, dpP0)
        DrawMarkings(dpP0, dpP1)
        DrawMarkings(P1, dpP1)
        ' P0 and dpP0 are reused here for the underside corner, the box points no longer being
        ' needed. P0 sits half SleeveLength sideways from A at half the default wrist hem below
        ' TopWristPt, and the arc's bulge point lies a quarter unit back toward A.
        If iLayerNum = 104 Then
            P0.x = A.x - udtSetting.SleeveLength / 2
            P0.y = TopWristPt.y - udtDefault.SleeveWristHem / 2
            dpP0.x = P0.x + 0.25
            dpP0.y = P0.y
        Else
            P0.x = A.x + udtSetting.SleeveLength / 2
            P0.y = TopWristPt.y - udtDefault.SleeveWristHem / 2
            dpP0.x = P0.x - 0.25
            dpP0.y = P0.y
        End If
        AddArcBP(A, dpP0, P0)
        ' The wrist edge here is an arc from TopWristPt to A rather than a straight line, bulging
        ' a quarter unit below TopWristPt.
        dpP0.x = TopWristPt.x
        dpP0.y = TopWristPt.y - 0.25
        AddArcBP(TopWristPt, dpP0, A)
        ' Because A is one unit off to the side, the straight TopWristPt-A distance is a little
        ' more than SleeveHemCir: with SleeveHemCir = 10 it is Sqrt(101) ≈ 10.05, so gdFinWrist ≈
        ' 20.1.
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        AddLineBP(P0, FArmDepth)
        Locate(FArmDepth, P0, udtSetting.SeamAll, dpP0)
        RectangleMarking(dpP0)
        Select Case udtStyle.SleeveSeam
            Case 7
            Case Else
                dpP0.x = FArmDepth.x - 5
                dpP0.y = FArmDepth.y + 3
                gsPieceName = "Sleeve"
                DrawText(dpP0, 119)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(iLayerNum, LayerColor, True)
                End If
                dpP0.x = -5
                dpP0.y = 0
                SeparatePieces(iLayerNum, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Bodice-attached rectangular sleeve whose depth scales with SleeveGathers: the
    ''' shoulder-to-armpit distance times the gather factor sets a new FArmDepth height below
    ''' FShldArmPt, and the rectangle closes through A at wrist level. Four vertical markings, at
    ''' the elbow depth and at quarter steps from there to A, run up to TopWristPt's height. It
    ''' always labels, adds seams when SeamAll is positive, and separates with an offset of (-8, 0),
    ''' whatever SleeveSeam holds.
    ''' </summary>
    Friend Sub DolmanSleeve5(ByVal FShldArmPt As Point2d, ByVal TopWristPt As Point2d, ByVal FArmDepth As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        LegLength = LINELENGTH(FShldArmPt, FArmDepth)
        Dim sslvDepth As Double
        ' e.g. a shoulder-to-armpit distance of 8 with SleeveGathers = 1.5 gives a depth of 12, so
        ' FArmDepth.y becomes 12 below FShldArmPt.y; a factor below 1 shortens the opening
        ' instead. Only y changes, x keeps the caller's value.
        sslvDepth = LegLength * udtSetting.SleeveGathers
        FArmDepth.y = FShldArmPt.y - sslvDepth

        Dim A As Point2d
        A.x = TopWristPt.x
        A.y = FArmDepth.y
        AddLineBP(FShldArmPt, FArmDepth)
        AddLineBP(FShldArmPt, TopWristPt)
        AddLineBP(TopWristPt, A)
        gdFinWrist = LINELENGTH(TopWristPt, A) * 2
        AddLineBP(A, FArmDepth)
        RectangleMarking(FArmDepth)
        ' P0 lies SleeveElbowDepth from FArmDepth toward A; the remaining P0-A span is split at
        ' 25%, 50% and 75%, e.g. a span of 12 gives P1, P2 and P3 at 3, 6 and 9 from P0.
        Locate(FArmDepth, A, udtSetting.SleeveElbowDepth, P0)
        LegLength = LINELENGTH(P0, A)
        Locate(P0, A, LegLength * 0.25, P1)
        Locate(P0, A, LegLength * 0.5, P2)
        Locate(P0, A, LegLength * 0.75, P3)

        dpP0.x = P0.x
        dpP0.y = TopWristPt.y
        DrawMarkings(P0, dpP0)
        dpP0.x = P1.x
        dpP0.y = TopWristPt.y
        DrawMarkings(P1, dpP0)
        dpP0.x = P2.x
        dpP0.y = TopWristPt.y
        DrawMarkings(P2, dpP0)
        dpP0.x = P3.x
        dpP0.y = TopWristPt.y
        DrawMarkings(P3, dpP0)
        dpP0.x = FArmDepth.x - 5
        dpP0.y = FArmDepth.y + 3
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        If udtSetting.SeamAll > 0 Then
            AddSeams(iLayerNum, LayerColor, True)
        End If
        dpP0.x = -8
        dpP0.y = 0
        SeparatePieces(iLayerNum, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a five-piece sleeve: above the elbow it is split into back (layer 122), mid back
    ''' (119), mid front (120) and front (123) panels whose seams run from cap points down to the
    ''' quarter, half and three-quarter points of the elbow curve, and a lower sleeve (121) runs
    ''' from elbow to wrist with an oval cut-out marked for a facing. It ends by recording bicep
    ''' width, sloper offset and overarm length and calling GeneralFacing; any exception goes to
    ''' GeneralError with the method name.
    ''' </summary>
    Friend Sub SixteenEarlySleeve2()
        Try
            Dim CapSum As Double

            CapSum = gdFArmTop + gdBArmTop
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapEase
            ' Each bicep half is the horizontal leg of a right triangle whose hypotenuse is that
            ' side's cap line and whose height is Cap: BCapline 10 and Cap 3.35 give BBicep ≈
            ' 9.42, FCapline 9 gives FBicep ≈ 8.35, so Bicep ≈ 17.78. If Cap exceeds a cap line,
            ' Math.Sqrt returns NaN and every point built from it carries NaN.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' The elbow is kept narrower than the bicep: if the drafted Bicep exceeds the measured
            ' one, Elbow is the measured bicep less 1/8, otherwise the drafted Bicep less 1/4.
            ' e.g. drafted 17.78 against measured 16 gives 15.875.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2
            ' SlvLength puts the cap crown at y = Cap + SleeveLength and the bicep line at y =
            ' SleeveLength, so the provisional wrist level BUArmPt.y - SleeveLength comes out at y
            ' = 0.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength / 2 + 1
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            CenterBicep = -(BBicep - Bicep / 2)
            ' Wrist points start half the hem either side of CenterBicep at y = 0 and are then
            ' re-placed along each underarm line at SleeveLength from the underarm point; the
            ' front wrist y is then copied from the back so the hem is level.
            Wrist = udtSetting.SleeveHemCir / 2
            BWristPt.x = CenterBicep - Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            ' Elbow points are re-placed SleeveElbowDepth down each underarm seam, replacing the
            ' ShldElbow values set above, and the front elbow is levelled to the back's y.
            Locate(BUArmPt, BWristPt, udtSetting.SleeveElbowDepth, BElbowPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveElbowDepth, FElbowPt)
            FElbowPt.y = BElbowPt.y
            FWristPt.y = BWristPt.y
            ' The elbow curve bows half a unit above CenterBicep; P1, P2 and P3 are the points at
            ' 25%, 50% and 75% of its arc length from the back elbow, and become the lower ends of
            ' the three panel seams.
            dpP0.x = CenterBicep
            dpP0.y = BElbowPt.y + 0.5
            LegLength = LENGTHOFARC(BElbowPt, dpP0, FElbowPt)
            LocatePtArc(BElbowPt, dpP0, FElbowPt, LegLength * 0.25, P1)
            LocatePtArc(BElbowPt, dpP0, FElbowPt, LegLength * 0.5, P2)
            LocatePtArc(BElbowPt, dpP0, FElbowPt, LegLength * 0.75, P3)
            ' P0 is the cap crown (0, SlvLength), the upper end of the centre seam between the mid
            ' back and mid front panels.
            P0.x = 0
            P0.y = SlvLength

            gActiveCAD.SetLayer(-1, 122)
            gActiveCAD.SetColor(-1, colLtSleeve)
            ' The back panel's cap arc runs from BUArmPt to Cap1, the midpoint LocateMidArc
            ' returns for an arc bulging a quarter unit in from BUArmPt to the crown; Cap1 is the
            ' top of the seam between back and mid back.
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            LocateMidArc(BUArmPt, dpP1, P0, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            AddLineBP(BUArmPt, BElbowPt)
            AddLineBP(Cap1, P1)
            AddLineBP(BElbowPt, P1)
            ' Match circles on the Cap1-P1 seam sit at 10%, 35% and 65% from Cap1 and 5% from P1,
            ' each nudged half a unit left so they lie inside the back panel; the mid back panel
            ' repeats them nudged right, giving each side its own copy of the same positions.
            LegLength = LINELENGTH(Cap1, P1)
            Locate(Cap1, P1, LegLength * 0.1, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P1, LegLength * 0.35, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P1, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P1, Cap1, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            dpP0.x = BElbowPt.x + 0.5
            dpP0.y = BElbowPt.y + 2
            gsPieceName = "Back Sleeve"
            AddTextBP(dpP0, gsPieceName)
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' The mid back panel (layer 119) is the strip between the back seam Cap1-P1 and the
            ' centre seam P0-P2; its cap edge is a straight line from Cap1 to the crown.
            AddLineBP(Cap1, P0)
            AddLineBP(P0, P2)
            AddLineBP(Cap1, P1)
            AddLineBP(P1, P2)
            ' Centre-seam circles at 10%, 30%, 55% and 75% from the crown and 5% from P2 are
            ' nudged half a unit left for the mid back; the mid front repeats them half a unit
            ' right.
            LegLength = LINELENGTH(P0, P2)
            Locate(P0, P2, LegLength * 0.1, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, P2, LegLength * 0.3, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, P2, LegLength * 0.55, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, P2, LegLength * 0.75, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P2, P0, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            LegLength = LINELENGTH(Cap1, P1)
            Locate(Cap1, P1, LegLength * 0.1, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P1, LegLength * 0.35, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P1, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P1, Cap1, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            dpP0.x = P1.x + 0.5
            dpP0.y = P1.y + 2
            gsPieceName = "Mid Back Sleeve"
            AddTextBP(dpP0, gsPieceName)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' dpP1, a quarter unit in from FUarmPt, is set here and must survive unchanged until
            ' the front panel's arc further down reuses it; Cap1 is overwritten with the front cap
            ' midpoint, so the back's Cap1 is no longer available from here on.
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            LocateMidArc(FUarmPt, dpP1, P0, Cap1)
            AddLineBP(Cap1, P0)
            AddLineBP(P0, P2)
            AddLineBP(Cap1, P3)
            AddLineBP(P2, P3)
            LegLength = LINELENGTH(P0, P2)
            Locate(P0, P2, LegLength * 0.1, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, P2, LegLength * 0.3, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, P2, LegLength * 0.55, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, P2, LegLength * 0.75, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P2, P0, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            LegLength = LINELENGTH(Cap1, P3)
            Locate(Cap1, P3, LegLength * 0.1, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P3, LegLength * 0.35, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P3, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P3, Cap1, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            dpP0.x = P2.x + 0.5
            dpP0.y = P2.y + 2
            gsPieceName = "Mid Front Sleeve"
            AddTextBP(dpP0, gsPieceName)
            gActiveCAD.SetLayer(-1, 123)
            gActiveCAD.SetColor(-1, colRtSleeve)

            ' Reuses dpP1 and the front Cap1 from the mid front section; an assignment to either
            ' between there and here would change this arc.
            AddArcBP(FUarmPt, dpP1, Cap1)
            AddLineBP(FUarmPt, FElbowPt)
            AddLineBP(Cap1, P3)
            AddLineBP(FElbowPt, P3)
            dpP0.x = P3.x + 0.5
            dpP0.y = P3.y + 2
            gsPieceName = "Front Sleeve"
            AddTextBP(dpP0, gsPieceName)
            LegLength = LINELENGTH(Cap1, P3)

            Locate(Cap1, P3, LegLength * 0.1, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P3, LegLength * 0.35, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(Cap1, P3, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P3, Cap1, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            dpP0.x = 0
            dpP0.y = BElbowPt.y + 1
            dpP1.x = 0
            dpP1.y = Cap5.y - 2
            gActiveCAD.SetLayer(-1, 121)
            gActiveCAD.SetColor(-1, colLSleeve)
            ' Lower sleeve (layer 121): straight sides from wrist to elbow, the same elbow curve
            ' as the upper panels for its top, and a wrist arc bowing a quarter unit above the hem
            ' line; gdFinWrist takes that arc's length.
            AddLineBP(BWristPt, BElbowPt)
            AddLineBP(FWristPt, FElbowPt)
            dpP0.x = CenterBicep
            dpP0.y = BElbowPt.y + 0.5
            AddArcBP(BElbowPt, dpP0, FElbowPt)

            dpP0.x = CenterBicep
            dpP0.y = BWristPt.y + 0.25
            AddArcBP(BWristPt, dpP0, FWristPt)
            gdFinWrist = LENGTHOFARC(BWristPt, dpP0, FWristPt)

            ' Circles just inside each elbow corner match the lower sleeve to the upper panels at
            ' the elbow.
            dpP0.x = BElbowPt.x + 0.5
            dpP0.y = BElbowPt.y - 0.5
            CircleMarking(dpP0)
            dpP0.x = FElbowPt.x - 0.5
            dpP0.y = FElbowPt.y - 0.5
            CircleMarking(dpP0)

            ' The facing cut-out is an oval of two arcs bulging 1.5 either side of a vertical line
            ' at x = FWristPt.x / 2, from one unit below the elbow to one above the wrist.
            ' gdFacingLength is that line plus one and gdFacingWidth is fixed at 4; both are set
            ' before GeneralFacing runs at the end.
            dpP0.x = FWristPt.x / 2
            dpP0.y = BElbowPt.y - 1
            dpP2.x = dpP0.x
            dpP2.y = BWristPt.y + 1
            LocateMid(dpP0, dpP2, P0)
            dpP1.x = P0.x + 1.5
            dpP1.y = P0.y
            DrawArcMarkings(dpP0, dpP1, dpP2)
            dpP1.x = dpP0.x - 1.5
            DrawArcMarkings(dpP0, dpP1, dpP2)
            gdFacingLength = LINELENGTH(dpP0, dpP2) + 1
            gdFacingWidth = 4
            dpP0.x = BWristPt.x + 1
            dpP0.y = BElbowPt.y - 1
            dpP1.x = dpP0.x
            dpP1.y = BWristPt.y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.x = BWristPt.x
            dpP0.y = BElbowPt.y - 1
            gsPieceName = "Lower Sleeve"
            DrawText(dpP0, 121)
            ' Seam allowance is added to each of the five panel layers separately, each with the
            ' colour it was drawn in.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(123, colRtSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(122, colLtSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(121, colLSleeve, True)
            End If

            ' Results for other routines: the sloper y offset is the crown height, the bicep width
            ' is the straight distance between the underarm points, and the overarm length runs
            ' from crown to wrist level, e.g. crown at 23.35 and wrist at y = 0.4 give 22.95.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.y
            gsPieceName = "Cut Out Facing"
            GeneralFacing(False, False)
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' One-piece sleeve drafted as back and front halves on layers 119 and 120 that share a centre
    ''' line from the wrist midpoint P0 to the cap crown. The back cap is an arc, a line to a point
    ''' just right of Cap2, a line on to Cap3 and a crown arc; the front cap uses Cap4 and Cap5. The
    ''' front wrist is moved so both underarm seams match, SleeveHemCir is overwritten with the
    ''' drafted hem, cap mismatches are computed, and the halves are aligned and merged onto layer
    ''' 120 before labelling and seaming.
    ''' </summary>
    Friend Sub SixteenEarlySleeve3()
        Try
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height here adds SleeveCapHeight to the scaled cap line rather than
            ' SleeveCapEase; a result of 4 or less sets gbShirtSleeve.
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' The wrist half-width is capped at half the bicep: a hem of 14 with Bicep 17.78 gives
            ' Wrist = 7, while a hem of 20 gives 8.89.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If
            ' Cap1 lies BBicep/8 along the slant line from 7/8 of the back bicep at bicep height
            ' toward (-Bicep/8, crown height).
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            ' Cap2 comes from FindInt on PtA-PtB (half the back bicep at bicep height to a quarter
            ' of the elbow at elbow height) and PtC-PtD (the same slant used for Cap1); Cap2 is
            ' then passed to Locate with PtA and -0.25, which reassigns it.
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            ' Cap3 is Bicep/8 down the same back slant from its crown end; Cap4 is FBicep/4 up the
            ' front slant from 3/4 of the front bicep, and Cap5 is Bicep/8 down that slant from
            ' its crown end.
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            ' Wrist points here sit at ±Wrist around x = 0 rather than around CenterBicep, and are
            ' not re-placed along the seams.
            BWristPt.x = -Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            FWristPt.x = Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            TopCap.x = 0
            TopCap.y = SlvLength

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The back underarm arc bulges a quarter unit in and a small 0.016 up from BUArmPt;
            ' BCap1 is its length.
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y + 0.016

            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' The middle cap segment ends 0.23 right of Cap2 and continues from there to Cap3;
            ' BCap2 is the first line, and the second line's length is folded into BCap3 together
            ' with the crown arc, so the three sums cover the whole back cap.
            dpP0.x = Cap2.x + 0.23
            dpP0.y = Cap2.y
            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)
            ' The ease circle sits 1.5 from Cap1 toward Cap3. The filled circle matches the
            ' bodice's back armhole marker: gdBArmBot less the arc BCap1 is measured from Cap1
            ' along the middle segment, so arc plus line total gdBArmBot; e.g. 3.0 - 1.8 puts it
            ' 1.2 past Cap1.
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP0.x = Cap2.x + 0.23
            dpP0.y = Cap2.y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength
            gdBCapLength = BCap1 + BCap2 + BCap3

            ' P0 is the midpoint of the wrist points and the bottom of the centre line; the back
            ' hem is an arc from P0 to BWristPt bulging a quarter unit left and 0.05 up, and its
            ' straight chord length is kept for the hem total.
            LocateMid(BWristPt, FWristPt, P0)
            dpP0.x = P0.x - 0.25
            dpP0.y = P0.y + 0.05
            AddArcBP(P0, dpP0, BWristPt)
            Dim lenP0_BWrist As Double = LINELENGTH(BWristPt, P0)
            AddLineBP(P0, TopCap)
            ' P4 lies 3 from P0 toward the hem bulge point; it is marked only when a cuff is
            ' selected.
            Locate(P0, dpP0, 3, P4)
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If
            ' Centre-line circles at 5%, 25%, 45%, 65% and 85% from P0 toward the crown, half a
            ' unit left for the back half; the front half repeats them half a unit right.
            LegLength = LINELENGTH(TopCap, P0)
            Locate(P0, TopCap, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.25, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.45, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.85, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            ' The front cap is drawn from the crown down: crown arc to Cap5, straight Cap4-Cap5,
            ' then an arc from Cap4 to FUarmPt bulging a quarter unit in and 0.016 up.
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y + 0.016
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            ' Front marker: gdFArmBot less the underarm arc FCap3, measured from Cap4 toward Cap5,
            ' mirroring the back marker rule.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            Locate(FUarmPt, FWristPt, 1, TopGrainPt)
            Locate(FWristPt, FUarmPt, 1, BotGrainPt)
            DrawGrainline(TopGrainPt, BotGrainPt)


            ' The front wrist is re-placed at the back seam's length along the front underarm line
            ' so both seams are equal; e.g. a back seam of 18.2 moves FWristPt to 18.2 from
            ' FUarmPt.
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            Locate(FUarmPt, FWristPt, LegLength, FWristPt)
            dpP0.x = P0.x + 0.25
            dpP0.y = P0.y + 0.05
            AddArcBP(P0, dpP0, FWristPt)
            Dim lenP0_FWrist As Double = LENGTHOFARC(P0, dpP0, FWristPt)
            ' SleeveHemCir in the shared settings is overwritten with the drafted hem (front arc
            ' plus back chord); any later reader of udtSetting.SleeveHemCir, including a second
            ' run of this routine, sees the new value.
            udtSetting.SleeveHemCir = lenP0_FWrist + lenP0_BWrist
            AddLineBP(P0, TopCap)
            Locate(P0, dpP0, 3, P4)
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If
            LegLength = LINELENGTH(TopCap, P0)
            Locate(P0, TopCap, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.25, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.45, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.85, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            ' Cap mismatch: in units mode 0 the front and back differences (cap length minus
            ' armhole length) are rounded to 2 places; in mode 1 they are scaled by dUnits.
            ' CapDiff is half their difference and gdCapDiff their sum; e.g. front 0.6 and back
            ' 0.3 give CapDiff 0.15 and gdCapDiff 0.9. Any other iUnits leaves all three
            ' untouched.
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            ' The back half on 119 is aligned using its underarm seam ends and the front's, then
            ' ChangeLayers is given 119, 120 and the upper-sleeve colour; a second alignment uses
            ' the front seam and the centre line, after which the label and seams are added only
            ' on layer 120.
            AlignPieces(119, BUArmPt, BWristPt, FUarmPt, FWristPt)
            ChangeLayers(119, 120, colUSleeve)
            AlignPieces(120, FUarmPt, FWristPt, TopCap, P0)
            dpP0.x = -3
            dpP0.y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
            gdSleeveOverarmLength = SlvLength - BWristPt.y
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two-piece sleeve split at the elbow. The upper sleeve (119) runs straight from each underarm
    ''' point to the crown, down the underarm seams to the elbow points, and closes with an elbow
    ''' curve; the lower sleeve (120) starts one unit below the elbow on each seam, its top edge
    ''' drawn from a point a third along the elbow curve. Cap1 to Cap5 are computed as in the other
    ''' variants, though Cap1 is later replaced by the crown.
    ''' </summary>
    Friend Sub SixteenEarlySleeve4()
        Try
            Dim CapSum As Double

            CapSum = gdFArmTop + gdBArmTop
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapEase
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength / 2 + 1
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            CenterBicep = -(BBicep - Bicep / 2)
            Wrist = udtSetting.SleeveHemCir / 2
            BWristPt.x = CenterBicep - Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            FWristPt.y = BWristPt.y
            ' Cap1 is reassigned to the crown, so the upper sleeve's cap edges are the straight
            ' lines BUArmPt-crown and FUarmPt-crown.
            Cap1.x = 0
            Cap1.y = SlvLength
            AddLineBP(BUArmPt, Cap1)
            AddLineBP(FUarmPt, Cap1)
            Locate(BUArmPt, BWristPt, udtSetting.SleeveElbowDepth, BElbowPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveElbowDepth, FElbowPt)
            FElbowPt.y = BElbowPt.y
            AddLineBP(BUArmPt, BElbowPt)
            AddLineBP(FUarmPt, FElbowPt)
            dpP0.x = CenterBicep
            dpP0.y = BElbowPt.y + 0.5
            AddArcBP(BElbowPt, dpP0, FElbowPt)
            dpP0.x = Cap1.x
            dpP0.y = Cap1.y - 0.5
            CircleMarking(dpP0)
            dpP0.x = CenterBicep
            dpP0.y = BElbowPt.y + 0.5
            LegLength = LENGTHOFARC(BElbowPt, dpP0, FElbowPt)
            ' P0 is a third of the elbow arc's length measured from the front elbow point; circles
            ' half a unit below the crown and a quarter above P0 mark matching points.
            LocatePtArc(FElbowPt, dpP0, BElbowPt, LegLength / 3, P0)
            dpP0.x = P0.x
            dpP0.y = P0.y + 0.25
            CircleMarking(dpP0)
            dpP0.x = 0
            dpP0.y = BElbowPt.y + 1
            dpP1.x = 0
            ' The grainline runs up the centre line to two units below Cap5, which still holds the
            ' front cap construction point from above.
            dpP1.y = Cap5.y - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.x = -1
            dpP0.y = Cap5.y - 5
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 119)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Each elbow point is moved one unit down its underarm seam toward the wrist; the
            ' lower sleeve's top is an arc from P0 to the moved back elbow point and a straight
            ' line from the moved front elbow point to P0.
            Locate(BElbowPt, BWristPt, 1, BElbowPt)
            dpP0.x = BElbowPt.x + 0.25
            dpP0.y = BElbowPt.y
            AddArcBP(P0, dpP0, BElbowPt)
            Locate(FElbowPt, FWristPt, 1, FElbowPt)
            AddLineBP(FElbowPt, P0)
            dpP0.x = P0.x
            dpP0.y = P0.y - 0.5
            CircleMarking(dpP0)
            AddLineBP(BWristPt, BElbowPt)
            AddLineBP(FWristPt, FElbowPt)
            dpP0.x = CenterBicep
            dpP0.y = BWristPt.y + 0.25
            AddArcBP(BWristPt, dpP0, FWristPt)
            ' gdFinWrist is the length of the hem arc bowing a quarter unit above the wrist line.
            gdFinWrist = LENGTHOFARC(BWristPt, dpP0, FWristPt)
            'Add grainline
            dpP0.x = BWristPt.x + 3
            dpP0.y = BElbowPt.y - 1
            dpP1.x = dpP0.x
            dpP1.y = BWristPt.y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.x = BWristPt.x + 4
            dpP0.y = BElbowPt.y - 1

            gsPieceName = "Lower Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.y
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two-piece sleeve with a flared upper part: the cap is drafted from the armhole lengths
    ''' directly (each plus SleeveCapEase) with a cap ratio of 0.3 less gdCapIncrement, the lower
    ''' sleeve (121) is a four-sided piece from the elbow line to the wrist, and the upper sleeve
    ''' (119) runs from the cap down past the elbow with its underarm seams swung outward and
    ''' lengthened.
    ''' </summary>
    Friend Sub SixteenEarlySleeve5()
        Try
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            CapHeight = 0.3 - gdCapIncrement
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            Wrist = udtSetting.SleeveHemCir / 2
            BWristPt.x = CenterBicep - Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            FWristPt.y = BWristPt.y

            gActiveCAD.SetLayer(-1, 121)
            gActiveCAD.SetColor(-1, colLSleeve)
            ' Lower sleeve: a straight top between the elbow points, which sit at ShldElbow and
            ' ±SleeveElbowCir/2, straight sides to the levelled wrists, and a straight hem.
            AddLineBP(BElbowPt, FElbowPt)
            AddLineBP(BElbowPt, BWristPt)
            AddLineBP(FElbowPt, FWristPt)
            AddLineBP(BWristPt, FWristPt)
            dpP0.x = 0
            dpP0.y = BWristPt.y + 1
            dpP1.x = 0
            dpP1.y = BElbowPt.y - 1
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            ' As in the other cap routines, the filled circle is gdBArmBot less the underarm arc
            ' BCap1 along the middle segment, here measured toward Cap3 itself.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            EaseCircleMarking(Cap4)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            ' The upper sleeve's seams are lengthened and flared: each elbow point is pushed 5
            ' outward, then re-placed 2 units beyond the original seam length along the new
            ' direction. e.g. a seam of 12.78 from (-9.4, 20) to (-5, 8) becomes 14.78 long, aimed
            ' toward (-10, 8).
            LegLength = LINELENGTH(BUArmPt, BElbowPt)
            BElbowPt.x = BElbowPt.x - 5
            Locate(BUArmPt, BElbowPt, LegLength + 2, BElbowPt)
            AddLineBP(BUArmPt, BElbowPt)
            FElbowPt.x = FElbowPt.x + 5
            Locate(FUarmPt, FElbowPt, LegLength + 2, FElbowPt)
            AddLineBP(FUarmPt, FElbowPt)
            dpP0.x = 0
            dpP0.y = BElbowPt.y - 1
            ' The upper sleeve's hem bows through (0, one unit below the elbow points);
            ' DrawMarkings from the crown down to that depth marks the centre line.
            AddArcBP(BElbowPt, dpP0, FElbowPt)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0
            dpP1.y = BElbowPt.y - 1
            DrawMarkings(dpP0, dpP1)
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round((gdCapDiff + gdBCapDiff), 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.x = -1
            dpP0.y = SlvLength - 3
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 119)
            dpP0.x = -1
            dpP0.y = BElbowPt.y - 1
            gsPieceName = "Lower Sleeve"
            DrawText(dpP0, 121)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(121, colLSleeve, True)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sleeve drafted as an upper piece plus two lower panels. The back upper half (119) runs down
    ''' a line from the crown to (4, two below the elbow) and curves back to the back elbow; the
    ''' front half (120) mirrors it to x = -4. After aligning, merging and flipping onto layer 120,
    ''' the lower sleeve is split into left (122) and right (123) panels along a seam from the elbow
    ''' line to the wrist midpoint.
    ''' </summary>
    Friend Sub SixteenEarlySleeve6()
        Try
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            CapHeight = 0.5 - gdCapIncrement
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            Wrist = udtSetting.SleeveHemCir / 2
            BWristPt.x = CenterBicep - Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            FElbowPt.y = FElbowPt.y
            FWristPt.y = BWristPt.y

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            ' Match circles half a unit inside Cap1 and below Cap3 take the place of the ease and
            ' armhole markers other variants draw.
            dpP0.x = Cap1.x + 0.5
            dpP0.y = Cap1.y
            CircleMarking(dpP0)
            dpP0.x = Cap3.x
            dpP0.y = Cap3.y - 0.5
            CircleMarking(dpP0)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.x = 0
            dpP0.y = SlvLength
            ' The back upper half ends at a fixed point 4 units right of centre and two below the
            ' elbow; P1, the midpoint of that point and the back elbow, joins them through two
            ' arcs, each bulging a quarter unit.
            P0.x = 4
            P0.y = BElbowPt.y - 2
            AddLineBP(dpP0, P0)
            LocateMid(P0, BElbowPt, P1)
            dpP1.x = P0.x - 0.25
            dpP1.y = BElbowPt.y - 2

            AddArcBP(P1, dpP1, P0)
            dpP1.x = BElbowPt.x + 0.25
            dpP1.y = BElbowPt.y
            AddArcBP(BElbowPt, dpP1, P1)
            dpP0.x = P1.x
            dpP0.y = P1.y + 0.25
            CircleMarking(dpP0)
            dpP0.x = -0.5
            dpP0.y = SlvLength - 0.5
            CircleMarking(dpP0)
            dpP0.x = 3.5
            dpP0.y = BElbowPt.y - 1.75
            CircleMarking(dpP0)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP0.x = Cap4.x
            dpP0.y = Cap4.y - 0.5
            CircleMarking(dpP0)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            dpP0.x = Cap5.x - 0.5
            dpP0.y = Cap5.y
            CircleMarking(dpP0)
            ' FElbowPt is moved along the front underarm so the front seam equals the back seam
            ' length, and the grainline runs between points one unit in from each end of that
            ' seam.
            LegLength = LINELENGTH(BUArmPt, BElbowPt)
            Locate(FUarmPt, FElbowPt, LegLength, FElbowPt)
            Locate(FUarmPt, FElbowPt, 1, dpP0)
            Locate(FElbowPt, FUarmPt, 1, dpP1)
            DrawGrainline(dpP0, dpP1)
            dpP0.x = 0
            dpP0.y = SlvLength
            P0.x = -4
            P0.y = BElbowPt.y - 2
            AddLineBP(dpP0, P0)
            LocateMid(P0, FElbowPt, P1)
            dpP1.x = P0.x + 0.25
            dpP1.y = BElbowPt.y - 2
            AddArcBP(P1, dpP1, P0)
            dpP1.x = FElbowPt.x - 0.25
            dpP1.y = FElbowPt.y
            AddArcBP(FElbowPt, dpP1, P1)
            dpP0.x = 0.5
            dpP0.y = SlvLength - 0.5
            CircleMarking(dpP0)
            dpP0.x = -3.5
            dpP0.y = BElbowPt.y - 1.75
            CircleMarking(dpP0)

            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round((gdCapDiff + gdBCapDiff), 2)
            End Select
            ' The back half is aligned by its underarm-to-elbow seam against the front's, merged
            ' through ChangeLayers into 120, aligned again with the front seam against the
            ' vertical from (0, SlvLength) to (0, 0), and flipped vertically on layer 120.
            AlignPieces(119, BUArmPt, BElbowPt, FUarmPt, FElbowPt)
            ChangeLayers(119, 120, colUSleeve)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0
            dpP1.y = 0
            AlignPieces(120, FUarmPt, FElbowPt, dpP0, dpP1)
            FlipSelectedVertical(120)
            gActiveCAD.SetLayer(-1, 122)
            gActiveCAD.SetColor(-1, colLtSleeve)
            ' P0 is a quarter of the elbow-line length from the back elbow point; both elbow
            ' points then move two units down toward the wrists, and the lower panels start from
            ' these moved points.
            LegLength = LINELENGTH(BElbowPt, FElbowPt)
            Locate(BElbowPt, FElbowPt, LegLength / 4, P0)
            Locate(BElbowPt, BWristPt, 2, BElbowPt)
            Locate(FElbowPt, FWristPt, 2, FElbowPt)
            dpP0.x = FElbowPt.x - 0.25
            dpP0.y = FElbowPt.y
            ' P2 takes the midpoint of the arc from P0 to the front elbow, but its x is then
            ' replaced with P1.x, which at this point still holds the front upper-sleeve midpoint
            ' from above; P1 becomes the wrist midpoint only on the next line, so these two lines
            ' cannot be swapped.
            LocateMidArc(P0, dpP0, FElbowPt, P2)
            P2.x = P1.x
            LocateMid(BWristPt, FWristPt, P1)

            AddLineBP(BElbowPt, P0)
            AddLineBP(P0, P2)
            AddLineBP(BElbowPt, BWristPt)
            AddLineBP(BWristPt, P1)
            AddLineBP(P1, P2)
            dpP0.x = P0.x
            dpP0.y = P0.y - 0.5
            CircleMarking(dpP0)
            ' Circles here are placed at fixed distances (0.1 and 0.2 units from the ends) and at
            ' the midpoint, not at fractions of the seam; left-panel circles shift right by a
            ' quarter, and the matching ones on the right panel shift left.
            Locate(BElbowPt, BWristPt, 0.1, dpP0)
            dpP0.x = dpP0.x + 0.25
            CircleMarking(dpP0)
            LocateMid(BElbowPt, BWristPt, dpP0)
            dpP0.x = dpP0.x + 0.25
            CircleMarking(dpP0)
            Locate(BWristPt, BElbowPt, 0.2, dpP0)
            dpP0.x = dpP0.x + 0.25
            CircleMarking(dpP0)

            Locate(P2, P1, 0.1, dpP0)
            dpP0.x = dpP0.x - 0.25
            CircleMarking(dpP0)
            LocateMid(P1, P2, dpP0)
            dpP0.x = dpP0.x - 0.25
            CircleMarking(dpP0)
            Locate(P1, P2, 0.2, dpP0)
            dpP0.x = dpP0.x - 0.25
            CircleMarking(dpP0)

            gActiveCAD.SetLayer(-1, 123)
            gActiveCAD.SetColor(-1, colRtSleeve)
            AddLineBP(FElbowPt, FWristPt)
            dpP0.x = FElbowPt.x - 0.25
            dpP0.y = FElbowPt.y
            AddArcBP(P2, dpP0, FElbowPt)
            AddLineBP(P1, FWristPt)
            AddLineBP(P1, P2)
            ' The right panel's first side circle is 0.3 from the elbow end; the others use the
            ' midpoint and 0.2 from the wrist end, each shifted a quarter unit left.
            Locate(FElbowPt, FWristPt, 0.3, dpP0)
            dpP0.x = dpP0.x - 0.25
            CircleMarking(dpP0)
            LocateMid(FElbowPt, FWristPt, dpP0)
            dpP0.x = dpP0.x - 0.25
            CircleMarking(dpP0)
            Locate(FWristPt, FElbowPt, 0.2, dpP0)
            dpP0.x = dpP0.x - 0.25
            CircleMarking(dpP0)

            Locate(P2, P1, 0.3, dpP0)
            dpP0.x = dpP0.x + 0.25
            CircleMarking(dpP0)
            LocateMid(P1, P2, dpP0)
            dpP0.x = dpP0.x + 0.25
            CircleMarking(dpP0)
            Locate(P1, P2, 0.2, dpP0)
            dpP0.x = dpP0.x + 0.25
            CircleMarking(dpP0)

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.x = -3
            dpP0.y = SlvLength - 3
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 120)
            dpP0.x = -3
            dpP0.y = BElbowPt.y - 1
            gsPieceName = "Lower Left Sleeve"
            DrawText(dpP0, 122)
            dpP0.x = 2
            dpP0.y = BElbowPt.y - 1
            gsPieceName = "Lower Right Sleeve"
            DrawText(dpP0, 123)
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(123, colRtSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(122, colLtSleeve, True)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' One-piece wide sleeve: bicep points are pushed out to 1.5 times each bicep half, each side
    ''' of the cap is two arcs meeting at the midpoint of the underarm-to-crown line, and the
    ''' underarm points are then dropped one unit along their seams. As in SixteenEarlySleeve3, the
    ''' halves share a centre line to the wrist midpoint, the front wrist is matched to the back
    ''' seam length, SleeveHemCir is overwritten, and the halves are aligned, merged onto layer 120
    ''' and flipped.
    ''' </summary>
    Friend Sub SixteenEarlySleeve7()
        Try
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            CapHeight = 0.5 - gdCapIncrement
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            ' e.g. BBicep 9.42 and FBicep 8.35 place the underarm points at x = -14.13 and 12.53.
            BUArmPt.x = -BBicep * 1.5
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            BWristPt.x = -Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FUarmPt.x = FBicep * 1.5
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            FWristPt.x = Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            TopCap.x = 0
            TopCap.y = SlvLength
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' Cap1 is taken as the midpoint of BUArmPt and the crown before BUArmPt is moved one
            ' unit toward the wrist; swapping these two lines would shift Cap1.
            LocateMid(BUArmPt, TopCap, Cap1)
            Locate(BUArmPt, BWristPt, 1, BUArmPt)
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y + 0.1
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' The ease circle lies gdBArmBot along the lower back cap arc, measured from the moved
            ' BUArmPt.
            LocatePtArc(BUArmPt, dpP1, Cap1, gdBArmBot, dpEasePt)
            EaseCircleMarking(dpEasePt)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap1)
            BCap2 = LENGTHOFARC(dpP0, dpP1, Cap1)
            gdBCapLength = BCap1 + BCap2
            ' Locate is given a distance of -1 here, so BWristPt is re-placed relative to itself
            ' along its line to BUArmPt before the wrist midpoint P0 is taken.
            Locate(BWristPt, BUArmPt, -1, BWristPt)
            LocateMid(BWristPt, FWristPt, P0)
            dpP0.x = P0.x - 0.25
            dpP0.y = P0.y + 0.05
            AddArcBP(P0, dpP0, BWristPt)
            ' The back hem half is measured along its arc here, while the front half further down
            ' is measured as a straight line; both feed the new SleeveHemCir.
            Dim lenP0_BWrist As Double = LENGTHOFARC(BWristPt, dpP0, P0)
            AddLineBP(P0, TopCap)
            Locate(P0, dpP0, 3, P4)
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If
            LegLength = LINELENGTH(TopCap, P0)
            Locate(P0, TopCap, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.25, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.45, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.85, dpP0)
            dpP0.x = dpP0.x - 0.5
            CircleMarking(dpP0)
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Cap2 is the midpoint of the crown and FUarmPt, taken before FUarmPt is moved one
            ' unit toward the wrist, mirroring the back side.
            LocateMid(TopCap, FUarmPt, Cap2)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap2)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap2)
            Locate(FUarmPt, FWristPt, 1, FUarmPt)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y + 0.1
            AddArcBP(FUarmPt, dpP1, Cap2)
            FCap2 = LENGTHOFARC(FUarmPt, dpP1, Cap2)
            gdFCapLength = FCap1 + FCap2
            LocatePtArc(FUarmPt, dpP1, Cap2, gdFArmBot, dpEasePt)
            EaseCircleMarking(dpEasePt)
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            Locate(FUarmPt, FWristPt, LegLength, FWristPt)
            dpP0.x = P0.x + 0.25
            dpP0.y = P0.y + 0.05
            AddArcBP(P0, dpP0, FWristPt)
            Dim lenP0_FWrist As Double = LINELENGTH(P0, FWristPt)
            udtSetting.SleeveHemCir = lenP0_FWrist + lenP0_BWrist
            AddLineBP(P0, TopCap)
            Locate(P0, dpP0, 3, P4)
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If
            LegLength = LINELENGTH(TopCap, P0)
            Locate(P0, TopCap, LegLength * 0.05, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.25, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.45, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.65, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Locate(P0, TopCap, LegLength * 0.85, dpP0)
            dpP0.x = dpP0.x + 0.5
            CircleMarking(dpP0)
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            AlignPieces(119, BUArmPt, BWristPt, FUarmPt, FWristPt)
            ChangeLayers(119, 120, colUSleeve)
            AlignPieces(120, FUarmPt, FWristPt, TopCap, P0)
            FlipSelectedVertical(120)
            ' After the flip, the grainline is drawn at a fixed position on x = 0, from two below
            ' the crown down to y = 5.
            TopGrainPt.x = 0
            TopGrainPt.y = SlvLength - 2
            BotGrainPt.x = 0
            BotGrainPt.y = 5
            DrawGrainline(TopGrainPt, BotGrainPt)
            dpP0.x = -3
            dpP0.y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
            gdSleeveOverarmLength = SlvLength - BWristPt.y
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sleeve with a hanging lappet. The usual cap points are drafted, only the upper half of the
    ''' back cap is drawn in place, and the lower back-cap section is reproduced beside the front
    ''' underarm, shifted right by the full Bicep and turned about FUarmPt, so the sleeve body runs
    ''' from a vertical back edge at MidBCap to that turned copy. A strip three units wide hangs
    ''' below the wrist to y = -25, then mismatches, notch, label and seams follow and LappetsFacing
    ''' draws the facing.
    ''' </summary>
    Friend Sub LappetSleeve()
        Dim MidBCap As Point2d, MidBWrist As Point2d

        Try
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'Draws Sleeve Cap
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            ' The wrist half-width is half the straight bicep width less one; e.g. a bicep width
            ' of 17.78 gives 7.89.
            Wrist = Math.Abs(FUarmPt.x - BUArmPt.x) / 2 - 1
            Dim BicepOffset As Double = Bicep
            BWristPt.x = CenterBicep - Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            'The Locate functions are used to find the wrist points then the leg lengths of the sleeve
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            ' gdFinWrist is the straight distance between the two wrist points after both seams
            ' are set to SleeveLength.
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            ' BCap1 and BCap2 are measured for the cap total even though neither segment is drawn
            ' at this position; only the crown arc and the Cap3-MidBCap line are drawn for the
            ' back here.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            BCap2 = LINELENGTH(Cap1, Cap3)
            LocateMid(Cap1, Cap3, MidBCap)
            AddLineBP(Cap3, MidBCap)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3
            'Draw Cap Curves Front
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            ' The back edge of the sleeve body is a vertical line from MidBCap down to wrist
            ' level.
            MidBWrist.x = MidBCap.x
            MidBWrist.y = BWristPt.y
            AddLineBP(MidBCap, MidBWrist)
            ' Shifting by Bicep lands BUArmPt exactly on FUarmPt (-BBicep + BBicep + FBicep =
            ' FBicep), so the copied back section starts at the front underarm. dAngle comes from
            ' CalcAngle on FUarmPt, FWristPt and the shifted back wrist; each shifted point (the
            ' bulge point, Cap1 and MidBCap) is passed to LinePt with its own distance from
            ' FUarmPt and -dAngle, and the arc and line are drawn from the results.
            dpP1.x = BWristPt.x + BicepOffset
            dpP1.y = BWristPt.y
            dAngle = CalcAngle(FUarmPt, FWristPt, dpP1)
            dpP1.x = FUarmPt.x + 0.25
            dpP1.y = FUarmPt.y
            LegLength = LINELENGTH(FUarmPt, dpP1)
            LinePt(FUarmPt, dpP1, LegLength, -dAngle, dpP1)
            dpP2.x = Cap1.x + BicepOffset
            dpP2.y = Cap1.y
            LegLength = LINELENGTH(FUarmPt, dpP2)
            LinePt(FUarmPt, dpP2, LegLength, -dAngle, dpP2)
            AddArcBP(FUarmPt, dpP1, dpP2)

            dpP0.x = MidBCap.x + BicepOffset
            dpP0.y = MidBCap.y
            LegLength = LINELENGTH(FUarmPt, dpP0)
            LinePt(FUarmPt, dpP0, LegLength, -dAngle, dpP0)
            AddLineBP(dpP0, dpP2)
            ' The front wrist is reset below the MidBCap copy: its x is taken from that point and
            ' it is re-placed at the MidBCap-MidBWrist length along the line, so the front edge
            ' matches the back edge length.
            FWristPt.x = dpP0.x
            LegLength = LINELENGTH(MidBCap, MidBWrist)
            Locate(dpP0, FWristPt, LegLength, FWristPt)
            AddLineBP(dpP0, FWristPt)

            ' Lappet: arcs join (FWristPt.x - 6, -2) to MidBWrist and (FWristPt.x - 3, -2) to
            ' FWristPt, each bulging a quarter unit inward from its wrist end; two vertical lines
            ' drop to y = -25 and an arc through (FWristPt.x - 4.5, -26) closes the bottom. The
            ' fixed y values end the tail at y = -25 whatever the sleeve length.
            dpP0.x = FWristPt.x - 6
            dpP0.y = -2
            dpP1.x = MidBWrist.x + 0.25
            dpP1.y = MidBWrist.y
            AddArcBP(dpP0, dpP1, MidBWrist)
            dpP0.x = FWristPt.x - 3
            dpP0.y = -2
            dpP1.x = FWristPt.x - 0.25
            dpP1.y = FWristPt.y
            AddArcBP(dpP0, dpP1, FWristPt)

            dpP0.x = FWristPt.x - 6
            dpP0.y = -2
            dpP1.x = dpP0.x
            dpP1.y = -25
            AddLineBP(dpP0, dpP1)

            dpP0.x = FWristPt.x - 3
            dpP0.y = -2
            dpP1.x = dpP0.x
            dpP1.y = -25
            AddLineBP(dpP0, dpP1)

            dpP0.x = FWristPt.x - 3
            dpP0.y = -25

            dpP1.x = FWristPt.x - 4.5
            dpP1.y = -26
            dpP2.x = FWristPt.x - 6
            dpP2.y = -25
            AddArcBP(dpP0, dpP1, dpP2)
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            ' ArmholeType 3 zeroes CapDiff, so the notch below sits on the centre line, and also
            ' sets the shared SleeveCapEase setting to 0, which persists for later drafting.
            If udtStyle.ArmholeType = 3 Then
                CapDiff = 0
                udtSetting.SleeveCapEase = 0
            End If
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.x = 0
            dpP0.y = SlvLength - 2
            dpP1.x = 0
            dpP1.y = BWristPt.y + 1
            DrawGrainline(dpP0, dpP1)
            ' The shoulder notch runs a quarter unit down from the crown at x = -CapDiff; e.g.
            ' CapDiff 0.15 places it 0.15 left of centre.
            dpP0.x = -CapDiff
            dpP0.y = SlvLength
            dpP1.x = -CapDiff
            dpP1.y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.x = -1
            dpP0.y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            ' LappetsFacing receives MidBWrist and the final FWristPt, so it must run after both
            ' are set above.
            LappetsFacing(MidBWrist, FWristPt)
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the lappet facing on layer 124: a band three units deep above the wrist between
    ''' MidBWrist and FWristPt, the same lappet tail outline that LappetSleeve draws (all positions
    ''' derived from FWristPt.x and fixed y values), a grainline down the tail and a label. Seams
    ''' are added with False as the last AddSeams argument, unlike the sleeve pieces.
    ''' </summary>
    Friend Sub LappetsFacing(MidBWrist As Point2d, FWristPt As Point2d)
        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)
        dpP0.x = MidBWrist.x
        dpP0.y = MidBWrist.y + 3
        AddLineBP(MidBWrist, dpP0)
        dpP1.x = FWristPt.x
        dpP1.y = MidBWrist.y + 3
        AddLineBP(FWristPt, dpP1)
        AddLineBP(dpP0, dpP1)
        'Draw left lappet
        dpP0.x = FWristPt.x - 6
        dpP0.y = -2
        dpP1.x = MidBWrist.x + 0.25
        dpP1.y = MidBWrist.y
        AddArcBP(dpP0, dpP1, MidBWrist)
        dpP0.x = FWristPt.x - 3
        dpP0.y = -2
        dpP1.x = FWristPt.x - 0.25
        dpP1.y = FWristPt.y
        AddArcBP(dpP0, dpP1, FWristPt)

        dpP0.x = FWristPt.x - 6
        dpP0.y = -2
        dpP1.x = dpP0.x
        dpP1.y = -25
        AddLineBP(dpP0, dpP1)

        dpP0.x = FWristPt.x - 3
        dpP0.y = -2
        dpP1.x = dpP0.x
        dpP1.y = -25
        AddLineBP(dpP0, dpP1)

        dpP0.x = FWristPt.x - 3
        dpP0.y = -25

        dpP1.x = FWristPt.x - 4.5
        dpP1.y = -26
        dpP2.x = FWristPt.x - 6
        dpP2.y = -25
        AddArcBP(dpP0, dpP1, dpP2)

        ' The grainline runs from two above the wrist line down to y = -5, centred between the
        ' tail's vertical edges at 3 and 6 left of FWristPt.x.
        dpP0.x = FWristPt.x - 4.5
        dpP0.y = MidBWrist.y + 2
        dpP1.x = dpP0.x
        dpP1.y = -5
        DrawGrainline(dpP0, dpP1)
        dpP0.x = 1
        dpP0.y = MidBWrist.y + 2
        gsPieceName = "Lappet Facing"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then
            AddSeams(124, colCuff, False)
        End If
    End Sub

    ''' <summary>
    ''' Wide one-piece sleeve whose underarm seams curve outward: after the usual cap, each wrist
    ''' point is found SleeveLength along an arc from the underarm point toward (∓SlvLength,
    ''' SlvLength/3), and the hem is two arcs meeting at a point SleeveHemCir below the bicep line
    ''' at CenterBicep. Cap mismatches, grainline, notch, label and seams follow.
    ''' </summary>
    Friend Sub HouppelandeSleeve()
        Try
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'Draws Sleeve Cap
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            'Draw Cap Curves Back
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3
            'Draw Cap Curves Front
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            EaseCircleMarking(Cap4)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            'Draw Wrist Curves
            BWristPt.x = -SlvLength
            BWristPt.y = SlvLength / 3
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            ' LocatePtArc returns the point SleeveLength along the provisional arc; the seam is
            ' then redrawn ending at that point, with a new bulge a quarter unit inside it.
            LocatePtArc(BUArmPt, dpP0, BWristPt, udtSetting.SleeveLength, BWristPt)
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            AddArcBP(BUArmPt, dpP0, BWristPt)
            FWristPt.x = SlvLength
            FWristPt.y = SlvLength / 3
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveLength, FWristPt)
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            AddArcBP(FUarmPt, dpP0, FWristPt)

            ' The hem point hangs SleeveHemCir below the bicep line, e.g. bicep line at y = 20 and
            ' SleeveHemCir 30 give y = -10; the two hem arcs bulge a quarter unit below each wrist
            ' point.
            dpP0.x = CenterBicep
            dpP0.y = BUArmPt.y - udtSetting.SleeveHemCir
            dpP1.x = BWristPt.x
            dpP1.y = BWristPt.y - 0.25
            AddArcBP(dpP0, dpP1, BWristPt)
            dpP1.x = FWristPt.x
            dpP1.y = FWristPt.y - 0.25
            AddArcBP(dpP0, dpP1, FWristPt)
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.x = 0
            dpP0.y = SlvLength - 2
            dpP1.x = 0
            ' The grainline stops two units above the hem point.
            dpP1.y = BUArmPt.y - udtSetting.SleeveHemCir + 2
            DrawGrainline(dpP0, dpP1)
            dpP0.x = -CapDiff
            dpP0.y = SlvLength
            dpP1.x = -CapDiff
            dpP1.y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.x = -1
            dpP0.y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Houppelande sleeve cut in two at the elbow: the cap and curved underarm seams follow
    ''' HouppelandeSleeve, elbow points are found SleeveElbowDepth along each seam arc and then
    ''' moved to CenterBicep ± SleeveElbowCir/2. The upper sleeve (119) ends in arcs from the
    ''' underarm points to those elbow points and a straight elbow line; the lower sleeve (120) runs
    ''' from the elbow line down curved sides to the same pointed hem.
    ''' </summary>
    Friend Sub TwoPcHouppelandeSleeve()
        Try
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'Draws Sleeve Cap
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            'Draw Cap Curves Back
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3
            'Draw Cap Curves Front
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            EaseCircleMarking(Cap4)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            ' The notch is drawn here, before the wrist work, so it falls on layer 119 with the
            ' upper sleeve.
            dpP0.x = -CapDiff
            dpP0.y = SlvLength
            dpP1.x = -CapDiff
            dpP1.y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
            'Draw Wrist Curves
            BWristPt.x = -SlvLength
            BWristPt.y = SlvLength / 3
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            LocatePtArc(BUArmPt, dpP0, BWristPt, udtSetting.SleeveLength, BWristPt)
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            LocatePtArc(BUArmPt, dpP0, BWristPt, udtSetting.SleeveElbowDepth, BElbowPt)
            FWristPt.x = SlvLength
            FWristPt.y = SlvLength / 3
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveLength, FWristPt)
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveElbowDepth, FElbowPt)
            'These set the Upper and Lower Sleeve Parts
            BElbowPt.x = CenterBicep - udtSetting.SleeveElbowCir / 2
            FElbowPt.x = CenterBicep + udtSetting.SleeveElbowCir / 2
            'The Upper Sleeve Bottom Point
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            LocatePtArc(BUArmPt, dpP0, BWristPt, udtSetting.SleeveElbowDepth - 0.25, P0)
            'The Lower Sleeve Top Points
            P0.x = BElbowPt.x
            P0.y = BElbowPt.y + 0.25
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveElbowDepth - 0.25, P1)
            ' Both elbow points are levelled at the back elbow's height; P0 and P1, a quarter unit
            ' above the elbow points, are the bulge points for the upper sleeve's side arcs,
            ' replacing the arc points computed just before.
            FElbowPt.y = BElbowPt.y
            P1.x = FElbowPt.x
            P1.y = P0.y
            AddArcBP(BUArmPt, P0, BElbowPt)
            AddArcBP(FUarmPt, P1, FElbowPt)
            AddLineBP(BElbowPt, FElbowPt)
            dpP0.x = 0
            dpP0.y = SlvLength - 2
            dpP1.x = 0
            dpP1.y = BElbowPt.y + 2
            DrawGrainline(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' The lower sleeve's sides are arcs from each elbow point to its wrist point, bulging
            ' a quarter unit in from the wrist; the hem arcs and the top line repeat the upper
            ' sleeve's geometry.
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            AddArcBP(FElbowPt, dpP0, FWristPt)
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            AddArcBP(BElbowPt, dpP0, BWristPt)
            dpP0.x = CenterBicep
            dpP0.y = BUArmPt.y - udtSetting.SleeveHemCir
            dpP1.x = BWristPt.x
            dpP1.y = BWristPt.y - 0.25
            AddArcBP(dpP0, dpP1, BWristPt)
            dpP1.x = FWristPt.x
            dpP1.y = FWristPt.y - 0.25
            AddArcBP(dpP0, dpP1, FWristPt)
            AddLineBP(BElbowPt, FElbowPt)
            dpP0.x = 0
            dpP0.y = BElbowPt.y - 1
            dpP1.x = 0
            dpP1.y = BUArmPt.y - udtSetting.SleeveHemCir + 2
            DrawGrainline(dpP0, dpP1)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.x = -1
            dpP0.y = BElbowPt.y + 3
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 119)
            dpP0.x = -1
            dpP0.y = BElbowPt.y - 3
            gsPieceName = "Lower Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gathered two-piece houppelande sleeve: the cap ratio is fixed at 0.4 less gdCapIncrement,
    ''' the underarm and elbow points are widened by SleeveGathers, and each side of the cap is two
    ''' arcs meeting at the midpoint of the underarm-to-crown line. Wrist and elbow placement
    ''' otherwise follows TwoPcHouppelandeSleeve.
    ''' </summary>
    Friend Sub GatheredHouppelandeSleeve()
        Try
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            CapHeight = 0.4 - gdCapIncrement
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'Draws Sleeve Cap
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            ' e.g. SleeveGathers 1.5 with BBicep 9.42 puts BUArmPt at x = -14.13.
            BUArmPt.x = -BBicep * udtSetting.SleeveGathers
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep * udtSetting.SleeveGathers
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow

            TopCap.x = 0
            TopCap.y = SlvLength
            LocateMid(BUArmPt, TopCap, Cap1)
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            AddArcBP(BUArmPt, dpP1, Cap1)
            ' The ease circles lie gdBArmBot and gdFArmBot along the lower cap arcs from each
            ' underarm point.
            LocatePtArc(BUArmPt, dpP1, Cap1, gdBArmBot, dpEasePt)
            EaseCircleMarking(dpEasePt)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = -0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap1)

            LocateMid(TopCap, FUarmPt, Cap2)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0.25
            dpP1.y = SlvLength
            AddArcBP(dpP0, dpP1, Cap2)
            'Front Upper - Cap2
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(FUarmPt, dpP1, Cap2)
            LocatePtArc(FUarmPt, dpP1, Cap2, gdFArmBot, dpEasePt)
            EaseCircleMarking(dpEasePt)

            BWristPt.x = -SlvLength
            BWristPt.y = SlvLength / 3
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            LocatePtArc(BUArmPt, dpP0, BWristPt, udtSetting.SleeveLength, BWristPt)
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            FWristPt.x = SlvLength
            FWristPt.y = SlvLength / 3
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveLength, FWristPt)
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveElbowDepth, FElbowPt)
            'These set the Upper and Lower Sleeve Parts
            BElbowPt.x = CenterBicep - udtSetting.SleeveElbowCir / 2
            FElbowPt.x = CenterBicep + udtSetting.SleeveElbowCir / 2
            'The Upper Sleeve Bottom Point
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            LocatePtArc(BUArmPt, dpP0, BWristPt, udtSetting.SleeveElbowDepth - 0.25, P0)
            'The Lower Sleeve Top Points
            BElbowPt.x = -BElbow * udtSetting.SleeveGathers
            P0.x = BElbowPt.x
            P0.y = BElbowPt.y + 0.25
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            LocatePtArc(FUarmPt, dpP0, FWristPt, udtSetting.SleeveElbowDepth - 0.25, P1)
            ' The elbow x values are reset to ±BElbow or FElbow times SleeveGathers, replacing the
            ' CenterBicep-based positions set above; FElbowPt.y is then copied from BElbowPt.y,
            ' which in this routine is still ShldElbow from the initial assignment.
            FElbowPt.x = FElbow * udtSetting.SleeveGathers
            FElbowPt.y = BElbowPt.y
            P1.x = FElbowPt.x
            P1.y = P0.y
            AddArcBP(BUArmPt, P0, BElbowPt)
            AddArcBP(FUarmPt, P1, FElbowPt)
            AddLineBP(BElbowPt, FElbowPt)
            dpP0.x = 0
            dpP0.y = SlvLength - 2
            dpP1.x = 0
            dpP1.y = BElbowPt.y + 2
            DrawGrainline(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.x = FWristPt.x - 0.25
            dpP0.y = FWristPt.y
            AddArcBP(FElbowPt, dpP0, FWristPt)
            dpP0.x = BWristPt.x + 0.25
            dpP0.y = BWristPt.y
            AddArcBP(BElbowPt, dpP0, BWristPt)
            dpP0.x = CenterBicep
            dpP0.y = BUArmPt.y - udtSetting.SleeveHemCir
            dpP1.x = BWristPt.x
            dpP1.y = BWristPt.y - 0.25
            AddArcBP(dpP0, dpP1, BWristPt)
            dpP1.x = FWristPt.x
            dpP1.y = FWristPt.y - 0.25
            AddArcBP(dpP0, dpP1, FWristPt)
            AddLineBP(BElbowPt, FElbowPt)
            dpP0.x = 0
            dpP0.y = BElbowPt.y - 1
            dpP1.x = 0
            dpP1.y = BUArmPt.y - udtSetting.SleeveHemCir + 2
            DrawGrainline(dpP0, dpP1)
            ' This routine never assigns gdFCapLength or gdBCapLength, so the mismatch below is
            ' computed from whatever values those globals already hold.
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round((gdCapDiff + gdBCapDiff), 2)
            End Select
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.x = -1
            dpP0.y = BElbowPt.y + 3
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 119)
            dpP0.x = -1
            dpP0.y = BElbowPt.y - 3
            gsPieceName = "Lower Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a false under-sleeve covering elbow to wrist as half a piece on the negative-x side of
    ''' a centre line at x = 0: a straight top edge of half SleeveElbowCir, a one-unit drop, an
    ''' outward flare to three quarters of SleeveElbowCir, a curved side in three arcs down to half
    ''' the default wrist hem, and a straight wrist edge. Seam allowance, with extension markings at
    ''' both ends of the centre line, is added when SeamAll is positive.
    ''' </summary>
    Friend Sub FalseSleeve1()
        gActiveCAD.SetLayer(-1, 121)
        gActiveCAD.SetColor(-1, colLSleeve)
        ' The piece height is the forearm span, SleeveLength - SleeveElbowDepth, e.g. 22 - 12 =
        ' 10; this overwrites the shared SlvLength.
        SlvLength = udtSetting.SleeveLength - udtSetting.SleeveElbowDepth
        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = 0
        dpP1.y = SlvLength
        DrawMarkings(dpP0, dpP1)

        dpP0.x = 0
        dpP0.y = SlvLength
        dpP1.x = -udtSetting.SleeveElbowCir / 2
        dpP1.y = SlvLength
        AddLineBP(dpP0, dpP1)
        dpP0.x = -udtSetting.SleeveElbowCir / 2
        dpP0.y = SlvLength
        dpP1.x = -udtSetting.SleeveElbowCir / 2
        dpP1.y = SlvLength - 1
        AddLineBP(dpP0, dpP1)
        dpP0.x = -udtSetting.SleeveElbowCir / 2
        dpP0.y = SlvLength - 1
        dpP1.x = -(udtSetting.SleeveElbowCir / 2 + 0.25)
        dpP1.y = SlvLength - 1
        ' With SleeveElbowCir 10 the top edge ends at x = -5 and the flare reaches x = -7.5 at 1.5
        ' below the top.
        dpP2.x = -(udtSetting.SleeveElbowCir / 2 + udtSetting.SleeveElbowCir / 4)
        dpP2.y = SlvLength - 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.x = -(udtSetting.SleeveElbowCir / 2 + udtSetting.SleeveElbowCir / 4)
        dpP0.y = SlvLength - 1.5
        dpP1.x = -udtDefault.SleeveWristHem / 2
        dpP1.y = 0
        LegLength = LINELENGTH(dpP0, dpP1)
        ' P0 and P1 split the flare-to-wrist span into thirds; each third is an arc through a
        ' point one unit above its lower end, and the last arc ends at (-SleeveWristHem/2, 0).
        Locate(dpP0, dpP1, LegLength / 3, P0)
        Locate(dpP1, dpP0, LegLength / 3, P1)
        dpP0.x = -(udtSetting.SleeveElbowCir / 2 + udtSetting.SleeveElbowCir / 4)
        dpP0.y = SlvLength - 1.5
        dpP1.x = P0.x
        dpP1.y = P0.y + 1
        AddArcBP(dpP0, dpP1, P0)
        dpP0.x = dpP0.x + 0.75
        dpP0.y = dpP0.y - 0.125
        CircleMarking(dpP0)
        dpP1.x = P1.x
        dpP1.y = P1.y + 1
        AddArcBP(P0, dpP1, P1)
        dpP0.x = P0.x + 0.5
        dpP0.y = P0.y + 0.25
        CircleMarking(dpP0)
        dpP1.x = -udtDefault.SleeveWristHem / 2
        dpP1.y = 1
        dpP2.x = -udtDefault.SleeveWristHem / 2
        dpP2.y = 0
        AddArcBP(P1, dpP1, dpP2)
        dpP0.x = P1.x + 0.5
        dpP0.y = P1.y + 0.25
        CircleMarking(dpP0)


        dpP0.x = 0
        dpP0.y = 0
        dpP1.x = -(udtDefault.SleeveWristHem / 2)
        dpP1.y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.x = dpP1.x + 0.5
        dpP0.y = 0.25
        CircleMarking(dpP0)

        dpP0.x = -4
        dpP0.y = 6
        gsPieceName = "False Under Sleeve"
        DrawText(dpP0, 121)
        ' The two DrawMarkings calls extend the centre line by SeamAll below the wrist and above
        ' the top before AddSeams runs.
        If udtSetting.SeamAll > 0 Then
            dpP0.x = 0
            dpP0.y = 0
            dpP1.x = 0
            dpP1.y = -udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            dpP0.x = 0
            dpP0.y = SlvLength
            dpP1.x = 0
            dpP1.y = SlvLength + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            AddSeams(121, colLSleeve, True)
        End If
    End Sub

    ''' <summary>
    ''' Hanging sleeve drawn at a fixed width: a 20-unit wrist line at y = 0, sides rising to
    ''' udtMeas.Height - 20 and leaning two units outward, and a top of two arcs meeting at the
    ''' centre P0, the back arc bowing two down and the front arc two up. Filled markers at the two
    ''' top corners tell front (circle) from back (rectangle).
    ''' </summary>
    Friend Sub HangingSleeve()
        gActiveCAD.SetLayer(-1, 121)
        gActiveCAD.SetColor(-1, colLSleeve)
        FWristPt.x = 20
        FWristPt.y = 0
        BWristPt.x = 0
        BWristPt.y = 0
        BUArmPt.x = BWristPt.x - 2
        ' The height depends on the measured height; e.g. 64 puts the top corners at y = 44.
        BUArmPt.y = udtMeas.Height - 20
        FUarmPt.x = FWristPt.x + 2
        FUarmPt.y = BUArmPt.y
        AddLineBP(FWristPt, BWristPt)
        AddLineBP(BWristPt, BUArmPt)
        AddLineBP(FWristPt, FUarmPt)
        FilledCircleMarking(FUarmPt)
        FilledRectangleMarking(BUArmPt)
        P0.x = FWristPt.x * 0.5
        P0.y = BUArmPt.y
        dpP0.x = FWristPt.x * 0.25
        dpP0.y = P0.y - 2
        AddArcBP(BUArmPt, dpP0, P0)
        dpP0.x = FWristPt.x * 0.75
        dpP0.y = P0.y + 2
        AddArcBP(FUarmPt, dpP0, P0)
        dpP0.x = P0.x
        dpP0.y = BUArmPt.y - 4
        dpP1.x = dpP0.x
        dpP1.y = 4
        DrawGrainline(dpP0, dpP1)
        dpP0.x = 5
        dpP0.y = 5
        gsPieceName = "Hanging Sleeve"
        DrawText(dpP0, 121)
        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
    End Sub

    ''' <summary>
    ''' Draws a pointed padded roll whose length is the full armhole (front plus back armhole
    ''' length) and width 10: four arcs from the side midpoints to points at the top and bottom
    ''' centre, cross-lines joining matching points a third and two thirds along opposite arcs, and
    ''' a marking across the middle.
    ''' </summary>
    Friend Sub PaddedSleeveRoll()
        gActiveCAD.SetLayer(-1, 121)
        gActiveCAD.SetColor(-1, colLSleeve)
        Dim width As Double, length As Double
        length = gdFArmLength + gdBArmLength
        width = 10
        dpP0.x = 0
        dpP0.y = length / 2
        dpP1.x = width
        dpP1.y = length / 2
        DrawMarkings(dpP0, dpP1)

        P0.x = width / 2
        P0.y = length
        P1.x = width / 2
        P1.y = 0
        dpP2.x = 0
        dpP2.y = length / 2 - 0.25
        AddArcBP(dpP0, dpP2, P1)
        ' LegLength is measured once on the lower-left arc and reused for the other three, which
        ' are its mirror images about x = width/2 and y = length/2.
        LegLength = LENGTHOFARC(dpP0, dpP2, P1)
        LocatePtArc(dpP0, dpP2, P1, LegLength * 0.33, P3)
        LocatePtArc(dpP0, dpP2, P1, LegLength * 0.67, P4)
        dpP2.x = width
        dpP2.y = length / 2 - 0.25
        AddArcBP(dpP1, dpP2, P1)
        LocatePtArc(dpP1, dpP2, P1, LegLength * 0.33, P5)
        LocatePtArc(dpP1, dpP2, P1, LegLength * 0.67, P6)

        DrawMarkings(P3, P5)
        DrawMarkings(P4, P6)

        dpP2.x = 0
        dpP2.y = length / 2 + 0.25
        AddArcBP(dpP0, dpP2, P0)
        LocatePtArc(dpP0, dpP2, P0, LegLength * 0.33, P3)
        LocatePtArc(dpP0, dpP2, P0, LegLength * 0.67, P4)
        dpP2.x = width
        dpP2.y = length / 2 + 0.25
        AddArcBP(dpP1, dpP2, P0)
        LocatePtArc(dpP1, dpP2, P0, LegLength * 0.33, P5)
        LocatePtArc(dpP1, dpP2, P0, LegLength * 0.67, P6)
        DrawMarkings(P3, P5)
        DrawMarkings(P4, P6)

        dpP0.x = 2
        dpP0.y = length / 2
        gsPieceName = "Sleeve Roll"
        DrawText(dpP0, 121)
        If udtSetting.SeamAll > 0 Then
            AddSeams(121, colLSleeve, True)
        End If
    End Sub

    ''' <summary>
    ''' Rectangular sleeve with the wrist at y = 0 and the shoulder edge at SleeveLength: the width
    ''' is the measured bicep plus 3, multiplied by SleeveGathers for the "Gathered" style. The
    ''' wrist edge is straight, or an S of two half-unit arcs when a cuff is selected. Armhole
    ''' markers sit gdBArmBot and gdFArmBot in from the top corners, except for "Classic Chemise",
    ''' which marks the corners themselves.
    ''' </summary>
    Friend Sub SquareSleeve()
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        ' Only "Straight" and "Gathered" set P1.x; any other SleeveStyle leaves P1.x as the last
        ' routine left it.
        Select Case udtStyleText.SleeveStyle
            Case "Straight"
                P1.x = udtMeas.Bicep + 3
            Case "Gathered"
                P1.x = (udtMeas.Bicep + 3) * udtSetting.SleeveGathers
        End Select
        P0.x = 0
        P0.y = 0
        P1.y = 0
        P2.x = 0
        P2.y = udtSetting.SleeveLength
        P3.x = P1.x
        P3.y = P2.y
        If udtStyle.SleeveCuff > 0 Then
            ' e.g. width 16: dpP0 is the wrist midpoint (8, 0), the back arc bulges to y = -0.5 at
            ' x = 4 and the front arc to y = +0.5 at x = 12.
            LocateMid(P0, P1, dpP0)
            LocateMid(P0, dpP0, dpP1)
            dpP1.y = dpP1.y - 0.5
            AddArcBP(P0, dpP1, dpP0)
            LocateMid(P1, dpP0, dpP1)
            dpP1.y = dpP1.y + 0.5
            AddArcBP(P1, dpP1, dpP0)
        Else
            AddLineBP(P0, P1)
        End If
        AddLineBP(P0, P2)
        AddLineBP(P2, P3)
        Select Case udtStyleText.UStyle
            Case "Shift"
                Locate(P2, P3, gdBArmBot, dpP0)
                FilledCircleMarking(dpP0)
                Locate(P3, P2, gdFArmBot, dpP0)
                FilledRectangleMarking(dpP0)
            Case "Classic Chemise"
                FilledRectangleMarking(P2)
                FilledRectangleMarking(P3)
            Case Else
                Locate(P2, P3, gdBArmBot, dpP0)
                FilledCircleMarking(dpP0)
                Locate(P3, P2, gdFArmBot, dpP0)
                FilledRectangleMarking(dpP0)
        End Select
        AddLineBP(P1, P3)
        ' The rectangle at the middle of the top edge marks the shoulder point;
        ' gdSleeveOverarmLength is simply the sleeve length.
        dpP0.x = P1.x / 2
        dpP0.y = P2.y
        RectangleMarking(dpP0)
        dpP0.x = P1.x / 2
        dpP0.y = P2.y - 3
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        gdSleeveOverarmLength = P2.y
        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, False)
        End If
    End Sub

    ''' <summary>
    ''' Rectangular gathered chemise sleeve: the width is the measured bicep times SleeveGathers,
    ''' the wrist edge dips to a point two below its centre through four quarter-unit arcs, a
    ''' marking crosses at half length, and the top centre is marked.
    ''' </summary>
    Friend Sub ChemiseSleeveHIST()
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        P0.x = 0
        P0.y = 0
        P1.x = udtMeas.Bicep * udtSetting.SleeveGathers
        P1.y = 0
        P2.x = 0
        P2.y = udtSetting.SleeveLength
        P3.x = P1.x
        P3.y = P2.y
        ' P5 is reused: first the midpoint toward P0, then the midpoint toward P1; e.g. width 24
        ' puts P4 at (12, -2) and P5 at (6, -1), then (18, -1).
        P4.x = P1.x / 2
        P4.y = -2
        LocateMid(P0, P4, P5)
        dpP0.x = P4.x - 0.25
        dpP0.y = P4.y
        AddArcBP(P5, dpP0, P4)
        dpP0.x = P0.x + 0.25
        dpP0.y = P0.y
        AddArcBP(P5, dpP0, P0)
        LocateMid(P1, P4, P5)
        dpP0.x = P4.x + 0.25
        dpP0.y = P4.y
        AddArcBP(P4, dpP0, P5)
        dpP0.x = P1.x - 0.25
        dpP0.y = P1.y
        AddArcBP(P5, dpP0, P1)
        AddLineBP(P0, P2)
        AddLineBP(P2, P3)
        AddLineBP(P1, P3)
        dpP0.x = P0.x
        dpP0.y = P2.y / 2
        dpP1.x = P1.x
        dpP1.y = dpP0.y
        DrawMarkings(dpP0, dpP1)
        dpP0.x = P1.x / 2
        dpP0.y = P2.y
        RectangleMarking(dpP0)
        dpP0.x = P1.x / 2
        dpP0.y = P2.y - 3
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        gdSleeveOverarmLength = P2.y
        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If
    End Sub

    ''' <summary>
    ''' Rectangle of width bicep + 3 and height SleeveLength with a 4 × 4 gusset square added at the
    ''' top-right corner; the left side runs the full SleeveLength + 4 and the top edge spans both.
    ''' </summary>
    Friend Sub SquareSleeveWithGusset()
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        P0.x = 0
        P0.y = 0
        P1.x = udtMeas.Bicep + 3
        P1.y = 0
        P2.x = 0
        P2.y = udtSetting.SleeveLength + 4
        P3.x = udtMeas.Bicep + 3 + 4
        P3.y = P2.y
        AddLineBP(P0, P1)
        AddLineBP(P0, P2)
        AddLineBP(P2, P3)
        dpP0.x = P1.x
        dpP0.y = udtSetting.SleeveLength
        AddLineBP(P1, dpP0)
        dpP1.x = P3.x
        dpP1.y = P3.y - 4
        AddLineBP(P3, dpP1)
        AddLineBP(dpP0, dpP1)
        ' The top-centre rectangle and label use half the sleeve width P1.x, not the width
        ' including the gusset.
        dpP0.x = P1.x / 2
        dpP0.y = P2.y
        RectangleMarking(dpP0)
        dpP0.x = P1.x / 2
        dpP0.y = P2.y - 3
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        gdSleeveOverarmLength = P2.y
        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If
    End Sub

    ''' <summary>
    ''' Two-piece sleeve split at the elbow with a cut-out on the lower piece. Before drawing, the
    ''' lower cap points are slid to the bodice marker positions (gdBArmBot, gdFArmBot), and the
    ''' underarm and cap points are shifted sideways so the crown arc between Cap3 and Cap5 matches
    ''' the armhole tops CapSum. The upper piece (119) and lower piece (120) then follow the elbow,
    ''' wrist and facing layout of SixteenEarlySleeve2.
    ''' </summary>
    Friend Sub CutOutSleeve()
        Try
            Dim CapSum As Double

            CapSum = gdFArmTop + gdBArmTop
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapEase
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength / 2 + 1
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            'Draws Sleeve Cap
            dpP0.x = -(BBicep - BBicep / 8)
            dpP0.y = UArmLength
            dpP1.x = -(Bicep / 8)
            dpP1.y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.x = -(BBicep - BBicep / 2)
            PtA.y = UArmLength
            PtB.x = -(Elbow / 4)
            PtB.y = ShldElbow
            PtC.x = -(Bicep / 8)
            PtC.y = SlvLength
            PtD.x = -(BBicep - BBicep / 8)
            PtD.y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.x = -(Bicep / 8)
            dpP0.y = SlvLength
            dpP1.x = -(BBicep - BBicep / 8)
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.x = FBicep / 2 + FBicep / 4
            dpP0.y = UArmLength
            dpP1.x = Bicep / 8
            dpP1.y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.x = Bicep / 8
            dpP0.y = SlvLength
            dpP1.x = FBicep / 2 + FBicep / 4
            dpP1.y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.x = -BBicep
            BUArmPt.y = UArmLength
            BElbowPt.x = -BElbow
            BElbowPt.y = ShldElbow
            FUarmPt.x = FBicep
            FUarmPt.y = UArmLength
            FElbowPt.x = FElbow
            FElbowPt.y = ShldElbow
            CenterBicep = -(BBicep - Bicep / 2)
            Wrist = udtSetting.SleeveHemCir / 2
            BWristPt.x = CenterBicep - Wrist
            BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            FWristPt.x = CenterBicep + Wrist
            FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            FWristPt.y = BWristPt.y
            'Modified 3/10/2009
            'Back Cap Get Back Length
            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' Cap3 is moved to gdBArmBot less BCap1 along Cap1-Cap3, so back arc plus line reach
            ' the back marker; Cap5 is moved the same way from Cap4 using gdFArmBot and FCap3.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, Cap3)
            'Front Cap Get Back Length
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFArmBot - FCap3, Cap5)

            LocateMid(Cap3, Cap5, P0)
            dpP0.x = P0.x
            dpP0.y = P0.y - 0.25
            ' LegLength is the crown arc from Cap3 to Cap5, bowing a quarter unit below their
            ' midpoint; CapSum is the bodice's front plus back armhole tops.
            LegLength = LENGTHOFARC(Cap3, dpP0, Cap5)
            'Modified 3/10/2009
            If CapSum > LegLength Then
                'Increase Back Length to match Front Length
                Cap5.x = Cap5.x + (CapSum - LegLength) / 2
                ' Half the difference goes to each side: front points move right and back points
                ' left by (CapSum - LegLength)/2. e.g. CapSum 8 and an arc of 7 move each side 0.5
                ' outward; when the arc is longer, the same formula gives a negative amount and
                ' both sides move inward.
                Cap4.x = Cap4.x + (CapSum - LegLength) / 2
                FUarmPt.x = FUarmPt.x + (CapSum - LegLength) / 2
                Cap3.x = Cap3.x - (CapSum - LegLength) / 2
                Cap1.x = Cap1.x - (CapSum - LegLength) / 2
                BUArmPt.x = BUArmPt.x - (CapSum - LegLength) / 2
            ElseIf LegLength > CapSum Then
                'Increase Front Length to match Back Length
                Cap5.x = Cap5.x + (CapSum - LegLength) / 2
                Cap4.x = Cap4.x + (CapSum - LegLength) / 2
                FUarmPt.x = FUarmPt.x + (CapSum - LegLength) / 2
                Cap3.x = Cap3.x - (CapSum - LegLength) / 2
                Cap1.x = Cap1.x - (CapSum - LegLength) / 2
                BUArmPt.x = BUArmPt.x - (CapSum - LegLength) / 2
            End If

            dpP1.x = BUArmPt.x + 0.25
            dpP1.y = BUArmPt.y
            AddArcBP(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            dpP1.x = FUarmPt.x - 0.25
            dpP1.y = FUarmPt.y
            AddArcBP(Cap4, dpP1, FUarmPt)
            AddLineBP(Cap4, Cap5)
            LocateMid(Cap3, Cap5, P0)
            dpP0.x = P0.x
            dpP0.y = P0.y - 0.25
            AddArcBP(Cap3, dpP0, Cap5)

            ' The elbow points are set SleeveElbowDepth down the underarm seams after the sideways
            ' shift, so they follow the widened or narrowed bicep.
            Locate(BUArmPt, BWristPt, udtSetting.SleeveElbowDepth, BElbowPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveElbowDepth, FElbowPt)
            FElbowPt.y = BElbowPt.y
            AddLineBP(BUArmPt, BElbowPt)
            AddLineBP(FUarmPt, FElbowPt)
            dpP0.x = CenterBicep
            dpP0.y = BElbowPt.y + 0.5
            AddArcBP(BElbowPt, dpP0, FElbowPt)

            dpP0.x = Cap3.x + 0.5
            dpP0.y = Cap3.y - 0.5
            CircleMarking(dpP0)
            dpP0.x = Cap5.x - 0.5
            dpP0.y = Cap5.y - 0.5
            CircleMarking(dpP0)
            dpP0.x = BElbowPt.x + 0.5
            dpP0.y = BElbowPt.y + 0.5
            CircleMarking(dpP0)
            dpP0.x = FElbowPt.x - 0.5
            dpP0.y = FElbowPt.y + 0.5
            CircleMarking(dpP0)

            dpP0.x = 0
            dpP0.y = BElbowPt.y + 1
            dpP1.x = 0
            dpP1.y = Cap5.y - 2
            DrawGrainline(dpP0, dpP1)


            dpP0.x = -1
            dpP0.y = Cap5.y - 5
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 119)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            AddLineBP(BWristPt, BElbowPt)
            AddLineBP(FWristPt, FElbowPt)
            dpP0.x = CenterBicep
            dpP0.y = BElbowPt.y + 0.5
            AddArcBP(BElbowPt, dpP0, FElbowPt)

            dpP0.x = CenterBicep
            dpP0.y = BWristPt.y + 0.25
            AddArcBP(BWristPt, dpP0, FWristPt)
            gdFinWrist = LENGTHOFARC(BWristPt, dpP0, FWristPt)

            dpP0.x = BElbowPt.x + 0.5
            dpP0.y = BElbowPt.y - 0.5
            CircleMarking(dpP0)
            dpP0.x = FElbowPt.x - 0.5
            dpP0.y = FElbowPt.y - 0.5
            CircleMarking(dpP0)

            ' As in SixteenEarlySleeve2, the facing oval sits on x = FWristPt.x / 2 between the
            ' elbow and wrist, and gdFacingLength and gdFacingWidth are set before GeneralFacing
            ' runs last.
            dpP0.x = FWristPt.x / 2
            dpP0.y = BElbowPt.y - 1
            dpP2.x = dpP0.x
            dpP2.y = BWristPt.y + 1
            LocateMid(dpP0, dpP2, P0)
            dpP1.x = P0.x + 1.5
            dpP1.y = P0.y
            DrawArcMarkings(dpP0, dpP1, dpP2)
            dpP1.x = dpP0.x - 1.5
            DrawArcMarkings(dpP0, dpP1, dpP2)
            gdFacingLength = LINELENGTH(dpP0, dpP2) + 1
            gdFacingWidth = 4

            dpP0.x = BWristPt.x + 1
            dpP0.y = BElbowPt.y - 1
            dpP1.x = dpP0.x
            dpP1.y = BWristPt.y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.x = BWristPt.x
            dpP0.y = BElbowPt.y - 1
            gsPieceName = "Lower Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.y
            gsPieceName = "Cut Out Facing"
            GeneralFacing(False, False)
        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(procName, ex)
        End Try
    End Sub
#End Region

End Module
